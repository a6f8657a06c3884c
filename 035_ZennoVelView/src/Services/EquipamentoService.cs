/*
 * Queries the gateway for a customer's devices and for a device model's settings. Each call first
 * gets an access token using the user's email and password, from the authentication server address
 * held in SessaoService. It then sends a GET through RequisicaoService with that token and the
 * selected database id.
 */
using Galnelia.Autenticacao.Client;
using ZennoVel.View.Models;
using System.Collections.Generic;
using System.Net.Http;
using System.Threading.Tasks;

namespace ZennoVel.View.Services
{
    public class EquipamentoService
    {
        private RequisicaoService _requisicaoService;
        private RequisicaoToken _requisicaoToken;

        public EquipamentoService()
        {
            _requisicaoService = new RequisicaoService();
            // Built once per service, so both methods use the same token client and authentication
            // address.
            _requisicaoToken = new RequisicaoToken(new RequisicaoOptions
            {
                ClientId = "2",
                UrlServidorAutenticacao = SessaoService.CaminhoAutenticador
            });
        }

        /// <summary>
        /// Retorna os equipamentos do cliente 
        /// </summary>
        /// <param name="email"></param>
        /// <param name="senha"></param>
        /// <returns></returns>
        public async Task<List<Equipamento>> ListarEquipamentosAsync(string email, string senha, string banco)
        {
            var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(email, senha, true);

            return await _requisicaoService.GetAsync<List<Equipamento>>("equipamentos", token.AccessToken, banco);
        }

        /// <summary>
        /// Busca os dados do modelo do equipamento
        /// </summary>
        /// <param name="equipamentoId"></param>
        /// <returns></returns>
        public async Task<EquipamentoModelo> BuscarDadosModelo(int equipamentoId, string email, string senha, string banco)
        {
            var token = await _requisicaoToken.BuscarTokenPorSenhaAsync(email, senha, true);

            // Device id 7 gives Equipamentos/VerificarConfiguracoesModeloEquipamento?id=7.
            var endPoint = string.Format("Equipamentos/VerificarConfiguracoesModeloEquipamento?id={0}", equipamentoId);

            return await _requisicaoService.GetAsync<EquipamentoModelo>(endPoint, token.AccessToken, banco);
        }

    }
}
