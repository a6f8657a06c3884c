// Stand-in for the backup web service: File routes on 127.0.0.1, one folder of stored files per client code (x-cod).
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using Newtonsoft.Json.Linq;

namespace WSBackup
{
    /// <summary>
    /// WSBackup.exe [--porta 8094] [--dados DIR] [--limite BYTES] (or WSBACKUP_PORTA, WSBACKUP_DADOS,
    /// WSBACKUP_LIMITE; default limit 10485760). Each client (header x-cod) has DIR/&lt;code&gt;/ with
    /// its files and may keep up to the limit in it.
    /// GET File (list), GET File/ObterTamanhoAtual, GET File/ObterEspacoDisponivel/{name}/{ifExists}/{ifFull},
    /// POST File/{ifExists}/{ifFull} (multipart upload), GET File/{name}, DELETE File/{name}.
    /// </summary>
    public static class Program
    {
        private static readonly object Sync = new object();
        private static string _pasta;
        private static long _limite;

        public static void Main(string[] args)
        {
            string Opcao(string nome, string ambiente, string padrao)
            {
                var i = Array.IndexOf(args, "--" + nome);
                if (i >= 0 && i + 1 < args.Length) return args[i + 1];
                return Environment.GetEnvironmentVariable(ambiente) ?? padrao;
            }

            var porta = int.Parse(Opcao("porta", "WSBACKUP_PORTA", "8094"));
            _pasta = Path.GetFullPath(Opcao("dados", "WSBACKUP_DADOS", "wsbackup-dados"));
            _limite = long.Parse(Opcao("limite", "WSBACKUP_LIMITE", "10485760"));
            Directory.CreateDirectory(_pasta);

            var listener = new HttpListener();
            listener.Prefixes.Add($"http://127.0.0.1:{porta}/");
            listener.Start();
            Console.WriteLine($"WSBackup em http://127.0.0.1:{porta}/ (dados em {_pasta}, limite {_limite})");
            while (true)
            {
                var ctx = listener.GetContext();
                new Thread(() => Atender(ctx)) { IsBackground = true }.Start();
            }
        }

        private static void Atender(HttpListenerContext ctx)
        {
            try
            {
                var seg = ctx.Request.Url.AbsolutePath.Split(new[] { '/' }, StringSplitOptions.RemoveEmptyEntries).Select(WebUtility.UrlDecode).ToArray();
                var codigo = ctx.Request.Headers["x-cod"];
                if (string.IsNullOrEmpty(codigo) || codigo.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0)
                {
                    Responder(ctx, 401, "Código do cliente não informado.");
                    return;
                }
                if (seg.Length == 0 || !seg[0].Equals("File", StringComparison.OrdinalIgnoreCase))
                {
                    Responder(ctx, 404, null);
                    return;
                }
                var pasta = Path.Combine(_pasta, codigo);
                Directory.CreateDirectory(pasta);
                var metodo = ctx.Request.HttpMethod;
                lock (Sync)
                {
                    if (metodo == "GET" && seg.Length == 1)
                        Responder(ctx, 200, new JArray(Arquivos(pasta).Select(f => new JObject { ["nome"] = f.Name, ["tamanho"] = f.Length, ["ultimaAtualizacao"] = f.LastWriteTime })).ToString());
                    else if (metodo == "GET" && seg.Length == 2 && seg[1].Equals("ObterTamanhoAtual", StringComparison.OrdinalIgnoreCase))
                        Responder(ctx, 200, Usado(pasta).ToString());
                    else if (metodo == "GET" && seg.Length == 5 && seg[1].Equals("ObterEspacoDisponivel", StringComparison.OrdinalIgnoreCase))
                        Responder(ctx, 200, Disponivel(pasta, seg[2], seg[3], seg[4]).ToString());
                    else if (metodo == "POST" && seg.Length == 3)
                        Receber(ctx, pasta, seg[1], seg[2]);
                    else if (metodo == "GET" && seg.Length == 2)
                        Enviar(ctx, Path.Combine(pasta, Path.GetFileName(seg[1])));
                    else if (metodo == "DELETE" && seg.Length == 2)
                    {
                        var arquivo = Path.Combine(pasta, Path.GetFileName(seg[1]));
                        if (!File.Exists(arquivo)) { Responder(ctx, 400, "Arquivo não encontrado."); return; }
                        File.Delete(arquivo);
                        Responder(ctx, 200, null);
                    }
                    else
                        Responder(ctx, 404, null);
                }
            }
            catch (Exception ex)
            {
                Console.WriteLine("Erro: " + ex);
                try { Responder(ctx, 500, ex.Message); } catch { }
            }
        }

        private static FileInfo[] Arquivos(string pasta) => new DirectoryInfo(pasta).GetFiles().OrderBy(f => f.LastWriteTimeUtc).ThenBy(f => f.Name).ToArray();

        private static long Usado(string pasta) => Arquivos(pasta).Sum(f => f.Length);

        /// <summary>
        /// Room for a file of that name: the limit less what is kept, plus the file it would replace
        /// (Sobrescrever) and the older files it may delete (ApagarArquivosAntigos).
        /// </summary>
        private static long Disponivel(string pasta, string nome, string seExistir, string seCheio)
        {
            var livre = _limite - Usado(pasta);
            var existente = new FileInfo(Path.Combine(pasta, Path.GetFileName(nome)));
            if (existente.Exists && seExistir.Equals("Sobrescrever", StringComparison.OrdinalIgnoreCase)) livre += existente.Length;
            if (seCheio.Equals("ApagarArquivosAntigos", StringComparison.OrdinalIgnoreCase))
                livre += Arquivos(pasta).Where(f => f.Name != existente.Name).Sum(f => f.Length);
            return livre;
        }

        private static void Receber(HttpListenerContext ctx, string pasta, string seExistir, string seCheio)
        {
            byte[] corpo;
            using (var m = new MemoryStream()) { ctx.Request.InputStream.CopyTo(m); corpo = m.ToArray(); }
            string nome; byte[] dados;
            if (!LerMultipart(ctx.Request.ContentType, corpo, out nome, out dados)) { Responder(ctx, 400, "Arquivo não enviado."); return; }

            var destino = Path.Combine(pasta, Path.GetFileName(nome));
            if (File.Exists(destino) && seExistir.Equals("Renomear", StringComparison.OrdinalIgnoreCase))
            {
                var n = 1;
                do destino = Path.Combine(pasta, $"{Path.GetFileNameWithoutExtension(nome)} ({n++}){Path.GetExtension(nome)}");
                while (File.Exists(destino));
            }
            var substituido = File.Exists(destino) ? new FileInfo(destino).Length : 0;
            if (_limite - Usado(pasta) + substituido < dados.Length)
            {
                if (!seCheio.Equals("ApagarArquivosAntigos", StringComparison.OrdinalIgnoreCase)) { Responder(ctx, 400, "Limite excedido"); return; }
                foreach (var antigo in Arquivos(pasta).Where(f => f.FullName != destino))
                {
                    if (_limite - Usado(pasta) + substituido >= dados.Length) break;
                    antigo.Delete();
                }
                if (_limite - Usado(pasta) + substituido < dados.Length) { Responder(ctx, 400, "Limite excedido"); return; }
            }
            File.WriteAllBytes(destino, dados);
            Responder(ctx, 200, new JObject { ["nome"] = Path.GetFileName(destino), ["tamanho"] = dados.Length }.ToString());
        }

        /// <summary>The first file part of a multipart/form-data body (what WebClient.UploadFile sends).</summary>
        private static bool LerMultipart(string tipo, byte[] corpo, out string nome, out byte[] dados)
        {
            nome = null; dados = null;
            var i = tipo?.IndexOf("boundary=", StringComparison.OrdinalIgnoreCase) ?? -1;
            if (i < 0) return false;
            var fronteira = Encoding.ASCII.GetBytes("--" + tipo.Substring(i + 9).Trim('"'));
            var inicio = Procurar(corpo, fronteira, 0);
            var fimCabecalho = Procurar(corpo, Encoding.ASCII.GetBytes("\r\n\r\n"), inicio);
            if (inicio < 0 || fimCabecalho < 0) return false;
            var cabecalho = Encoding.UTF8.GetString(corpo, inicio, fimCabecalho - inicio);
            var f = cabecalho.IndexOf("filename=\"", StringComparison.OrdinalIgnoreCase);
            if (f < 0) return false;
            nome = cabecalho.Substring(f + 10, cabecalho.IndexOf('"', f + 10) - f - 10);
            var comeco = fimCabecalho + 4;
            var fim = Procurar(corpo, Encoding.ASCII.GetBytes("\r\n").Concat(fronteira).ToArray(), comeco);
            if (fim < 0) return false;
            dados = new byte[fim - comeco];
            Buffer.BlockCopy(corpo, comeco, dados, 0, dados.Length);
            return nome.Length > 0;
        }

        private static int Procurar(byte[] dados, byte[] padrao, int de)
        {
            if (de < 0) return -1;
            for (int i = de; i <= dados.Length - padrao.Length; i++)
            {
                int k = 0;
                while (k < padrao.Length && dados[i + k] == padrao[k]) k++;
                if (k == padrao.Length) return i;
            }
            return -1;
        }

        private static void Enviar(HttpListenerContext ctx, string arquivo)
        {
            if (!File.Exists(arquivo)) { Responder(ctx, 404, null); return; }
            var bytes = File.ReadAllBytes(arquivo);
            ctx.Response.ContentType = "application/octet-stream";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
            Console.WriteLine($"{DateTime.Now:HH:mm:ss} GET {ctx.Request.Url.AbsolutePath} 200");
        }

        private static void Responder(HttpListenerContext ctx, int status, string conteudo)
        {
            ctx.Response.StatusCode = status;
            if (conteudo != null)
            {
                var bytes = Encoding.UTF8.GetBytes(conteudo);
                ctx.Response.ContentType = conteudo.StartsWith("[") || conteudo.StartsWith("{") ? "application/json; charset=utf-8" : "text/plain; charset=utf-8";
                ctx.Response.ContentLength64 = bytes.Length;
                ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            }
            else
                ctx.Response.ContentLength64 = 0;
            ctx.Response.Close();
            Console.WriteLine($"{DateTime.Now:HH:mm:ss} {ctx.Request.HttpMethod} {ctx.Request.Url.AbsolutePath} {status}");
        }
    }
}
