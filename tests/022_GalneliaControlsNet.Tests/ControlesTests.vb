Imports System.Globalization
Imports System.Threading

Public Class ControlesTests

    ''' <summary>
    ''' Each Enter is expected to move focus to the next control in the order they were added. The
    ''' last control has AutoTab off, so Enter leaves focus on it and it is recorded twice.
    ''' </summary>
    <Fact>
    Public Sub Enter_PassaAoProximoControle()
        Dim f As New Form
        Dim txt As New secTEXT With {.Top = 0}
        Dim cbo As New secCOMBOBOX With {.Top = 30}
        Dim msk As New secMASKED With {.Top = 60}
        ' With AutoTab False this control keeps focus on Enter, which is why the fourth Enter
        ' records fim again instead of leaving the form.
        Dim fim As New secTEXT With {.Top = 90, .AutoTab = False}
        f.Controls.AddRange({txt, cbo, msk, fim})
        Dim vistos As New List(Of Control)
        ' Rodar plays each step on its own timer tick inside the form's message loop. Reading
        ' ActiveControl right after each Enter records where focus went.
        Rodar(f, Sub() txt.Focus(),
              Sub() SendKeys.Send("{ENTER}"), Sub() vistos.Add(f.ActiveControl),
              Sub() SendKeys.Send("{ENTER}"), Sub() vistos.Add(f.ActiveControl),
              Sub() SendKeys.Send("{ENTER}"), Sub() vistos.Add(f.ActiveControl),
              Sub() SendKeys.Send("{ENTER}"), Sub() vistos.Add(f.ActiveControl))
        Assert.Equal(New Control() {cbo, msk, fim, fim}, vistos)
    End Sub

    ''' <summary>
    ''' "1 3 2024" has spaces in the day and month places and is expected back zero-padded.
    ''' "31022024" is no real date but is expected to stay as typed, so leaving the control pads the
    ''' fields without checking the date.
    ''' </summary>
    <Theory>
    <InlineData("1 3 2024", "01/03/2024")>
    <InlineData("31022024", "31/02/2024")>
    Public Sub Masked_DataNormalizadaAoSair(digitado As String, esperado As String)
        ' The culture is fixed so the day/month/year layout of the result does not depend on the
        ' machine running the test.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("pt-BR")
        Dim f As New Form
        Dim msk As New secMASKED With {.Mask = "##/##/####"}
        Dim outro As New TextBox With {.Top = 30}
        f.Controls.AddRange({msk, outro})
        Dim texto As String = Nothing
        ' Tab moves focus to the other TextBox, and the normalisation happens when msk loses
        ' focus. The text is read only after that.
        Rodar(f, Sub() msk.Focus(), Sub() SendKeys.Send(digitado), Sub() SendKeys.Send("{TAB}"),
              Sub() texto = msk.Text)
        Assert.Equal(esperado, texto)
    End Sub

    ''' <summary>
    ''' Text assigned by code while the hint is showing must be kept as given and must raise
    ''' TextChanged exactly once.
    ''' </summary>
    <Fact>
    Public Sub Pesquisa_TextoDadoPeloProgramaComADicaVisivel()
        Dim f As New Form
        Dim outro As New TextBox
        Dim pesquisa As New secTEXT_PESQUISA With {.Top = 30, .Width = 200}
        f.Controls.AddRange({outro, pesquisa})
        Dim avisos = 0
        AddHandler pesquisa.TextChanged, Sub() avisos += 1
        Dim texto As String = Nothing
        ' Focus goes to the other box first so the search box is unfocused and showing its hint
        ' when the program sets its text.
        Rodar(f, Sub() outro.Focus(), Sub() pesquisa.Text = "ANA", Sub() texto = pesquisa.Text)
        Assert.Equal("ANA", texto)
        Assert.Equal(1, avisos)
    End Sub

    ''' <summary>
    ''' Setting a new hint after the user has typed must not replace the typed text with the hint.
    ''' </summary>
    <Fact>
    Public Sub Pesquisa_NovaDicaNaoApagaOTextoDigitado()
        Dim f As New Form
        Dim pesquisa As New secTEXT_PESQUISA With {.Width = 200}
        f.Controls.Add(pesquisa)
        Dim texto As String = Nothing
        Rodar(f, Sub() pesquisa.Focus(), Sub() SendKeys.Send("ANA"),
              Sub() pesquisa.TextoPadrao = "Buscar", Sub() texto = pesquisa.Text)
        Assert.Equal("ANA", texto)
    End Sub
End Class
