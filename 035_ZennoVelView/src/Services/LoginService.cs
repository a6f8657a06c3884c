using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Galnelia.Autenticacao.Client;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Threading.Tasks;

namespace ZennoVel.View.Services
{
    public class LoginService
    {
        private RequisicaoToken _requisicaoToken;

        public LoginService()
        {
            _requisicaoToken = new RequisicaoToken(new RequisicaoOptions
            {
                ClientId = "2",
                UrlServidorAutenticacao = SessaoService.CaminhoAutenticador
            });
        }

        public async Task Login(string email, string senha)
        {
            var requisicaoService = new RequisicaoService();

            var config = ConfiguracaoService.BuscarConfiguracao();

            // Tenta fazer o login e recuperar as informações...
            var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(email, senha, true);

            var toolbar = await requisicaoService.GetAsync<JObject>("toolbar", token.AccessToken);

            // Configura o banco como null porque podem ter usuários iguais nos bancos e então vai dar erro ao salvar o config.json
            // Será exibido um alerta para selecionar o banco novamente...
            if(config.Email != email)
            {
                config.BancoId = null;
                config.EquipamentoId = 0;
            }

            // Salva o nome e o email da pessoa no config
            config.Nome = toolbar.Value<string>("nome");
            config.Email = email;
            config.Senha = senha;
        }

        /// <summary>
        /// Retorna os bancos do cliente 
        /// </summary>
        /// <param name="email"></param>
        /// <param name="senha"></param>
        /// <returns></returns>
        public async Task<DataTable> RequisitarBancosUsuario(string email, string senha)
        {
            var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(email, senha, true);

            var requisicao = new RequisicaoService();

            var toolbarProp = await requisicao.GetAsync<JObject>("toolbar", token.AccessToken);

            var toolBar = JsonConvert.DeserializeObject<ToolbarDTO>(toolbarProp.ToString());

            var tabela = new DataTable();

            tabela.Columns.Add("Identificador", typeof(string));
            tabela.Columns.Add("Nome", typeof(string));

            for (var i = 0; i < toolBar.ListaBancos.Count; i++)
            {
                DataRow row = tabela.NewRow();
                var itemPar = toolBar.ListaBancos.ElementAt(i);
                var valor = itemPar.Key;
                var desc = itemPar.Value;
                row["Identificador"] = valor;
                row["Nome"] = desc;
                tabela.Rows.Add(row);
            }

            return tabela;
        }

        public class ToolbarDTO
        {
            public Dictionary<string, string> ListaBancos { get; set; }
        }

    }
}
