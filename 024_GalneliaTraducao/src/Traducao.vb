' Translates Portuguese interface text into English or Spanish on Windows Forms screens and WPF
' windows. LerArquivoIdioma must run first: it reads the language code from cfglan.ini under
' CaminhoApp and, for a non-Portuguese language, fills a dictionary from numbered resource
' entries. Every screen, control, menu and grid walker sends each text through TraduzPalavra,
' which skips code-like texts, looks the rest up, adjusts case and can append misses to a log
' file. The shared field _form holds the current screen name, set by TraduzTela or by a screen
' name passed to TraduzPalavra, so logged misses are grouped by screen.
Imports System.Windows.Forms

''' <summary>
''' PT, EN and PortuguesBrasil only alias existing values; the config file can select only 1 and 2,
''' and 0 turns translation off.
''' </summary>
Public Enum Idiomas As Byte
    Portugues = 0
    Ingles = 1
    Espanhol = 2
    PT = Portugues
    EN = Ingles
    PortuguesBrasil = Portugues
End Enum

Public Class Traducao
    Public CaminhoApp As String
    ''' <summary>
    ''' Starts at 0 (Portugues), so until a language is loaded every entry point returns text
    ''' unchanged.
    ''' </summary>
    Private _meuIdioma As Idiomas
    ''' <summary>
    ''' Keyed by Portuguese text, compared ignoring case; it exists only after CarregarDicionario
    ''' runs for a non-Portuguese language.
    ''' </summary>
    Private _dicionarioTraducao As Dictionary(Of String, String)

    Private _form As String = ""
    ''' <summary>
    ''' Turned on only by a "true" line after a positive language code in cfglan.ini.
    ''' </summary>
    Private _gravarLog As Boolean = False

    Public Property Idioma() As Idiomas
        Get
            Return _meuIdioma
        End Get
        Set(ByVal value As Idiomas)
            _meuIdioma = value
        End Set
    End Property

    ''' <summary>
    ''' Example: "Salvar |" loses its " |" marker, "Salvar" is looked up, and a hit "Save" comes
    ''' back as "Save |". The marker is restored on a miss too. First-letter case takes priority
    ''' over upperCase.
    ''' </summary>
    Public Function TraduzPalavra(ByVal palavra As String, Optional ByVal primeiraLetraMaiuscula As Boolean = False, Optional ByVal upperCase As Boolean = False, Optional ByVal nomeTela As String = Nothing) As String
        ' A screen name given here replaces the form name that the log writes before the word.
        If nomeTela IsNot Nothing Then _form = nomeTela
        If Not DeveTraduzirPalavra(palavra) Then
            Return palavra
        End If

        Dim precisaEspaco As Boolean = False
        Dim newPalavra As String = String.Empty

        ' Replace removes every " |" in the text, not just the trailing one.
        If palavra.EndsWith(" |") Then
            precisaEspaco = True
            palavra = palavra.Replace(" |", "")
        End If

        ' Trimming applies only to the lookup; on a miss the untrimmed text is returned.
        If _dicionarioTraducao.TryGetValue(palavra.Trim(), newPalavra) Then
            If primeiraLetraMaiuscula Then
                newPalavra = MudaPrimeiraLetra(newPalavra)
            ElseIf upperCase Then
                newPalavra = newPalavra.ToUpper()
            End If

            palavra = newPalavra
        ElseIf _gravarLog AndAlso Not primeiraLetraMaiuscula Then
            SalvaLogPalavras(palavra, upperCase)
        End If

        ' A translation that already ends in "|" does not get a second marker.
        If precisaEspaco And Not palavra.EndsWith("|") Then
            palavra &= " |"
        End If

        Return palavra
    End Function

    ''' <summary>
    ''' Accepts either a bare number on the first line or a "[LANGUAGE]" header followed by a
    ''' "key=digit" line. A missing file leaves Portuguese and loads no dictionary.
    ''' </summary>
    Public Sub LerArquivoIdioma()
        Idioma = Idiomas.Portugues
        Dim codigoLinguagem As Integer

        If IO.File.Exists(CaminhoApp & "cfglan.ini") Then
            Using Sr As New IO.StreamReader(CaminhoApp & "cfglan.ini")
                ' If(...) turns an empty file's Nothing into "" so Trim does not fail.
                Dim Linha As String = If(Sr.ReadLine, "").Trim.ToUpper
                If IsNumeric(Linha) Then
                    Integer.TryParse(Linha, codigoLinguagem)
                ElseIf Linha = "[LANGUAGE]" Then
                    If Not Sr.EndOfStream Then
                        Linha = Sr.ReadLine
                        ' Mid is 1-based and IndexOf 0-based, so +2 points at the character right
                        ' after "=": for "LANG=2", IndexOf gives 4 and Mid(Linha, 6, 1) gives "2".
                        ' Only one digit is read.
                        Integer.TryParse(Mid(Linha, Linha.IndexOf("=") + 2, 1), codigoLinguagem)
                    End If
                End If

                'Linha usada para definir se os dados devem ser gravados ou não a linguagem
                If codigoLinguagem > 0 And Not Sr.EndOfStream Then
                    Linha = Sr.ReadLine
                    If Linha.Trim.ToLower = "true" Then
                        _gravarLog = True
                    End If
                End If
                Sr.Close()
            End Using

            'Valida as linguagens existentes
            If codigoLinguagem >= 1 And codigoLinguagem <= 2 Then
                ' Codes outside 1..2 (including a failed parse, which leaves 0) keep the
                ' Portuguese set above.
                Idioma = CType(CByte(codigoLinguagem), Idiomas)
            End If

            CarregarDicionario()
        End If
    End Sub

    ''' <summary>
    ''' Reads keys P1, P2, ... from the Portuguese resource and pairs each with the same key in the
    ''' target resource. The walk stops at the first missing Portuguese key, so a gap in the
    ''' numbering ends the load.
    ''' </summary>
    Private Sub CarregarDicionario()
        If Idioma = Idiomas.Portugues Then
            Exit Sub
        End If

        Dim SE As Integer
        Dim waiting As Boolean = True
        Dim rm As System.Resources.ResourceManager = My.Resources.ResourceEN.ResourceManager

        'Inicializo o dicionário
        _dicionarioTraducao = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        If Idioma = Idiomas.Espanhol Then
            ' English is the default source; only Spanish replaces it.
            rm = My.Resources.ResourceES.ResourceManager
        End If

        While waiting
            ' SE starts at 0, so the first key read is P1.
            SE = SE + 1
            Dim palavraPortugues As String = My.Resources.ResourcePT.ResourceManager.GetString("P" & SE.ToString)

            If palavraPortugues Is Nothing Then
                waiting = False
            ElseIf rm.GetString("P" & SE.ToString) IsNot Nothing Then
                ' A text without a translation stays out, so it is kept as it is (and logged).
                ' Portuguese texts that repeat, even if they differ only in case, keep the first entry.
                If Not _dicionarioTraducao.ContainsKey(palavraPortugues) Then _dicionarioTraducao.Add(palavraPortugues, rm.GetString("P" & SE.ToString))
            End If
        End While
    End Sub

    ''' <summary>
    ''' Returns False for Portuguese, blank text, texts starting with two spaces or "#", lone
    ''' symbols, "x", MNU/LBL/LABEL prefixes in any case, any text with "_", and numbers. These
    ''' reach TraduzPalavra unchanged and are never logged.
    ''' </summary>
    Private Function DeveTraduzirPalavra(ByVal palavra As String) As Boolean
        If Idioma = Idiomas.Portugues Then
            Return False
        End If

        If palavra.Trim = String.Empty Then
            Return False
        ElseIf palavra.StartsWith("  ") Or palavra.StartsWith("__") Then
            Return False
        ElseIf palavra.StartsWith("#") Then
            Return False
        ElseIf palavra = "-" Then
            Return False
        ElseIf palavra = "+" Then
            Return False
        ElseIf palavra = "@" Then
            Return False
        ElseIf palavra = "<" Then
            Return False
        ElseIf palavra = ">" Then
            Return False
        ElseIf palavra = "..." Then
            Return False
        ElseIf palavra.ToUpper() = "X" Then
            Return False
        ElseIf palavra.ToUpper.StartsWith("MNU") Then
            Return False
        ElseIf palavra.ToUpper.StartsWith("LBL") Then
            Return False
        ElseIf palavra.ToUpper.StartsWith("LABEL") Then
            Return False
        ElseIf palavra.Contains("_") Then
            Return False
        ElseIf IsNumeric(palavra) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Example: "cADASTRO gERAL" becomes "Cadastro geral"; an empty string is returned as is.
    ''' </summary>
    Private Function MudaPrimeiraLetra(ByVal Expressao As String) As String
        If Expressao.Length > 0 Then
            Expressao = Expressao.Substring(0, 1).ToUpper & Expressao.Substring(1).ToLower
        End If
        Return Expressao
    End Function

    ''' <summary>
    ''' Log lines are "screen;word". When the file does not exist yet, the first entry is written as
    ''' the bare word with no screen prefix. A line counts as a duplicate when it starts with _form
    ''' and the text after its last ";" equals the word, exactly when xCASE is True and ignoring
    ''' case otherwise.
    ''' </summary>
    Private Sub SalvaLogPalavras(ByVal xPALAVRA As String, ByVal xCASE As Boolean)
        Dim NAOEXISTTE As Boolean = False
        If IO.File.Exists(CaminhoApp & "galnelia-trad.txt") = False Then
            Dim Vai As New IO.StreamWriter(CaminhoApp & "galnelia-trad.txt", True)
            Vai.WriteLine(xPALAVRA)
            Vai.Close()
        Else
            Dim Vem As New IO.StreamReader(CaminhoApp & "galnelia-trad.txt", True)
            Dim Texto As String = ""
            While Vem.EndOfStream = False
                Texto = Vem.ReadLine
                If xCASE Then
                    ' A line with no ";" gives LastIndexOf -1, so the whole line is compared.
                    If Texto.Substring(Texto.LastIndexOf(";"c) + 1) = xPALAVRA AndAlso Texto.StartsWith(_form) Then
                        NAOEXISTTE = True
                        Exit While
                    End If
                Else
                    If Texto.ToUpper.Substring(Texto.LastIndexOf(";"c) + 1) = xPALAVRA.ToUpper() AndAlso Texto.StartsWith(_form) Then
                        NAOEXISTTE = True
                        Exit While
                    End If
                End If
            End While
            Vem.Close()

            'palavra nao consta no log, so grava se nao achou
            If NAOEXISTTE = False Then
                Dim Vai As New IO.StreamWriter(CaminhoApp & "galnelia-trad.txt", True)
                Vai.WriteLine(_form & ";" & xPALAVRA)
                Vai.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form caption uses xCASE for upper case, but child controls get only the first-letter
    ''' option.
    ''' </summary>
    Public Sub TraduzTela(ByRef Form As Form, Optional ByRef ToolTip As ToolTip = Nothing, Optional ByVal PrimeiraLetraMaiuscula As Boolean = False, Optional ByVal xCASE As Boolean = False)
        If Idioma = Idiomas.Portugues Then Exit Sub

        ' Set before any lookup so misses on this form are logged under its name.
        _form = Form.Name

        Form.Text = TraduzPalavra(Form.Text, PrimeiraLetraMaiuscula, xCASE)
        For Each c As Control In Form.Controls
            TraduzControle(c, ToolTip, PrimeiraLetraMaiuscula)
        Next
    End Sub

    ''' <summary>
    ''' WebBrowser and secTEXT_PESQUISA are matched by full type name ignoring case; their children
    ''' are skipped too because the recursion below is never reached.
    ''' </summary>
    Private Sub TraduzControle(ByRef c As Control, ByRef ToolTip As ToolTip, ByVal PrimeiraLetraMaiuscula As Boolean)
        If c.GetType.FullName.ToUpper.Equals("System.Windows.Forms.WebBrowser".ToUpper) Then Return
        If Idioma = Idiomas.Portugues Then Exit Sub
        If c.GetType.FullName.ToUpper.Equals("Galnelia.ControlsNet.secTEXT_PESQUISA".ToUpper) Then Return

        c.Text = TraduzPalavra(c.Text, PrimeiraLetraMaiuscula)

        ' Menu items are not in Controls, so a MenuStrip needs its own walk.
        If TypeOf (c) Is MenuStrip Then
            For Each m As Object In DirectCast(c, MenuStrip).Items
                If TypeOf (m) Is ToolStripMenuItem Then
                    TraduzMenu(DirectCast(m, ToolStripMenuItem))
                End If
            Next
        End If

        If ToolTip IsNot Nothing Then
            ' A control with no tooltip gives "", which DeveTraduzirPalavra rejects, so it is set
            ' back to "".
            ToolTip.SetToolTip(c, TraduzPalavra(ToolTip.GetToolTip(c), PrimeiraLetraMaiuscula))
        End If

        For Each subControle As Control In c.Controls
            TraduzControle(subControle, ToolTip, PrimeiraLetraMaiuscula)
        Next
    End Sub

    ''' <summary>
    ''' Walks drop-down items recursively; separators and other non-menu items are skipped. Menus
    ''' always use default casing.
    ''' </summary>
    Private Sub TraduzMenu(ByVal Menu As ToolStripMenuItem)
        If Idioma = Idiomas.Portugues Then Exit Sub

        Menu.Text = TraduzPalavra(Menu.Text)
        For Each m As Object In Menu.DropDownItems
            If TypeOf (m) Is ToolStripMenuItem Then
                TraduzMenu(DirectCast(m, ToolStripMenuItem))
            End If
        Next
    End Sub

    Public Sub TraduzGrid(ByVal dgv As DataGridView, Optional ByVal PrimeiraLetraMaiuscula As Boolean = False)
        If Idioma = Idiomas.Portugues Then Exit Sub

        For I As Integer = 0 To dgv.Columns.Count - 1
            ' Hidden columns and columns 1 pixel wide or narrower keep their headers.
            If dgv.Columns(I).Visible And dgv.Columns(I).Width > 1 Then
                dgv.Columns(I).HeaderText = TraduzPalavra(dgv.Columns(I).HeaderText, PrimeiraLetraMaiuscula)
            End If
        Next
    End Sub

    Public Sub TraduzGrid(ByVal dataGrid As System.Windows.Controls.DataGrid, Optional ByVal PrimeiraLetraMaiuscula As Boolean = False)
        If Idioma = Idiomas.Portugues Then Exit Sub

        For Each coluna As System.Windows.Controls.DataGridColumn In dataGrid.Columns
            ' Any non-null header is sent as its ToString text and written back as a string.
            If Not coluna.Header Is Nothing Then
                If coluna.Visibility = System.Windows.Visibility.Visible Then
                    If coluna.Width.Value > 0 Then
                        coluna.Header = TraduzPalavra(coluna.Header.ToString(), PrimeiraLetraMaiuscula)
                    End If
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' Walks the window's visual tree from the window itself, after setting _form for logging.
    ''' </summary>
    Public Sub TraduzTela(ByVal janela As System.Windows.Window)
        If Idioma = Idiomas.Portugues Then Return

        _form = janela.Name

        TraduzControle(janela)
    End Sub

    ''' <summary>
    ''' The type checks are independent, so an element can match more than one handler. After the
    ''' handlers, DevePararTraducaoTela decides whether its visual children are also walked.
    ''' </summary>
    Private Sub TraduzControle(ByVal controle As System.Windows.DependencyObject)
        If TypeOf (controle) Is System.Windows.Window Then
            TraduzirJanela(controle)
        End If

        If TypeOf (controle) Is System.Windows.Controls.TextBlock Then
            TraduzirTextBlock(controle)
        End If

        If TypeOf (controle) Is System.Windows.Controls.CheckBox OrElse
           TypeOf (controle) Is System.Windows.Controls.RadioButton OrElse
           TypeOf (controle) Is System.Windows.Controls.Label OrElse
           TypeOf (controle) Is System.Windows.Controls.Button Then

            TraduzirContentControl(controle)
        End If

        If TypeOf (controle) Is System.Windows.Controls.DataGrid Then
            TraduzirGrid(DirectCast(controle, System.Windows.Controls.DataGrid))
        End If

        If DevePararTraducaoTela(controle) Then
            Return
        End If

        For i As Integer = 0 To System.Windows.Media.VisualTreeHelper.GetChildrenCount(controle) - 1
            Dim subControle As System.Windows.DependencyObject = System.Windows.Media.VisualTreeHelper.GetChild(controle, i)
            TraduzControle(subControle)
        Next
    End Sub

    Private Sub TraduzirGrid(ByVal dataGrid As System.Windows.Controls.DataGrid)
        For Each coluna As System.Windows.Controls.DataGridColumn In dataGrid.Columns
            ' Only string headers are translated, so template or object headers stay as they are.
            If coluna.Visibility = System.Windows.Visibility.Visible AndAlso (TypeOf coluna.Header Is String) Then
                coluna.Header = TraduzPalavra(coluna.Header.ToString)
            End If
        Next
    End Sub

    Private Sub TraduzirJanela(ByVal controle As System.Windows.DependencyObject)
        Dim txt As System.Windows.Window = DirectCast(controle, System.Windows.Window)
        txt.Title = TraduzPalavra(txt.Title)
    End Sub

    Private Sub TraduzirTextBlock(ByVal controle As System.Windows.DependencyObject)
        Dim txt As System.Windows.Controls.TextBlock = DirectCast(controle, System.Windows.Controls.TextBlock)
        txt.Text = TraduzPalavra(txt.Text.ToString())
    End Sub

    Private Sub TraduzirContentControl(ByVal controle As System.Windows.DependencyObject)
        Dim content As System.Windows.Controls.ContentControl = DirectCast(controle, System.Windows.Controls.ContentControl)

        ' Content that is neither a string nor a TextBlock is left untouched.
        If TypeOf content.Content Is String Then
            content.Content = TraduzPalavra(content.Content.ToString)
        ElseIf TypeOf content.Content Is System.Windows.Controls.TextBlock Then
            TraduzirTextBlock(DirectCast(content.Content, System.Windows.Controls.TextBlock))
        End If

        ' A non-empty tooltip of any type is replaced by the translated string of its ToString
        ' text.
        If content.ToolTip IsNot Nothing AndAlso content.ToolTip.ToString() <> String.Empty Then
            content.ToolTip = TraduzPalavra(content.ToolTip.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Handled types stop the walk, so text inside their templates is not translated a second time.
    ''' TextBox, RepeatButton and Calendar also stop it, so their inner parts are never reached.
    ''' </summary>
    Private Function DevePararTraducaoTela(ByVal controle As System.Windows.DependencyObject) As Boolean
        If TypeOf controle Is System.Windows.Controls.TextBlock Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.TextBox Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.Label Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.CheckBox Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.RadioButton Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.Button Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.Primitives.RepeatButton Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.Calendar Then
            Return True
        ElseIf TypeOf controle Is System.Windows.Controls.DataGrid Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
