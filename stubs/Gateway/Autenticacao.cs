// Stand-in for the gateway's token service (CaminhoAutenticador): POST /Token (password and refresh_token grants) and POST /ReinvidicacoesToken.
using System;
using System.Collections.Specialized;
using System.Globalization;
using System.Linq;
using System.Net;
using Newtonsoft.Json.Linq;
using static Gateway.Estado;

namespace Gateway
{
    public static class Autenticacao
    {
        private static Estado E => Program.Estado;

        /// <summary>
        /// Form fields as 014 and 033 send them: grant_type, username, password, client_id,
        /// dontCreateRefreshToken (014) or dont_create_refresh_token (033); refresh_token for the
        /// refresh grant. Errors are 400 with error/error_description, which both callers read.
        /// </summary>
        public static void Token(HttpListenerContext ctx, NameValueCollection form)
        {
            lock (E.Sync)
            {
                JObject usuario;
                var grant = form["grant_type"];
                if (grant == "password")
                {
                    usuario = E.Geral["Usuarios"].OfType<JObject>().FirstOrDefault(u => string.Equals(S(u, "Email"), form["username"], StringComparison.OrdinalIgnoreCase));
                    if (usuario == null || S(usuario, "Senha") != form["password"])
                    {
                        Erro(ctx, "invalid_grant", "O e-mail ou a senha estão incorretos.");
                        return;
                    }
                }
                else if (grant == "refresh_token")
                {
                    var refresh = BuscarToken("refresh", form["refresh_token"]);
                    usuario = refresh == null ? null : Usuario(S(refresh, "Email"));
                    if (usuario == null)
                    {
                        Erro(ctx, "invalid_grant", "O refresh token é inválido ou expirou.");
                        return;
                    }
                    // A refresh token is used once; the answer carries a new one.
                    ((JArray)E.Geral["Tokens"]).Remove(refresh);
                }
                else
                {
                    Erro(ctx, "unsupported_grant_type", "Tipo de concessão não suportado.");
                    return;
                }

                var semRefresh = new[] { form["dontCreateRefreshToken"], form["dont_create_refresh_token"] }.Any(v => v != null && (v.Equals("true", StringComparison.OrdinalIgnoreCase) || v == "1"));
                var email = S(usuario, "Email");
                var acesso = NovoToken("access", email, form["client_id"], TimeSpan.FromSeconds(Program.TokenSegundos));
                var novoRefresh = semRefresh ? null : NovoToken("refresh", email, form["client_id"], TimeSpan.FromDays(30));
                E.SalvarGeral();

                Program.Responder(ctx, 200, new JObject
                {
                    ["access_token"] = acesso,
                    ["token_type"] = "bearer",
                    ["expires_in"] = Program.TokenSegundos,
                    ["refresh_token"] = novoRefresh,
                    ["userName"] = email,
                    ["client_id"] = form["client_id"],
                });
            }
        }

        /// <summary>014's BuscarReinvidicacoesTokenAsync posts AccessToken and gets the token's claims back.</summary>
        public static void Reinvidicacoes(HttpListenerContext ctx, NameValueCollection form)
        {
            lock (E.Sync)
            {
                var token = BuscarToken("access", form["AccessToken"]);
                var usuario = token == null ? null : Usuario(S(token, "Email"));
                if (usuario == null)
                {
                    Erro(ctx, "invalid_token", "O token é inválido ou expirou.");
                    return;
                }
                Program.Responder(ctx, 200, new JObject
                {
                    ["email"] = S(usuario, "Email"),
                    ["nome"] = S(usuario, "Nome"),
                    ["client_id"] = S(token, "ClientId"),
                    ["expira"] = S(token, "Expira"),
                    ["bancos"] = new JArray(BancosValidos(usuario).Select(b => S(b, "Identificador"))),
                });
            }
        }

        /// <summary>The user that owns a live access token, or null.</summary>
        public static JObject UsuarioDoToken(string valor)
        {
            lock (E.Sync)
            {
                var token = BuscarToken("access", valor);
                return token == null ? null : Usuario(S(token, "Email"));
            }
        }

        public static JObject Usuario(string email) =>
            E.Geral["Usuarios"].OfType<JObject>().FirstOrDefault(u => string.Equals(S(u, "Email"), email, StringComparison.OrdinalIgnoreCase));

        /// <summary>The user's databases whose Validade has not passed.</summary>
        public static JObject[] BancosValidos(JObject usuario)
        {
            var seus = (P(usuario, "Bancos") as JArray ?? new JArray()).Select(x => x.ToString()).ToList();
            return E.Geral["Bancos"].OfType<JObject>()
                .Where(b => seus.Contains(S(b, "Identificador"), StringComparer.OrdinalIgnoreCase) && DiasRestantes(b) >= 0)
                .ToArray();
        }

        public static int DiasRestantes(JObject banco)
        {
            var validade = S(banco, "Validade");
            if (validade == null) return int.MaxValue;
            return (int)(DateTime.Parse(validade, CultureInfo.InvariantCulture).Date - DateTime.Today).TotalDays;
        }

        private static JObject BuscarToken(string tipo, string valor) =>
            string.IsNullOrEmpty(valor) ? null : E.Geral["Tokens"].OfType<JObject>().FirstOrDefault(t =>
                S(t, "Tipo") == tipo && S(t, "Valor") == valor &&
                DateTime.Parse(S(t, "Expira"), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind) > DateTime.UtcNow);

        private static string NovoToken(string tipo, string email, string clientId, TimeSpan validade)
        {
            var tokens = (JArray)E.Geral["Tokens"];
            foreach (var velho in tokens.OfType<JObject>().Where(t => DateTime.Parse(S(t, "Expira"), CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind) <= DateTime.UtcNow).ToList())
                tokens.Remove(velho);
            var valor = Guid.NewGuid().ToString("N") + Guid.NewGuid().ToString("N");
            tokens.Add(new JObject
            {
                ["Tipo"] = tipo,
                ["Valor"] = valor,
                ["Email"] = email,
                ["ClientId"] = clientId,
                ["Expira"] = DateTime.UtcNow.Add(validade).ToString("o", CultureInfo.InvariantCulture),
            });
            return valor;
        }

        private static void Erro(HttpListenerContext ctx, string erro, string descricao) =>
            Program.Responder(ctx, 400, new JObject { ["error"] = erro, ["error_description"] = descricao });
    }
}
