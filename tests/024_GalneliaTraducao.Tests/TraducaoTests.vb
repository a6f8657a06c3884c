''' <summary>
''' Tests Traducao, which reads the language from cfglan.ini in CaminhoApp and translates single
''' words, whole forms and grids. Expected texts are taken from the library's own resources for key
''' P1, so no translation is hard-coded here. Criar gives each test a fresh temporary folder holding
''' the given cfglan.ini and calls LerArquivoIdioma before any translation. Log reads
''' galnelia-trad.txt from the same folder, where untranslated words go when the file's second line
''' is true in any case. CRs are removed so expected logs use LF only.
''' </summary>
Public Class TraducaoTests

    ' The texts of key P1 as shipped in ResourcePT/ResourceEN/ResourceES.
    Private Shared ReadOnly PT As String = Texto("ResourcePT")
    Private Shared ReadOnly EN As String = Texto("ResourceEN")
    Private Shared ReadOnly ES As String = Texto("ResourceES")

    Private Shared Function Texto(recurso As String) As String
        ' Resources are looked up by the base name "Galnelia.Traducao." plus the resource name,
        ' inside the assembly that holds Traducao.
        Return New Resources.ResourceManager("Galnelia.Traducao." & recurso, GetType(Traducao).Assembly).GetString("P1")
    End Function

    ' A Traducao on a folder of its own with the given cfglan.ini.
    Private Shared Function Criar(cfglan As String) As Traducao
        ' A GUID-named folder keeps each test's cfglan.ini and log apart. It ends with a separator
        ' because the folder and file names are joined by plain concatenation here and in Log.
        Dim pasta = Path.Combine(Path.GetTempPath(), "trad" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(pasta)
        File.WriteAllText(pasta & "cfglan.ini", cfglan)
        Dim t As New Traducao With {.CaminhoApp = pasta}
        t.LerArquivoIdioma()
        Return t
    End Function

    Private Shared Function Log(t As Traducao) As String
        Dim arq = t.CaminhoApp & "galnelia-trad.txt"
        Return If(File.Exists(arq), File.ReadAllText(arq).Replace(vbCr, ""), "")
    End Function

    ''' <summary>
    ''' A bare 1 and a [LANGUAGE] section with Idioma=2 pick English and Spanish. The section name
    ''' matches in any case, and "x=12" is expected to give English. An out-of-range number,
    ''' non-numeric text, an empty file and an empty value all fall back to Portuguese.
    ''' </summary>
    <Theory>
    <InlineData("1", Idiomas.Ingles)>
    <InlineData("[LANGUAGE]" & vbCrLf & "Idioma=2", Idiomas.Espanhol)>
    <InlineData("[language]" & vbLf & "x=12", Idiomas.Ingles)>
    <InlineData("3", Idiomas.Portugues)>
    <InlineData("abc", Idiomas.Portugues)>
    <InlineData("", Idiomas.Portugues)>
    <InlineData("[LANGUAGE]" & vbLf & "Idioma=", Idiomas.Portugues)>
    Public Sub LerArquivoIdioma_LeAsFormasDoCfglan(cfglan As String, esperado As Idiomas)
        Assert.Equal(esperado, Criar(cfglan).Idioma)
    End Sub

    <Fact>
    Public Sub LerArquivoIdioma_SemArquivoFicaEmPortuguesENaoTraduz()
        ' No cfglan.ini exists in this folder. The English set beforehand is expected to be reset
        ' to Portuguese, and words come back untouched.
        Dim t As New Traducao With {.CaminhoApp = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N")) & "/", .Idioma = Idiomas.Ingles}
        t.LerArquivoIdioma()
        Assert.Equal(Idiomas.Portugues, t.Idioma)
        Assert.Equal(PT, t.TraduzPalavra(PT))
    End Sub

    <Fact>
    Public Sub TraduzPalavra_MarcadorEMaiusculas()
        Dim t = Criar("1")
        Assert.Equal(EN, t.TraduzPalavra(PT))
        ' Surrounding spaces and upper case in the input still find the pair. The result has no
        ' spaces and keeps the translation's own case.
        Assert.Equal(EN, t.TraduzPalavra(" " & PT.ToUpper() & " "))
        ' A trailing " |" marker is kept after the translated text.
        Assert.Equal(EN & " |", t.TraduzPalavra(PT & " |"))
        ' The third argument True gives the translation in upper case.
        Assert.Equal(EN.ToUpper(), t.TraduzPalavra(PT, False, True))
        ' First-letter capitalisation wins over upper case.
        Dim primeira = EN.Substring(0, 1).ToUpper() & EN.Substring(1).ToLower()
        Assert.Equal(primeira, t.TraduzPalavra(PT, True, True))
    End Sub

    <Fact>
    Public Sub TraduzPalavra_PalavrasIgnoradasNaoSaoTraduzidasNemRegistradas()
        Dim t = Criar("1" & vbLf & "true")
        ' Each of these is expected back unchanged with nothing logged: blanks, leading spaces,
        ' '#', punctuation, single letters, MNU and lbl prefixes, default control names, a
        ' trailing underscore and numbers.
        For Each p In {" ", "  " & PT, "#" & PT, "-", "...", "x", "X", "MNU" & PT, "lbl" & PT, "Label1", PT & "_", "123", "1,5"}
            Assert.Equal(p, t.TraduzPalavra(p))
        Next
        Assert.Equal("", Log(t))
    End Sub

    <Fact>
    Public Sub TraduzPalavra_SemParFicaComoEstaERegistraNoLog()
        Dim t = Criar("2" & vbLf & "TRUE")
        Assert.Equal(ES, t.TraduzPalavra(PT))
        ' A word with no pair keeps its " |" marker in the result. It is logged as "Gravar",
        ' without the marker.
        Assert.Equal("Gravar |", t.TraduzPalavra("Gravar |"))
        Assert.Equal("Salvar", t.TraduzPalavra("Salvar"))
        ' The lower-case repeat of Salvar and the call with the second argument True add no log
        ' lines. The expected log holds only Gravar and Salvar.
        Assert.Equal("salvar", t.TraduzPalavra("salvar"))
        Assert.Equal("Outra", t.TraduzPalavra("Outra", True))
        ' The first entry of a new file has no form name; a repeat is not logged again.
        Assert.Equal("Gravar" & vbLf & ";Salvar" & vbLf, Log(t))
    End Sub

    <Fact>
    Public Sub TraduzPalavra_SemLogQuandoNaoPedidoNoArquivo()
        Dim t = Criar("1")
        Assert.Equal("Salvar", t.TraduzPalavra("Salvar"))
        Assert.Equal("", Log(t))
    End Sub

    <Fact>
    Public Sub TraduzTela_TraduzFormulario()
        Dim t = Criar("1" & vbLf & "true")
        ' The form's name is what later log lines carry before the ';'.
        Using f As New Form With {.Name = "frmTESTE", .Text = PT}, dica As New ToolTip()
            Dim painel As New Panel()
            Dim rotulo As New Label With {.Text = PT & " |"}
            Dim botao As New Button With {.Text = "Gravar"}
            Dim ignorado As New Label With {.Text = "lblNome"}
            Dim nome As New Label With {.Text = "Sobrenome"}
            painel.Controls.AddRange({rotulo, botao, ignorado, nome})
            dica.SetToolTip(botao, PT)
            Dim menu As New MenuStrip()
            Dim item As New ToolStripMenuItem(PT)
            Dim subItem As New ToolStripMenuItem(PT)
            item.DropDownItems.Add(New ToolStripSeparator())
            item.DropDownItems.Add(subItem)
            menu.Items.Add(item)
            Dim grade As New DataGridView()
            grade.Columns.Add("c1", PT)
            grade.Columns.Add("c2", PT)
            ' A hidden column is expected to keep its Portuguese header.
            grade.Columns(1).Visible = False
            f.Controls.AddRange({painel, menu, grade})
            f.Show()
            Application.DoEvents()

            ' The ToolTip is passed so tooltip texts are translated too. Grid headers are not part
            ' of TraduzTela and need TraduzGrid.
            t.TraduzTela(f, dica)
            t.TraduzGrid(grade)

            Assert.Equal(EN, f.Text)
            Assert.Equal(EN & " |", rotulo.Text)
            Assert.Equal(EN, dica.GetToolTip(botao))
            ' Text starting with lbl is treated as a control name and left as it is.
            Assert.Equal("lblNome", ignorado.Text)
            Assert.Equal(EN, item.Text)
            Assert.Equal(EN, subItem.Text)
            Assert.Equal(EN, grade.Columns(0).HeaderText)
            Assert.Equal(PT, grade.Columns(1).HeaderText)
            ' Words without a pair stay and are logged; after the file's first line with the form name.
            Assert.Equal("Gravar", botao.Text)
            Assert.Equal("Gravar" & vbLf & "frmTESTE;Sobrenome" & vbLf, Log(t))
        End Using
    End Sub

    <Fact>
    Public Sub TraduzTela_MenuComCaixaDeTextoNoTopo()
        Dim t = Criar("1")
        Using f As New Form()
            Dim menu As New MenuStrip()
            Dim item As New ToolStripMenuItem(PT)
            ' A text box sits first in the menu. The menu item after it and the label outside the
            ' menu must still be translated.
            menu.Items.Add(New ToolStripTextBox())
            menu.Items.Add(item)
            Dim rotulo As New Label With {.Text = PT}
            f.Controls.AddRange({menu, rotulo})
            t.TraduzTela(f)
            Assert.Equal({EN, EN}, {item.Text, rotulo.Text})
        End Using
    End Sub

End Class
