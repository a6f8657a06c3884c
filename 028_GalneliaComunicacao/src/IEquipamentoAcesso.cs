/*
 * Extends IEquipamento with a serial number query and reads and updates of the last received
 * record.
 */
namespace Galnelia.Comunicacao
{
	public interface IEquipamentoAcesso : IEquipamento
	{
		string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int indice);

		long BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento);

		string BuscarNumeroSerial(DadosEquipamento dadosEquipamento);
	}
}
