// Stand-in for the web gateway and its token service: one HttpListener on 127.0.0.1 serving /Token, /ReinvidicacoesToken, /api/… and /signalr/….
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using Newtonsoft.Json.Linq;

namespace Gateway
{
    public static class Program
    {
        public static Estado Estado;
        public static int TokenSegundos;

        /// <summary>
        /// Settings: --porta N (GATEWAY_PORTA, default 8090), --dados DIR (GATEWAY_DADOS, default ./gateway-dados),
        /// --semente FILE (GATEWAY_SEMENTE, default Gateway.seed.json beside the exe), --token-segundos N
        /// (GATEWAY_TOKEN_SEGUNDOS, default 3600).
        /// </summary>
        public static void Main(string[] args)
        {
            string Opcao(string nome, string ambiente, string padrao)
            {
                var i = Array.IndexOf(args, "--" + nome);
                if (i >= 0 && i + 1 < args.Length) return args[i + 1];
                return Environment.GetEnvironmentVariable(ambiente) ?? padrao;
            }

            var porta = int.Parse(Opcao("porta", "GATEWAY_PORTA", "8090"));
            var dados = Path.GetFullPath(Opcao("dados", "GATEWAY_DADOS", "gateway-dados"));
            var semente = Opcao("semente", "GATEWAY_SEMENTE", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Gateway.seed.json"));
            TokenSegundos = int.Parse(Opcao("token-segundos", "GATEWAY_TOKEN_SEGUNDOS", "3600"));
            Estado = new Estado(dados, semente);

            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{porta}/");
            listener.Start();
            Hub.IniciarLimpeza();
            Console.WriteLine($"Gateway em http://127.0.0.1:{porta}/ (dados em {dados})");

            while (true)
            {
                var ctx = listener.GetContext();
                // One thread per request: long polls wait inside their handler.
                new Thread(() => Atender(ctx)) { IsBackground = true }.Start();
            }
        }

        private static void Atender(HttpListenerContext ctx)
        {
            try
            {
                var segmentos = ctx.Request.Url.AbsolutePath.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries);
                var consulta = LerConsulta(ctx.Request.Url.Query);
                string corpo;
                using (var leitor = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) corpo = leitor.ReadToEnd();
                var primeiro = segmentos.Length > 0 ? segmentos[0].ToLowerInvariant() : "";

                if (primeiro == "signalr")
                    Hub.Atender(ctx, segmentos.Length > 1 ? segmentos[1].ToLowerInvariant() : "", consulta, corpo);
                else if (primeiro == "token" && ctx.Request.HttpMethod == "POST")
                    Autenticacao.Token(ctx, LerConsulta(corpo));
                else if (primeiro == "reinvidicacoestoken" && ctx.Request.HttpMethod == "POST")
                    Autenticacao.Reinvidicacoes(ctx, LerConsulta(corpo));
                else if (primeiro == "api")
                    Api.Atender(ctx, segmentos.Skip(1).ToArray(), consulta, corpo);
                else if (primeiro == "download" && segmentos.Length == 2)
                    Download(ctx, segmentos[1]);
                else if (primeiro == "" && ctx.Request.HttpMethod == "GET")
                    Responder(ctx, 200, "Gateway", "text/plain");
                else
                    Responder(ctx, 404, null);
            }
            catch (Exception ex)
            {
                Console.WriteLine("Erro: " + ex);
                try { Responder(ctx, 500, new JObject { ["Message"] = ex.Message }); } catch { }
            }
        }

        /// <summary>Serves a file put in &lt;dados&gt;/downloads (037's CaminhoDownloadAgente).</summary>
        private static void Download(HttpListenerContext ctx, string nome)
        {
            var arquivo = Path.Combine(Estado.PastaDownloads, Path.GetFileName(nome));
            if (!File.Exists(arquivo)) { Responder(ctx, 404, null); return; }
            var bytes = File.ReadAllBytes(arquivo);
            ctx.Response.ContentType = "application/octet-stream";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        /// <summary>Parses a query string or a form-urlencoded body; repeated keys keep every value.</summary>
        public static NameValueCollection LerConsulta(string texto)
        {
            var resultado = new NameValueCollection(StringComparer.OrdinalIgnoreCase);
            foreach (var par in (texto ?? "").TrimStart('?').Split('&'))
            {
                if (par.Length == 0) continue;
                var i = par.IndexOf('=');
                var chave = WebUtility.UrlDecode(i < 0 ? par : par.Substring(0, i));
                resultado.Add(chave, i < 0 ? "" : WebUtility.UrlDecode(par.Substring(i + 1)));
            }
            return resultado;
        }

        public static void Responder(HttpListenerContext ctx, int status, object conteudo, string tipo = "application/json; charset=utf-8")
        {
            ctx.Response.StatusCode = status;
            if (conteudo != null)
            {
                var bytes = Encoding.UTF8.GetBytes(conteudo is JToken t ? t.ToString(Newtonsoft.Json.Formatting.None) : conteudo.ToString());
                ctx.Response.ContentType = tipo;
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            }
            else
            {
                ctx.Response.ContentLength64 = 0;
            }
            ctx.Response.Close();
            if (!(ctx.Request.Url.AbsolutePath.StartsWith("/signalr/", StringComparison.OrdinalIgnoreCase) && ctx.Request.Url.AbsolutePath.EndsWith("poll", StringComparison.OrdinalIgnoreCase)))
                Console.WriteLine($"{DateTime.Now:HH:mm:ss} {ctx.Request.HttpMethod} {ctx.Request.Url.PathAndQuery.Split('?')[0]} {status}");
        }
    }
}
