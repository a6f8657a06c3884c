' Provides process-wide state and helpers: flags and settings exposed as properties, the enums
' that index the equipment .cfg lines, the WCF client for the online server, text helpers and an
' error logger. Because it is a Module, every member is shared. Geral.Mensagem reads Silence, and
' Geral's employee parsing calls EhZero and TirarAcentos. ServicoOnline stays Nothing until
' CriarCanalComunicacaoOnline runs, while FecharCanalComunicacaoOnline tolerates a client that was
' never created. ValidarPis relies on SomenteNumeros and TirarZerosEsquerda to normalise its input
' before computing the check digit.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.ServiceModel
Imports System.Text

Imports Ponto4Online

Public Module Utils
    ''' <summary>
    ''' These are backing fields for the properties below. Being Private, they change only through
    ''' those setters and start as False or Nothing.
    ''' </summary>
    Private _Silence As Boolean
    Private _AgendDataHora As Boolean
    Private _AgendLista As Boolean
    Private _AgendHorarios As Boolean
    Private _AgendSirene As Boolean
    Private _AgendColeta As Boolean
    Private _TipoSistema As String
    Private _UsaMADIS As Boolean

    Public ListaEquipamentosBobina As New List(Of Integer)

    ''' <summary>
    ''' When True, Geral.Mensagem writes to log.txt instead of showing a MsgBox.
    ''' </summary>
    Public Property Silence() As Boolean
        Get
            Return Utils._Silence
        End Get
        Set(ByVal value As Boolean)
            Utils._Silence = value
        End Set
    End Property

    Public Property AgendDataHora As Boolean
        Get
            Return _AgendDataHora
        End Get
        Set(value As Boolean)
            _AgendDataHora = value
        End Set
    End Property

    Public Property AgendLista As Boolean
        Get
            Return _AgendLista
        End Get
        Set(value As Boolean)
            _AgendLista = value
        End Set
    End Property

    Public Property AgendHorarios As Boolean
        Get
            Return _AgendHorarios
        End Get
        Set(value As Boolean)
            _AgendHorarios = value
        End Set
    End Property

    Public Property AgendSirene As Boolean
        Get
            Return _AgendSirene
        End Get
        Set(value As Boolean)
            _AgendSirene = value
        End Set
    End Property

    Public Property AgendColeta As Boolean
        Get
            Return _AgendColeta
        End Get
        Set(value As Boolean)
            _AgendColeta = value
        End Set
    End Property

    Public Property TipoSistema As String
        Get
            Return _TipoSistema
        End Get
        Set(value As String)
            _TipoSistema = value
        End Set
    End Property

    Public Property UsaMADIS As Boolean
        Get
            Return _UsaMADIS
        End Get
        Set(value As Boolean)
            _UsaMADIS = value
        End Set
    End Property

#Region "Enums"

    ''' <summary>
    ''' Indefinido is 1 rather than 0, so a configuration value of "1" and a missing line give the
    ''' same result.
    ''' </summary>
    Public Enum TipoBiometria
        Indefinido = 1
        Sagem = 2
        Suprema = 3
    End Enum

#End Region

#Region "Constantes"

    Public Enum LinhaArquivoConfiguracao
        Ip = 1
        Firmware = 15
        ModeloProtocolo = 16
        SalvarUsb = 17
        Usuario = 18
        Senha = 19
        Cpf = 20
        Exponente = 21
        ChaveReserva = 22
        Porta = 23
        TipoBiometria = 24
        IntervaloReceberRegistrosOnline = 25
    End Enum

#End Region

    Public ServicoOnline As IServidorComunicacao
    Public ClienteOnline As ClienteWcfOnline


#Region "Métodos"

    ''' <summary>
    ''' Replaces any previous client on each call. It reads the server IP from the database and
    ''' passes Nothing as the second argument, and an empty IP is passed through unchanged.
    ''' </summary>
    Public Sub CriarCanalComunicacaoOnline()
        ClienteOnline = New ClienteWcfOnline()
        Dim ip As String = ObterIpServidorOnline()
        ServicoOnline = ClienteOnline.CriarCanalComunicacaoOnline(ip, Nothing)
    End Sub

    Public Sub FecharCanalComunicacaoOnline(ByVal caminhoAplicacao As String)
        Try
            ' The null-conditional call makes this a no-op before the first
            ' CriarCanalComunicacaoOnline call. Failures are logged and not rethrown.
            ClienteOnline?.FecharCanalComunicacaoOnline()
        Catch ex As Exception
            GravarErro(ex, caminhoAplicacao)
        End Try
    End Sub

    Public Function ObterIpServidorOnline() As String
        ' Takes the "valor" column of the first row from the configs table, and returns
        ' String.Empty when no row matches.
        Using tabela = New Dados().RetornarConexao().RetornaTabela("SELECT valor FROM configs WHERE nome = 'IPServidor'", 0)
            If tabela.Rows.Count > 0 Then
                Return CStr(tabela.Rows(0)("valor"))
            Else
                Return String.Empty
            End If
        End Using
    End Function

    ''' <summary>
    ''' Returns True when every character is '0', so "000" gives True, "010" gives False, and ""
    ''' gives True because the loop never runs.
    ''' </summary>
    Public Function EhZero(ByVal identificador As String) As Boolean
        Dim EZ As Boolean = True
        For Each ch As Char In identificador
            If ch <> "0"c Then
                EZ = False
                Exit For
            End If
        Next
        Return EZ
    End Function

    ''' <summary>
    ''' Strips non-digits and leading zeros, then left-pads to 12 digits, so "1234" becomes
    ''' "000000001234". All-zero input and input with more than 12 significant digits return False.
    ''' </summary>
    Public Function ValidarPis(ByVal pis As String) As Boolean
        pis = TirarZerosEsquerda(SomenteNumeros(pis))
        If pis.Length < 12 Then
            pis = pis.PadLeft(12, "0"c)
            If TirarZerosEsquerda(pis) = "" Then Return False
        ElseIf pis.Length > 12 Then
            Return False
        End If
        ValidarPis = True
        Dim DigitoInformado As Integer = CInt(pis.Substring(pis.Length - 1, 1))
        ' Weights 4,3,2,9,8,7,6,5,4,3,2 apply to the first 11 digits, and the 12th digit is the
        ' check digit.
        Dim Soma As Integer = CInt(pis.Substring(0, 1)) * 4 + CInt(pis.Substring(1, 1)) * 3 + CInt(pis.Substring(2, 1)) * 2 + CInt(pis.Substring(3, 1)) * 9 + CInt(pis.Substring(4, 1)) * 8 + CInt(pis.Substring(5, 1)) * 7 + CInt(pis.Substring(6, 1)) * 6 + CInt(pis.Substring(7, 1)) * 5 + CInt(pis.Substring(8, 1)) * 4 + CInt(pis.Substring(9, 1)) * 3 + CInt(pis.Substring(10, 1)) * 2
        ' Mod binds tighter than subtraction, so this is 11 minus the remainder. For
        ' "123456789010" the sum is 254, the remainder is 1, and 11 - 1 = 10, which becomes 0 and
        ' matches the last digit.
        Dim DigitoVerificador As Integer = 11 - Soma Mod 11
        If DigitoVerificador >= 10 Then DigitoVerificador = 0
        ValidarPis = (DigitoVerificador = DigitoInformado)
    End Function

    ''' <summary>
    ''' Returns "" for Nothing or an all-zero string. Surrounding spaces are trimmed before zeros
    ''' are removed, so " 00120" becomes "120".
    ''' </summary>
    Public Function TirarZerosEsquerda(ByVal texto As String) As String
        TirarZerosEsquerda = ""
        If Not (texto Is Nothing) Then
            texto = texto.Trim()
            For i As Integer = 0 To texto.Length - 1
                If texto.Chars(i) <> "0"c Then
                    TirarZerosEsquerda = texto.Substring(i)
                    Exit For
                End If
            Next
        End If
    End Function

    Public Function SomenteNumeros(ByVal campo As Object) As String
        Dim Buffer As New StringBuilder
        Dim Dado As String = campo.ToString
        For I As Integer = 0 To Dado.Length - 1
            If Char.IsNumber(Dado.Chars(I)) Then
                Buffer.Append(Dado.Chars(I))
            End If
        Next
        ' An input without digits becomes "0" instead of "", so callers always get at least one
        ' digit.
        If Buffer.Length = 0 Then
            Buffer.Append("0")
        End If
        Return Buffer.ToString
    End Function

    ''' <summary>
    ''' The two arrays are matched by index, so each acentos entry is replaced by the semAcentos
    ''' entry at the same position. For example, "João" becomes "Joao" and "º" becomes "o".
    ''' Characters that are not in the table pass through unchanged.
    ''' </summary>
    Public Function TirarAcentos(ByVal palavra As String) As String

        'Substituir os seguintes acentos por suas letras "puras"
        Dim acentos(35), semAcentos(35) As Char
        acentos(0) = "à"c : acentos(1) = "À"c : acentos(2) = "º"c : acentos(3) = "Ã"c
        acentos(4) = "Â"c : acentos(5) = "Á"c : acentos(6) = "Ä"c : acentos(7) = "Ç"c
        acentos(8) = "É"c : acentos(9) = "Í"c : acentos(10) = "Ñ"c
        acentos(11) = "Ì"c : acentos(12) = "Ó"c : acentos(13) = "Ô"c
        acentos(14) = "Õ"c : acentos(15) = "Ö"c
        acentos(16) = "Ú"c : acentos(17) = "Ü"c : acentos(18) = "á"c
        acentos(19) = "â"c : acentos(20) = "ñ"c : acentos(21) = "ä"c
        acentos(22) = "ç"c : acentos(23) = "é"c : acentos(24) = "ê"c
        acentos(25) = "ë"c : acentos(26) = "í"c
        acentos(27) = "ó"c : acentos(28) = "ô"c : acentos(29) = "õ"c
        acentos(30) = "ö"c : acentos(31) = "ú"c
        acentos(32) = "ã"c

        semAcentos(0) = "a"c : semAcentos(1) = "A"c : semAcentos(2) = "o"c : semAcentos(3) = "A"c
        semAcentos(4) = "A"c : semAcentos(5) = "A"c : semAcentos(6) = "A"c : semAcentos(7) = "C"c
        semAcentos(8) = "E"c : semAcentos(9) = "I"c : semAcentos(10) = "N"c
        semAcentos(11) = "I"c : semAcentos(12) = "O"c : semAcentos(13) = "O"c
        semAcentos(14) = "O"c : semAcentos(15) = "O"c
        semAcentos(16) = "U"c : semAcentos(17) = "U"c : semAcentos(18) = "a"c
        semAcentos(19) = "a"c : semAcentos(20) = "n"c : semAcentos(21) = "a"c
        semAcentos(22) = "c"c : semAcentos(23) = "e"c : semAcentos(24) = "e"c
        semAcentos(25) = "e"c : semAcentos(26) = "i"c
        semAcentos(27) = "o"c : semAcentos(28) = "o"c : semAcentos(29) = "o"c
        semAcentos(30) = "o"c : semAcentos(31) = "u"c
        semAcentos(32) = "a"c

        For i As Integer = 0 To acentos.Length - 1
            If palavra.IndexOf(acentos(i)) <> -1 Then
                palavra = palavra.Replace(acentos(i), semAcentos(i))
            End If
        Next
        Return palavra

    End Function

#End Region

#Region "Erros"

    ''' <summary>
    ''' Builds one block per error: a 30-dash separator, a timestamp, the message, the inner
    ''' exception's full text or a blank line, the source and the stack trace. The block is appended
    ''' to Log-Erros.txt in the given folder.
    ''' </summary>
    Public Sub GravarErro(ByVal ex As Exception, ByVal caminhoAplicacao As String)
        Dim msgErro As New StringBuilder
        msgErro.AppendLine(StrDup(30, "-"c))
        msgErro.AppendLine(Now.ToString())
        msgErro.AppendLine(ex.Message)
        If IsNothing(ex.InnerException) Then
            msgErro.AppendLine("")
        Else
            msgErro.AppendLine(ex.InnerException.ToString)
        End If

        msgErro.AppendLine(ex.Source)
        msgErro.AppendLine(ex.StackTrace)

        ' Tries up to 10 times with a 500 ms pause, so a file briefly locked by another writer is
        ' retried. If all attempts fail, the entry is dropped without an exception.
        For tentativas As Integer = 1 To 10
            Try
                Using arquivo As New StreamWriter(caminhoAplicacao & "\Log-Erros.txt", True)
                    arquivo.WriteLine(msgErro)
                End Using
                Exit For
            Catch
                System.Threading.Thread.Sleep(500)
            End Try
        Next
    End Sub

#End Region

End Module
