/*
 * Callback signature passing an equipment id, a message and optional arguments.
 */
namespace Galnelia.Comunicacao
{
	public delegate void EquipamentoMensagemEventHandler(int equipamentoId, MensagemComunicacao mensagem, params object[] args);
}
