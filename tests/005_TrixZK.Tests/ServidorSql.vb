Imports System.Reflection

''' <summary>
''' The SQL Server stand-in (out/stubs/SqlServer/SqlServer.exe) on a free port of 127.0.0.1 with an empty data folder;
''' schema/ creates PontoGalnelia4. Started once for the tests of the "sql" collection.
''' </summary>
Public NotInheritable Class ServidorSql
    Implements IDisposable

    Public ReadOnly Porta As Integer
    Private ReadOnly pasta As String = Path.Combine(Path.GetTempPath(), "sql005-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly processo As Process

    Public Sub New()
        Dim raiz = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"))
            raiz = Path.GetDirectoryName(raiz.TrimEnd(Path.DirectorySeparatorChar))
            If raiz Is Nothing Then Throw New FileNotFoundException("out/stubs/SqlServer/SqlServer.exe is not built")
        Loop
        Dim livre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        livre.Start() : Porta = CType(livre.LocalEndpoint, Net.IPEndPoint).Port : livre.Stop()
        processo = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --data ""{2}"" --schema ""{3}""",
            Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), Porta, pasta, Path.Combine(raiz, "schema"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Do
            Dim linha = processo.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in ended before listening")
            If linha.Contains("listening") Then Exit Do
        Loop
    End Sub

    ''' <summary>bc_config.ini one level above the program's folder, as the program reads it.</summary>
    Public Sub EscreverBcConfig()
        File.WriteAllLines(Path.Combine(Ambiente.Pasta, "bc_config.ini"), {"TIPO_BANCO: SQL SERVER", "SERVIDOR: 127.0.0.1," & Porta, "CONEXAO: User ID=sa;Password=galnelia", "NOME_BANCOS: PontoGalnelia4"})
    End Sub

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

''' <summary>
''' Answers the program's message boxes as a person would: a timer on the UI thread finds each open
''' message box, keeps its text and clicks the button of the given answer on the box's own thread.
''' </summary>
Public NotInheritable Class Respostas
    Implements IDisposable

    Public ReadOnly Textos As New List(Of String)
    Private ReadOnly relogio As New Timer With {.Interval = 100}

    Public Sub New(resposta As DialogResult)
        AddHandler relogio.Tick, Sub()
                                     For Each caixa In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Tag Is Nothing).ToList()
                                         caixa.Tag = resposta
                                         Textos.Add(CStr(caixa.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caixa)))
                                         Dim botao = caixa.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = resposta)
                                         If botao Is Nothing Then botao = caixa.Controls.OfType(Of Button)().First()
                                         caixa.BeginInvoke(New MethodInvoker(AddressOf botao.PerformClick))
                                     Next
                                 End Sub
        relogio.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        relogio.Dispose()
    End Sub
End Class
