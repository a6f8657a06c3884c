/*
 * Contract for a standalone biometric reader. It captures a template, taking zero or more
 * comparison templates through params. It also monitors reader state, which it reports through
 * EstadoConexao.
 */
namespace Galnelia.Comunicacao
{
	public interface ILeitorBiometrico
	{
		event LeitorBiometricoEstadoConexaoEventHandler EstadoConexao;

		DadosPessoaBiometria CapturarDigital(params byte[][] templateComparar);

		void MonitorarEstadoLeitorBiometrico();

		bool ConsultarEstadoLeitorBiometrico();

		void PausarVerificacaoEstadoLeitorBiometrico();

		void ContinuarVerificacaoEstadoLeitorBiometrico();

		void IniciarVerificacaoEstadoLeitorBiometrico();

		void PararVerificacaoEstadoLeitorBiometrico();

		string ConsultarNomeLeitorBiometrico();
	}
}
