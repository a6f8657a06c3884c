''' <summary>
''' 017's operations run as the program runs them (NeokorosDigitais.exe capturar|atualizar|apagar|receber), on the SDK
''' stand-ins' sensors, terminals and template base, and on pessoas/pessoas_digitais of the SQL Server stand-in.
''' </summary>
<Collection("programa")>
Public Class NeokorosDigitaisTests
    Implements IDisposable

    ''' <summary>
    ''' The tipo_biometria value the program exchanges with the device. Rows of another type, such
    ''' as 3 here, must stay untouched.
    ''' </summary>
    Private Const Bio1000 As Short = 5
    Private ReadOnly amb As Ambiente
    ''' <summary>
    ''' xUnit builds a new class instance per test, so each test gets its own folders.
    ''' </summary>
    Private ReadOnly ex As New Execucao

    Public Sub New(amb As Ambiente)
        Me.amb = amb
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(ex.Pasta, True)
    End Sub

    Private Function NovaPessoa(nid As String) As Integer
        Dim db = amb.Banco()
        db.Inicia_Insert("pessoas")
        db.Insere_Campo("n_identificador", nid, Galnelia.DBA.TiposCampos.Texto)
        db.Atualiza()
        ' Returns the new row's id, which NovaDigital needs as pessoa_id.
        Return db.RetornaUltimoID("pessoas")
    End Function

    Private Sub NovaDigital(pessoaId As Integer, nid As String, dedo As Short, tipo As Short, template As Byte())
        Dim db = amb.Banco()
        db.Inicia_Insert("pessoas_digitais")
        db.Insere_Campo("pessoa_id", pessoaId, Galnelia.DBA.TiposCampos.Inteiro)
        db.Insere_Campo("dedo", dedo, Galnelia.DBA.TiposCampos.Inteiro)
        db.Insere_Campo("matricula_digital", nid, Galnelia.DBA.TiposCampos.Texto)
        db.Insere_Campo("tipo_biometria", tipo, Galnelia.DBA.TiposCampos.Inteiro)
        db.Insere_Campo("template", template, Galnelia.DBA.TiposCampos.Binario)
        db.Atualiza()
    End Sub

    Private Function Digitais(nid As String) As DataRow()
        Dim db = amb.Banco()
        ' Ordered so the asserted sequence is fixed: type 3 before 5, then finger 2 before 6.
        db.PreparaSelectComando("select * from pessoas_digitais where matricula_digital = @nid order by tipo_biometria, dedo")
        db.Insere_Parametro("@nid", nid, Galnelia.DBA.TiposCampos.Texto)
        Return db.RetornaSelectComando().Rows.Cast(Of DataRow).ToArray()
    End Function

    <Fact>
    Sub Capturar_Usb_GravaTemplateEImagemEGuardaNaBase()
        ex.Dedo(ex.Usb("HAM01"), 1)
        ' Captures code 1234, finger 2, from the one sensor, HAM01.
        ex.Rodar("capturar 1234 2")

        Assert.Null(ex.Erro())
        Dim modelo = Assert.Single(ex.Base())
        Assert.Equal(Tuple.Create("1234", 2), Tuple.Create(modelo.Item1, modelo.Item2))
        ' The saved file must be byte-for-byte the template that went into the base.
        Assert.Equal(modelo.Item3, File.ReadAllBytes(ex.Arquivo("digital.bin")))
        Using imagem = Image.FromFile(ex.Arquivo("digital.jpg"))
            Assert.Equal(Imaging.ImageFormat.Jpeg, imagem.RawFormat)
        End Using
    End Sub

    <Fact>
    Sub Capturar_TerminalPeloIp_ConfiguraOTerminal_IpDesconhecidoELogado()
        ' The terminal reports its address with leading zeros; the code compares it without them.
        Dim terminal = ex.Terminal("127.000.000.002", "4711")
        ex.Dedo(terminal, 2)
        ex.Rodar("capturar 77 0 127.0.0.2")

        Assert.Null(ex.Erro())
        Assert.Equal(File.ReadAllBytes(ex.Arquivo("digital.bin")), Assert.Single(ex.Base()).Item3)
        Assert.Contains(File.ReadAllLines(Path.Combine(terminal, "terminal.ini")), Function(l) l.StartsWith("servidor="))

        ex.Rodar("capturar 77 0 127.0.0.3")
        Assert.Equal("Não foi possível inicializar comunicação com o scanner", ex.Erro())
        Assert.False(File.Exists(ex.Arquivo("digital.bin")))
    End Sub

    <Fact>
    Sub Capturar_DigitalJaNaBase_SoAMesmaPessoaEDedoSubstitui()
        ex.Dedo(ex.Usb("HAM01"), 3)
        ex.Rodar("capturar 1234 4")
        ' Capturing the same person and finger twice replaces the entry instead of adding one.
        ex.Rodar("capturar 1234 4")
        Assert.Null(ex.Erro())
        Assert.Single(ex.Base())

        ' The same finger under another finger number (5), or another code (9876), is refused, and
        ' the base keeps only 1234's entry.
        ex.Rodar("capturar 1234 5")
        Assert.Equal("Digital já está cadastrada", ex.Erro())
        ex.Rodar("capturar 9876 4")
        Assert.Equal("Digital já está cadastrada", ex.Erro())
        Assert.False(File.Exists(ex.Arquivo("digital.bin")))
        Assert.Equal("1234", Assert.Single(ex.Base()).Item1)
    End Sub

    <Fact>
    Sub Capturar_AmostrasDiferentes_NaoConferem()
        ' Samples 1 and 3 share seed 4 but sample 2 uses seed 5, so the three samples do not
        ' match.
        ex.Dedo(ex.Usb("HAM01"), 4, "1")
        ex.Dedo(ex.Usb("HAM01"), 5, "2")
        ex.Dedo(ex.Usb("HAM01"), 4, "3")
        ex.Rodar("capturar 1234 1")

        Assert.Equal("As digitais não conferem", ex.Erro())
        Assert.Empty(ex.Base())
        Assert.False(File.Exists(ex.Arquivo("digital.bin")))
    End Sub

    <Fact>
    Sub Atualizar_EnviaAsDigitaisBio1000DoBancoNoLugarDasDoEquipamento()
        ' The database has Bio1000 fingers 1 and 6 and a type-3 finger 7. After atualizar, A100's
        ' device finger 2 is gone, 1 and 6 are sent, finger 7 is not, and B200 is kept.
        Dim id = NovaPessoa("A100")
        NovaDigital(id, "A100", 1, Bio1000, {1, 2, 3})
        NovaDigital(id, "A100", 6, Bio1000, {4, 5})
        NovaDigital(id, "A100", 7, 3, {9})
        ex.GravarBase(Tuple.Create("A100", 2, New Byte() {7}), Tuple.Create("B200", 2, New Byte() {8}))

        ex.Rodar("atualizar A100")

        Assert.Null(ex.Erro())
        Dim base = ex.Base().OrderBy(Function(m) m.Item1).ThenBy(Function(m) m.Item2).Select(Function(m) m.Item1 & "/" & m.Item2 & "/" & String.Join(",", m.Item3))
        Assert.Equal({"A100/1/1,2,3", "A100/6/4,5", "B200/2/8"}, base)
    End Sub

    <Fact>
    Sub Apagar_TiraDoEquipamentoSoAsDigitaisDaPessoa()
        ex.GravarBase(Tuple.Create("A100", 2, New Byte() {7}), Tuple.Create("B200", 2, New Byte() {8}), Tuple.Create("A100", 3, New Byte() {6}))
        ' Both A100 entries must go, while B200's stays.
        ex.Rodar("apagar A100")

        Assert.Null(ex.Erro())
        Assert.Equal("B200", Assert.Single(ex.Base()).Item1)
    End Sub

    <Fact>
    Sub Receber_TrocaAsDigitaisBio1000DaPessoa_PessoaDesconhecidaELogada()
        ' The device holds R300 fingers 2 and 6. Receiving replaces the Bio1000 finger 1 row with
        ' rows coded "R300-2" and "R300-6", while the type-3 row, with no template_codigo, stays.
        Dim id = NovaPessoa("R300")
        NovaDigital(id, "R300", 1, Bio1000, {1})
        NovaDigital(id, "R300", 7, 3, {9})
        ex.GravarBase(Tuple.Create("R300", 2, New Byte() {7, 7}), Tuple.Create("X1", 2, New Byte() {8}), Tuple.Create("R300", 6, New Byte() {6}))

        ex.Rodar("receber R300")

        Assert.Null(ex.Erro())
        Dim linhas = Digitais("R300")
        Assert.Equal({"3/7/R300/9", "5/2/R300-2/7,7", "5/6/R300-6/6"},
                     linhas.Select(Function(l) l("tipo_biometria") & "/" & l("dedo") & "/" & If(IsDBNull(l("template_codigo")), "R300", l("template_codigo")) & "/" & String.Join(",", CType(l("template"), Byte()))))
        Assert.All(linhas, Sub(l) Assert.Equal(id, CInt(l("pessoa_id"))))
        ' linhas(1) is the finger-2 row, received with quality 100.
        Assert.Equal(100, CInt(linhas(1)("template_qualidade")))

        ex.GravarBase(Tuple.Create("R999", 2, New Byte() {7}))
        ' R999 has no pessoas row, so the receive fails with the logged error.
        ex.Rodar("receber R999")
        Assert.Equal("Falha ao receber digital do equipamento", ex.Erro())
    End Sub

    <Fact>
    Sub SemInteropNaPastaDoPrograma_ErroLogado()
        ' The SDK is installed elsewhere (found through MONO_PATH), but its interop file is not beside the program.
        Dim app = Path.Combine(ex.Pasta, "app")
        Directory.CreateDirectory(app)
        ' Copies the program without the interop file. MONO_PATH still points at the bin folder,
        ' yet the program must report the file as missing.
        For Each arquivo In Directory.GetFiles(Ambiente.App).Where(Function(a) Path.GetFileName(a) <> "Interop.NkHwSdk.dll")
            File.Copy(arquivo, Path.Combine(app, Path.GetFileName(arquivo)))
        Next
        ex.Dedo(ex.Usb("HAM01"), 1)

        ex.Rodar("capturar 1234 2", app, Ambiente.App)

        Assert.Equal("Interop.NkHwSdk.dll não encontrada", ex.Erro())
        Assert.Empty(ex.Base())
    End Sub

End Class
