Imports System.Globalization
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Galnelia.Comunicacao

''' <summary>
''' A Garvedex 8x clock over TCP/IP, on the 8x protocol of Galnelia.Comunicacao's Garvedex8xComunicacaoBase (its frame and
''' checksum, its command and setting names): requests "66+CMD+00[+data]", answered by "66+CMD+EE[+data]" with EE the clock's
''' error code. Each call returns a result code instead of throwing, as the screens read them; the caller connects first
''' and disconnects after.
''' </summary>
Partial Public Class Comunicacao8x
    Inherits Garvedex8xComunicacaoBase

#Region " Tipos "

    ''' <summary>
    ''' The numbers of Galnelia.Comunicacao's GarvedexRepConfiguracao.TipoModelo where the model is there.
    ''' </summary>
    Public Enum ModeloEquipamento As Byte
        Prisma = 0
        Primme = 1
        PrismaSuperFacil = 2
        PrimmeSuperFacil = 3
        Hexa = 4
        HexaAdvanced = 5
        PrismaSuperFacilAdv = 6
        PontoEAdvanced = 7
        CompactoS = 11
        ' The names other screens use for the same models.
        PrimmePonto = Primme
        PrimmePontoSuperFacil = PrimmeSuperFacil
        PRIMME_SF = PrimmeSuperFacil
        SUPER_FACIL = PrismaSuperFacil
        PrismaSuperFacilAdvanced = PrismaSuperFacilAdv
        GARVEDEX_HEXA = Hexa
        PontoE = PontoEAdvanced
    End Enum

    Public Enum TipoComunicacao As Byte
        TCP_IP = 2
        Ethernet = TCP_IP
    End Enum

    Public Enum ModoTcp As Byte
        Servidor_Mestre = 0
        Cliente_Escravo = 1
    End Enum

    ''' <summary>
    ''' The numbers of Galnelia.Comunicacao.TipoBiometria.
    ''' </summary>
    Public Enum TipoBiometria As Byte
        Suprema = 0
        Lumidigm = 4
        B1000 = 5
        FPC2020 = 6
        Verde = 7
        F1000 = 18
        Nenhuma = 255
    End Enum

    Public Enum TipoStatus As Byte
        QtdBiometrias
        QtdColaboradores
        QtdRegistros
        SituacaoEmpregador
        SituacaoMRP
        TicketsRestantes
        SituaçãoEquipamento
        Autent_SemPapel
        Autent_PouPapel
    End Enum

    Public Enum ResultadoConectar As Byte
        Normal = 0
        SemIP = 1
        SemPorta = 2
        ErroConexao = 3
        ComunicacaoCancelada = 4
        ErroAutenticacao = 5
    End Enum

    Public Enum ResultadoComunicacao As Byte
        OK = 0
        Normal = OK
        NaoConectado = 1
        ErroEnvioDados = 2
        ErroRecebeDados = 3
        ErroDadosInsuficientes = 4
        ErroTransmissao = 5
        RespostaInvalida = 6
        ErroUtils = 7
        ErroCEI = 9
        ComunicacaoCancelada = 10
        UsuarioSemAutorizacao = 15
    End Enum

    ''' <summary>
    ''' The clock's settings as sent and received; MAC and SerialREP are only read.
    ''' </summary>
    Public Structure sDadosConfigs
        Public MensagemDisplay As String
        Public SenhaMenu As String
        Public Volume As Integer
        Public SomAoDigitar As Boolean
        Public LayoutTeclado As TipoLayoutTecladoUSB
        Public Leitora As TipoLeitora
        Public Ip As String
        Public Mascara As String
        Public Gateway As String
        Public DNS As String
        Public MAC As String
        Public Porta As Integer
        Public ModoTcp As ModoTcp
        Public IpServidor As String
        Public ConexaoSegura As Boolean
        Public IpConexaoSegura As String
        Public SerialREP As String
    End Structure

    Public Structure sDadosEmpregador
        Public RazaoSocial As String
        Public Local As String
        Public UsaCPF As Boolean
        Public CNPJ_CPF As String
        Public CEI As String
    End Structure

    Public Structure sDadosColaborador
        Public Pis As String
        Public Nome As String
        Public NIdentificador As String
        Public VerificarDigital As Boolean
    End Structure

    Public Structure sDadosRegistro
        Public Nsr As Integer
        Public DataHora As Date
        Public Pis As String
    End Structure

    ''' <summary>
    ''' What ends an exchange early, with the result it returns.
    ''' </summary>
    Private Class FalhaComunicacao
        Inherits Exception
        Public ReadOnly Resultado As ResultadoComunicacao
        Public Sub New(resultado As ResultadoComunicacao)
            MyBase.New(resultado.ToString())
            Me.Resultado = resultado
        End Sub
    End Class

#End Region

#Region " Propriedades "

    Public Property Ip As String
    Public Property Porta As Integer
    Public Property Modelo As ModeloEquipamento
    ''' <summary>
    ''' Servidor_Mestre: this side dials the clock at Ip:Porta. Cliente_Escravo: the clock dials this side (IpServidor, its
    ''' setting), which listens on Porta.
    ''' </summary>
    Public Property ModoComunicacaoTcp As ModoTcp
    Public Property IpServidor As String
    Public Property Usuario As String
    Public Property SenhaUsuario As String
    ''' <summary>
    ''' False: the clock is pinged before dialing it, and an unanswered ping fails the connection at once.
    ''' </summary>
    Public Property DesativarICMP As Boolean
    ''' <summary>
    ''' Each request and answer is appended to Log-Comunicacao8x.txt beside the program.
    ''' </summary>
    Public Property GravarLogComunicacao As Boolean
    ''' <summary>
    ''' Seconds that Conectar waits for the connection.
    ''' </summary>
    Public Property TempoLimiteConexao As Integer = TIMEOUT
    ''' <summary>
    ''' The error code of the clock's last answer ("" none).
    ''' </summary>
    Public ReadOnly Property UltimoErroEquipamento As String
        Get
            Return m_ultimoCodigoErroRecebido
        End Get
    End Property

    Public ReadOnly Property EhHexa As Boolean
        Get
            Return Modelo = ModeloEquipamento.Hexa OrElse Modelo = ModeloEquipamento.HexaAdvanced
        End Get
    End Property

#End Region

#Region " Conexão "

    Private Const INDICE_MENSAGEM As String = "66"
    Private Const PACOTE_COLABORADORES As Integer = 20
    Private Const PACOTE_REGISTROS As Integer = 50
    ' The access models' names (GarvedexPrimmeAcessoComunicacao) of the TCP mode and the server the clock dials.
    Private Const CONFIG_MODO_TCP As String = "MODE"
    Private Const CONFIG_IP_SERVIDOR As String = "IP_SERVER"
    Private Shared ReadOnly BYTES As Encoding = Encoding.GetEncoding(28591)

    Public Function Conectar() As ResultadoConectar
        Desconectar()
        m_cancelar = False
        m_ultimoCodigoErroRecebido = ""

        If ModoComunicacaoTcp = ModoTcp.Servidor_Mestre AndAlso String.IsNullOrWhiteSpace(Ip) Then Return ResultadoConectar.SemIP
        If Porta <= 0 Then Return ResultadoConectar.SemPorta

        Try
            Dim conexao As Tasks.Task(Of TcpClient)
            If ModoComunicacaoTcp = ModoTcp.Cliente_Escravo Then
                m_tcpListener = New TcpListener(Net.IPAddress.Any, Porta)
                m_tcpListener.Start()
                conexao = m_tcpListener.AcceptTcpClientAsync()
            Else
                If Not DesativarICMP Then
                    Using ping As New Ping()
                        If ping.Send(Ip, 2000).Status <> IPStatus.Success Then Return ResultadoConectar.ErroConexao
                    End Using
                End If
                Dim cliente As New TcpClient()
                m_tcpClient = cliente
                conexao = cliente.ConnectAsync(Ip, Porta).ContinueWith(Function(t)
                                                                           t.Wait()
                                                                           Return cliente
                                                                       End Function)
            End If

            Dim limite = Date.Now.AddSeconds(TempoLimiteConexao)
            While Not conexao.IsCompleted AndAlso Date.Now < limite
                VerificarCancelamento()
                Thread.Sleep(50)
            End While
            VerificarCancelamento()
            If Not conexao.IsCompleted OrElse conexao.IsFaulted Then
                Desconectar()
                Return ResultadoConectar.ErroConexao
            End If

            m_tcpClient = conexao.Result
            m_networkStream = m_tcpClient.GetStream()
            m_networkStream.ReadTimeout = 10000
            m_networkStream.WriteTimeout = 10000
            m_estaConectado = True
            Return ResultadoConectar.Normal
        Catch ex As ComunicacaoException
            Desconectar()
            Return ResultadoConectar.ComunicacaoCancelada
        Catch ex As Exception
            Desconectar()
            Return If(m_cancelar, ResultadoConectar.ComunicacaoCancelada, ResultadoConectar.ErroConexao)
        End Try
    End Function

    Public Sub Desconectar()
        m_estaConectado = False
        Try
            If m_networkStream IsNot Nothing Then m_networkStream.Close()
            If m_tcpClient IsNot Nothing Then m_tcpClient.Close()
            If m_tcpListener IsNot Nothing Then m_tcpListener.Stop()
        Catch ex As Exception
        End Try
        m_networkStream = Nothing
        m_tcpClient = Nothing
        m_tcpListener = Nothing
    End Sub

    ''' <summary>
    ''' From another thread: the call in progress ends with ComunicacaoCancelada (its connection is dropped).
    ''' </summary>
    Public Sub CancelarComunicacao()
        m_cancelar = True
        Desconectar()
    End Sub

    Private Sub RegistrarLog(sentido As String, texto As String)
        If Not GravarLogComunicacao Then Return
        Try
            File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log-Comunicacao8x.txt"),
                               Date.Now.ToString(FORMATO_DATAHORA_COMPLETA, CultureInfo.InvariantCulture) & " " & sentido & " " & texto & vbCrLf, BYTES)
        Catch ex As IOException
        End Try
    End Sub

    Private Function Ler(quantidade As Integer) As Byte()
        Dim buffer(quantidade - 1) As Byte
        Dim lidos = 0
        While lidos < quantidade
            Dim n = m_networkStream.Read(buffer, lidos, quantidade - lidos)
            If n <= 0 Then Throw New FalhaComunicacao(ResultadoComunicacao.ErroRecebeDados)
            lidos += n
        End While
        Return buffer
    End Function

    ''' <summary>
    ''' One frame as CriarFimBuffer makes it (STX, length low and high, payload, checksum, ETX); returns the payload.
    ''' </summary>
    Private Function LerQuadro() As String
        Dim inicio As Integer
        Do
            inicio = m_networkStream.ReadByte()
            If inicio < 0 Then Throw New FalhaComunicacao(ResultadoComunicacao.ErroRecebeDados)
        Loop While inicio <> PC_STARTER_BYTE

        Dim tamanho = Ler(2)
        Dim resto = Ler(tamanho(0) + tamanho(1) * 256 + 2)
        If CheckSum(tamanho.Concat(resto.Take(resto.Length - 2)).ToArray()) <> resto(resto.Length - 2) OrElse resto(resto.Length - 1) <> PC_ENDER_BYTE Then
            Throw New FalhaComunicacao(ResultadoComunicacao.ErroTransmissao)
        End If
        Return BYTES.GetString(resto, 0, resto.Length - 2)
    End Function

    ''' <summary>
    ''' Sends one request and returns the data of its answer. An error code from the clock (other than those accepted) ends
    ''' the exchange with RespostaInvalida, the code kept in UltimoErroEquipamento.
    ''' </summary>
    Private Function Enviar(comando As String, dados As String, ParamArray errosAceitos As String()) As String
        VerificarCancelamento()
        If Not m_estaConectado OrElse m_networkStream Is Nothing Then Throw New FalhaComunicacao(ResultadoComunicacao.NaoConectado)

        Dim pedido = INDICE_MENSAGEM & "+" & comando & "+" & PC_ERRO_VAZIO & If(dados.Length > 0, "+" & dados, "")
        Dim quadro As New List(Of Byte)(BYTES.GetBytes(pedido))
        CriarFimBuffer(quadro)
        RegistrarLog(">", pedido)
        Try
            m_networkStream.Write(quadro.ToArray(), 0, quadro.Count)
        Catch ex As IOException
            Throw New FalhaComunicacao(ResultadoComunicacao.ErroEnvioDados)
        End Try

        Dim resposta As String
        Try
            Do
                resposta = LerQuadro()
            Loop Until resposta.StartsWith(INDICE_MENSAGEM & "+" & comando & "+")
        Catch ex As IOException
            Throw New FalhaComunicacao(ResultadoComunicacao.ErroRecebeDados)
        End Try
        RegistrarLog("<", resposta)

        Dim partes = resposta.Split(New Char() {"+"c}, 4)
        m_ultimoCodigoErroRecebido = TiraZerosEsquerda(partes(2))
        If m_ultimoCodigoErroRecebido.Length > 0 AndAlso Not errosAceitos.Contains(m_ultimoCodigoErroRecebido) Then
            Throw New FalhaComunicacao(ResultadoComunicacao.RespostaInvalida)
        End If
        Return If(partes.Length > 3, partes(3), "")
    End Function

    ''' <summary>
    ''' Runs an exchange and turns how it ended into its result.
    ''' </summary>
    Private Function Executar(troca As Action) As ResultadoComunicacao
        Try
            troca()
            Return ResultadoComunicacao.OK
        Catch ex As Exception When m_cancelar
            Return ResultadoComunicacao.ComunicacaoCancelada
        Catch ex As FalhaComunicacao
            Return ex.Resultado
        Catch ex As IOException
            Return ResultadoComunicacao.ErroRecebeDados
        Catch ex As ObjectDisposedException
            Return ResultadoComunicacao.NaoConectado
        Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is ArgumentException
            Return ResultadoComunicacao.ErroUtils
        End Try
    End Function

    ''' <summary>
    ''' One counter: "X" is answered by "X]value".
    ''' </summary>
    Private Function Status(item As String) As String
        Dim resposta = Enviar(PC_CMD_RECEBER_STATUS, item)
        If Not resposta.StartsWith(item & "]") Then Throw New FalhaComunicacao(ResultadoComunicacao.RespostaInvalida)
        Return resposta.Substring(item.Length + 1)
    End Function

#End Region

#Region " Configurações, status e data/hora "

    Private Shared ReadOnly s_configs As String() = {PC_CONFIG_MSG_DISPLAY, PC_CONFIG_SENHA_MENU, PC_CONFIG_VOLUME, PC_CONFIG_BEEP_TECLADO,
        PC_CONFIG_LAYOUT_TECLADO_USB, PC_CONFIG_LEITOR_CARTAO, PC_CONFIG_IP, PC_CONFIG_MASC_SUBREDE, PC_CONFIG_GATEWAY, PC_CONFIG_DNS,
        PC_CONFIG_MAC, PC_CONFIG_PORTA_TCP, CONFIG_MODO_TCP, CONFIG_IP_SERVIDOR, PC_CONFIG_CON_SEGURA, PC_CONFIG_IP_CON_SEGURA}

    Private Shared ReadOnly s_leitoras As String = "NBWAH"

    ''' <summary>
    ''' Asks the settings by name ("NAME]NAME]..."), answered "NAME[value]..."; then the clock's serial (status "NS").
    ''' </summary>
    Public Function RecebeConfiguracoes(ByRef dados As sDadosConfigs) As ResultadoComunicacao
        Dim recebidos As sDadosConfigs = dados
        Dim resultado = Executar(
            Sub()
                Dim resposta = Enviar(PC_CMD_RECEBER_CONFIG, String.Join("]", s_configs))
                Dim valores = resposta.Split(New Char() {"]"c}, StringSplitOptions.RemoveEmptyEntries).Where(Function(x) x.Contains("[")).
                    ToDictionary(Function(x) x.Substring(0, x.IndexOf("["c)), Function(x) x.Substring(x.IndexOf("["c) + 1))
                Dim valor = Function(nome As String) If(valores.ContainsKey(nome), valores(nome), "")

                recebidos.MensagemDisplay = valor(PC_CONFIG_MSG_DISPLAY)
                recebidos.SenhaMenu = valor(PC_CONFIG_SENHA_MENU)
                recebidos.Volume = CInt(Val(valor(PC_CONFIG_VOLUME)))
                recebidos.SomAoDigitar = valor(PC_CONFIG_BEEP_TECLADO) = BoolParaProtocolo(True)
                recebidos.LayoutTeclado = If(valor(PC_CONFIG_LAYOUT_TECLADO_USB) = "U", TipoLayoutTecladoUSB.USA, TipoLayoutTecladoUSB.ABNT2)
                Dim leitora = valor(PC_CONFIG_LEITOR_CARTAO)
                recebidos.Leitora = CType(If(leitora.Length = 1, Math.Max(0, s_leitoras.IndexOf(leitora)), 0), TipoLeitora)
                recebidos.Ip = valor(PC_CONFIG_IP)
                recebidos.Mascara = valor(PC_CONFIG_MASC_SUBREDE)
                recebidos.Gateway = valor(PC_CONFIG_GATEWAY)
                recebidos.DNS = valor(PC_CONFIG_DNS)
                recebidos.MAC = valor(PC_CONFIG_MAC)
                recebidos.Porta = CInt(Val(valor(PC_CONFIG_PORTA_TCP)))
                recebidos.ModoTcp = If(valor(CONFIG_MODO_TCP) = "1", ModoTcp.Cliente_Escravo, ModoTcp.Servidor_Mestre)
                recebidos.IpServidor = valor(CONFIG_IP_SERVIDOR)
                recebidos.ConexaoSegura = valor(PC_CONFIG_CON_SEGURA) = BoolParaProtocolo(True)
                recebidos.IpConexaoSegura = valor(PC_CONFIG_IP_CON_SEGURA)
                recebidos.SerialREP = Status("NS")
            End Sub)
        If resultado = ResultadoComunicacao.OK Then dados = recebidos
        Return resultado
    End Function

    ''' <summary>
    ''' Sends the settings as "NAME[value]" items; the network items only when filled, the MAC and serial never.
    ''' </summary>
    Public Function EnviaConfiguracoes(dados As sDadosConfigs) As ResultadoComunicacao
        Return Executar(
            Sub()
                Dim itens As New List(Of KeyValuePair(Of String, String)) From {
                    New KeyValuePair(Of String, String)(PC_CONFIG_MSG_DISPLAY, dados.MensagemDisplay),
                    New KeyValuePair(Of String, String)(PC_CONFIG_SENHA_MENU, dados.SenhaMenu),
                    New KeyValuePair(Of String, String)(PC_CONFIG_VOLUME, dados.Volume.ToString()),
                    New KeyValuePair(Of String, String)(PC_CONFIG_BEEP_TECLADO, BoolParaProtocolo(dados.SomAoDigitar)),
                    New KeyValuePair(Of String, String)(PC_CONFIG_LAYOUT_TECLADO_USB, If(dados.LayoutTeclado = TipoLayoutTecladoUSB.USA, "U", "A")),
                    New KeyValuePair(Of String, String)(PC_CONFIG_LEITOR_CARTAO, s_leitoras.Substring(dados.Leitora, 1)),
                    New KeyValuePair(Of String, String)(CONFIG_MODO_TCP, CByte(dados.ModoTcp).ToString()),
                    New KeyValuePair(Of String, String)(PC_CONFIG_CON_SEGURA, BoolParaProtocolo(dados.ConexaoSegura))}
                For Each rede In {New KeyValuePair(Of String, String)(PC_CONFIG_IP, dados.Ip), New KeyValuePair(Of String, String)(PC_CONFIG_MASC_SUBREDE, dados.Mascara),
                                  New KeyValuePair(Of String, String)(PC_CONFIG_GATEWAY, dados.Gateway), New KeyValuePair(Of String, String)(PC_CONFIG_DNS, dados.DNS),
                                  New KeyValuePair(Of String, String)(PC_CONFIG_PORTA_TCP, If(dados.Porta > 0, dados.Porta.ToString(), "")),
                                  New KeyValuePair(Of String, String)(CONFIG_IP_SERVIDOR, dados.IpServidor), New KeyValuePair(Of String, String)(PC_CONFIG_IP_CON_SEGURA, dados.IpConexaoSegura)}
                    If Not String.IsNullOrEmpty(rede.Value) Then itens.Add(rede)
                Next
                Enviar(PC_CMD_ENVIAR_CONFIG, String.Concat(itens.Select(Function(x) x.Key & "[" & RemoverCaracteresReservados(x.Value) & "]")))
            End Sub)
    End Function

    ''' <summary>
    ''' The counters the clock keeps (D templates, U people, R records, BOB tickets left, first of its fields, TP blocked, MRP its memory's state);
    ''' the employer's state is whether the clock answers one (RE), the paper's whether tickets are left ("H" when the
    ''' condition the screen asks about holds, "D" when not).
    ''' </summary>
    Public Function RecebeStatus(tipo As TipoStatus, ByRef valor As String) As ResultadoComunicacao
        Dim lido As String = Nothing
        Dim resultado = Executar(
            Sub()
                Select Case tipo
                    Case TipoStatus.QtdBiometrias : lido = Status("D")
                    Case TipoStatus.QtdColaboradores : lido = Status("U")
                    Case TipoStatus.QtdRegistros : lido = Status("R")
                    Case TipoStatus.TicketsRestantes : lido = Status("BOB")
                    Case TipoStatus.SituaçãoEquipamento : lido = Status("TP")
                    Case TipoStatus.SituacaoMRP : lido = Status("MRP")
                    Case TipoStatus.SituacaoEmpregador
                        Dim empregador = Enviar(PC_CMD_RECEBER_EMPREGADOR, "", "242")
                        lido = BoolParaProtocolo(empregador.Split("["c).Length < 5)
                    Case TipoStatus.Autent_SemPapel
                        lido = BoolParaProtocolo(CInt(Status("BOB").Split("["c)(0)) <= 0)
                    Case TipoStatus.Autent_PouPapel
                        lido = Status("PP")
                End Select
            End Sub)
        If resultado = ResultadoComunicacao.OK Then valor = lido
        Return resultado
    End Function

    ''' <summary>
    ''' "dd/MM/yy HH:mm:ss]daylight-saving start]end", with "00/00/00" for both when it is off.
    ''' </summary>
    Public Function EnviaDataHora(dataHora As Date, horarioVerao As Boolean, veraoInicio As Date, veraoFim As Date) As ResultadoComunicacao
        Return Executar(
            Sub()
                Dim verao = If(horarioVerao, veraoInicio.ToString("dd/MM/yy", CultureInfo.InvariantCulture) & "]" & veraoFim.ToString("dd/MM/yy", CultureInfo.InvariantCulture), "00/00/00]00/00/00")
                Enviar(PC_CMD_ENVIAR_DATA_HORA, dataHora.ToString("dd/MM/yy HH:mm:ss", CultureInfo.InvariantCulture) & "]" & verao)
            End Sub)
    End Function

#End Region

#Region " Empregador "

    ''' <summary>
    ''' "type[document[CEI[company name[place", type 1 for CNPJ and 2 for CPF. A CEI other than 12 digits is not sent.
    ''' </summary>
    Public Function EnviaEmpregador(dados As sDadosEmpregador) As ResultadoComunicacao
        Dim cei = If(dados.CEI, "").Trim()
        If cei.Length > 0 AndAlso (cei.Length <> 12 OrElse Not cei.All(Function(c) Char.IsDigit(c))) Then Return ResultadoComunicacao.ErroCEI

        Return Executar(
            Sub()
                Enviar(PC_CMD_ENVIAR_EMPREGADOR, String.Join("[", If(dados.UsaCPF, "2", "1"), Somente_Numeros(dados.CNPJ_CPF), cei,
                                                              RemoverCaracteresReservados(Tira_Acentos(If(dados.RazaoSocial, ""))),
                                                              RemoverCaracteresReservados(Tira_Acentos(If(dados.Local, "")))))
            End Sub)
    End Function

    ''' <summary>
    ''' A clock without an employer gives ErroDadosInsuficientes.
    ''' </summary>
    Public Function RecebeEmpregador(ByRef dados As sDadosEmpregador) As ResultadoComunicacao
        Dim recebido As New sDadosEmpregador
        Dim resultado = Executar(
            Sub()
                Dim campos = Enviar(PC_CMD_RECEBER_EMPREGADOR, "", "242").Split("["c)
                If campos.Length < 5 Then Throw New FalhaComunicacao(ResultadoComunicacao.ErroDadosInsuficientes)
                recebido.UsaCPF = campos(0) = "2"
                recebido.CNPJ_CPF = campos(1)
                recebido.CEI = campos(2)
                recebido.RazaoSocial = campos(3)
                recebido.Local = campos(4)
            End Sub)
        If resultado = ResultadoComunicacao.OK Then dados = recebido
        Return resultado
    End Function

#End Region

#Region " Colaboradores "

    ''' <summary>
    ''' One person as the clock keeps it: "PIS[name[verify fingerprint H/D[references[badge", the badge one reference.
    ''' </summary>
    Public Function FormatarColaborador(colaborador As sDadosColaborador) As String
        Dim cracha = If(String.IsNullOrWhiteSpace(colaborador.NIdentificador), "", Somente_Numeros(colaborador.NIdentificador))
        Return String.Join("[", Somente_Numeros(colaborador.Pis), RemoverCaracteresReservados(Tira_Acentos(If(colaborador.Nome, ""))),
                           BoolParaProtocolo(colaborador.VerificarDigital), If(cracha.Length > 0, "1", "0"), cracha)
    End Function

    ''' <summary>
    ''' Reads a record of FormatarColaborador; False when it has too few fields.
    ''' </summary>
    Public Function LerColaborador(registro As String, ByRef colaborador As sDadosColaborador) As Boolean
        Dim campos = registro.Split("["c)
        If campos.Length < 5 Then Return False
        colaborador = New sDadosColaborador With {.Pis = campos(0), .Nome = campos(1), .VerificarDigital = campos(2) = BoolParaProtocolo(True), .NIdentificador = campos(4)}
        Return True
    End Function

    ''' <summary>
    ''' Pages through the people: "count]first", answered "N+" and the records joined by ']'.
    ''' </summary>
    Public Function RecebeColaboradores(ByRef colaboradores As List(Of sDadosColaborador)) As ResultadoComunicacao
        Dim lidos As New List(Of sDadosColaborador)
        Dim resultado = Executar(
            Sub()
                Dim total = CInt(Status("U"))
                For inicio = 0 To total - 1 Step PACOTE_COLABORADORES
                    Dim resposta = Enviar(PC_CMD_RECEBER_USUARIO, PACOTE_COLABORADORES & "]" & inicio)
                    For Each registro In resposta.Substring(resposta.IndexOf("+"c) + 1).Split("]"c)
                        Dim colaborador As sDadosColaborador
                        If LerColaborador(registro, colaborador) Then lidos.Add(colaborador)
                    Next
                Next
            End Sub)
        If resultado = ResultadoComunicacao.OK Then colaboradores = lidos
        Return resultado
    End Function

    ''' <summary>
    ''' People already on the clock are changed, the others included. statusEquipamento gets the clock's answer for each,
    ''' in order: "0" done, else its error code.
    ''' </summary>
    Public Function EnviaColaboradores(colaboradores As List(Of sDadosColaborador), ByRef statusEquipamento As List(Of String)) As ResultadoComunicacao
        Dim existentes As New List(Of sDadosColaborador)
        Dim resultado = RecebeColaboradores(existentes)
        If resultado <> ResultadoComunicacao.OK Then Return resultado

        Dim chaves = existentes.Select(Function(x) TiraZerosEsquerda(x.Pis)).ToList()
        Return EnviarRegistros(colaboradores.Select(Function(x) ObterTipoOperacaoProtocolo(If(chaves.Contains(TiraZerosEsquerda(Somente_Numeros(x.Pis))), TipoOperacao.Alteracao, TipoOperacao.Inclusao)) & FormatarColaborador(x)).ToList(), statusEquipamento)
    End Function

    ''' <summary>
    ''' Excludes people by PIS; statusEquipamento as in EnviaColaboradores ("22" for one the clock does not have).
    ''' </summary>
    Public Function ApagaColaboradores(listaPis As List(Of String), ByRef statusEquipamento As List(Of String)) As ResultadoComunicacao
        Return EnviarRegistros(listaPis.Select(Function(x) ObterTipoOperacaoProtocolo(TipoOperacao.Exclusao) & Somente_Numeros(x) & "[[[0[").ToList(), statusEquipamento)
    End Function

    ''' <summary>
    ''' "N+" and the records joined by ']', in packets; the clock answers "N+" and one status a record.
    ''' </summary>
    Private Function EnviarRegistros(registros As List(Of String), ByRef statusEquipamento As List(Of String)) As ResultadoComunicacao
        Dim respostas As New List(Of String)
        Dim resultado = Executar(
            Sub()
                For inicio = 0 To registros.Count - 1 Step PACOTE_COLABORADORES
                    Dim pacote = registros.Skip(inicio).Take(PACOTE_COLABORADORES).ToList()
                    Dim resposta = Enviar(PC_CMD_ENVIAR_USUARIO, pacote.Count & "+" & String.Join("]", pacote))
                    Dim status = resposta.Substring(resposta.IndexOf("+"c) + 1).Split("]"c)
                    If status.Length <> pacote.Count Then Throw New FalhaComunicacao(ResultadoComunicacao.RespostaInvalida)
                    respostas.AddRange(status)
                Next
            End Sub)
        statusEquipamento = respostas
        Return resultado
    End Function

#End Region

#Region " Registros "

    ''' <summary>
    ''' The punch records from NSR nsrInicial on, read "T]count]NSR" a page; each record is "NSR[event[PIS[dd/MM/yyyy HH:mm:ss[...".
    ''' </summary>
    Public Function RecebeRegistros(nsrInicial As Integer, ByRef registros As List(Of sDadosRegistro)) As ResultadoComunicacao
        Dim lidos As New List(Of sDadosRegistro)
        Dim resultado = Executar(
            Sub()
                Dim proximo = nsrInicial
                Do
                    Dim pagina = Enviar(PC_CMD_RECEBER_REGISTRO, "T]" & PACOTE_REGISTROS & "]" & proximo).
                        Split(New Char() {"]"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(x) x.Split("["c)).Where(Function(x) x.Length >= 4).ToList()
                    If pagina.Count = 0 Then Exit Do
                    For Each campos In pagina
                        Dim registro As New sDadosRegistro With {.Nsr = CInt(campos(0)), .Pis = campos(2),
                            .DataHora = Date.ParseExact(campos(3), FORMATO_DATAHORA_COMPLETA, CultureInfo.InvariantCulture)}
                        proximo = Math.Max(proximo, registro.Nsr + 1)
                        lidos.Add(registro)
                    Next
                Loop
            End Sub)
        If resultado = ResultadoComunicacao.OK Then registros = lidos
        Return resultado
    End Function

#End Region

End Class
