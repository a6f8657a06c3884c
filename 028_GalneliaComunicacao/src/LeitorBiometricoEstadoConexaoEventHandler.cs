/*
 * Callback carrying a biometric type, a connection flag and the reader's name.
 */
namespace Galnelia.Comunicacao
{
	public delegate void LeitorBiometricoEstadoConexaoEventHandler(TipoBiometria tipo, bool conectado, string nomeLeitor);
}
