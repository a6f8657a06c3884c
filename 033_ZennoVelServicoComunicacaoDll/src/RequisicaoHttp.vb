' Sends JSON or form-encoded HTTP requests to the gateway API and its token service, and keeps the
' bearer token those requests carry. A token call posts the user's credentials or the stored
' refresh token, stores access_token, refresh_token and expires_in, and can start a timer that
' refreshes 30 seconds before expiry. Every Get, Put, Post and Delete builds a URL from the
' configured base and goes through one FazerRequisicao. That method adds the Authorization,
' Accept-Language and selected-database cookie, writes the body, and turns the response or
' WebException into a RequisicaoHttpResultado.
Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Timers
Imports System.Web
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ZennoVel.Estruturas

Public Class RequisicaoHttp
    ''' <summary>
    ''' Read once from the running process's AppSettings when the class is first used. With base
    ''' "&lt;base&gt;", controller "Clientes" gives "&lt;base&gt;/api/Clientes".
    ''' </summary>
    Private Shared ReadOnly FORMATO_URL_WEB_SERVICE As String = System.Configuration.ConfigurationManager.AppSettings("CaminhoAPIGateway") & "/api/{0}"
    ''' <summary>
    ''' Token requests ignore the controller name and go to "&lt;CaminhoAutenticador&gt;/Token".
    ''' </summary>
    Private Shared ReadOnly FORMATO_URL_WEB_AUTENTICACAO As String = $"{System.Configuration.ConfigurationManager.AppSettings("CaminhoAutenticador")}/Token"

    ''' <summary>
    ''' WithEvents lets MonitorarRefreshToken handle Elapsed. The timer is created on the first
    ''' token response that asks for refresh monitoring.
    ''' </summary>
    Private WithEvents m_temporizadorRefreshToken As Timers.Timer
    Private m_nomeBanco As String
    Private m_token As String
    Private m_refreshToken As String
    ''' <summary>
    ''' Lifetime in seconds from the last successful token response, used to size the refresh timer.
    ''' </summary>
    Private m_expires_in As Integer

    ''' <summary>
    ''' Never returns Nothing, because a missing or whitespace-only token comes back as
    ''' String.Empty.
    ''' </summary>
    Public ReadOnly Property Token As String
        Get
            If Not String.IsNullOrWhiteSpace(m_token) Then
                Return m_token
            Else
                Return String.Empty
            End If
        End Get
    End Property

    ''' <summary>
    ''' Password grant with client_id 2. dontCreateRefreshToken goes to the server as
    ''' dont_create_refresh_token and also stops the local refresh timer from being started.
    ''' </summary>
    Public Function RequisitarTokenAutenticacao(usuario As Usuario, Optional dontCreateRefreshToken As Boolean = False) As RequisicaoHttpResultado(Of Object)
        Dim dados = New With {
            .grant_type = "password",
            .username = usuario.Email,
            .password = usuario.Senha,
            .client_id = 2,
            .dont_create_refresh_token = dontCreateRefreshToken
            }
        Return RequisitarToken(dados, dontCreateRefreshToken)
    End Function

    ''' <summary>
    ''' Sends whatever refresh token the last successful call stored, and before any login that is
    ''' Nothing and goes out as an empty value. A success here restarts the timer with the new
    ''' expires_in.
    ''' </summary>
    Public Function RequisitarTokenAutenticacaoPorRefreshToken() As RequisicaoHttpResultado(Of Object)
        Dim dados = New With {
            .grant_type = "refresh_token",
            .refresh_token = m_refreshToken,
            .client_id = 2
            }
        Return RequisitarToken(dados)
    End Function

    ''' <summary>
    ''' Only stores the name, which then goes out as the banco-selecionado cookie on each later
    ''' request while it is non-empty.
    ''' </summary>
    Public Sub InformarBancoDeDadosSelecionado(usuario As Usuario)
        m_nomeBanco = usuario.BancoIdentificadorSelecionado
    End Sub

    Public Function [Get](Of TResposta)(controller As String) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta)(RetornarUrlController(controller), "GET")
    End Function

    Public Function [Get](Of TResposta)(controller As String, parametroQueryString As String) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta)(RetornarUrlController(controller, parametroQueryString), "GET")
    End Function

    Public Function [Get](Of TResposta)(controller As String, id As Integer) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta)(RetornarUrlController(controller, id), "GET")
    End Function

    ''' <summary>
    ''' Only this overload adds a real query string, for example controller "Clientes", id 5 and
    ''' "ativo=1" give ".../api/Clientes/5?ativo=1".
    ''' </summary>
    Public Function [Get](Of TResposta)(controller As String, id As Integer, parametroQueryString As String) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta)(RetornarUrlController(controller, id, parametroQueryString), "GET")
    End Function

    Public Function Put(Of TResposta, TParametros)(controller As String, id As Integer, parametros As TParametros) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta, TParametros)(RetornarUrlController(controller, id), "PUT", parametros)
    End Function

    ''' <summary>
    ''' With urlAutenticacao True the controller is ignored and the authentication URL is used.
    ''' </summary>
    Public Function Post(Of TResposta, TParametros)(controller As String, parametros As TParametros, Optional urlAutenticacao As Boolean = False, Optional contentType As TipoConteudo = TipoConteudo.ApplicationJson) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta, TParametros)(RetornarUrlController(controller, urlAutenticacao), "POST", parametros, contentType)
    End Function

    Public Function Delete(Of TResposta, TParametros)(controller As String, parametros As TParametros, Optional urlAutenticacao As Boolean = False, Optional contentType As TipoConteudo = TipoConteudo.ApplicationJson) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta, TParametros)(RetornarUrlController(controller, urlAutenticacao), "DELETE", parametros, contentType)
    End Function

    ''' <summary>
    ''' Sends no body, because parametros keeps its default Nothing.
    ''' </summary>
    Public Function Delete(Of TResposta, TParametros)(controller As String, id As Integer) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta, TParametros)(RetornarUrlController(controller, id), "DELETE")
    End Function

    Private Function RetornarUrlController(controller As String, Optional urlAutenticacao As Boolean = False) As String
        If (urlAutenticacao) Then
            Return FORMATO_URL_WEB_AUTENTICACAO
        End If

        Return String.Format(FORMATO_URL_WEB_SERVICE, controller)
    End Function

    ''' <summary>
    ''' Here parametroQueryString becomes a path segment rather than a query, so "Pedidos" and "abc"
    ''' give ".../api/Pedidos/abc".
    ''' </summary>
    Private Function RetornarUrlController(controller As String, parametroQueryString As String) As String
        Return String.Format(FORMATO_URL_WEB_SERVICE & "/{1}", controller, parametroQueryString)
    End Function

    Private Function RetornarUrlController(controller As String, id As Integer) As String
        Return String.Format(FORMATO_URL_WEB_SERVICE & "/{1}", controller, id)
    End Function

    Private Function RetornarUrlController(controller As String, id As Integer, parametroQueryString As String) As String
        Return String.Format(FORMATO_URL_WEB_SERVICE & "/{1}?{2}", controller, id, parametroQueryString)
    End Function

    ''' <summary>
    ''' Delegates to the two-type version with Object as the body type and no body.
    ''' </summary>
    Private Function FazerRequisicao(Of TResposta)(url As String, verbo As String) As RequisicaoHttpResultado(Of TResposta)
        Return FazerRequisicao(Of TResposta, Object)(url, verbo)
    End Function

    ''' <summary>
    ''' Reflects over the public properties of the given object, usually an anonymous type, into
    ''' name=value pairs. The collection from ParseQueryString URL-encodes them in ToString, and
    ''' Nothing or empty values become "name=", as in "refresh_token=".
    ''' </summary>
    Private Function CodificarParamatrosUrlEncoded(parametros As Object) As String
        Dim collection As NameValueCollection = HttpUtility.ParseQueryString("")
        Dim properties As PropertyInfo() = parametros.GetType().GetProperties()

        For Each propertyInfo As PropertyInfo In properties
            Dim propertyValue = propertyInfo.GetValue(parametros, Nothing)

            If Not String.IsNullOrEmpty(propertyValue) Then
                collection.Add(propertyInfo.Name, propertyValue.ToString())
            Else
                collection.Add(propertyInfo.Name, String.Empty)
            End If
        Next

        Return collection.ToString()
    End Function

    Private Function CodificarParametrosApplicationJson(parametros As Object) As String
        Dim settings = New JsonSerializerSettings() With {
            .ContractResolver = New LowerCaseContractResolver(),
            .StringEscapeHandling = StringEscapeHandling.EscapeNonAscii
            }

        Return JsonConvert.SerializeObject(parametros, settings)
    End Function

    ''' <summary>
    ''' Core path shared by every verb. A WebException while writing the body is logged and ends the
    ''' call only when it carries no response. Afterward 401 gives the login message, 400 keeps the
    ''' deserialized body, 200 and 204 count as success, and any other status becomes text like "404
    ''' - Not Found".
    ''' </summary>
    Private Function FazerRequisicao(Of TResposta, TParametros)(url As String, verbo As String, Optional parametros As TParametros = Nothing, Optional contentType As TipoConteudo = TipoConteudo.ApplicationJson) As RequisicaoHttpResultado(Of TResposta)
        Dim request As HttpWebRequest = HttpWebRequest.Create(url)

        If Not Token Is Nothing Then
            request.Headers("Authorization") = $"Bearer {Token}"
        End If
        request.Headers("Accept-Language") = BuscarIdioma()
        request.Method = verbo

        ' Any value other than ApplicationJson is sent as form-urlencoded, matching the encoder
        ' choice below.
        Select Case contentType
            Case TipoConteudo.ApplicationJson
                request.ContentType = "application/json"
            Case Else
                request.ContentType = "application/x-www-form-urlencoded"
        End Select

        Try
            If Not String.IsNullOrEmpty(m_nomeBanco) Then
                request.CookieContainer = New CookieContainer()
                ' The cookie domain is taken from the request host, so the container attaches the
                ' cookie to this request.
                request.CookieContainer.Add(New Cookie("banco-selecionado", m_nomeBanco) With {.Domain = New Uri(url).Host})
            End If

            If Not parametros Is Nothing Then
                Dim stringParametros As String = ""

                Select Case contentType
                    Case TipoConteudo.ApplicationJson
                        stringParametros = CodificarParametrosApplicationJson(parametros)
                    Case TipoConteudo.FormUrlEncoded
                        stringParametros = CodificarParamatrosUrlEncoded(parametros)
                End Select

                ' Must be set before GetRequestStream, since HttpWebRequest fixes the length once
                ' the body stream is opened.
                request.ContentLength = stringParametros.Length

                ' Disposing the writer flushes and closes the request stream, completing the body
                ' before GetResponse.
                Using writer As New StreamWriter(request.GetRequestStream())
                    writer.Write(stringParametros)
                End Using
            End If
        Catch wex As WebException
            GravarErro(wex)

            If wex.Response Is Nothing Then
                Return RequisicaoHttpResultado(Of TResposta).ComErro("Houve um erro na comunicação com o servidor")
            End If
        End Try

        Dim conteudo As TResposta = Nothing
        Dim response As HttpWebResponse

        Try
            ' HttpWebRequest throws a WebException for status codes of 400 and above, so those
            ' responses are handled in the catch.
            response = CType(request.GetResponse(), HttpWebResponse)
            conteudo = RetornarConteudoResposta(Of TResposta)(response)
        Catch wex As WebException
            GravarErro(wex)

            If wex.Response Is Nothing Then
                Return RequisicaoHttpResultado(Of TResposta).ComErro("Houve um erro na comunicação com o servidor")
            End If

            response = CType(wex.Response, HttpWebResponse)

            If response.StatusCode = HttpStatusCode.Unauthorized Then
                ' Closing the unread stream releases the connection.
                response.GetResponseStream().Close()
                Return RequisicaoHttpResultado(Of TResposta).ComErro("Sua conta foi alterada. Faça seu login para continuar.", response.StatusCode)
            ElseIf response.StatusCode = HttpStatusCode.BadRequest Then
                ' A 400 body is deserialized so RequisitarToken can read error_description from
                ' it.
                conteudo = RetornarConteudoResposta(Of TResposta)(response)
            Else
                response.GetResponseStream().Close()
            End If
        End Try

        ' A 204 has an empty body, which DeserializeObject turns into Nothing, so the success
        ' result carries no content.
        If response.StatusCode = HttpStatusCode.OK OrElse response.StatusCode = HttpStatusCode.NoContent Then
            Return RequisicaoHttpResultado(Of TResposta).ComConteudo(conteudo)
        Else
            Dim resultado = RequisicaoHttpResultado(Of TResposta).ComErro(CStr(CInt(response.StatusCode)) & " - " & response.StatusDescription, response.StatusCode)

            If Not conteudo Is Nothing Then
                resultado.Conteudo = conteudo
            End If

            Return resultado
        End If
    End Function

    ''' <summary>
    ''' With TResposta as Object, a JSON object deserializes to a JObject, which RequisitarToken
    ''' casts to.
    ''' </summary>
    Private Function RetornarConteudoResposta(Of TResposta)(response As HttpWebResponse) As TResposta
        Dim conteudoString As String

        Using reader As New StreamReader(response.GetResponseStream())
            conteudoString = reader.ReadToEnd()
        End Using

        Return JsonConvert.DeserializeObject(Of TResposta)(conteudoString)
    End Function

    ''' <summary>
    ''' No content, as after a transport error or a 401, is returned unchanged. An error with a body
    ''' takes its message from error_description, falling back to the login message. A success
    ''' replaces all three stored token values.
    ''' </summary>
    Private Function RequisitarToken(dados As Object, Optional dontCreateRefreshToken As Boolean = False) As RequisicaoHttpResultado(Of Object)
        Dim resultado = Post(Of Object, Object)("Token", dados, True, TipoConteudo.FormUrlEncoded)

        If resultado.Conteudo Is Nothing Then
            Return resultado
        End If

        Dim jsonConteudo As JObject = CType(resultado.Conteudo, JObject)

        If resultado.Erro Then
            resultado.MensagemErro = CStr(jsonConteudo.GetValue("error_description"))

            If String.IsNullOrEmpty(resultado.MensagemErro) Then
                resultado.MensagemErro = "Sua conta foi alterada. Faça seu login para continuar."
            End If
        Else
            m_token = CStr(jsonConteudo.GetValue("access_token"))
            m_refreshToken = CStr(jsonConteudo.GetValue("refresh_token"))
            m_expires_in = CInt(jsonConteudo.GetValue("expires_in"))

            If (Not dontCreateRefreshToken) Then
                IniciarMonitoramentoRefreshToken()
            End If
        End If

        Return resultado
    End Function

    ''' <summary>
    ''' Reuses one timer and resets its interval from the newest expires_in: 3600 gives 3,600,000 -
    ''' 30,000 = 3,570,000 ms. An expires_in of 30 or less makes the interval zero or negative,
    ''' which Timer rejects with an exception.
    ''' </summary>
    Private Sub IniciarMonitoramentoRefreshToken()
        If m_temporizadorRefreshToken Is Nothing Then
            m_temporizadorRefreshToken = New Timers.Timer()
        End If

        ' Verificar o refresh token 30 segundos antes do vencimento.
        m_temporizadorRefreshToken.Interval = (1000 * m_expires_in) - 30000
        m_temporizadorRefreshToken.AutoReset = True
        m_temporizadorRefreshToken.Enabled = True
    End Sub

    ''' <summary>
    ''' The timer stays disabled during the refresh so a slow token call cannot overlap the next
    ''' Elapsed. A successful refresh has already reset the interval before it is re-enabled, and a
    ''' failed one keeps the old interval for the retry.
    ''' </summary>
    Private Sub MonitorarRefreshToken() Handles m_temporizadorRefreshToken.Elapsed
        m_temporizadorRefreshToken.Enabled = False
        RequisitarTokenAutenticacaoPorRefreshToken()
        m_temporizadorRefreshToken.Enabled = True
    End Sub

    ''' <summary>
    ''' Decides both the Content-Type header and how FazerRequisicao encodes the body.
    ''' </summary>
    Public Enum TipoConteudo As Byte
        ApplicationJson
        FormUrlEncoded
    End Enum
End Class
