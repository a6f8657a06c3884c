Imports System.Reflection

''' <summary>frmDIGITAIS as a person uses it, on the SQL Server stand-in and the SDK stand-in.</summary>
<Collection("sql")>
Public Class DigitaisTests
    Private ReadOnly sql As ServidorSql

    Public Sub New(servidor As ServidorSql)
        sql = servidor
    End Sub

    Private Shared Function Controle(Of T)(tela As Form, nome As String) As T
        Return CType(tela.GetType().GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(tela), T)
    End Function

    Private Shared Function Linhas(grade As DataGridView) As IEnumerable(Of String)
        Return grade.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells("n_identificador").Value, r.Cells("nome").Value, r.Cells("dedo").Value))
    End Function

    <Fact>
    Sub Dig_ListaRecebeNoBancoEnviaDoBancoEApagaNoBanco()
        Preparar("{""Users"":[{""EnrollNumber"":""101""},{""EnrollNumber"":""999""}],""Templates"":[" &
                 "{""EnrollNumber"":""101"",""FingerIndex"":2,""Flag"":1,""TmpData"":""QW5hMg==""}," &
                 "{""EnrollNumber"":""101"",""FingerIndex"":4,""Flag"":0,""TmpData"":""QW5hNA==""}," &
                 "{""EnrollNumber"":""999"",""FingerIndex"":0,""Flag"":1,""TmpData"":""Vmlz""}]}")
        sql.EscreverBcConfig()
        Dim banco = Aplicacao.RetornarSessao().CriarConexaoBanco()
        banco.ExecutarComando("delete from funcionarios_digitais")
        banco.ExecutarComando("delete from funcionarios")
        banco.ExecutarComando("insert into funcionarios (nome, n_identificador, estado) values ('Ana Souza', '101', 0)")
        banco.ExecutarComando("insert into funcionarios (nome, n_identificador, estado) values ('Bruno Lima', '102', 0)")
        Dim idAna = CInt(banco.RetornaTabela("select id from funcionarios where n_identificador = '101'").Rows(0)(0))
        Dim idBruno = CInt(banco.RetornaTabela("select id from funcionarios where n_identificador = '102'").Rows(0)(0))
        banco.ExecutarComando("insert into funcionarios_digitais (funcionario_id, template_codigo, template, dedo, master) values (" & idBruno & ", 'TrixZK-102-0-1', 0x51673D3D, 0, 0)")
        banco.ExecutarComando("insert into funcionarios_digitais (funcionario_id, template_codigo, template, dedo, master) values (" & idBruno & ", 'Outro-102-1', 0x00, 1, 0)")

        Using tela As New frmDIGITAIS, respostas As New Respostas(DialogResult.Yes)
            tela.Show()
            Dim locais = Controle(Of DataGridView)(tela, "dgvLOCAIS"), equip = Controle(Of DataGridView)(tela, "dgvEQUIP")
            Assert.Equal({"102|Bruno Lima|A"}, Linhas(locais))

            Controle(Of Button)(tela, "btnLISTAR").PerformClick()
            Assert.Equal({"101|Ana Souza|C", "101|Ana Souza|E", "999||A"}, Linhas(equip))

            Controle(Of Button)(tela, "btnMARCAR_EQUIP").PerformClick()
            Controle(Of Button)(tela, "btnRECEBER").PerformClick()
            Assert.Matches("^Não foi possível encontrar o\(s\) seguinte\(s\) funcionário\(s\) no banco de dados: \s+999\s*$", respostas.Textos.Last())
            Assert.Equal({idAna & "|TrixZK-101-2-1|QW5hMg==|2", idAna & "|TrixZK-101-4-0|QW5hNA==|4"},
                         banco.RetornaTabela("select funcionario_id, template_codigo, template, dedo from funcionarios_digitais where funcionario_id = " & idAna & " order by dedo").Rows.Cast(Of DataRow).
                             Select(Function(r) r(0) & "|" & r(1) & "|" & Text.Encoding.ASCII.GetString(CType(r(2), Byte())) & "|" & r(3)))
            Assert.Equal({"101|Ana Souza|C", "101|Ana Souza|E", "102|Bruno Lima|A"}, Linhas(locais))

            For Each r As DataGridViewRow In locais.Rows
                r.Selected = r.Cells("n_identificador").Value.ToString() = "102"
            Next
            Controle(Of Button)(tela, "btnENVIAR").PerformClick()
            Dim d = Dispositivo()
            Assert.Equal("Bruno Lima", d("Users").Single(Function(u) u("EnrollNumber").ToString() = "102")("Name").ToString())
            Assert.Equal("0|1|Qg==", d("Templates").Where(Function(t) t("EnrollNumber").ToString() = "102").Select(Function(t) t("FingerIndex").ToString() & "|" & t("Flag").ToString() & "|" & t("TmpData").ToString()).Single())

            For Each r As DataGridViewRow In locais.Rows
                r.Selected = r.Cells("n_identificador").Value.ToString() = "102"
            Next
            Controle(Of Button)(tela, "btnAPAGAR_LOCAL").PerformClick()
            Assert.Equal({"101|Ana Souza|C", "101|Ana Souza|E"}, Linhas(locais))
            Assert.Equal({"Outro-102-1"}, banco.RetornaTabela("select template_codigo from funcionarios_digitais where funcionario_id = " & idBruno).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
            tela.Close()
        End Using
    End Sub

End Class
