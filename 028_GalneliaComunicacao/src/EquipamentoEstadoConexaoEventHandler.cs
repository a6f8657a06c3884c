/*
 * Callback signature reporting an equipment id and its connected flag.
 */
namespace Galnelia.Comunicacao
{
	public delegate void EquipamentoEstadoConexaoEventHandler(int equipamentoId, bool conectado);
}
