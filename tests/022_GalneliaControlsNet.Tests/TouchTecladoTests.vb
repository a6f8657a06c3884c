''' <summary>
''' Tests the touch list and the virtual keyboard by showing each control on a form and raising
''' mouse events on their inner controls through Tocar, without real input. Mostrar shows the form
''' and pumps messages once, so child controls exist and are laid out before any tap. Linhas reads
''' the list panel's rows ordered by Top, so assertions see them in screen order. Tecla finds a key
''' by name anywhere inside the keyboard and raises MouseUp on it; the keyboard writes into the
''' control set as its Componente. Each test closes its form at the end.
''' </summary>
Public Class TouchTecladoTests

    Private Shared Function Mostrar(controle As Control) As Form
        Dim f As New Form With {.Width = 800, .Height = 400}
        f.Controls.Add(controle)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    Private Shared Function Linhas(lista As secTOUCH_LIST) As String()
        Return lista.Controls("pnlLista").Controls.Cast(Of Control).OrderBy(Function(c) c.Top).Select(Function(c) c.Text).ToArray()
    End Function

    <Fact>
    Public Sub TouchList_PreencheQuatroLinhasETocarSelecionaItem()
        Dim lista As New secTOUCH_LIST
        Dim f = Mostrar(lista)
        Dim selecionado As Integer = -1
        AddHandler lista.SelecionouItem, Sub(id) selecionado = id
        lista.PreencherLista(Enumerable.Range(0, 6).Select(Function(n) New DadosLista With {.Idetificador = 100 + n, .Texto = "P" & n}).ToList())
        Application.DoEvents()
        Assert.Equal({"P0", "P1", "P2", "P3"}, Linhas(lista))

        Tocar(lista.Controls("pnlLista").Controls.Cast(Of Control).First(Function(c) c.Text = "P2"), "MouseDown")
        Assert.Equal(102, selecionado)

        ' Scrolling down stops at the last full page.
        For i = 1 To 5 : Tocar(lista.Controls("lblBOT"), "Click") : Next
        Assert.Equal({"P2", "P3", "P4", "P5"}, Linhas(lista))
        f.Close()
    End Sub

    Private Shared Sub Tecla(teclado As secTECLADO_VIRTUAL, nome As String)
        Tocar(teclado.Controls.Find(nome, True).Single(), "MouseUp")
    End Sub

    <Fact>
    Public Sub Teclado_DigitaNoSecText()
        Dim txt As New secTEXT
        Dim teclado As New secTECLADO_VIRTUAL With {.Top = 30, .Componente = txt, .TipoTeclado = secTECLADO_VIRTUAL.TiposTeclado.Texto}
        Dim f = Mostrar(teclado)
        f.Controls.Add(txt)
        Tecla(teclado, "cmdTEC_ABC_B")
        Tecla(teclado, "cmdTEC_ABC_A")
        Tecla(teclado, "cmdTEC_ABC_A")
        Tecla(teclado, "cmdTEC_ABC_BS")
        Assert.Equal("BA", txt.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Teclado_AcentoComporLetra()
        Dim txt As New secTEXT
        Dim teclado As New secTECLADO_VIRTUAL With {.Componente = txt, .TipoTeclado = secTECLADO_VIRTUAL.TiposTeclado.Texto}
        Dim f = Mostrar(teclado)
        Tecla(teclado, "cmdTEC_ABC_AGUDO")
        Tecla(teclado, "cmdTEC_ABC_E")
        Tecla(teclado, "cmdTEC_ABC_TIL")
        Tecla(teclado, "cmdTEC_ABC_B")
        Assert.Equal("É~B", txt.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Teclado_DoisAcentosSeguidosDeixamOCursorDepoisDeles()
        Dim txt As New secTEXT
        Dim teclado As New secTECLADO_VIRTUAL With {.Componente = txt, .TipoTeclado = secTECLADO_VIRTUAL.TiposTeclado.Texto}
        Dim f = Mostrar(teclado)
        Tecla(teclado, "cmdTEC_ABC_B")
        Tecla(teclado, "cmdTEC_ABC_A")
        Tecla(teclado, "cmdTEC_ABC_AGUDO")
        Tecla(teclado, "cmdTEC_ABC_TIL")
        Tecla(teclado, "cmdTEC_ABC_C")
        Assert.Equal("BA´~C", txt.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Teclado_Email123MostraONumerico()
        Dim teclado As New secTECLADO_VIRTUAL With {.Componente = New secTEXT, .TipoTeclado = secTECLADO_VIRTUAL.TiposTeclado.Email}
        Dim f = Mostrar(teclado)
        ' The tap lands on the key's label, which fills the key.
        Tocar(teclado.Controls.Find("cmdTEC_EMAIL_NUMERICO", True).Single().Controls("Label1"), "MouseUp")
        Assert.True(teclado.Controls.Find("pnlNUMERICO", True).Single().Visible)
        f.Close()
    End Sub
End Class
