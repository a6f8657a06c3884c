/*
 * Requests tokens from /Token and posts access tokens to /ReinvidicacoesToken. Both public token
 * methods build a form payload with a grant_type and the ClientId from the options.
 * BuscarTokenAsync then posts that payload and maps the JSON reply into Token. On a 400 reply, the
 * server's error_description becomes the exception message, and other failures pass through with
 * their original status and content.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Net;
using System.Threading.Tasks;

namespace Galnelia.Autenticacao.Client
{
    public class RequisicaoToken
    {
        private readonly Requisicao requisicao;

        public RequisicaoToken(RequisicaoOptions options)
        {
            this.requisicao = new Requisicao(options);
        }

        public async Task<Token> BuscarTokenPorSenhaAsync(string usuario, string senha, bool dontCreateRefreshToken = true, bool usarCookie = false)
        {
            // These property names are the form field names /Token receives;
            // dontCreateRefreshToken is sent as True or False.
            var dados = new
            {
                grant_type = "password",
                username = usuario,
                password = senha,
                client_id = requisicao.Options.ClientId,
                dontCreateRefreshToken = dontCreateRefreshToken,
            };

            return await BuscarTokenAsync(dados);
        }
        public async Task<Token> BuscarTokenPorRefreshTokenAsync(string refreshToken)
        {
            // The refresh grant sends only the refresh token and client_id.
            var dados = new
            {
                grant_type = "refresh_token",
                refresh_token = refreshToken,
                client_id = requisicao.Options.ClientId,
            };

            return await BuscarTokenAsync(dados);
        }

        public async Task<string> BuscarReinvidicacoesTokenAsync(string accessToken)
        {
            try
            {
                // Sent as the single form field AccessToken; the raw reply body is returned.
                var dados = new { AccessToken = accessToken };
                var resposta = await this.requisicao.FazerRequisicaoAsync("/ReinvidicacoesToken", "POST", dados);
                return resposta;
            }
            catch (RequisicaoException ex)
            {
                // Unlike BuscarTokenAsync, the replacement exception keeps only the message and
                // inner exception, so its StatusCode is 0 and its Content null.
                if (ex.StatusCode == HttpStatusCode.BadRequest)
                {
                    JObject err = (JObject)JsonConvert.DeserializeObject(ex.Content);
                    string msg = err.GetValue("error_description").Value<string>();

                    throw new RequisicaoException(msg, ex);
                }
                else
                {
                    throw ex;
                }
            }
        }

        private async Task<Token> BuscarTokenAsync(object dados)
        {
            try
            {
                var resposta = await this.requisicao.FazerRequisicaoAsync("/Token", "POST", dados);

                // token_type, access_token, refresh_token and expires_in are all read without a
                // null check, and expires_in must parse as an int.
                JObject obj = (JObject)JsonConvert.DeserializeObject(resposta);
                var token = new Token
                {
                    TokenType = obj.GetValue("token_type").Value<string>(),
                    AccessToken = obj.GetValue("access_token").Value<string>(),
                    RefreshToken = obj.GetValue("refresh_token").Value<string>(),
                    ExpiresIn = obj.GetValue("expires_in").Value<int>(),
                };
                return token;
            }
            catch (RequisicaoException ex)
            {
                if (ex.StatusCode == HttpStatusCode.BadRequest)
                {
                    // Expects a 400 body to be a JSON object with error_description; StatusCode
                    // and Content are copied so callers can still inspect them.
                    JObject err = (JObject)JsonConvert.DeserializeObject(ex.Content);
                    string msg = err.GetValue("error_description").Value<string>();

                    throw new RequisicaoException(msg, ex)
                    {
                        StatusCode = ex.StatusCode,
                        Content = ex.Content,
                    };
                }
                else
                {
                    throw ex;
                }
            }
        }
    }
}
