/*
 * Client for the /InformacoesBancos endpoints. Two calls post facts about a bank and ignore the
 * reply. The other two look a bank up by identificador or by bancoId and map the JSON reply by
 * hand into DadosVerificarBancoExistente. All four go through one Requisicao built from the given
 * options.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Threading.Tasks;


namespace Galnelia.Autenticacao.Client
{
    public class RequisicaoInformacoesBancos
    {
        private readonly Requisicao requisicao;

        public RequisicaoInformacoesBancos(RequisicaoOptions options)
        {
            this.requisicao = new Requisicao(options);
        }

        public async Task InformarDadosBancoAsync(string identificador, long tamanho, string ipUltimoLogin)
        {
            // The anonymous object's property names become the form field names, so renaming a
            // variable here changes what the server receives.
            var dados = new { identificador, tamanho, ipUltimoLogin };
            await this.requisicao.FazerRequisicaoAsync("/InformacoesBancos", "POST", dados);
        }
        public async Task InformarBackupAsync(string identificador, string usuario, string computador, int tipoRestauracao)
        {
            // Same pattern; tipoRestauracao is sent as its decimal text.
            var dados = new { identificador, usuario, computador, tipoRestauracao };
            await this.requisicao.FazerRequisicaoAsync("/InformacoesBancos/InformarBackup", "POST", dados);
        }

        public async Task<DadosVerificarBancoExistente> VerificarBancoExistente(string identificador)
        {
            // ConfigureAwait(false) lets the parsing continue without returning to the caller's
            // context.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/InformacoesBancos/{identificador}", "GET", null).ConfigureAwait(false);
            // A reply that is not a JSON object fails this cast with InvalidCastException, which
            // is not wrapped as RequisicaoException.
            JObject obj = (JObject)JsonConvert.DeserializeObject(resposta);

            // Names are matched exactly in camel case. Only documento and configEspecial are
            // checked for absence; the other five are read without a null check. plano is read as
            // a byte, and the cast does not check it against the enum members.
            var dados = new DadosVerificarBancoExistente()
            {
                Erro = obj.GetValue("erro").Value<string>(),
                Tipo = obj.GetValue("tipo").Value<int>(),
                Nome = obj.GetValue("nome").Value<string>(),
                Identificador = obj.GetValue("identificador").Value<string>(),
                Plano = (DadosVerificarBancoExistente.TipoPlano)obj.GetValue("plano").Value<byte>(),
                Documento = obj.GetValue("documento") == null ? null : obj.GetValue("documento").Value<string>(),
                ConfigEspecial = obj.GetValue("configEspecial") == null ? null : obj.GetValue("configEspecial").Value<string>()
            };
            return dados;
        }
        public async Task<DadosVerificarBancoExistente> VerificarBancoExistente(int bancoId)
        {
            // Same mapping as the identificador overload; change both together.
            var resposta = await this.requisicao.FazerRequisicaoAsync($"/InformacoesBancos/PorBancoId/" + bancoId, "GET", null).ConfigureAwait(false);
            JObject obj = (JObject)JsonConvert.DeserializeObject(resposta);

            var dados = new DadosVerificarBancoExistente()
            {
                Erro = obj.GetValue("erro").Value<string>(),
                Tipo = obj.GetValue("tipo").Value<int>(),
                Nome = obj.GetValue("nome").Value<string>(),
                Identificador = obj.GetValue("identificador").Value<string>(),
                Plano = (DadosVerificarBancoExistente.TipoPlano)obj.GetValue("plano").Value<byte>(),
                Documento = obj.GetValue("documento") == null ? null : obj.GetValue("documento").Value<string>(),
                ConfigEspecial = obj.GetValue("configEspecial") == null ? null : obj.GetValue("configEspecial").Value<string>()
            };
            return dados;
        }
    }
}
