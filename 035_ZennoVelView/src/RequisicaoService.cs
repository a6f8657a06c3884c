/*
 * Sends requests to the gateway under "/api/" and maps their outcomes to results or exceptions.
 * Each call builds its own HttpClient whose handler carries a "banco-selecionado" cookie scoped to
 * the gateway host, and adds a Bearer token when one is given. GET deserializes a 200 body into T,
 * while POST and DELETE accept 200 or 204 and turn a 400 body into a RequisicaoException holding
 * DadosErro entries. WebException is rethrown as is, and other failures become a generic Exception
 * with a Portuguese message.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using ZennoVel.View;
using System.Net;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading.Tasks;

public class RequisicaoService
{
    /// <summary>
    /// A path of "clientes/5" gives gateway + "/api/clientes/5". Only 200 counts as success. Any
    /// other status, a JSON error or a timeout is caught by the outer catch and rethrown as the
    /// generic exception.
    /// </summary>
    public async Task<T> GetAsync<T>(string path, string accessToken, string banco = null, TimeSpan? timeout = null)
    {
        var uri = SessaoService.CaminhoGateway + "/api/" + path;

        // The client is created before the try, so an error while building it (for example a
        // relative CaminhoGateway rejected by new Uri) propagates without being rewrapped.
        using (var httpClient = CreateHttpClient(banco, timeout))
        {
            if (!string.IsNullOrEmpty(accessToken))
            {
                // The header is set only on this short-lived client, and a null or empty token
                // sends no Authorization header.
                httpClient.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", accessToken);
            }

            try
            {
                using (var response = await httpClient.GetAsync(uri))
                {
                    if (response.StatusCode != HttpStatusCode.OK)
                    {
                        throw new Exception("Falha ao comunicar com o servidor");
                    }

                    string responseAsString = await response.Content.ReadAsStringAsync();
                    return JsonConvert.DeserializeObject<T>(responseAsString);
                }
            }
            catch (WebException)
            {
                throw;
            }
            catch (Exception)
            {
                throw new Exception("Falha ao comunicar com o servidor");
            }
        }
    }

    /// <summary>
    /// The payload is serialized before the client exists, so a serialization error escapes without
    /// being wrapped.
    /// </summary>
    public async Task PostAsync(string path, object data, string accessToken, string banco = null)
    {
        var uri = SessaoService.CaminhoGateway + "/api/" + path;
        var stringContent = new StringContent(JsonConvert.SerializeObject(data), Encoding.UTF8, "application/json");

        using (var httpClient = CreateHttpClient(banco))
        {
            if (!string.IsNullOrEmpty(accessToken))
            {
                httpClient.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", accessToken);
            }

            try
            {
                using (var response = await httpClient.PostAsync(uri, stringContent))
                {
                    if (response.StatusCode == HttpStatusCode.BadRequest)
                    {
                        // A 400 body is read as a list of DadosErro so that callers get the
                        // field-level messages.
                        var errors = JsonConvert.DeserializeObject<List<DadosErro>>(await response.Content.ReadAsStringAsync());
                        throw new RequisicaoException(errors);
                    }
                    if (response.StatusCode != HttpStatusCode.OK && response.StatusCode != HttpStatusCode.NoContent)
                    {
                        throw new Exception("Falha ao comunicar com o servidor");
                    }
                }
            }
            catch (RequisicaoException)
            {
                throw;
            }
            catch (WebException)
            {
                throw;
            }
            catch (Exception)
            {
                throw new Exception("Falha ao comunicar com o servidor.");
            }
        }
    }

    /// <summary>
    /// Follows the same status rules as PostAsync, without a request body.
    /// </summary>
    public async Task DeleteAsync(string path, string accessToken, string banco = null)
    {
        var uri = SessaoService.CaminhoGateway + "/api/" + path;

        using (var httpClient = CreateHttpClient(banco))
        {
            if (!string.IsNullOrEmpty(accessToken))
            {
                httpClient.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", accessToken);
            }

            try
            {
                using (var response = await httpClient.DeleteAsync(uri))
                {
                    if (response.StatusCode == HttpStatusCode.BadRequest)
                    {
                        var errors = JsonConvert.DeserializeObject<List<DadosErro>>(await response.Content.ReadAsStringAsync());
                        throw new RequisicaoException(errors);
                    }
                    if (response.StatusCode != HttpStatusCode.OK && response.StatusCode != HttpStatusCode.NoContent)
                    {
                        throw new Exception("Falha ao comunicar com o servidor.");
                    }
                }
            }
            catch (RequisicaoException)
            {
                throw;
            }
            catch (WebException)
            {
                throw;
            }
            catch (Exception)
            {
                throw new Exception("Falha ao comunicar com o servidor.");
            }
        }
    }

    /// <summary>
    /// Without a timeout, the HttpClient default applies. Disposing the client also disposes this
    /// handler and its cookie container.
    /// </summary>
    private HttpClient CreateHttpClient(string banco, TimeSpan? timeout = null)
    {
        var httpClient = new HttpClient(CreateHttpClientHandler(banco));

        if (timeout != null)
        {
            httpClient.Timeout = timeout.Value;
        }

        return httpClient;
    }

    private HttpClientHandler CreateHttpClientHandler(string banco)
    {
        var cookieContainer = new CookieContainer();
        // The cookie domain is the gateway's host, so the cookie is sent only to that host. A null
        // banco is sent as an empty value.
        cookieContainer.Add(new Cookie("banco-selecionado", banco ?? "") { Domain = new Uri(SessaoService.CaminhoGateway).Host });

        HttpClientHandler httpClientHandler = new HttpClientHandler()
        {
            CookieContainer = cookieContainer
        };

        return httpClientHandler;
    }
}

/// <summary>
/// Carries the server's validation errors and leaves the base exception message at its default.
/// </summary>
public class RequisicaoException : Exception
{
    public List<DadosErro> Erros { get; set; }

    public RequisicaoException(List<DadosErro> erros)
    {
        this.Erros = erros;
    }

    /// <summary>
    /// With two errors, the result is a header line, a blank line and one line for each Mensagem.
    /// Propriedade is not shown.
    /// </summary>
    public String ExibirMensagem()
    {
        StringBuilder texto = new StringBuilder();

        texto.AppendLine("Houve um erro ao enviar dados.");
        texto.AppendLine();

        foreach (DadosErro erro in this.Erros)
        {
            texto.AppendLine(erro.Mensagem);
        }

        return texto.ToString();
    }
}

public class DadosErro
{
    /// <summary>
    /// Json.NET fills these by name from each element of the 400 response array.
    /// </summary>
    public string Propriedade { get; set; }
    public string Mensagem { get; set; }
}
