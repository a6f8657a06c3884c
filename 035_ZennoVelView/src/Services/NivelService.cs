/*
 * Fetches the access levels with their per-device items. It gets a token from the user's
 * credentials, then sends a GET with that token and the selected database id.
 */
using Galnelia.Autenticacao.Client;
using ZennoVel.View.Models;
using System.Collections.Generic;
using System.Net.Http;
using System.Threading.Tasks;

namespace ZennoVel.View.Services
{
    public class NivelService
    {
        private RequisicaoService _requisicaoService;
        private RequisicaoToken _requisicaoToken;

        public NivelService()
        {
            _requisicaoService = new RequisicaoService();
            _requisicaoToken = new RequisicaoToken(new RequisicaoOptions
            {
                ClientId = "2",
                UrlServidorAutenticacao = SessaoService.CaminhoAutenticador
            });
        }

        public async Task<List<Nivel>> ObterListaNiveis(string email, string senha, string banco)
        {
            var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(email, senha, true);
            
            string endPoint = "Niveis/ObterListaNiveisItens";

            // The result is typed as a list of Nivel, whose Itens hold the rules for each device.
            return await _requisicaoService.GetAsync<List<Nivel>>(endPoint, token.AccessToken, banco);
        }

    }
}
