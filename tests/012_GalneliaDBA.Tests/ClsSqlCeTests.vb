''' <summary>
''' 012's script job through clsSQLCE, as 034 builds its .sdf, against the SQL CE stand-in. clsSQLCE keeps one shared
''' connection, opened on the first file it reaches, so this class keeps to one file.
''' </summary>
Public Class ClsSqlCeTests

    <Fact>
    Public Sub ExecutaScript_GravaOsValoresComoOScriptOsEscreve()
        Dim arquivo = Path.Combine(Path.GetTempPath(), "ce012-" & Guid.NewGuid().ToString("N") & ".sdf")
        Dim db As Galnelia.DBA.IDBConnection = New clsSQLCE("Data Source=" & arquivo, False)
        db.ExecutaScript(String.Join(vbCrLf, "CREATE DATABASE GalneliaAcessoNet", "GO",
                                     "CREATE TABLE configs (nome nvarchar(50), valor nvarchar(50))", "GO",
                                     "INSERT INTO configs (nome, valor) VALUES ('TamanhoPacote', '5120')"), "Ce012")
        Assert.Equal("5120", db.RetornaTabela("select valor from configs").Rows(0)("valor"))
        File.Delete(arquivo)
    End Sub
End Class
