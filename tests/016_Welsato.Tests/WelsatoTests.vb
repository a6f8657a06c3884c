Imports System.Threading

''' <summary>
''' Every test calls Preparar first, which clears the clock's state folder and the install-folder
''' files, so no test depends on another's device or files. All tests share the one clock process
''' that Ambiente starts.
''' </summary>
Public Class WelsatoTests

    <Fact>
    Public Sub Config_MostraOsDadosSalvosRecebeDoEquipamentoESalva()
        Preparar()
        ' Puts values on the clock before the form opens, so the Receber step has something to
        ' read back. Gateway is expected in the form, and mask, MAC and server in the saved data.
        NoRelogio("set", "GATEWAY=127.0.0.254", "MASCARA=255.255.255.0", "MAC=00:1A:2B:3C:4D:5E", "SERVER=127.0.0.1")
        ' One person is sent and one punch is made, so the grid read later holds non-zero counts;
        ' column 1 is expected as "1", "0", "1".
        GravarFuncionarios("7|Ana|12345678901")
        Call New Comunicacao().EnviaPessoasParaEquipamento()
        NoRelogio("punch", "7")

        Dim f As New FrmCONFIG
        Dim lido As String = Nothing, gateway As String = Nothing, quantidades As Object() = Nothing
        ' Rodar plays one step per 200 ms tick after Shown. The first step reads the IP the form
        ' loaded from the 00016.cfg that Preparar wrote, so it must equal Endereco. Receber gets
        ' its own step and the reading waits for the next tick, after the click's handler has
        ' returned.
        Rodar(f, Sub() lido = f.txtIP.Text,
              Sub() f.btnRECEBER.PerformClick(),
              Sub()
                  gateway = f.txtGATEWAY.Text
                  ' Skips the grid's new-row placeholder so only real rows are compared.
                  quantidades = f.dgvGRADE.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(1).Value).ToArray
              End Sub,
              Sub() f.btnCONCLUIR.PerformClick())

        Assert.Equal(Endereco, lido)
        Assert.Equal("127.0.0.254", gateway)
        Assert.Equal(New Object() {"1", "0", "1"}, quantidades)
        ' Read after Concluir, so this checks what the form saved, not what it showed.
        Dim salvo = New Comunicacao().LerDados()
        Assert.Equal({Endereco, "255.255.255.0", "00:1A:2B:3C:4D:5E", "127.0.0.1"}, {salvo.IP, salvo.Mascara, salvo.MacAdress, salvo.Server})
        Assert.Contains("Dados salvos com êxito", Log())
    End Sub

    <Fact>
    Public Sub Env_Silencioso_EnviaDataHoraEPessoasEListaOsNumerosInvalidos()
        Preparar()
        ' GravarFuncionarios pads numbers to 20 digits: "1234567" becomes "00000000000001234567",
        ' the exact text the log must list as not sent.
        GravarFuncionarios("101|João Araújo|12345678901", "102|Márcia Lima|10987654321", "1234567|Número Longo|11111111111")

        ' Runs Welsato.exe as its own process with device 16; exit code 0 is required even though
        ' one person is rejected.
        Assert.Equal(0, Executar("16 env /datahora /lista"))

        Dim log = Ambiente.Log()
        Assert.Contains("Data e hora enviada com sucesso", log)
        Assert.Contains("não foram enviados: 00000000000001234567 Número Longo", log)
        Assert.Equal({"12345678901", "10987654321"}, File.ReadAllLines(Path.Combine(Pasta, "envio_ok.txt")))
        ' Asks the clock directly; 2 people confirms the long number never reached it.
        Assert.Equal(2, New Comunicacao().ReceberDados(Endereco).QuantPessoas)
    End Sub

    <Fact>
    Public Sub Rec_Silencioso_AcrescentaAsBatidasEApagaNoEquipamento()
        Preparar()
        GravarFuncionarios("101|Ana|12345678901", "102|Bruno|10987654321")
        Call New Comunicacao().EnviaPessoasParaEquipamento()
        NoRelogio("punch", "101")
        NoRelogio("punch", "102", "S")
        ' A line already in registros.txt makes 3 lines the proof that collection appends rather
        ' than overwrites.
        File.WriteAllText(Path.Combine(Pasta, "registros.txt"), "anterior" & vbLf)

        Assert.Equal(0, Executar("16 REC /coleta"))

        Dim linhas = File.ReadAllLines(Path.Combine(Pasta, "registros.txt"))
        Assert.Equal(3, linhas.Length)
        ' Each punch line is expected as date, time, direction, the 20-digit number, device 16 and
        ' "L". The second punch was made with "S".
        Assert.Matches("^\d\d/\d\d/\d{4} \d\d:\d\d:\d\d E 00000000000000000101 16 L $", linhas(1))
        Assert.Matches(" S 00000000000000000102 16 L $", linhas(2))
        ' Zero records left shows /coleta also cleared the clock after collecting.
        Assert.Equal(0, New Comunicacao().ReceberDados(Endereco).QuantRegistros)
    End Sub

    <Fact>
    Public Sub ManDig_ListaRecebeApagaEnviaEExcluiDigitais()
        Preparar()
        ' BancoSql starts a database and points bc_config.ini at it; leaving the Using restores
        ' the file. Only 101 exists in the system, as '000101', so 102 is logged as not
        ' registered.
        Using banco As New BancoSql
            banco.Executar("INSERT INTO funcionarios (nome, n_identificador) VALUES ('Ana Souza', '000101')")
            GravarFuncionarios("101|Ana|1", "102|Bruno|2")
            Call New Comunicacao().EnviaPessoasParaEquipamento()
            For Each n In {"101", "102"}
                ' Each template file holds "modelo N" as plain text, which is what the ASCII
                ' decode at the end compares.
                File.WriteAllText(Path.Combine(Pasta, "t" & n), "modelo " & n)
                NoRelogio("enroll", n, "1", Path.Combine(Pasta, "t" & n))
            Next

            Dim f As New FrmMANUTENCAO_DIGITAL
            Dim vistos As New List(Of String)
            Dim ver = Sub(g As DataGridView) vistos.Add(String.Join(",", g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(0).Value & "/" & r.Cells(1).Value)))
            ' Steps in order: list, read the device grid, mark all and receive, read the system
            ' grid, mark all and delete on the device, read (empty), mark local and send, read.
            ' Each read adds one entry to vistos.
            Rodar(f, Sub() f.btnLISTAR.PerformClick(),
                  Sub() ver(f.dgvDIGITAIS_EQUIPAMENTO),
                  Sub()
                      f.btnMARCAR_EQUIP.PerformClick() : f.btnRECEBER.PerformClick()
                  End Sub,
                  Sub() ver(f.dgvDIGITAIS_SISTEMA),
                  Sub()
                      f.btnMARCAR_EQUIP.PerformClick() : f.btnAPAGAR_EQUIP.PerformClick()
                  End Sub,
                  Sub() ver(f.dgvDIGITAIS_EQUIPAMENTO),
                  Sub()
                      f.btnMARCAR_LOCAL.PerformClick() : f.btnENVIAR.PerformClick()
                  End Sub,
                  Sub() ver(f.dgvDIGITAIS_EQUIPAMENTO))

            Assert.Equal({"101/Ana,102/Bruno", "101/Ana Souza", "", "101/Ana"}, vistos)
            Assert.Contains("Pessoas não cadastradas no sistema: 102", Log())
            Dim c As New Comunicacao
            ' After the send, only the system's template for 101 is on the clock. ExcluirDigital
            ' with the full list then leaves it empty.
            Assert.Equal("modelo 101", Text.Encoding.ASCII.GetString(c.ReceberDigital().Single().Template))
            c.ExcluirDigital(c.ListarDigitais())
            Assert.Empty(c.ListarDigitais())
        End Using
    End Sub

    <Fact>
    Public Sub ManDig_GradeOrdenada_ApagaNoEquipamentoADigitalMarcada()
        Preparar()
        Using banco As New BancoSql
            GravarFuncionarios("101|Ana|1", "102|Bruno|2")
            Call New Comunicacao().EnviaPessoasParaEquipamento()
            For Each n In {"101", "102"}
                File.WriteAllText(Path.Combine(Pasta, "t" & n), "modelo " & n)
                NoRelogio("enroll", n, "1", Path.Combine(Pasta, "t" & n))
            Next

            Dim f As New FrmMANUTENCAO_DIGITAL
            ' The descending sort puts 102 in row 0. Deleting that selected row must remove 102,
            ' so 101 is the one left; this holds only if the deletion follows the sorted row and
            ' not its original position.
            Rodar(f, Sub() f.btnLISTAR.PerformClick(),
                  Sub()
                      ' As a click on the header of the number column does: 102 comes first.
                      f.dgvDIGITAIS_EQUIPAMENTO.Sort(f.dgvDIGITAIS_EQUIPAMENTO.Columns(0), ComponentModel.ListSortDirection.Descending)
                      f.dgvDIGITAIS_EQUIPAMENTO.ClearSelection()
                      f.dgvDIGITAIS_EQUIPAMENTO.Rows(0).Selected = True
                      f.btnAPAGAR_EQUIP.PerformClick()
                  End Sub)

            Assert.Equal("101", New Comunicacao().ReceberDigital().Single().Pessoa.PessoaID)
        End Using
    End Sub

    <Fact>
    Public Sub SemConfiguracaoOuSemEquipamento_AvisaSemComunicar()
        ' Without 00016.cfg, the call fails with a WelsatoException carrying the exclamation icon,
        ' and LerDados gives an empty IP.
        Preparar(configurado:=False)
        Dim ex = Assert.Throws(Of Comunicacao.WelsatoException)(Sub() Call New Comunicacao().EnviarDataHora())
        Assert.Equal(MsgBoxStyle.Exclamation, ex.Icone)
        Assert.Equal("", New Comunicacao().LerDados().IP)

        Dim fechado = Endereco.Substring(0, Endereco.LastIndexOf(":"c) + 1) & "1"
        ex = Assert.Throws(Of Comunicacao.WelsatoException)(Sub() Call New Comunicacao().ReceberDados(fechado))
        Assert.Contains("Não foi possível conectar", ex.Message)
    End Sub

    <Fact>
    Public Sub Cancelar_InterrompeOEnvioSemGravarEnvioOk()
        Preparar()
        ' 3000 people make the send long enough for a Cancelar call to land while it runs.
        GravarFuncionarios(Enumerable.Range(1, 3000).Select(Function(n) n & "|Pessoa " & n & "|" & n).ToArray)
        Dim c As New Comunicacao
        Dim envio = Tasks.Task.Run(Sub() c.EnviaPessoasParaEquipamento())
        ' Calls Cancelar every 5 ms until the task ends, so the cancel cannot arrive before the
        ' send starts and be missed.
        While Not envio.IsCompleted
            c.Cancelar()
            Thread.Sleep(5)
        End While

        ' The faulted task wraps the thrown exception, so the WelsatoException is the inner one.
        Dim ex = Assert.IsType(Of Comunicacao.WelsatoException)(envio.Exception.InnerException)
        Assert.Equal(MsgBoxStyle.Information, ex.Icone)
        Assert.False(File.Exists(Path.Combine(Pasta, "envio_ok.txt")))
    End Sub

    <Fact>
    Public Sub Config_TelaEmInglesEEspanholConformeCfglan()
        Preparar()
        ' The trailing slash is needed because paths are built here by plain concatenation, as in
        ' the cfglan.ini line below.
        Dim pasta = Path.Combine(Path.GetTempPath(), "cfglan016-" & Guid.NewGuid().ToString("N")) & "/"
        Directory.CreateDirectory(pasta)
        Dim textos As New List(Of String)
        Try
            ' "1" must give the English texts and "2" the Spanish, in that order in textos.
            For Each idioma In {"1", "2"}
                File.WriteAllText(pasta & "cfglan.ini", idioma)
                modPRINCIPAL.Traducao.CaminhoApp = pasta
                modPRINCIPAL.Traducao.LerArquivoIdioma()
                Dim f As New FrmCONFIG
                ' A single step reads the texts; the next tick finds no more steps and closes the
                ' form.
                Rodar(f, Sub() textos.AddRange({f.Text, f.Label2.Text, f.btnRECEBER.Text, f.dgvGRADE.Columns(0).HeaderText, f.dgvGRADE.Rows(0).Cells(0).Value.ToString()}))
            Next
        Finally
            Directory.Delete(pasta, True)
            ' Placed in Finally so it runs even if a form step threw.
            modPRINCIPAL.Traducao.LerArquivoIdioma()
        End Try

        Assert.Equal({"Device settings", "Subnet mask", "Receive", "Information", "Number of people",
                      "Configuración del equipo", "Máscara de subred", "Recibir", "Información", "Cantidad de personas"}, textos)
    End Sub

End Class
