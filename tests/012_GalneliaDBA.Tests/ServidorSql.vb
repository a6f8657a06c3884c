''' <summary>
''' The SQL Server stand-in (stubs/SqlServer, built into out/stubs/SqlServer) started once for these tests, on a free
''' port of 127.0.0.1 with an empty data folder; schema/ creates PontoGalnelia4 as the programs find it.
''' </summary>
Public NotInheritable Class ServidorSql
    Implements IDisposable

    Public ReadOnly Porta As Integer
    Private ReadOnly pasta As String = Path.Combine(Path.GetTempPath(), "sql012-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly processo As Process

    Public Sub New()
        Dim raiz = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"))
            raiz = Path.GetDirectoryName(raiz.TrimEnd(Path.DirectorySeparatorChar))
            If raiz Is Nothing Then Throw New FileNotFoundException("out/stubs/SqlServer/SqlServer.exe is not built")
        Loop
        Dim livre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        livre.Start() : Porta = CType(livre.LocalEndpoint, Net.IPEndPoint).Port : livre.Stop()
        Dim args = String.Format("""{0}"" --port {1} --data ""{2}"" --schema ""{3}""",
                                 Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), Porta, pasta, Path.Combine(raiz, "schema"))
        processo = Process.Start(New ProcessStartInfo("mono", args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Do
            Dim linha = processo.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in ended before listening")
            If linha.Contains("listening") Then Exit Do
        Loop
    End Sub

    ''' <summary>The connection string that 005/016 build from bc_config.ini (Data Source, Initial Catalog, CONEXAO).</summary>
    Public Function Conexao(Optional banco As String = "PontoGalnelia4") As String
        Return "Data Source=127.0.0.1," & Porta & ";Initial Catalog=" & banco & ";User ID=sa;Password=galnelia"
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Data.SqlClient.SqlConnection.ClearAllPools()
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        Directory.Delete(pasta, True)
    End Sub
End Class

<CollectionDefinition("sql")>
Public Class ColecaoSql
    Implements ICollectionFixture(Of ServidorSql)
End Class
