Imports System.Globalization
Imports System.IO
Imports System.Net.Sockets
Imports System.Text

''' <summary>
''' Device layer of the program: talks to the clock over TCP (one text line per command, answered by
''' data lines and a closing "OK" or "ERRO text"), keeps the device's settings in NNNNN.cfg, exchanges
''' fun_sai.txt/envio_ok.txt/registros.txt with the system and its fingerprints with the database.
''' The clock's address is "ip" or "ip:port" (port 3050 when none is given).
''' </summary>
Public Class Comunicacao

    ''' <summary>
    ''' Each public operation clears the cancel flag and opens a TCP connection to the address
    ''' stored in NNNNN.cfg (or the address given, in ReceberDados). It then sends its commands
    ''' through Comando and closes the connection when its Using block ends. Cancelar only sets a
    ''' flag that the per-item loops test through VerificarCancelamento, so a command in progress
    ''' runs to its end. The Digitais class carries fingerprints both ways: ReceberDigital and
    ''' ListarDigitais fill it; EnviaDigitais, ApagarDigital, ExcluirDigital and SalvarDigital
    ''' consume it. Failures reach the caller as WelsatoException, carrying the message box icon to
    ''' show.
    ''' </summary>
    Private Const PORTA_PADRAO As Integer = 3050
    ''' <summary>
    ''' Milliseconds, used both as the limit of the connect wait and as each socket read and write
    ''' timeout.
    ''' </summary>
    Private Const TEMPO_ESPERA As Integer = 10000
    ''' <summary>
    ''' Marks, in funcionarios_digitais.template_codigo, the templates of this kind of device:
    ''' ListarDigitais filters by it and SalvarDigital builds codes with it.
    ''' </summary>
    Private Const PREFIXO_TEMPLATE As String = "Welsato-"

    ''' <summary>
    ''' Each operation clears it on entry, so a Cancelar made before a call starts has no effect.
    ''' </summary>
    Private m_cancelar As Boolean

    Public Class DadosRedeEquipamento
        Public IP As String = ""
        Public Gateway As String = ""
        Public MacAdress As String = ""
        Public Mascara As String = ""
        Public Server As String = ""
        Public QuantPessoas As Integer
        Public QuantDigitais As Integer
        Public QuantRegistros As Integer
    End Class

    Public Class Digitais
        Public Class DadosPessoa
            Public PessoaID As String
            Public Nome As String
        End Class

        Public Pessoa As New DadosPessoa
        Friend Dedo As Integer
        Friend Template As Byte()
        ' Database row of the template (0 when it came from the device).
        Friend DigitalID As Integer
    End Class

    Public Class WelsatoException
        Inherits Exception

        Public Icone As MsgBoxStyle

        Public Sub New(mensagem As String, icone As MsgBoxStyle)
            MyBase.New(mensagem)
            Me.Icone = icone
        End Sub
    End Class

    Public Sub Cancelar()
        m_cancelar = True
    End Sub

#Region "Configuração"

    Public Function LerDados() As DadosRedeEquipamento
        Dim dados As New DadosRedeEquipamento
        ' No file means an unconfigured device: empty strings and zero counts, which IpConfigurado
        ' turns into an error.
        If Not File.Exists(RetornaCaminhoArquivoConfig()) Then Return dados

        For Each linha In File.ReadAllLines(RetornaCaminhoArquivoConfig(), Encoding.Default)
            ' Keys are matched trimmed and in any case, and lines without '=' or with unknown keys
            ' are skipped. Val turns a non-numeric count into 0 instead of throwing.
            Dim i = linha.IndexOf("="c)
            If i < 0 Then Continue For
            Dim valor = linha.Substring(i + 1).Trim
            Select Case linha.Substring(0, i).Trim.ToUpper
                Case "IP" : dados.IP = valor
                Case "GATEWAY" : dados.Gateway = valor
                Case "MAC" : dados.MacAdress = valor
                Case "MASCARA" : dados.Mascara = valor
                Case "SERVER" : dados.Server = valor
                Case "PESSOAS" : dados.QuantPessoas = CInt(Val(valor))
                Case "DIGITAIS" : dados.QuantDigitais = CInt(Val(valor))
                Case "REGISTROS" : dados.QuantRegistros = CInt(Val(valor))
            End Select
        Next
        Return dados
    End Function

    Public Sub SalvaDados(dados As DadosRedeEquipamento)
        ' Overwrites the file with every key, so a later LerDados reads back exactly these fields.
        File.WriteAllLines(RetornaCaminhoArquivoConfig(), {
            "IP=" & dados.IP, "GATEWAY=" & dados.Gateway, "MAC=" & dados.MacAdress, "MASCARA=" & dados.Mascara,
            "SERVER=" & dados.Server, "PESSOAS=" & dados.QuantPessoas, "DIGITAIS=" & dados.QuantDigitais,
            "REGISTROS=" & dados.QuantRegistros}, Encoding.Default)
    End Sub

    ''' <summary>The address is the one the device answered on; the rest is what the device reports.</summary>
    Public Function ReceberDados(ip As String) As DadosRedeEquipamento
        m_cancelar = False
        ' The address is kept as typed, trimmed and with any ":port" suffix, so saving these data
        ' keeps the port for later connections.
        Dim dados As New DadosRedeEquipamento With {.IP = ip.Trim}

        Using conexao = Conectar(dados.IP)
            For Each linha In Comando(conexao, "REDE")
                Dim i = linha.IndexOf("="c)
                If i < 0 Then Continue For
                Dim valor = linha.Substring(i + 1)
                ' Unlike LerDados, keys here must match exactly in upper case, and counts go
                ' through CInt, which throws on a non-numeric value.
                Select Case linha.Substring(0, i)
                    Case "GATEWAY" : dados.Gateway = valor
                    Case "MAC" : dados.MacAdress = valor
                    Case "MASCARA" : dados.Mascara = valor
                    Case "SERVER" : dados.Server = valor
                    Case "PESSOAS" : dados.QuantPessoas = CInt(valor)
                    Case "DIGITAIS" : dados.QuantDigitais = CInt(valor)
                    Case "REGISTROS" : dados.QuantRegistros = CInt(valor)
                End Select
            Next
        End Using
        Return dados
    End Function

#End Region

#Region "Envio e recebimento"

    Public Sub EnviarDataHora()
        m_cancelar = False
        Using conexao = Conectar(IpConfigurado())
            ' The clock gets this machine's current time, formatted with the invariant culture so
            ' the text does not depend on the Windows locale.
            Comando(conexao, "DATAHORA " & Now.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
        End Using
    End Sub

    ''' <summary>
    ''' Sends every person of fun_sai.txt (fixed width: number 0-19, name 24-73, PIS from 74) and then
    ''' writes the PIS of those sent to envio_ok.txt. Lines with an invalid number are not sent and are
    ''' reported at the end.
    ''' </summary>
    Public Sub EnviaPessoasParaEquipamento()
        m_cancelar = False
        Dim arquivo = AppPath & "fun_sai.txt"
        If Not File.Exists(arquivo) Then
            Throw New WelsatoException(Traducao.TraduzPalavra("Arquivo de funcionários não encontrado") & ": " & arquivo, MsgBoxStyle.Exclamation)
        End If

        Dim enviados As New List(Of String)
        Dim rejeitados As New List(Of String)

        Using conexao = Conectar(IpConfigurado())
            For Each linha In File.ReadAllLines(arquivo, Encoding.Default)
                If linha.Trim = "" Then Continue For
                ' Checked once per line, so a cancel stops before the next person. People already
                ' sent stay on the device, and envio_ok.txt is not written, because the exception
                ' leaves before that step.
                VerificarCancelamento()

                ' Example: a number field "00000000000000000123" sends "123"; a rejected line is
                ' listed with its field as it stands, zeros included.
                Dim numero = TirarZerosEsquerda(Mid(linha, 1, 20))
                If Not ValidaNIdentificador(numero) Then
                    rejeitados.Add(Mid(linha, 1, 20).Trim & " " & Mid(linha, 25, 50).Trim)
                    Continue For
                End If

                Comando(conexao, "PESSOA " & numero & ";" & Tira_Acentos(Mid(linha, 25, 50).Trim))
                ' Mid gives "" for a line shorter than 75 characters, so such a person still
                ' counts as sent, with an empty line in envio_ok.txt.
                enviados.Add(Mid(linha, 75, 20).Trim)
            Next
        End Using

        ' Replaced on every send, and written even when some lines were rejected, before the
        ' rejection is reported.
        File.WriteAllLines(AppPath & "envio_ok.txt", enviados, Encoding.Default)

        ' Reported only after the whole file has gone, so one bad number does not stop the others.
        If rejeitados.Count > 0 Then
            Throw New WelsatoException(Traducao.TraduzPalavra("Funcionários com número identificador inválido não foram enviados") & ": " & String.Join(", ", rejeitados), MsgBoxStyle.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Appends the device's punches to registros.txt ("dd/MM/yyyy HH:mm:ss E|S", the number padded to
    ''' 20, the two-digit device number, L), then clears on the device the punches up to the last one read.
    ''' </summary>
    Public Sub RecebeBatidas()
        m_cancelar = False
        Using conexao = Conectar(IpConfigurado())
            Dim linhas = Comando(conexao, "REGISTROS")
            ' With no punches on the device, nothing is appended and nothing is cleared.
            If linhas.Count = 0 Then Exit Sub
            VerificarCancelamento()

            Dim ultimoNsr As String = ""
            ' Opened for append, so punches from earlier runs stay in the file.
            Using escritor As New StreamWriter(AppPath & "registros.txt", True, Encoding.Default)
                For Each linha In linhas
                    ' nsr;number;yyyy-MM-dd HH:mm:ss;E|S
                    Dim campos = linha.Split(";"c)
                    ' Example: number 123 with direction E on device 1 gives the date reordered to
                    ' day/month/year, then "E 00000000000000000123 01 L ".
                    Dim dataHora = DateTime.ParseExact(campos(2), "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
                    escritor.WriteLine(String.Format("{0} {1} {2} {3} L ", dataHora.ToString("dd/MM/yyyy HH:mm:ss"), campos(3),
                                                     campos(1).PadLeft(20, "0"c), NumeroEquipamento.ToString("00")))
                    ultimoNsr = campos(0)
                Next
            End Using

            ' Sent only after registros.txt is closed, so a failure while writing leaves the
            ' punches on the device to be read again.
            Comando(conexao, "APAGAR_REGISTROS " & ultimoNsr)
        End Using
    End Sub

#End Region

#Region "Digitais"

    ''' <summary>Fingerprints stored on the device.</summary>
    Public Function ReceberDigital() As List(Of Digitais)
        m_cancelar = False
        Dim lista As New List(Of Digitais)
        Using conexao = Conectar(IpConfigurado())
            ' The person number is kept as the device sends it; SalvarDigital strips leading zeros
            ' itself.
            For Each linha In Comando(conexao, "DIGITAIS")
                ' number;finger;name;template in base 64
                Dim campos = linha.Split(";"c)
                Dim d As New Digitais With {.Dedo = CInt(campos(1)), .Template = Convert.FromBase64String(campos(3))}
                d.Pessoa.PessoaID = campos(0)
                d.Pessoa.Nome = campos(2)
                lista.Add(d)
            Next
        End Using
        Return lista
    End Function

    ''' <summary>Fingerprints of this device's kind stored in the system (funcionarios_digitais).</summary>
    Public Function ListarDigitais() As List(Of Digitais)
        m_cancelar = False
        Dim banco = New BancoDeDados().RetornaConexao()
        banco.PreparaSelectComando("SELECT fd.id, fd.dedo, fd.template, f.n_identificador, f.nome FROM funcionarios_digitais fd " &
                                   "INNER JOIN funcionarios f ON f.id = fd.funcionario_id WHERE fd.template_codigo LIKE @codigo ORDER BY f.nome, fd.dedo")
        ' LIKE with the prefix followed by % keeps only codes that start with it, such as
        ' Welsato-123-1.
        banco.Insere_Parametro("@codigo", PREFIXO_TEMPLATE & "%", Galnelia.DBA.TiposCampos.Texto)

        Dim lista As New List(Of Digitais)
        For Each linha As DataRow In banco.RetornaSelectComando().Rows
            Dim d As New Digitais With {.DigitalID = CInt(linha("id")), .Dedo = CInt(linha("dedo")), .Template = CType(linha("template"), Byte())}
            ' Zeros are stripped so the number takes the same form that PESSOA and DIGITAL send to
            ' the device.
            d.Pessoa.PessoaID = TirarZerosEsquerda(linha("n_identificador").ToString)
            d.Pessoa.Nome = linha("nome").ToString
            lista.Add(d)
        Next
        Return lista
    End Function

    Public Sub EnviaDigitais(digitais As List(Of Digitais))
        m_cancelar = False
        Using conexao = Conectar(IpConfigurado())
            For Each d In digitais
                VerificarCancelamento()
                ' The name goes without accents, as in PESSOA, and the fields go in the order
                ' ReceberDigital reads them back, with the template in base 64.
                Comando(conexao, String.Format("DIGITAL {0};{1};{2};{3}", d.Pessoa.PessoaID, d.Dedo, Tira_Acentos(d.Pessoa.Nome), Convert.ToBase64String(d.Template)))
            Next
        End Using
    End Sub

    Public Sub ApagarDigital(digitais As List(Of Digitais))
        m_cancelar = False
        Using conexao = Conectar(IpConfigurado())
            For Each d In digitais
                VerificarCancelamento()
                Comando(conexao, String.Format("APAGAR_DIGITAL {0};{1}", d.Pessoa.PessoaID, d.Dedo))
            Next
        End Using
    End Sub

    ''' <summary>Deletes the given fingerprints from the system.</summary>
    Public Sub ExcluirDigital(digitais As List(Of Digitais))
        m_cancelar = False
        Dim banco = New BancoDeDados().RetornaConexao()
        For Each d In digitais
            VerificarCancelamento()
            banco.Inicia_Delete("funcionarios_digitais")
            ' Deletes by database row id, which only prints from ListarDigitais carry; prints from
            ' ReceberDigital have 0.
            banco.Insere_Where("id", d.DigitalID, Galnelia.DBA.TiposCampos.Inteiro)
            banco.Atualiza()
        Next
    End Sub

    ''' <summary>
    ''' Saves fingerprints received from the device into the system, replacing the same finger of the
    ''' same person; people the system lacks are reported at the end.
    ''' </summary>
    Public Sub SalvarDigital(digitais As List(Of Digitais))
        m_cancelar = False
        Dim banco = New BancoDeDados().RetornaConexao()
        ' Maps the zero-stripped number to funcionarios.id. When numbers repeat, the first row
        ' read wins, and blank or all-zero numbers are left out.
        Dim pessoas As New Dictionary(Of String, Integer)
        For Each linha As DataRow In banco.RetornaTabela("SELECT id, n_identificador FROM funcionarios").Rows
            Dim numero = TirarZerosEsquerda(linha("n_identificador").ToString)
            If numero <> "" AndAlso Not pessoas.ContainsKey(numero) Then pessoas.Add(numero, CInt(linha("id")))
        Next

        Dim semCadastro As New List(Of String)
        For Each d In digitais
            VerificarCancelamento()
            Dim numero = TirarZerosEsquerda(d.Pessoa.PessoaID)
            If Not pessoas.ContainsKey(numero) Then
                semCadastro.Add(numero)
                Continue For
            End If

            ' Example: person "00123", finger 2 gives Welsato-123-2. Deleting that code first
            ' makes a repeated save replace the row instead of adding one.
            Dim codigo = PREFIXO_TEMPLATE & numero & "-" & d.Dedo
            banco.Inicia_Delete("funcionarios_digitais")
            banco.Insere_Where("funcionario_id", pessoas(numero), Galnelia.DBA.TiposCampos.Inteiro)
            banco.Insere_Where("template_codigo", codigo)
            banco.Atualiza()

            banco.Inicia_Insert("funcionarios_digitais")
            banco.Insere_Campo("funcionario_id", pessoas(numero), Galnelia.DBA.TiposCampos.Inteiro)
            banco.Insere_Campo("template_codigo", codigo)
            banco.Insere_Campo("template", d.Template, Galnelia.DBA.TiposCampos.Binario)
            banco.Insere_Campo("dedo", d.Dedo, Galnelia.DBA.TiposCampos.Inteiro)
            banco.Atualiza()
        Next

        If semCadastro.Count > 0 Then
            Throw New WelsatoException(Traducao.TraduzPalavra("Pessoas não cadastradas no sistema") & ": " & String.Join(", ", semCadastro), MsgBoxStyle.Exclamation)
        End If
    End Sub

#End Region

#Region "Conexão"

    Private Sub VerificarCancelamento()
        If m_cancelar Then
            ' Cleared before throwing, so one Cancelar ends a single operation.
            m_cancelar = False
            Throw New WelsatoException(Traducao.TraduzPalavra("Comunicação cancelada"), MsgBoxStyle.Information)
        End If
    End Sub

    Private Function IpConfigurado() As String
        Dim ip = LerDados().IP
        If String.IsNullOrEmpty(ip) Then
            Throw New WelsatoException(Traducao.TraduzPalavra("Equipamento não configurado. Receba os dados na tela de configuração"), MsgBoxStyle.Exclamation)
        End If
        Return ip
    End Function

    Private Function Conectar(endereco As String) As TcpClient
        Dim ip = endereco
        Dim porta = PORTA_PADRAO
        If endereco.Contains(":") Then
            ip = endereco.Substring(0, endereco.LastIndexOf(":"c))
            porta = CInt(endereco.Substring(endereco.LastIndexOf(":"c) + 1))
        End If

        Dim cliente As New TcpClient With {.ReceiveTimeout = TEMPO_ESPERA, .SendTimeout = TEMPO_ESPERA}
        Try
            ' The connect is waited on for at most TEMPO_ESPERA. Any failure, a timeout included,
            ' closes the client and becomes one message naming the address.
            If Not cliente.ConnectAsync(ip, porta).Wait(TEMPO_ESPERA) Then Throw New TimeoutException()
        Catch ex As Exception
            cliente.Close()
            Throw New WelsatoException(Traducao.TraduzPalavra("Não foi possível conectar ao equipamento") & " " & endereco, MsgBoxStyle.Exclamation)
        End Try
        Return cliente
    End Function

    ''' <summary>Sends one command line and returns the data lines before "OK"; "ERRO text" throws.</summary>
    Private Function Comando(conexao As TcpClient, texto As String) As List(Of String)
        Dim fluxo = conexao.GetStream()
        ' ASCII encoding turns any character outside it into '?'.
        Dim envio = Encoding.ASCII.GetBytes(texto & vbLf)
        fluxo.Write(envio, 0, envio.Length)

        Dim linhas As New List(Of String)
        Dim buffer As New List(Of Byte)
        Do
            ' Read one byte at a time, so nothing past the reply's closing line is consumed; each
            ' read waits at most TEMPO_ESPERA.
            Dim b = fluxo.ReadByte()
            If b < 0 Then Throw New WelsatoException(Traducao.TraduzPalavra("O equipamento encerrou a comunicação"), MsgBoxStyle.Exclamation)
            If b <> 10 Then
                buffer.Add(CByte(b))
                Continue Do
            End If

            ' Lines end at LF; a trailing CR is dropped, so CRLF replies work too.
            Dim linha = RetornarPalavra(buffer.ToArray).TrimEnd(ChrW(13))
            buffer.Clear()
            If linha = "OK" Then Return linhas
            ' Example: "ERRO pessoa inexistente" throws with "pessoa inexistente", and the data
            ' lines gathered so far are discarded.
            If linha.StartsWith("ERRO") Then Throw New WelsatoException(linha.Substring(4).Trim, MsgBoxStyle.Exclamation)
            linhas.Add(linha)
        Loop
    End Function

#End Region

End Class
