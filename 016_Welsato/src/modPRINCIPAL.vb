' Shared helpers and global state for the application: the public fields hold the install path,
' the equipment number, a silent-mode flag and a translation instance that other routines read.
' GravaErro appends to a text file under AppPath on every call, and Mensagem does so only while
' _silence is set, so AppPath must be assigned before either runs. The other routines use no
' module state beyond AppPath and NumeroEquipamento: they centre a control, build the
' per-equipment config path, validate numeric identifiers via TirarZerosEsquerda, convert
' null-terminated byte buffers and replace accented letters.
Imports System.IO

Module modPRINCIPAL
    Public Traducao As New Galnelia.Traducao.Traducao
    ''' <summary>
    ''' When True, Mensagem writes the text to log.txt instead of showing a dialog, and reports Ok.
    ''' </summary>
    Public _silence As Boolean
    Public m_agendaDataHora As Boolean
    Public m_agendaLista As Boolean
    Public m_agendaHorarios As Boolean
    Public m_agendaColeta As Boolean
    Public NumeroEquipamento As Integer
    ''' <summary>
    ''' Base folder for the log and config files; GravaErro and Mensagem add their own backslash,
    ''' RetornaCaminhoArquivoConfig does not.
    ''' </summary>
    Public AppPath As String

    Public Sub CentralizaObjeto(ByVal controle As Control, ByVal pai As Control)

        Dim AlturaPai As Integer = pai.Height
        ' The 34 pixels come off only when the parent's class derives directly from Form. Example:
        ' a 400x334 form and a 100x50 control give AlturaPai 300 and, with integer division, a
        ' location of (150, 125).
        If pai.GetType().BaseType Is GetType(Form) Then
            AlturaPai = AlturaPai - 34
        End If

        ' Any failure while moving the control is swallowed, so centring never raises to the
        ' caller.
        Try
            With controle
                .Location = New Point((pai.Width \ 2) - (.Width \ 2), (AlturaPai \ 2) - (.Height \ 2))
            End With
        Catch ex As Exception

        End Try
    End Sub

    Public Sub GravaErro(ByVal e As Exception)
        Dim sbErro As System.Text.StringBuilder = New System.Text.StringBuilder

        sbErro.AppendLine(StrDup(30, "-"))
        sbErro.AppendLine(Now.ToString())
        sbErro.AppendLine(e.Message)
        ' A blank line keeps the block layout the same when there is no inner exception.
        If IsNothing(e.InnerException) Then
            sbErro.AppendLine("")
        Else
            sbErro.AppendLine(e.InnerException.ToString)
        End If
        sbErro.AppendLine(e.Source)
        sbErro.AppendLine(e.StackTrace)

        ' The log file may be held by another writer, so opening is retried up to ten times with a
        ' half-second pause; after the tenth failure the entry is dropped without raising.
        For i As Integer = 1 To 10
            Try
                Using Arquivo = New StreamWriter(AppPath & "\Log-Erros.txt", True, System.Text.Encoding.Default)
                    Arquivo.WriteLine(sbErro)
                End Using
                Exit For
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
            End Try
        Next
    End Sub

    Function RetornaCaminhoArquivoConfig() As String
        ' The padded number goes straight after AppPath with no separator: AppPath "C:\App\" and
        ' number 42 give "C:\App\00042.cfg".
        Return String.Format("{0}{1}.cfg", AppPath, NumeroEquipamento.ToString("00000"))
    End Function

    Function Mensagem(msg As String, estilo As MsgBoxStyle) As MsgBoxResult
        ' In silent mode nobody answers, so the result is Ok whatever buttons estilo asks for;
        ' callers waiting for Yes or No never get them here.
        If _silence Then
            Using Arquivo As New StreamWriter(AppPath & "\log.txt", True, System.Text.Encoding.Default)
                Arquivo.WriteLine(Now.ToString("dd/MM/yyyy HH:mm:ss") & " - " & msg)
            End Using
            Return MsgBoxResult.Ok
        Else
            Return MsgBox(msg, estilo)
        End If
    End Function

    Public Function ValidaNIdentificador(ByVal NIdentificador As String) As Boolean
        ' Spaces and leading zeros are removed first, so an all-zero input becomes empty and fails
        ' the parse below.
        NIdentificador = TirarZerosEsquerda(NIdentificador)

        Dim numero As Integer
        ' Text that does not fit an Int32, including an empty string, is rejected here.
        If Int32.TryParse(NIdentificador, numero) = False Then
            Return False
        End If

        ' After stripping, the value must be positive and at most six digits: "000123" passes,
        ' while "1234567" and "-5" fail.
        If (IsNumeric(NIdentificador) And NIdentificador.Length <= 6 And NIdentificador > 0) Then
            Return True
        ElseIf (NIdentificador.Equals(String.Empty)) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function TirarZerosEsquerda(ByVal texto As String) As String
        If texto Is Nothing Then Return String.Empty
        Dim textoSemZero As String = String.Empty
        texto = texto.Trim()

        ' The result runs from the first character that is not '0' to the end, and stays empty if
        ' every character is '0' or the trimmed text is empty. For example, "  00120 " gives
        ' "120".
        For i As Integer = 0 To texto.Length - 1
            If texto(i) <> "0"c Then
                textoSemZero = texto.Substring(i)
                Exit For
            End If
        Next

        Return textoSemZero
    End Function

    Public Function RetornarPalavra(palavra As Byte()) As String
        Dim sb As New Text.StringBuilder
        ' Each byte becomes the char with the same code, and the first zero byte ends the string,
        ' so {65, 66, 0, 67} yields "AB".
        For Each car As Byte In palavra
            If car = 0 Then Return sb.ToString
            sb.Append(Convert.ToChar(car))
        Next
        Return sb.ToString
    End Function

    Function Tira_Acentos(ByVal Palavra As String) As String
        ' Função para tirar os acentos e devolver as letras puras
        ' Uso : Tira_acento(texto a ser mudado)
        ' Bloco de código para tirar os acentos
        Dim Caracter_Comacento(35) As Char
        ' Palavra must not be Nothing, because IndexOf is called on it directly. Each entry of the
        ' first array is replaced by the entry at the same index in this one, so the two tables
        ' must stay aligned.
        Dim Caracter_Semacento(35) As Char
        Dim var As Integer

        'colocando os caracteres na array
        ' Caracteres com acentos
        Caracter_Comacento(0) = ChrW(224)
        Caracter_Comacento(1) = ChrW(192)
        Caracter_Comacento(2) = ChrW(186)
        Caracter_Comacento(3) = ChrW(195)
        Caracter_Comacento(4) = ChrW(194)
        Caracter_Comacento(5) = ChrW(193)
        Caracter_Comacento(6) = ChrW(196)
        Caracter_Comacento(7) = ChrW(199)
        Caracter_Comacento(8) = ChrW(201)
        Caracter_Comacento(9) = ChrW(205)
        Caracter_Comacento(10) = ChrW(209)
        Caracter_Comacento(11) = ChrW(204)
        Caracter_Comacento(12) = ChrW(211)
        Caracter_Comacento(13) = ChrW(212)
        Caracter_Comacento(14) = ChrW(213)
        Caracter_Comacento(15) = ChrW(214)
        Caracter_Comacento(16) = ChrW(218)
        Caracter_Comacento(17) = ChrW(220)
        Caracter_Comacento(18) = ChrW(225)
        Caracter_Comacento(19) = ChrW(226)
        Caracter_Comacento(20) = ChrW(241)
        Caracter_Comacento(21) = ChrW(228)
        Caracter_Comacento(22) = ChrW(231)
        Caracter_Comacento(23) = ChrW(233)
        Caracter_Comacento(24) = ChrW(234)
        Caracter_Comacento(25) = ChrW(235)
        Caracter_Comacento(26) = ChrW(237)
        Caracter_Comacento(27) = ChrW(243)
        Caracter_Comacento(28) = ChrW(244)
        Caracter_Comacento(29) = ChrW(245)
        Caracter_Comacento(30) = ChrW(246)
        Caracter_Comacento(31) = ChrW(250)
        Caracter_Comacento(32) = ChrW(227)

        'colocando os caracteres na array
        ' caracteres sem acentos ( no caso damos trocano a letra com acento pela letra sem acento ex: "à" vai ser trocado por "a", etc
        Caracter_Semacento(0) = Chr(97)
        Caracter_Semacento(1) = Chr(65)
        Caracter_Semacento(2) = Chr(111)
        Caracter_Semacento(3) = Chr(65)
        Caracter_Semacento(4) = Chr(65)
        Caracter_Semacento(5) = Chr(65)
        Caracter_Semacento(6) = Chr(65)
        Caracter_Semacento(7) = Chr(67)
        Caracter_Semacento(8) = Chr(69)
        Caracter_Semacento(9) = Chr(73)
        Caracter_Semacento(10) = Chr(78)
        Caracter_Semacento(11) = Chr(73)
        Caracter_Semacento(12) = Chr(79)
        Caracter_Semacento(13) = Chr(79)
        Caracter_Semacento(14) = Chr(79)
        Caracter_Semacento(15) = Chr(79)
        Caracter_Semacento(16) = Chr(85)
        Caracter_Semacento(17) = Chr(85)
        Caracter_Semacento(18) = Chr(97)
        Caracter_Semacento(19) = Chr(97)
        Caracter_Semacento(20) = Chr(110)
        Caracter_Semacento(21) = Chr(97)
        Caracter_Semacento(22) = Chr(99)
        Caracter_Semacento(23) = Chr(101)
        Caracter_Semacento(24) = Chr(101)
        Caracter_Semacento(25) = Chr(101)
        Caracter_Semacento(26) = Chr(105)
        Caracter_Semacento(27) = Chr(111)
        Caracter_Semacento(28) = Chr(111)
        Caracter_Semacento(29) = Chr(111)
        Caracter_Semacento(30) = Chr(111)
        Caracter_Semacento(31) = Chr(117)
        Caracter_Semacento(32) = Chr(97)

        ' Fim do bloco

        ' Preparando para começar a troca

        Dim i As Integer = 0
        ' Every slot of the table is visited, and Replace swaps all occurrences of a character at
        ' once; the IndexOf test only avoids building a new string when the character is absent.
        While i <= Caracter_Comacento.Length - 1

            ' Caso o caracter procurado seja encontrado, ele é trocado pelo seu correspondente sem acento

            If Palavra.IndexOf(Caracter_Comacento(i)) <> -1 Then
                Palavra = Palavra.Replace(Caracter_Comacento(i), Caracter_Semacento(i))
            End If
            i = i + 1

        End While

        ' Resultado final: A palavra submetida foi limpa de seus caracteres acentuados e restou apenas o "miolo" dela.
        Return Palavra
    End Function

End Module
