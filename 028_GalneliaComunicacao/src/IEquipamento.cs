/*
 * Common contract for equipment drivers. Two events report messages and connection state per
 * equipment id. Lifecycle calls start, pause, continue, stop or cancel communication. The other
 * methods send or receive configuration, date and time, people, schedules and records, many of
 * them aimed at the device a DadosEquipamento describes.
 */
using System.Collections.Generic;

namespace Galnelia.Comunicacao
{
	public interface IEquipamento
	{
		event EquipamentoMensagemEventHandler Mensagem;

		event EquipamentoEstadoConexaoEventHandler EstadoConexao;

		void IniciarComunicacao(DadosEquipamento dadosEquipamento);

		void Cancelar();

		void PararComunicacao();

		void PausarComunicacao();

		void ContinuarComunicacao();

		void LimparListaRegistrosOffline();

		void ReceberConfiguracoes(DadosEquipamento dadosEquipamento);

		void ReceberRegistros(DadosEquipamento dadosEquipamento, TipoTarefa tarefa);

		/// <summary>
		/// Returns a list of string pairs rather than a dictionary, so order is kept and keys may
		/// repeat.
		/// </summary>
		List<KeyValuePair<string, string>> EnviarReceberConfiguracoesAdicionais(DadosEquipamento dadosEquipamento, DadosConfiguracoesAdicionais dados);

		void EnviarConfiguracoes(DadosEquipamento dadosEquipamento);

		void EnviarDataHora(DadosEquipamento dadosEquipamento);

		void ApagarPessoas(DadosEquipamento dadosEquipamento, List<string> listaIdentificadores, TipoTarefa tarefa);

		void EnviarPessoasHorarios(DadosEnvioPessoas dadosEnvio);

		void ProcessarListaEnvioAutomatico(DadosEnvioAutomaticoGeral dadosEnvio);

		List<DadosRegistroOffline> BuscarListaRegistros();

		List<DadosHorario> ReceberDadosHorarios();

		List<DadosPessoa> ListarPessoas(DadosEquipamento dadosEquipamento, TipoTarefa tarefa);
	}
}
