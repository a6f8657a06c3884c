''' <summary>
''' Translates a Portuguese text into the language chosen in cfglan.ini (read as Galnelia.Traducao reads it:
''' a first line with the number, or "[LANGUAGE]" followed by "Language=N"; 1 English, 2 Spanish, else Portuguese).
''' The pair of a text is the entry of that language's resource (Ingles/Espanhol) named by the text; a text
''' without a pair, or with an empty one, comes back as it went in.
''' </summary>
Public NotInheritable Class Tradutor

    Private Shared ReadOnly s_idioma As New Lazy(Of Integer)(AddressOf LerArquivoIdioma)

    Private Sub New()
    End Sub

    Public Shared Function Traduzir(texto As String) As String
        If String.IsNullOrWhiteSpace(texto) Then Return texto

        Dim recursos As Global.System.Resources.ResourceManager
        Select Case s_idioma.Value
            Case 1
                recursos = My.Resources.Ingles.ResourceManager
            Case 2
                recursos = My.Resources.Espanhol.ResourceManager
            Case Else
                Return texto
        End Select

        Dim traducao As String = recursos.GetString(texto.Trim())
        Return If(String.IsNullOrEmpty(traducao), texto, traducao)
    End Function

    Private Shared Function LerArquivoIdioma() As Integer
        Dim arquivo As String = Global.System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cfglan.ini")
        If Not Global.System.IO.File.Exists(arquivo) Then Return 0

        Dim codigo As Integer
        Using leitor As New Global.System.IO.StreamReader(arquivo)
            Dim linha As String = If(leitor.ReadLine(), "").Trim().ToUpper()
            If IsNumeric(linha) Then
                Integer.TryParse(linha, codigo)
            ElseIf linha = "[LANGUAGE]" AndAlso Not leitor.EndOfStream Then
                linha = leitor.ReadLine()
                Integer.TryParse(Mid(linha, linha.IndexOf("=") + 2, 1), codigo)
            End If
        End Using

        Return If(codigo = 1 OrElse codigo = 2, codigo, 0)
    End Function

End Class
