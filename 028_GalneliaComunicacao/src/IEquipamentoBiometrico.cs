/*
 * Extends IEquipamento with sending, receiving and deleting fingerprints, and with asking which
 * biometric type the device uses.
 */
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
	public interface IEquipamentoBiometrico : IEquipamento
	{
		void EnviarDigitais(DadosEquipamento dadosEquipamento, List<DadosPessoa> pessoas, TipoTarefa tarefa);

		/// <summary>
		/// listaPessoas is passed by ref, so an implementation may replace the caller's list
		/// reference.
		/// </summary>
		List<DadosPessoaBiometria> ReceberDigitais(DadosEquipamento dadosEquipamento, ref List<DadosPessoa> listaPessoas, TipoTarefa tarefa);

		void ApagarDigitais(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa);

		TipoBiometria BuscarTipoBiometria(DadosEquipamento dadosEquipamento);
	}
}
