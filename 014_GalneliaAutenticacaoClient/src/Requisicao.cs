/*
 * Sends one HTTP request to the authentication server and returns the response body as text.
 * FazerRequisicaoAsync joins the base URL and the endpoint, applies process-wide TLS, proxy and
 * certificate settings, encodes any payload object as a form body by reflection, and waits for the
 * reply under the configured timeout. Every failure inside it leaves as RequisicaoException, which
 * carries the status code and body when the server replied.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Serialization;
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Reflection;
using System.Threading.Tasks;

namespace Galnelia.Autenticacao.Client
{
    public class Requisicao
    {
        public RequisicaoOptions Options { get; set; }

        public Requisicao(RequisicaoOptions options)
        {
            Options = options;
        }
        public async Task<string> FazerRequisicaoAsync(string endpoint, string method, object dados)
        {
            try
            {
                ConfigureConnectionSecurity();

                string url = Options.UrlServidorAutenticacao;
                // A base ending in / joined to an endpoint starting with / drops one slash, so x/
                // plus /Token gives x/Token; when neither side has a slash, none is added.
                url += url.EndsWith("/") && endpoint.StartsWith("/") ? endpoint.Substring(1) : endpoint;

                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(url);
                request.Proxy = WebRequest.DefaultWebProxy;
                request.Method = method;
                request.KeepAlive = false;

                if (!string.IsNullOrEmpty(Options.CodigoGalneliaInterno))
                {
                    request.Headers["X-CodigoGalneliaInterno"] = Options.CodigoGalneliaInterno;
                }

                // GET and DELETE callers pass null, so no body or content type is sent.
                if (dados != null)
                {
                    string body = EncodeFormUrlEncoded(dados);
                    request.ContentType = "application/x-www-form-urlencoded";
                    request.ContentLength = body.Length;

                    using (var requestStream = await request.GetRequestStreamAsync())
                    using (var streamWriter = new StreamWriter(requestStream))
                    {
                        await streamWriter.WriteAsync(body);
                        await streamWriter.FlushAsync();
                    }
                }

                try
                {
                    // WithTimeout races the response against TimeoutRequisicao milliseconds and
                    // calls request.Abort on expiry; its generic timeout exception is then wrapped
                    // by the outer catch.
                    using (WebResponse response = await request.GetResponseAsync().WithTimeout(Options.TimeoutRequisicao, request.Abort))
                    using (StreamReader streamReader = new StreamReader(response.GetResponseStream()))
                    {
                        return await streamReader.ReadToEndAsync();
                    }
                }
                catch (WebException ex)
                {
                    // No response means the server never replied; the exception is rethrown and
                    // then wrapped with StatusCode left at 0 and Content at null.
                    if (ex.Response == null)
                        throw;

                    // HTTP error statuses arrive with a response, whose status and body are copied
                    // so that callers such as RequisicaoToken can read them.
                    using (HttpWebResponse response = (HttpWebResponse)ex.Response)
                    using (StreamReader streamReader = new StreamReader(response.GetResponseStream()))
                    {
                        RequisicaoException exGalnelia = new RequisicaoException("Houve um erro na comunicação com o servidor", ex)
                        {
                            StatusCode = response.StatusCode,
                            Content = await streamReader.ReadToEndAsync(),
                        };
                        throw exGalnelia;
                    }
                }
            }
            catch (RequisicaoException)
            {
                throw;
            }
            catch (Exception ex)
            {
                throw new RequisicaoException("Houve um erro na comunicação com o servidor", ex);
            }
        }

        /// <summary>
        /// Sets static ServicePointManager and default-proxy values, so they apply to every request
        /// in the process.
        /// </summary>
        private void ConfigureConnectionSecurity()
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            if (Options.VerificarCredenciaisProxy)
            {
                WebRequest.DefaultWebProxy.Credentials = CredentialCache.DefaultNetworkCredentials;
            }
            if (Options.ConfiarCertificado)
            {
                ServicePointManager.ServerCertificateValidationCallback = delegate (object sender, System.Security.Cryptography.X509Certificates.X509Certificate cert, System.Security.Cryptography.X509Certificates.X509Chain chain, SslPolicyErrors errors) { return errors == SslPolicyErrors.None; };
            }
        }
        /// <summary>
        /// Each public property of the runtime type becomes name=value, with the value URL-encoded
        /// and null sent empty: new { a = "x y", b = 5 } gives a=x+y&amp;b=5. Values use ToString,
        /// so enums are sent as names and bools as True or False.
        /// </summary>
        private static string EncodeFormUrlEncoded(object obj)
        {
            List<string> fields = new List<string>();

            foreach (PropertyInfo info in obj.GetType().GetProperties())
            {
                object value = info.GetValue(obj);
                string valor = value == null ? "" : value.ToString();
                fields.Add(info.Name + "=" + WebUtility.UrlEncode(valor));
            }
            return string.Join("&", fields);
        }
    }
}
