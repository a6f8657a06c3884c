''' <summary>
''' 012's jobs through clsSQLSERVER, as 005/016/003 reach it from bc_config.ini (TIPO_BANCO: SQL SERVER), against the
''' SQL Server stand-in and the PontoGalnelia4 tables of schema/.
''' </summary>
<Collection("sql")>
Public Class ClsSqlServerTests

    ''' <summary>
    ''' The fixture of the "sql" collection, shared by every test; rows are never cleared, so tests
    ''' tag their rows with their own n_pis (PAG, PRM, ULT, LIT) and filter on it.
    ''' </summary>
    Private ReadOnly servidor As ServidorSql

    Public Sub New(servidor As ServidorSql)
        Me.servidor = servidor
    End Sub

    ''' <summary>
    ''' A fresh clsSQLSERVER on the named catalog; "master" is used where a script creates
    ''' databases.
    ''' </summary>
    Private Function Banco(Optional nome As String = "PontoGalnelia4") As clsSQLSERVER
        Return New clsSQLSERVER(servidor.Conexao(nome))
    End Function

    ''' <summary>
    ''' Collects each Mensagem as (trimmed command, text, flag) in the order raised; the third value
    ''' is True for the failing command, and the list must be taken before the calls that raise the
    ''' events.
    ''' </summary>
    Private Shared Function Mensagens(db As Galnelia.DBA.IDBConnection) As List(Of Tuple(Of String, String, Boolean))
        Dim lista As New List(Of Tuple(Of String, String, Boolean))
        AddHandler db.Mensagem, Sub(c, d, e) lista.Add(Tuple.Create(c.Trim(), d, e))
        Return lista
    End Function

    ''' <summary>
    ''' Inserts through the builder and returns the new id through RetornaUltimoID.
    ''' </summary>
    Private Shared Function NovoFuncionario(db As Galnelia.DBA.IDBConnection, nome As String, pis As String, Optional demissao As Date = Nothing) As Integer
        db.Inicia_Insert("funcionarios")
        db.Insere_Campo("nome", nome, TiposCampos.Texto)
        db.Insere_Campo("n_pis", pis, TiposCampos.Texto)
        db.Insere_Campo("demissao", demissao, TiposCampos.Data)
        db.Atualiza()
        Return db.RetornaUltimoID("funcionarios")
    End Function

    ''' <summary>
    ''' The values of one column as strings, in row order.
    ''' </summary>
    Private Shared Function Coluna(t As DataTable, nome As String) As String()
        Return t.Rows.Cast(Of DataRow).Select(Function(r) r(nome).ToString()).ToArray()
    End Function

    <Fact>
    Public Sub Atualiza_InsereAlteraEApagaTextoNumeroDataLogicoEBinario()
        Dim db = Banco()
        Dim demissao As New Date(2024, 3, 9, 17, 45, 30)
        db.Inicia_Insert("funcionarios")
        ' The apostrophe checks that text is quoted; the empty identifier and Integer.MinValue
        ' below are both read back as NULL.
        db.Insere_Campo("nome", "D'Ávila", TiposCampos.Texto)
        db.Insere_Campo("n_identificador", "", TiposCampos.Texto)
        db.Insere_Campo("estado", CByte(2), TiposCampos.Inteiro)
        db.Insere_Campo("demissao", demissao, TiposCampos.Data)
        db.Insere_Campo("invisivel", True, TiposCampos.Sim_Nao)
        ' Atualiza returns the count of rows affected.
        Assert.Equal(1, db.Atualiza())
        Dim id = db.RetornaUltimoID("funcionarios")
        db.Inicia_Insert("funcionarios_digitais")
        db.Insere_Campo("funcionario_id", id, TiposCampos.Inteiro)
        db.Insere_Campo("template", New Byte() {0, 1, 254, 255}, TiposCampos.Binario)
        db.Insere_Campo("dedo", Integer.MinValue, TiposCampos.Inteiro)
        db.Insere_Campo("master", True, TiposCampos.Sim_Nao)
        Assert.Equal(1, db.Atualiza())

        Const Ler = "select f.nome, f.n_identificador, f.estado, f.demissao, f.invisivel, d.template, d.dedo, d.master from funcionarios f inner join funcionarios_digitais d on d.funcionario_id = f.id where f.id = "
        Dim linha = db.RetornaTabela(Ler & id).Rows(0)
        Assert.Equal("D'Ávila", linha("nome"))
        Assert.True(IsDBNull(linha("n_identificador")))
        Assert.Equal(CByte(2), linha("estado"))
        ' A date with seconds is read back exactly.
        Assert.Equal(demissao, linha("demissao"))
        Assert.Equal(True, linha("invisivel"))
        Assert.Equal(New Byte() {0, 1, 254, 255}, CType(linha("template"), Byte()))
        Assert.True(IsDBNull(linha("dedo")))

        ' For an update, Insere_Campo sets columns and Insere_Where adds the condition.
        db.Inicia_Update("funcionarios_digitais")
        db.Insere_Campo("template", New Byte() {7}, TiposCampos.Binario)
        db.Insere_Campo("master", False, TiposCampos.Sim_Nao)
        db.Insere_Where("funcionario_id", id, TiposCampos.Inteiro)
        Assert.Equal(1, db.Atualiza())
        linha = db.RetornaTabela(Ler & id).Rows(0)
        Assert.Equal(New Byte() {7}, CType(linha("template"), Byte()))
        Assert.Equal(False, linha("master"))

        db.Inicia_Delete("funcionarios_digitais")
        db.Insere_Where("funcionario_id", id, TiposCampos.Inteiro)
        ' Where conditions are joined with AND: master is now False, so nothing matches and 0 is
        ' returned; the delete on id alone then removes the row.
        db.Insere_Where("master", True, TiposCampos.Sim_Nao)
        Assert.Equal(0, db.Atualiza())
        db.Inicia_Delete("funcionarios_digitais")
        db.Insere_Where("funcionario_id", id, TiposCampos.Inteiro)
        Assert.Equal(1, db.Atualiza())
        Assert.Equal(0, db.RetornaTabela(Ler & id).Rows.Count)
    End Sub

    <Fact>
    Public Sub Atualiza_WhereComValorNuloApagaAsLinhasSemValor()
        Dim db = Banco()
        Dim id = NovoFuncionario(db, "Nulo", "NUL")
        db.Inicia_Insert("funcionarios_digitais")
        db.Insere_Campo("funcionario_id", id, TiposCampos.Inteiro)
        db.Atualiza()

        ' As 005 deletes the fingerprints of a grid row whose template_codigo is empty.
        db.Inicia_Delete("funcionarios_digitais")
        db.Insere_Where("funcionario_id", id, TiposCampos.Inteiro)
        ' DBNull with "=" matches the row whose template_codigo was never set, as the count of 1
        ' shows.
        db.Insere_Where("template_codigo", DBNull.Value, TiposCampos.Texto, "=")
        Assert.Equal(1, db.Atualiza())
    End Sub

    <Fact>
    Public Sub RetornaTabela_ComTopEPaginado()
        Dim db = Banco()
        For Each nome In {"Eva", "Bia", "Dan", "Ari", "Cid"}
            NovoFuncionario(db, nome, "PAG")
        Next

        ' The second argument caps the rows: ordered by name, the first two are Ari and Bia; the
        ' column comes back named nome though the query writes Nome.
        Dim top = db.RetornaTabela("SELECT Nome FROM funcionarios WHERE n_pis = 'PAG' ORDER BY nome", 2)
        Assert.Equal({"Ari", "Bia"}, Coluna(top, "nome"))
        Assert.Equal("nome", top.Columns(0).ColumnName)

        ' Descending by nome gives Eva, Dan, Cid, Bia, Ari; rows 2 to 3, counted from 1 and
        ' inclusive, are Dan and Cid.
        Dim pagina = db.RetornaTabela(New SelectPaginado With {
            .ComandoSql = "select nome, n_pis from funcionarios where n_pis = 'PAG'",
            .ColunaOrdenacao = "nome", .DirecaoOrdenacao = "desc", .RowInicial = 2, .RowFinal = 3})
        ' Only the query's own columns come back, with no column for the row number.
        Assert.Equal({"nome", "n_pis"}, pagina.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
        Assert.Equal({"Dan", "Cid"}, Coluna(pagina, "nome"))
    End Sub

    <Fact>
    Public Sub RetornaSelectComando_UsaOsParametrosInseridos()
        Dim db = Banco()
        Dim id = NovoFuncionario(db, "Par", "PRM", New Date(2020, 1, 2))

        ' Parameters are filled by name after preparing; with the fresh id and a demissao of
        ' 2020-01-02, Single requires exactly this row to match.
        db.PreparaSelectComando("select id, nome from funcionarios where n_pis = @pis and demissao < @ate and id >= @id and invisivel = @inv", 1)
        db.Insere_Parametro("@pis", "PRM", TiposCampos.Texto)
        db.Insere_Parametro("@ate", New Date(2021, 1, 1), TiposCampos.Data)
        db.Insere_Parametro("@id", id, TiposCampos.Inteiro)
        db.Insere_Parametro("@inv", False, TiposCampos.Sim_Nao)
        Dim t = db.RetornaSelectComando()
        Assert.Equal(id, t.Rows.Cast(Of DataRow).Single()("id"))

        ' An empty text goes as NULL, which no row equals.
        db.PreparaSelectComando("select id from funcionarios where n_pis = @pis")
        db.Insere_Parametro("@pis", "", TiposCampos.Texto)
        Assert.Equal(0, db.RetornaSelectComando().Rows.Count)
    End Sub

    <Fact>
    Public Sub TemRegistrosERetornaUltimoID()
        Dim db = Banco()
        Dim primeiro = NovoFuncionario(db, "Um", "ULT")
        Dim segundo = NovoFuncionario(db, "Dois", "ULT")
        ' Identities are consecutive, so the second id is the first plus one.
        Assert.Equal(primeiro + 1, segundo)
        Assert.Equal(segundo, CInt(db.RetornaTabela("select max(id) from funcionarios").Rows(0)(0)))
        db.Inicia_Insert("funcionarios_digitais")
        db.Insere_Campo("funcionario_id", segundo + 1000, TiposCampos.Inteiro)
        db.Atualiza()
        ' With a column name, RetornaUltimoID reads that column: the value just inserted, segundo
        ' + 1000, comes back.
        Assert.Equal(segundo + 1000, db.RetornaUltimoID("funcionarios_digitais", "funcionario_id"))
        Assert.True(db.TemRegistros("select * from funcionarios where n_pis = 'ULT'"))
        Assert.False(db.TemRegistros("select * from funcionarios where n_pis = 'NAO'"))
    End Sub

    <Fact>
    Public Sub LiteraisDataSQLBooleanSQLValorSQL_VoltamComoOsValores()
        Dim db = Banco()
        Dim quando As New Date(2023, 12, 31, 23, 59, 58)
        Dim id = NovoFuncionario(db, "Lit", "LIT", quando)
        ' The helpers build SQL literals: "12,5", written with a decimal comma, becomes 12.5 and
        ' doubles to 25.0, and the date literal keeps its seconds, so it matches the stored
        ' demissao.
        Dim t = db.RetornaTabela("select id, " & db.DataSQL(quando) & " as d, " & db.ValorSQL("12,5") & " * 2 as v from funcionarios" &
                                 " where demissao = " & db.DataSQL(quando) & " and invisivel = " & db.BooleanSQL(False) & " and n_pis = 'LIT'")
        Assert.Equal(id, t.Rows(0)("id"))
        Assert.Equal(quando, t.Rows(0)("d"))
        Assert.Equal(25.0, t.Rows(0)("v"))
        ' A date with no time comes back as midnight of that day.
        Assert.Equal(New Date(2023, 12, 31), db.RetornaTabela("select " & db.DataSQL(New Date(2023, 12, 31)) & " as d").Rows(0)("d"))
        Assert.False(db.TemRegistros("select id from funcionarios where invisivel = " & db.BooleanSQL(True) & " and n_pis = 'LIT'"))
    End Sub

    <Fact>
    Public Sub ExecutaScript_CriaOBancoComONomeDadoEAvisaCadaComando()
        Dim db As Galnelia.DBA.IDBConnection = Banco("master")
        Dim msgs = Mensagens(db)
        Dim tabelas As New List(Of DataTable)
        AddHandler db.RecebeTabela, Sub(t) tabelas.Add(t)

        ' The last argument replaces the database name, as message 0 and the reads from Script012
        ' show; six blocks give five messages, because the block with two INSERTs reports "2
        ' linhas afetadas" at once, the failing INSERT is flagged without stopping the script, and
        ' the final SELECT arrives through RecebeTabela.
        db.ExecutaScript(String.Join(vbCrLf, "CREATE DATABASE GalneliaAcessoNet", "GO", "USE GalneliaAcessoNet", "GO",
                                     "CREATE TABLE usuarios (id INT IDENTITY(1,1) PRIMARY KEY, nome NVARCHAR(50))", "GO",
                                     "INSERT INTO usuarios (nome) VALUES ('a')", "INSERT INTO usuarios (nome) VALUES ('b')", "GO",
                                     "INSERT INTO nao_existe VALUES (1)", "go",
                                     "SELECT name FROM master..sysdatabases WHERE name = 'Script012'"), "Script012")

        Assert.Equal({False, False, False, False, True}, msgs.Select(Function(m) m.Item3))
        Assert.Equal("CREATE DATABASE Script012", msgs(0).Item1)
        Assert.Equal(TEXTODBA_Comando_executado_com_exito, msgs(2).Item2)
        Assert.Equal("2 " & TEXTODBA_linhas_afetadas, msgs(3).Item2)
        Assert.Contains("nao_existe", msgs(4).Item2)
        Assert.Equal("Script012", tabelas.Single().Rows(0)("name"))
        Assert.Equal({"a", "b"}, Coluna(Banco("Script012").RetornaTabela("select nome from usuarios order by id"), "nome"))
    End Sub

    <Fact>
    Public Sub ExecutaScript_LinhaQueComecaComGoNaoDivideOComando()
        Dim db As Galnelia.DBA.IDBConnection = Banco()
        Dim msgs = Mensagens(db)
        ' "gols INT)" starts with "go" but stays in its block; only a line that is GO splits, so
        ' two blocks give two messages.
        db.ExecutaScript(String.Join(vbCrLf, "CREATE TABLE placar012 (id INT,", "gols INT)", "GO",
                                     "INSERT INTO placar012 (id, gols) VALUES (1, 3)"), "PontoGalnelia4")
        Assert.Equal({False, False}, msgs.Select(Function(m) m.Item3))
    End Sub

    <Fact>
    Public Sub ExecutaScript_ParaComBancoJaExistenteOuCancelamento()
        Dim db As Galnelia.DBA.IDBConnection = Banco("master")
        Dim msgs = Mensagens(db)
        ' A single flagged message with the text for an existing database is all that comes out;
        ' no message follows for the CREATE DATABASE block.
        db.ExecutaScript("SHUTDOWN WITH NOWAIT" & vbCrLf & "GO" & vbCrLf & "CREATE DATABASE Nunca012", "PontoGalnelia4")
        Assert.Equal({Tuple.Create("SHUTDOWN WITH NOWAIT", TEXTODBA_Banco_de_dados_ja_existente, True)}, msgs)

        msgs.Clear()
        ' This handler runs after the collecting one and cancels on the first message; the cancel
        ' is then reported as a flagged second message, and Nunca012 is not created.
        AddHandler db.Mensagem, Sub(c, d, e) db.CancelaExecucaoScript()
        db.ExecutaScript("CREATE DATABASE Cancela012" & vbCrLf & "GO" & vbCrLf & "CREATE DATABASE Nunca012", "x")
        Assert.Equal({False, True}, msgs.Select(Function(m) m.Item3))
        Assert.Equal(TEXTODBA_Cancelado_pelo_usuario, msgs(1).Item2)
        Assert.False(db.TemRegistros("SELECT name FROM master..sysdatabases WHERE name = 'Nunca012'"))
    End Sub

    <Fact>
    Public Sub ExecutarComando_AvisaExitoOuErro()
        Dim db As Galnelia.DBA.IDBConnection = Banco()
        Dim msgs = Mensagens(db)
        ' The second insert fails, and the failure comes back as a flagged message, not an
        ' exception; only the first value is stored.
        db.ExecutarComando("INSERT INTO configs (nome, valor) VALUES ('IPServidor', '127.0.0.1')")
        db.ExecutarComando("INSERT INTO configs (nome, valor) VALUES ('IPServidor', 'outro')")
        Assert.Equal({False, True}, msgs.Select(Function(m) m.Item3))
        Assert.Equal(TEXTODBA_Comando_executado_com_exito, msgs(0).Item2)
        Assert.Equal({"127.0.0.1"}, Coluna(db.RetornaTabela("SELECT valor FROM configs WHERE nome = 'IPServidor'", 0), "valor"))
    End Sub

    <Fact>
    Public Sub ComandoErrado_ChegaAoChamadorComoSqlException()
        Dim db = Banco()
        ' Unlike ExecutarComando, RetornaTabela and Atualiza let the SqlException through to the
        ' caller; 208 is SQL Server's error for an invalid object name.
        Assert.Equal(208, Assert.Throws(Of SqlClient.SqlException)(Function() db.RetornaTabela("select * from nao_existe")).Number)
        db.Inicia_Insert("funcionarios")
        db.Insere_Campo("coluna_errada", "x", TiposCampos.Texto)
        Assert.Throws(Of SqlClient.SqlException)(Function() db.Atualiza())
    End Sub
End Class
