/*
 * Byte-backed list of communication tasks and states, each with a Description label for display.
 * Members take implicit values 0 to 34 in declaration order. They cover sends, receives, scheduled
 * and automatic runs, agent connection states and closing status entries. A final block adds
 * alternate names that reuse those values.
 */
using System.ComponentModel;

namespace Galnelia.Comunicacao
{
	/// <summary>
	/// Because EnviarConfiguracoes is 0, a default or uninitialised TipoTarefa reads as a
	/// configuration send rather than as a neutral value.
	/// </summary>
	public enum TipoTarefa : byte
	{
		[Description("Envio de Configurações")]
		EnviarConfiguracoes,
		[Description("Envio de Data e Hora")]
		EnviarDataHora,
		[Description("Envio de Lista de Pessoas")]
		EnviarListaPessoas,
		[Description("Envio Automático de Pessoas")]
		EnviarAutomaticoPessoas,
		[Description("Envio Automático de Horários")]
		EnviarAutomaticoHorarios,
		[Description("Recebimento de Configurações")]
		ReceberConfiguracoes,
		[Description("Recebimento de Data e Hora")]
		ReceberDataHora,
		[Description("Recebimento de Lista de Pessoas")]
		ReceberListaPessoas,
		[Description("Recebimento de Registros")]
		ReceberRegistros,
		[Description("Listagem de Pessoas")]
		ListarPessoas,
		[Description("Apagar Pessoas")]
		ApagarPessoas,
		[Description("Captura de Digital")]
		CapturarDigital,
		[Description("Envio Agendado de Data e Hora")]
		EnvioAgendadoDataHora,
		[Description("Envio Agendado de Pessoas")]
		EnvioAgendadoPessoas,
		[Description("Recebimento Agendado de Registros")]
		RecebimentoAgendadoRegistros,
		[Description("Envio Automático de Biometrias")]
		EnvioAutomaticoBiometrias,
		[Description("Recebimento de Empregador")]
		ReceberEmpregador,
		[Description("Envio de Empregador")]
		EnviarEmpregador,
		[Description("Recebimento Agendado de Pessoas")]
		RecebimentoAgendadoPessoas,
		[Description("Envio Automático de Dados")]
		EnvioAutomaticoDados,
		[Description("Desbloquear Equipamento")]
		DesbloquearEquipamento,
		[Description("Exportação de Funcionários para arquivo RB1")]
		ExportarFuncionariosRB1,
		[Description("Importação de Funcionários de arquivo RB1")]
		ImportarFuncionariosRB1,
		/// <summary>
		/// AgenteConectado, AgenteDesconectado and AgenteReconectado are 23, 24 and 25. The
		/// ConexaoGatewayHub aliases below map to 23 and 25 only.
		/// </summary>
		[Description("Agente Conectado")]
		AgenteConectado,
		[Description("Agente Desconectado")]
		AgenteDesconectado,
		[Description("Agente Reconectado")]
		AgenteReconectado,
		[Description("Recebimento de Registros da Tabela Temporária")]
		ReceberRegistrosTabelaTemporaria,
		[Description("Recebimento Automático de Registros")]
		RecebimentoAutomaticoRegistros,
		[Description("Recebimento de Digitais")]
		ReceberDigitais,
		[Description("Download Log de Eventos do Galnelia Checkin")]
		DownloadLogEventosCheckin,
		[Description("Inclusão de Registros na Tabela Temporária")]
		InclusaoRegistrosTabelaTemporaria,
		/// <summary>
		/// Values are positional, so inserting a member above here renumbers every later one; Erro
		/// is 31 only because 31 members precede it.
		/// </summary>
		[Description("Erro")]
		Erro,
		[Description("Outro Tipo")]
		OutroTipo,
		[Description("Ajuste")]
		Ajuste,
		[Description("Aguardando Próxima Comunicação")]
		AguardandoProximaComunicacao,
		/// <summary>
		/// Each alias takes an earlier value and repeats that member's Description, so reading the
		/// label through any name gives the same text. Values 3 and 19 each end up with three
		/// names, and Enum.ToString on them may return any of the three.
		/// </summary>
		[Description("Envio Automático de Pessoas")]
		EnvioAutomaticoPessoa = EnviarAutomaticoPessoas,
		[Description("Envio Automático de Pessoas")]
		EnvioPessoasAutomatico = EnviarAutomaticoPessoas,
		[Description("Envio Automático de Horários")]
		EnvioAutomaticoHorario = EnviarAutomaticoHorarios,
		[Description("Envio Automático de Biometrias")]
		EnvioBiometriasAutomatico = EnvioAutomaticoBiometrias,
		[Description("Recebimento de Configurações")]
		ReceberConfigs = ReceberConfiguracoes,
		[Description("Envio de Configurações")]
		EnviarConfigs = EnviarConfiguracoes,
		[Description("Apagar Pessoas")]
		ExcluirUsuarios = ApagarPessoas,
		[Description("Envio de Lista de Pessoas")]
		EnvioPessoas = EnviarListaPessoas,
		[Description("Envio Automático de Dados")]
		ExecutarEnvioAutomatico = EnvioAutomaticoDados,
		[Description("Envio Automático de Dados")]
		EnvioAutomatico = EnvioAutomaticoDados,
		[Description("Agente Conectado")]
		ConexaoGatewayHub = AgenteConectado,
		[Description("Agente Reconectado")]
		ConexaoGatewayHubReconect = AgenteReconectado
	}
}
