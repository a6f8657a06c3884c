''' <summary>
''' 012's script job through clsSQLCE, as 034 builds its .sdf, against the SQL CE stand-in. clsSQLCE keeps one shared
''' connection, reopened when an instance names another file.
''' </summary>
Public Class ClsSqlCeTests

    <Fact>
    Public Sub ExecutaScript_GravaOsValoresComoOScriptOsEscreve()
        Dim arquivo = Path.Combine(Path.GetTempPath(), "ce012-" & Guid.NewGuid().ToString("N") & ".sdf")
        Dim db As Galnelia.DBA.IDBConnection = New clsSQLCE("Data Source=" & arquivo, False)
        ' The script is split at GO lines; the value written as text comes back unchanged as
        ' "5120".
        db.ExecutaScript(String.Join(vbCrLf, "CREATE DATABASE GalneliaAcessoNet", "GO",
                                     "CREATE TABLE configs (nome nvarchar(50), valor nvarchar(50))", "GO",
                                     "INSERT INTO configs (nome, valor) VALUES ('TamanhoPacote', '5120')"), "Ce012")
        Assert.Equal("5120", db.RetornaTabela("select valor from configs").Rows(0)("valor"))
        File.Delete(arquivo)
    End Sub

    <Fact>
    Public Sub DuasInstancias_CadaUmaLeEGravaNoSeuArquivo()
        Dim arquivos = {Path.Combine(Path.GetTempPath(), "ce012-" & Guid.NewGuid().ToString("N") & ".sdf"),
                        Path.Combine(Path.GetTempPath(), "ce012-" & Guid.NewGuid().ToString("N") & ".sdf")}
        ' Both instances exist before either runs anything; reading bancos(0) after bancos(1) was
        ' last used checks that each one reaches its own file and not the one opened last.
        Dim bancos = arquivos.Select(Function(a) CType(New clsSQLCE("Data Source=" & a, False), Galnelia.DBA.IDBConnection)).ToArray()
        For i = 0 To 1
            bancos(i).ExecutaScript(String.Join(vbCrLf, "CREATE DATABASE GalneliaAcessoNet", "GO",
                                                "CREATE TABLE configs (nome nvarchar(50), valor nvarchar(50))"), "Ce012")
            ' Inicia_Insert, the Insere_Campo calls and Atualiza together build and run one
            ' INSERT, here with no field type given.
            bancos(i).Inicia_Insert("configs")
            bancos(i).Insere_Campo("nome", "Banco")
            bancos(i).Insere_Campo("valor", "banco" & i)
            bancos(i).Atualiza()
        Next
        Assert.Equal({"banco0"}, bancos(0).RetornaTabela("select valor from configs").Rows.Cast(Of DataRow)().Select(Function(r) r("valor")))
        Assert.Equal({"banco1"}, bancos(1).RetornaTabela("select valor from configs").Rows.Cast(Of DataRow)().Select(Function(r) r("valor")))
        For Each arquivo In arquivos
            File.Delete(arquivo)
        Next
    End Sub
End Class
