/*
 * Calls the Ponto Web HTTP API with JSON bodies and bearer tokens. Get and Post build a URL from
 * UrlServidor and hand off to FazerRequisicao, which sets the selected-bank, language and token
 * headers, sends the body and turns the response into a RequisicaoHttpResultado.
 * RequisitarTokenAsync logs in with Email and Senha, stores the Token used by every later request,
 * and lists the user's banks. A 401 in FazerRequisicao calls it once to renew the token and then
 * retries the request.
 */
using ExportadorPontoWeb;
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System;
using System.Configuration;
using System.Data;
using System.IO;
using System.Net;
using System.Text;
using System.Threading.Tasks;

public class RequisicaoHttp
{
    #region Fields / Properties

    public string Email { get; set; }

    public string Senha { get; set; }

    public Galnelia.Autenticacao.Client.Token Token { get; set; }

    /// <summary>
    /// A format string whose {0} receives the path passed to Get or Post.
    /// </summary>
    public string UrlServidor { get; set; } = Utils.CaminhoPontoWebIntegracaoExterna;

    public string BancoPontoWebSelecionado { get; set; }

    /// <summary>
    /// Used by ToJson and FromJson so property names go out in camelCase; the login response from
    /// the Toolbar call is read with default settings instead.
    /// </summary>
    private readonly JsonSerializerSettings jsonSettings = new JsonSerializerSettings()
    {
        ContractResolver = new CamelCasePropertyNamesContractResolver()
    };

    #endregion Fields / Properties
    #region Methods

    public RequisicaoHttpResultado Get(string url)
    {
        return FazerRequisicao(RetornarUrl(url), "GET");
    }

    public RequisicaoHttpResultado Post(string url, object dados = null, string queryParam = null)
    {
        return FazerRequisicao(RetornarUrl(url, queryParam), "POST", dados);
    }

    /// <summary>
    /// Método que requisita um novo token
    /// </summary>
    public async Task<DataTable> RequisitarTokenAsync()
    {
        var requisicaoToken = new Galnelia.Autenticacao.Client.RequisicaoToken(new Galnelia.Autenticacao.Client.RequisicaoOptions
        {
            ClientId = "3",
            UrlServidorAutenticacao = ExportadorPontoWeb.Utils.CaminhoAutenticador
        });

        Galnelia.Autenticacao.Client.Token token = await requisicaoToken.BuscarTokenPorSenhaAsync(Email, Senha, true);
        Token = token;

        // The token was fetched just now, so a 401 here is not renewed again (renewing calls this
        // method, which would ask again without end): it yields the expired-validity text and the
        // login returns null instead of a table.
        var resultado = FazerRequisicao(string.Format(ExportadorPontoWeb.Utils.CaminhoPontoWeb, "Toolbar"), "GET", null, false);
        if (resultado.Erro && resultado.MensagemErro == "Todos os bancos estão com a validade expirada. Entre em contato com seu revendedor.")
            return null;

        // Any other error with an empty body is fatal; an error that carries a body, such as a
        // 400, falls through and is parsed as user data.
        if (resultado.Erro && string.IsNullOrEmpty(resultado.Conteudo))
            throw new Exception("Erro ao conectar ao servidor");

        DadosUsuario dadosUsuario = JsonConvert.DeserializeObject<DadosUsuario>(resultado.Conteudo);
        var dataTable = new DataTable();
        dataTable.Columns.Add("Identificador", typeof(string));
        dataTable.Columns.Add("Nome", typeof(string));
        // Builds one row per bank with its identifier and a display name; an unnamed first bank
        // shows as (Meu Banco de Dados) and an unnamed bank at index 2 as Banco 2.
        for (int i = 0; i < dadosUsuario.listaBancos.Count; i++)
        {
            var identificador = dadosUsuario.listaBancos[i].identificador;
            var nome = dadosUsuario.listaBancos[i].nome;
            var dr = dataTable.NewRow();
            dr["Identificador"] = identificador;

            if (string.IsNullOrEmpty(nome))
            {
                if (i == 0)
                    dr["Nome"] = "(Meu Banco de Dados)";
                else
                    dr["Nome"] = "Banco " + i;
            }
            else
                dr["Nome"] = nome;

            dataTable.Rows.Add(dr);
        }


        return dataTable;
    }

    public string ToJson(object obj)
    {
        return JsonConvert.SerializeObject(obj, jsonSettings);
    }

    public T FromJson<T>(string json)
    {
        return JsonConvert.DeserializeObject<T>(json, jsonSettings);
    }

    private string RetornarUrl(string path, string queryString = null)
    {
        // With path Empresa and queryString id=5, the result is UrlServidor with {0} replaced by
        // Empresa, followed by ?id=5; an empty queryString adds no question mark.
        string url = string.Format(UrlServidor, path);

        if (!string.IsNullOrEmpty(queryString))
            url += "?" + queryString;

        return url;
    }

    private RequisicaoHttpResultado FazerRequisicao(string url, string verbo)
    {
        return FazerRequisicao(url, verbo, null, true);
    }

    private RequisicaoHttpResultado FazerRequisicao(string url, string verbo, object dados, bool tentarAtualizarToken = true)
    {
        var request = (HttpWebRequest)WebRequest.Create(url);

        // The timeout, in milliseconds, comes from the TimeoutRequisicao app setting.
        request.Timeout = Convert.ToInt32(ConfigurationManager.AppSettings["TimeoutRequisicao"]);
        request.Headers["galneliabancoselecionado"] = BancoPontoWebSelecionado;
        request.Headers["Accept-Language"] = BuscarIdioma();
        request.Headers["galneliaponto4"] = "true";

        // Before the first login Token is null and no Authorization header is sent.
        if (Token != null)
            request.Headers["Authorization"] = "Bearer " + Token.AccessToken;

        request.ContentType = "application/json; charset=utf-8";
        request.ServicePoint.Expect100Continue = false;
        // A zero length is declared for requests without a body, such as GET; it is replaced below
        // when data is serialized.
        request.ContentLength = 0;
        request.Method = verbo;

        try
        {
            if (dados != null)
            {
                var dadosJson = ToJson(dados);
                var dadosEnviar = Encoding.UTF8.GetBytes(dadosJson);
                request.ContentLength = dadosEnviar.Length;

                using (var stream = request.GetRequestStream())
                {
                    stream.Write(dadosEnviar, 0, dadosEnviar.Length);
                }
            }
        }
        catch (WebException)
        {
            // A failure while opening or writing the request body returns the generic
            // communication error without trying to read a response.
            return RequisicaoHttpResultado.ComErro("Houve um erro na comunicação com o servidor.");
        }

        HttpWebResponse response = null;
        string conteudo = "";

        try
        {
            response = (HttpWebResponse)request.GetResponse();
            conteudo = VerificarResposta(response);
        }
        catch (WebException ex)
        {
            // No response at all, such as a refused connection or a timeout, gives the generic
            // communication error.
            if (ex.Response == null)
                return RequisicaoHttpResultado.ComErro("Houve um erro na comunicação com o servidor.");

            response = (HttpWebResponse)ex.Response;
            // Only a 400 body is read, so the caller can see the server's message in Conteudo;
            // other error bodies stay unread.
            if (response.StatusCode == HttpStatusCode.BadRequest)
                conteudo = VerificarResposta(response);

            if (response.StatusCode == HttpStatusCode.Unauthorized)
            {
                // The 401 is closed before the token is renewed, so its connection goes back to the pool.
                response.Close();
                if (tentarAtualizarToken)
                {
                    // Blocks on the async login, then retries once with tentarAtualizarToken
                    // false, so a second 401 returns the expired-validity message instead of
                    // renewing again.
                    RequisitarTokenAsync().Wait();
                    return FazerRequisicao(url, verbo, dados, false);
                }
                else
                    return RequisicaoHttpResultado.ComErro("Todos os bancos estão com a validade expirada. Entre em contato com seu revendedor.");
            }
        }

        // Only 200 and 204 count as success; other statuses, which reach here through the catch,
        // become an error text such as 404 - Not Found.
        if (response.StatusCode == HttpStatusCode.OK || response.StatusCode == HttpStatusCode.NoContent)
            return RequisicaoHttpResultado.ComConteudo(conteudo);
        else
        {
            var retorno = RequisicaoHttpResultado.ComErro(Convert.ToInt32(response.StatusCode).ToString() + " - " + response.StatusDescription);
            // An error body that was not read is released here, once its status is taken.
            response.Close();

            // conteudo holds the 400 body when there was one and is otherwise the empty string it
            // started as.
            if (conteudo != null)
                retorno.Conteudo = conteudo;

            return retorno;
        }
    }

    private string VerificarResposta(HttpWebResponse response)
    {
        using (var sr = new StreamReader(response.GetResponseStream()))
            return sr.ReadToEnd();
    }

    /// <summary>
    /// Maps the translator's language to the Accept-Language header: PT to pt-BR, EN to en-US, and
    /// any other language to es.
    /// </summary>
    private string BuscarIdioma()
    {
        switch (ExportadorPontoWeb.Utils.Tradutor.Idioma)
        {
            case Galnelia.Traducao.Idiomas.PT:
                return "pt-BR";
            case Galnelia.Traducao.Idiomas.EN:
                return "en-US";
            default:
                return "es";
        }
    }

    #endregion Methods

    #region DadosUsuario

    /// <summary>
    /// Shape of the Toolbar response; only listaBancos is read by RequisitarTokenAsync.
    /// </summary>
    private class DadosUsuario
    {
        public string nome { get; set; }
        public string email { get; set; }
        public int revendaId { get; set; }
        public System.Collections.Generic.List<DadosBanco> listaBancos { get; set; }
        public string limitePessoasBanco { get; set; }
    }

    /// <summary>
    /// This nested DadosBanco hides ExportadorPontoWeb.DadosBanco inside RequisicaoHttp, so
    /// listaBancos holds these bank entries, not database settings.
    /// </summary>
    private class DadosBanco
    {
        public string identificador { get; set; }
        public string nome { get; set; }
        public int? diasRestantesValidade { get; set; }
    }

    #endregion
}
