/*
 * Extends IEquipamento with employer transfer, a serial number, last-record tracking and a coil
 * status event.
 */
namespace Galnelia.Comunicacao
{
	public interface IEquipamentoRep : IEquipamento
	{
		event EquipamentoEstadoBobinaEventHandler EstadoBobina;

		void EnviarEmpregador(DadosEquipamento dadosEquipamento, DadosEmpregador dadosEmpregador);

		string BuscarNumeroSerial(DadosEquipamento dadosEquipamento);

		/// <summary>
		/// Returns int where IEquipamentoAcesso returns long, so one class implementing both needs
		/// explicit interface implementation.
		/// </summary>
		int BuscarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento);

		string AtualizarUltimoRegistroRecebido(DadosEquipamento dadosEquipamento, int ultimoNSR);

		DadosEmpregador ReceberEmpregador(DadosEquipamento dadosEquipamento);
	}
}
