/*
 * Callback signature carrying an equipment number and a status string.
 */
namespace Galnelia.Comunicacao
{
	public delegate void EquipamentoEstadoBobinaEventHandler(int equipamento, string status);
}
