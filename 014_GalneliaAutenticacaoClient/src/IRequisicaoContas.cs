/*
 * Contract for the account, bank-link and user calls against the authentication server,
 * implemented by RequisicaoContas on top of Requisicao. Members returning string hand back the raw
 * response body, and the others return a deserialized reply. Failures during the request itself
 * surface as RequisicaoException.
 */
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace Galnelia.Autenticacao.Client
{
    public interface IRequisicaoContas
    {
        Task<string> SalvarConta(DadosConta dados);
        Task<string> ApagarConta(string email);
        Task<DadosConta> BuscarConta(string email);
        Task<List<DadosConta>> ListarContas();
        Task<List<DadosConta>> ListarContas(int revendaId);
        /// <summary>
        /// filtrarVencidos goes in the query string and is false when the caller leaves it out.
        /// </summary>
        Task<List<DadosContaBanco>> ListarBancos(string email, bool filtrarVencidos = false);
        Task<List<DadosRelacaoContaBanco>> ListarRelacionamentosPorConta(string email);
        Task<List<DadosRelacaoContaBanco>> ListarRelacionamentosPorBanco(int bancoId);
        Task<List<DadosUsuarioBanco>> ListarUsuariosRelacionamentosPorBanco(string email, string bancoIdentificador);
        Task<List<DadosUsuarioBanco>> ListarUsuariosPorId(List<int> listaUsuarioIds);
        Task<List<DadosValidacao>> ValidarBancoEmpresa(DadosBancoEmpresa dados);
        Task<string> SalvarBancoEmpresa(DadosBancoEmpresa dados);
        Task<string> ApagarBancoEmpresa(int bancoId, int empresaId);
        Task<string> SalvarRelacionamento(DadosRelacaoContaBanco dados);
        Task<string> ApagarRelacionamento(int contaId, int bancoId);
        /// <summary>
        /// A null validade is sent as the literal text null in the path.
        /// </summary>
        Task<string> AlterarValidade(string email, int sistema, DateTime? validade);
        Task<string> AlterarPrivilegioConta(int contaId, int bancoId, TipoPrivilegio privilegio);
    }
}
