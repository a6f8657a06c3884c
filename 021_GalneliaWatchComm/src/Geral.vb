' Reads and writes the per-equipment text files kept under one application folder. These are a
' fixed-width employee file parsed into Comunicacao.Funcionario objects, a line-numbered .cfg
' settings file, a serial file, a last-NSR file, a send-confirmation file and a log. Each instance
' is bound to the equipment number and folder given to its constructor, and most paths join that
' folder directly to a file name. The settings getters go through
' RetornarLinhaArquivoConfiguracoes, which reopens the .cfg file on every call and returns an
' empty string when the line is missing, so each getter can fall back to its own default. Mensagem
' reads the shared Utils.Silence flag to choose between a log file and a message box.
Option Strict On
Option Explicit On

Imports Galnelia.WatchComm.Utils
Imports System.IO
Imports org.cesar.dmplight.watchComm.api

Public Class Geral

#Region "Campos"

    ''' <summary>
    ''' Folder prefix joined to file names with no separator added, so "base\" plus "fun_sai.txt"
    ''' gives "base\fun_sai.txt".
    ''' </summary>
    Private m_caminhoAplicacao As String
    ''' <summary>
    ''' Zero-padded into file names: six digits for the .cfg files and three digits for the serial
    ''' file.
    ''' </summary>
    Private m_numeroEquipamento As Integer

#End Region

#Region "Construtor"

    Public Sub New(ByVal numeroEquipamento As Integer, ByVal caminhoAplicacao As String)
        m_numeroEquipamento = numeroEquipamento
        m_caminhoAplicacao = caminhoAplicacao
    End Sub

#End Region

    ''' <summary>
    ''' Parses fun_sai.txt one line per employee and returns the records in file order. The first
    ''' invalid record throws, so the caller gets either the full list or nothing.
    ''' </summary>
    Public Function BuscarFuncionariosArquivo() As List(Of Comunicacao.Funcionario)
        Dim funcionarios As New List(Of Comunicacao.Funcionario)

        Using arquivoFuncionarios As New StreamReader(String.Format("{0}fun_sai.txt", m_caminhoAplicacao), Text.Encoding.Default)
            Do While arquivoFuncionarios.EndOfStream = False
                Dim linha As String = arquivoFuncionarios.ReadLine()
                ' Fixed columns: identifier 0-19, name 24-73, PIS 74-93, master flag at 94,
                ' situation at 95 and password 96-101. A line shorter than 102 characters makes
                ' Substring throw ArgumentOutOfRangeException.
                Dim fun As New Comunicacao.Funcionario With {.NumeroIdentificador = linha.Substring(0, 20).Trim,
                                                             .Nome = TirarAcentos(linha.Substring(24, 50).Trim),
                                                             .Pis = linha.Substring(74, 20).Trim,
                                                             .Situacao = linha.Substring(95, 1),
                                                             .Senha = linha.Substring(96, 6),
                                                             .Master = (linha.Substring(94, 1) = "S")}

                ' EhZero is True for an empty string too, so a blank identifier is also rejected
                ' unless the situation is "E".
                If EhZero(fun.NumeroIdentificador) AndAlso fun.Situacao <> "E" Then
                    Throw New Exception("Não é possível incluir funcionários com número identificador inválido.")
                End If

                ' A non-master record may have an all-zero password; only a master record is
                ' refused.
                If EhZero(fun.Senha) AndAlso fun.Master Then
                    Throw New Exception("Não é possível incluir funcionários master com senha inválida.")
                End If

                funcionarios.Add(fun)
            Loop
        End Using

        Return funcionarios
    End Function

    ''' <summary>
    ''' Overwrites envio_ok.txt with one PIS per line in list order; an empty list leaves an empty
    ''' file.
    ''' </summary>
    Public Sub GravarEnvioOk(ByVal listaFuncionariosEnvio As List(Of Comunicacao.Funcionario))
        Using arquivoEnvioOk As New StreamWriter(String.Format("{0}envio_ok.txt", m_caminhoAplicacao), False, Text.Encoding.Default)
            For Each invio In listaFuncionariosEnvio
                arquivoEnvioOk.WriteLine(invio.Pis)
            Next
        End Using
    End Sub

#Region "Ações arquivos"

    ''' <summary>
    ''' The IP comes back through the ByRef argument, and the return value tells whether the line
    ''' existed and was non-empty.
    ''' </summary>
    Public Function ObterIp(ByRef ip As String) As Boolean

        ip = RetornarLinhaArquivoConfiguracoes(Utils.LinhaArquivoConfiguracao.Ip, m_numeroEquipamento)
        Return Not (String.IsNullOrEmpty(ip))

    End Function

    Public Function ObterPorta() As Integer
        ' Falls back to port 3000 when the line is absent; text that is not numeric makes
        ' Convert.ToInt32 throw FormatException.
        Dim porta = RetornarLinhaArquivoConfiguracoes(Utils.LinhaArquivoConfiguracao.Porta, m_numeroEquipamento)
        If String.IsNullOrEmpty(porta) Then
            Return 3000
        Else
            Return Convert.ToInt32(porta)
        End If
    End Function

    ''' <summary>
    ''' Obtem o tipo da biometria (2 Sagem, 3 Suprema)
    ''' </summary>
    Public Function ObterTipoBiometria() As TipoBiometria
        Dim valorTipoBiometria = RetornarLinhaArquivoConfiguracoes(Utils.LinhaArquivoConfiguracao.TipoBiometria, m_numeroEquipamento)
        If String.IsNullOrEmpty(valorTipoBiometria) Then
            Return TipoBiometria.Indefinido
        Else
            ' CType does not check the range, so "7" yields an enum value with no name, and "1"
            ' maps to Indefinido just like a missing line does.
            Return CType(CInt(valorTipoBiometria), TipoBiometria)
        End If
    End Function

    Public Function VerificarSalvarUsb() As Boolean
        Dim usbSave = RetornarLinhaArquivoConfiguracoes(Utils.LinhaArquivoConfiguracao.SalvarUsb, m_numeroEquipamento)
        If String.IsNullOrEmpty(usbSave) Then
            Return False
        Else
            ' CBool accepts "True"/"False" or a number, where "0" gives False and any other number
            ' gives True; other text throws InvalidCastException.
            Return CBool(usbSave)
        End If
    End Function

    Public Function ObterCaminhoArquivoConfigs() As String
        ' For equipment 7, "base\" becomes "base\000007.cfg".
        Return String.Concat(m_caminhoAplicacao & m_numeroEquipamento.ToString("000000"), ".cfg")
    End Function

    Public Function ObterVersaoDllWatchComm() As String
        ' A missing DLL makes GetVersionInfo throw FileNotFoundException.
        Dim info = FileVersionInfo.GetVersionInfo(m_caminhoAplicacao & "\WatchComm.dll")
        Return info.FileVersion
    End Function

    Public Function ObterVersaoFirmware(Optional numeroEquipamento As Integer = 0) As String
        Dim versaoFirmware = RetornarLinhaArquivoConfiguracoes(Utils.LinhaArquivoConfiguracao.Firmware, m_numeroEquipamento)
        If String.IsNullOrEmpty(versaoFirmware) Then
            ' This default is used when the firmware line is absent or empty.
            Return "01.00.0000"
        Else
            Return versaoFirmware
        End If
    End Function

    Public Function ObterModeloEquipamento() As WatchProtocolType
        Dim modelo As WatchProtocolType = WatchProtocolType.PROTOCOL_MODEL_910
        Dim modeloEquipamento = RetornarLinhaArquivoConfiguracoes(Utils.LinhaArquivoConfiguracao.ModeloProtocolo, m_numeroEquipamento)
        ' Non-numeric text and numbers outside 0-5 keep the PROTOCOL_MODEL_910 default; codes 3, 4
        ' and 5 all select the 568 protocol.
        If IsNumeric(modeloEquipamento) Then
            Select Case CInt(modeloEquipamento)
                Case 0
                    modelo = WatchProtocolType.PROTOCOL_MODEL_910
                Case 1
                    modelo = WatchProtocolType.PROTOCOL_MODEL_910_V2
                Case 2
                    modelo = WatchProtocolType.PROTOCOL_MODEL_909
                Case 3, 4, 5
                    modelo = WatchProtocolType.PROTOCOL_MODEL_568
            End Select
        End If
        Return modelo
    End Function

    Public Function ObterSerial() As String
        ' Equipment 7 reads "equip_sai007.txt", which uses three digits, unlike the six-digit .cfg
        ' names.
        Dim arquivo As String = m_caminhoAplicacao & "equip_sai" & m_numeroEquipamento.ToString("000") & ".txt"
        Using equip As New IO.StreamReader(arquivo, Text.Encoding.Default)
            Dim linha = equip.ReadLine
            ' The serial is the first 50 characters of the first line, trimmed. A shorter line
            ' throws, and an empty file gives Nothing from ReadLine.
            Return linha.Substring(0, 50).Trim
        End Using
    End Function

    Public Function ObterUltimoNsr() As String
        Dim arquivo As String = m_caminhoAplicacao & "UltimoNSR"
        arquivo = arquivo & m_numeroEquipamento.ToString("000000")
        arquivo = arquivo & ".cfg"
        ' Starts at "0" so that a missing file, an empty file or a blank first line all report NSR
        ' zero.
        Dim nsrArquivo = "0"
        If IO.File.Exists(arquivo) Then
            Using sr As New StreamReader(arquivo, Text.Encoding.Default)
                If sr.EndOfStream = False Then
                    nsrArquivo = sr.ReadLine
                End If
            End Using
        End If

        If nsrArquivo = "" Then
            nsrArquivo = "0"
        End If

        Return nsrArquivo
    End Function

    Public Sub SalvarUltimoNsr(ByVal nsr As String)
        Dim arquivo As String = m_caminhoAplicacao & "UltimoNSR"
        arquivo = arquivo & m_numeroEquipamento.ToString("000000")
        arquivo = arquivo & ".cfg"
        ' Overwrites the file with the NSR after leading zeros are stripped, so "000123" is stored
        ' as "123". An all-zero NSR is stored as an empty line, which ObterUltimoNsr reads back as
        ' "0".
        Using sw As New StreamWriter(arquivo)
            sw.WriteLine(Utils.TirarZerosEsquerda(nsr))
        End Using
    End Sub

    Public Sub Mensagem(ByVal mensagem As String, ByVal estilo As MsgBoxStyle)
        ' Silence is module-wide state in Utils. When it is set, messages are appended with a
        ' timestamp to log.txt instead of blocking on a dialog.
        If Silence = True Then
            Using sw As New StreamWriter(m_caminhoAplicacao & "log.txt", True, Text.Encoding.Default)
                sw.WriteLine(Now.ToString("dd/MM/yyyy HH:mm:ss") & " - " & mensagem)
            End Using
        Else
            MsgBox(mensagem, estilo)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Returns the line whose 1-based number is the enum value. For example, Porta = 23 skips 22
    ''' lines and reads the 23rd. A missing file or a file that ends too early gives String.Empty
    ''' instead of an exception.
    ''' </summary>
    Public Function RetornarLinhaArquivoConfiguracoes(ByVal numeroLinha As Utils.LinhaArquivoConfiguracao, ByVal numeroEquipamento As Integer) As String
        Dim arquivo = ObterCaminhoArquivoConfigs()
        If File.Exists(arquivo) Then
            Using arquivoStream = New StreamReader(arquivo, Text.Encoding.Default)
                For i = 1 To numeroLinha - 1
                    ' Stops early when the file has fewer lines than the requested number.
                    If arquivoStream.EndOfStream Then Return String.Empty
                    arquivoStream.ReadLine()
                Next

                If arquivoStream.EndOfStream Then Return String.Empty

                Return arquivoStream.ReadLine()
            End Using
        Else
            Return String.Empty
        End If
    End Function

End Class
