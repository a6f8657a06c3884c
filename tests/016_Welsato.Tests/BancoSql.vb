Imports System.Data.SqlClient
Imports System.Diagnostics

''' <summary>
''' The SQL Server stand-in (out/stubs/SqlServer) on a free port of 127.0.0.1 with an empty data folder; schema/
''' creates PontoGalnelia4. In process the program's "exe folder" is the runner's, so bc_config.ini goes one level
''' above Application.StartupPath, where BancoDeDados reads it, and is put back as it was at the end.
''' </summary>
Public NotInheritable Class BancoSql
    Implements IDisposable

    Private ReadOnly pasta As String = Path.Combine(Path.GetTempPath(), "sql016-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly bcConfig As String = Path.GetFullPath(Path.Combine(Application.StartupPath, "..", "bc_config.ini"))
    Private ReadOnly anterior As String
    Private ReadOnly processo As Process
    Private ReadOnly conexao As String

    Public Sub New()
        Dim livre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        livre.Start() : Dim porta = CType(livre.LocalEndpoint, Net.IPEndPoint).Port : livre.Stop()
        processo = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --data ""{2}"" --schema ""{3}""",
            Path.Combine(Raiz, "out/stubs/SqlServer/SqlServer.exe"), porta, pasta, Path.Combine(Raiz, "schema"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        Do
            Dim linha = processo.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in ended before listening")
            If linha.Contains("listening") Then Exit Do
        Loop
        If File.Exists(bcConfig) Then anterior = File.ReadAllText(bcConfig)
        File.WriteAllLines(bcConfig, {"TIPO_BANCO: SQL SERVER", "SERVIDOR: 127.0.0.1," & porta, "CONEXAO: User ID=sa;Password=galnelia", "NOME_BANCOS: PontoGalnelia4"})
        conexao = "Data Source=127.0.0.1," & porta & ";Initial Catalog=PontoGalnelia4;User ID=sa;Password=galnelia"
    End Sub

    Public Sub Executar(sql As String)
        Using c As New SqlConnection(conexao), cmd As New SqlCommand(sql, c)
            c.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If anterior Is Nothing Then File.Delete(bcConfig) Else File.WriteAllText(bcConfig, anterior)
        SqlConnection.ClearAllPools()
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        Directory.Delete(pasta, True)
    End Sub
End Class
