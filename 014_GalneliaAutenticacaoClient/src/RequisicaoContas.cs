/*
 * Typed client for the /ContasGalnelia endpoints. Each method builds a path or query string and
 * passes it, with an HTTP verb and an optional payload, to the shared Requisicao. It then either
 * returns the raw body or deserializes it with one camel-case JsonSerializerSettings. Payload
 * objects go out as form fields and identifiers as path segments. BuscarConta(int) and
 * ValidarBancoUsuarioComSenha exist only on this class, not on IRequisicaoContas.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System;
using System.Collections.Generic;
using System.Threading.Tasks;

namespace Galnelia.Autenticacao.Client
{
    public class RequisicaoContas : IRequisicaoContas
    {
        /// <summary>
        /// Built once from the options; every call shares its base URL, header and timeout.
        /// </summary>
        private readonly Requisicao requisicao;
        /// <summary>
        /// Camel-case settings reused for every reply this class deserializes.
        /// </summary>
        private readonly JsonSerializerSettings jsonSettings;

        public RequisicaoContas(RequisicaoOptions options)
        {
            this.requisicao = new Requisicao(options);
            this.jsonSettings = new JsonSerializerSettings() { ContractResolver = new CamelCasePropertyNamesContractResolver() };
        }

        public async Task<string> SalvarConta(DadosConta dados)
        {
            // DadosConta properties become form fields under their own names, for example
            // Tipo=Revenda; the reply body is returned unparsed.
            return await this.requisicao.FazerRequisicaoAsync("/ContasGalnelia", "POST", dados);
        }
        public async Task<string> ApagarConta(string email)
        {
            // The email is placed into the path verbatim.
            return await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/{email}", "DELETE", null);
        }
        public async Task<DadosConta> BuscarConta(string email)
        {
            // A reply of JSON null yields a null DadosConta.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/{email}", "GET", null);
            var dados = JsonConvert.DeserializeObject<DadosConta>(resposta, this.jsonSettings);
            return dados;
        }
        /// <summary>
        /// Looks up by numeric id through the BuscarPorId route; this overload is not part of
        /// IRequisicaoContas.
        /// </summary>
        public async Task<DadosConta> BuscarConta(int id)
        {
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/BuscarPorId/{id}", "GET", null);
            var dados = JsonConvert.DeserializeObject<DadosConta>(resposta, this.jsonSettings);
            return dados;
        }
        public async Task<List<DadosConta>> ListarContas()
        {
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia", "GET", null);
            // A JSON array is expected; an empty array gives an empty list.
            var dados = JsonConvert.DeserializeObject<List<DadosConta>>(resposta, this.jsonSettings);
            return dados;
        }
        /// <summary>
        /// Same reply shape as ListarContas, limited to one revendaId.
        /// </summary>
        public async Task<List<DadosConta>> ListarContas(int revendaId)
        {
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/ListarPorRevenda/{revendaId}", "GET", null);
            var dados = JsonConvert.DeserializeObject<List<DadosConta>>(resposta, this.jsonSettings);
            return dados;
        }
        public async Task<List<DadosContaBanco>> ListarBancos(string email, bool filtrarVencidos = false)
        {
            // The bool is formatted by interpolation, so false is sent as filtrarVencidos=False.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/ListarBancos/{email}?filtrarVencidos={filtrarVencidos}", "GET", null);
            var dados = JsonConvert.DeserializeObject<List<DadosContaBanco>>(resposta, this.jsonSettings);
            return dados;
        }
        public async Task<DadosVerificarBancoConta> ValidarBancoUsuarioComSenha(int bancoId, string email, string senha)
        {
            // Email and password sit in the query string and are escaped with
            // Uri.EscapeDataString; bancoId is an int and is inserted as is.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/ValidarBancoUsuarioComSenha?bancoId={bancoId}&email={Uri.EscapeDataString(email)}&senha={Uri.EscapeDataString(senha)}", "GET", null);
            var dados = JsonConvert.DeserializeObject<DadosVerificarBancoConta>(resposta, this.jsonSettings);
            return dados;
        }

        public async Task<List<DadosRelacaoContaBanco>> ListarRelacionamentosPorConta(string email)
        {
            // Relationships are looked up by email here and by bancoId in the next method.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/RelacionamentoPorConta/{email}", "GET", null);
            var dados = JsonConvert.DeserializeObject<List<DadosRelacaoContaBanco>>(resposta, this.jsonSettings);
            return dados;
        }
        public async Task<List<DadosRelacaoContaBanco>> ListarRelacionamentosPorBanco(int bancoId)
        {
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/RelacionamentoPorBanco/{bancoId}", "GET", null);
            var dados = JsonConvert.DeserializeObject<List<DadosRelacaoContaBanco>>(resposta, this.jsonSettings);
            return dados;
        }

        public async Task<List<DadosUsuarioBanco>> ListarUsuariosRelacionamentosPorBanco(string email, string bancoIdentificador)
        {
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/UsuariosRelacionamentoPorBanco/{email}/{bancoIdentificador}", "GET", null);
            var dados = JsonConvert.DeserializeObject<List<DadosUsuarioBanco>>(resposta, this.jsonSettings);
            return dados;
        }
        public async Task<List<DadosUsuarioBanco>> ListarUsuariosPorId(List<int> listaUsuarioIds)
        {
            // Ids are joined with commas, so [3, 7, 12] becomes UsuariosPorIds/3,7,12; an empty
            // list leaves the path ending in a slash, and a null list throws in string.Join before
            // any request is made.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/UsuariosPorIds/{string.Join(",", listaUsuarioIds)}", "GET", null);
            var dados = JsonConvert.DeserializeObject<List<DadosUsuarioBanco>>(resposta, this.jsonSettings);
            return dados;
        }

        public async Task<List<DadosValidacao>> ValidarBancoEmpresa(DadosBancoEmpresa dados)
        {
            // Posts the same form fields as SalvarBancoEmpresa and returns the server's property
            // and message pairs.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/ValidarBancoEmpresa", "POST", dados);
            var valores = JsonConvert.DeserializeObject<List<DadosValidacao>>(resposta, this.jsonSettings);
            return valores;
        }
        public async Task<string> SalvarBancoEmpresa(DadosBancoEmpresa dados)
        {
            return await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/SalvarBancoEmpresa", "POST", dados);
        }
        public async Task<string> ApagarBancoEmpresa(int bancoId, int empresaId)
        {
            // Both ids are path segments; the raw body is returned.
            return await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/ApagarBancoEmpresa/{bancoId}/{empresaId}", "DELETE", null);
        }

        public async Task<string> SalvarRelacionamento(DadosRelacaoContaBanco dados)
        {
            return await this.requisicao.FazerRequisicaoAsync("/ContasGalnelia/RelacionamentoSalvar", "POST", dados);
        }
        public async Task<string> ApagarRelacionamento(int contaId, int bancoId)
        {
            return await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/RelacionamentoApagar/{contaId}/{bancoId}", "DELETE", null);
        }

        public async Task<string> AlterarValidade(string email, int sistema, DateTime? validade)
        {
            // Formats the date as four-digit year, month and day joined by hyphens, and falls back
            // to the text null, so clearing the validity ends the path in /{sistema}/null.
            string dataValidade = validade?.ToString("yyyy-MM-dd") ?? "null";

            return await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/AlterarValidade/{email}/{sistema}/{dataValidade}", "GET", null);
        }
        public async Task<string> AlterarPrivilegioConta(int contaId, int bancoId, TipoPrivilegio privilegio)
        {
            // The enum is interpolated by name, so TipoPrivilegio.Owner sends Owner rather than 1
            // in the path.
            return await this.requisicao.FazerRequisicaoAsync($"/ContasGalnelia/RelacionamentoAlterarPrivilegio/{contaId}/{bancoId}/{privilegio}", "PUT", null);
        }

    }
}
