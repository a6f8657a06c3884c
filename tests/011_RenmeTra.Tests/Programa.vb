<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The SQL Server stand-in, started once on a free port of 127.0.0.1, holding the schema's tables in database Conface,
''' the catalog 011 opens when no sibling program (pontos.exe, …) is installed beside it.
''' </summary>
Public NotInheritable Class Servidor
    Implements IDisposable

    Public Shared ReadOnly Raiz As String = AcharRaiz()
    Public ReadOnly Porta As Integer = PortaLivre()
    Private ReadOnly pasta As String = Path.Combine(Path.GetTempPath(), "sql011-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly processo As Process

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(pasta, "schema"))
        File.Copy(Path.Combine(Raiz, "schema", "Conface.sql"), Path.Combine(pasta, "schema", "Conface.sql"))
        processo = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --data ""{2}"" --schema ""{3}""",
            Path.Combine(Raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), Porta, Path.Combine(pasta, "dados"), Path.Combine(pasta, "schema"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Do
            Dim linha = processo.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in ended before listening")
            If linha.Contains("listening") Then Exit Do
        Loop
    End Sub

    Public Function Consulta(sql As String) As DataTable
        Using con As New SqlClient.SqlConnection("Data Source=127.0.0.1," & Porta & ";Initial Catalog=Conface;User ID=sa;Password=x;Pooling=false"),
              da As New SqlClient.SqlDataAdapter(sql, con)
            Dim t As New DataTable
            da.Fill(t)
            Return t
        End Using
    End Function

    Private Shared Function AcharRaiz() As String
        Dim r = AppDomain.CurrentDomain.BaseDirectory
        Do Until File.Exists(Path.Combine(r, "out", "stubs", "SqlServer", "SqlServer.exe"))
            r = Path.GetDirectoryName(r.TrimEnd(Path.DirectorySeparatorChar))
            If r Is Nothing Then Throw New FileNotFoundException("out/stubs/SqlServer/SqlServer.exe is not built")
        Loop
        Return r
    End Function

    Public Shared Function PortaLivre() As Integer
        Dim livre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        livre.Start() : PortaLivre = CType(livre.LocalEndpoint, Net.IPEndPoint).Port : livre.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        Directory.Delete(pasta, True)
    End Sub
End Class

<CollectionDefinition("renmetra")>
Public Class ColecaoRenmeTra
    Implements ICollectionFixture(Of Servidor)
End Class

''' <summary>
''' RenmeTra.exe run as installed: app\ with the exe, its libraries and the native stand-ins, ..\bc_config.ini on the
''' SQL Server stand-in; the reader (GRFINGER_DIR, sensor "sensor1" plugged) and the turnstile ports (RENMETRA_CATRACA_DIR)
''' in their own folders; the system's side: commands to 2103 and a listener on 127.0.0.1:3103.
''' </summary>
Public NotInheritable Class Programa
    Implements IDisposable

    Public ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "rt011-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Recebidas As New Concurrent.BlockingCollection(Of String)
    Private ReadOnly ouvinte As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 3103)
    Private processo As Process

    Public Sub New(servidor As Servidor, Optional portaBanco As Integer = 0, Optional cfg As String() = Nothing)
        Directory.CreateDirectory(App)
        Directory.CreateDirectory(Sensor)
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory).Where(Function(n) Not Path.GetFileName(n).StartsWith("xunit"))
            File.Copy(f, Path.Combine(App, Path.GetFileName(f)))
        Next
        For Each so In {"libgrfinger.so", "libuser32.so"}
            File.Copy(Path.Combine(Servidor.Raiz, "out", "app", so), Path.Combine(App, so))
        Next
        File.WriteAllLines(Path.Combine(Pasta, "bc_config.ini"), {"TIPO_BANCO: SQL SERVER", "SERVIDOR: 127.0.0.1," & If(portaBanco = 0, servidor.Porta, portaBanco), "USUARIO: sa", "SENHA: x"})
        If cfg IsNot Nothing Then File.WriteAllLines(Path.Combine(App, "cfg_pelvarix.ini"), cfg)
        ouvinte.Start()
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Using c = ouvinte.AcceptTcpClient(), r As New StreamReader(c.GetStream())
                                            Recebidas.Add(r.ReadToEnd())
                                        End Using
                                    Loop
                                Catch ex As Net.Sockets.SocketException
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
        Iniciar()
    End Sub

    Public ReadOnly Property App As String
        Get
            Return Path.Combine(Pasta, "app")
        End Get
    End Property

    Public ReadOnly Property Sensor As String
        Get
            Return Path.Combine(Pasta, "leitor", "sensor1")
        End Get
    End Property

    Public Function Porta(nome As String) As String
        Return Path.Combine(Pasta, "catraca", nome)
    End Function

    ''' <summary>Starts the program and waits until it takes commands on 2103.</summary>
    Public Sub Iniciar()
        Dim inicio As New ProcessStartInfo("mono", """" & Path.Combine(App, "RenmeTra.exe") & """") With {.UseShellExecute = False, .WorkingDirectory = App}
        inicio.EnvironmentVariables("MONO_IOMAP") = "all"
        inicio.EnvironmentVariables("GRFINGER_DIR") = Path.Combine(Pasta, "leitor")
        inicio.EnvironmentVariables("RENMETRA_CATRACA_DIR") = Path.Combine(Pasta, "catraca")
        processo = Process.Start(inicio)
        Esperar(Function()
                    Try
                        Comando("")
                        Return True
                    Catch ex As Net.Sockets.SocketException
                        Return False
                    End Try
                End Function, 30000)
    End Sub

    ''' <summary>Sends a command and waits until the program has carried it out (it closes the connection then).</summary>
    Public Sub Comando(texto As String)
        Using c As New Net.Sockets.TcpClient("127.0.0.1", 2103)
            Dim dados = Text.Encoding.UTF8.GetBytes(texto)
            c.GetStream().Write(dados, 0, dados.Length)
            c.Client.Shutdown(Net.Sockets.SocketShutdown.Send)
            Try
                c.GetStream().Read(New Byte(0) {}, 0, 1)
            Catch ex As IOException
            End Try
        End Using
    End Sub

    ''' <summary>Lays a finger on the reader (untouched: percent of the image the finger missed) until the reader takes it, and lifts it for pausa ms.</summary>
    Public Sub Dedo(nome As String, Optional naoTocado As Integer = 0, Optional pausa As Integer = 600)
        Dim arquivo = Path.Combine(Sensor, "dedo")
        ' Laid whole: the reader takes (and removes) a "dedo" that it finds still empty as no finger.
        File.WriteAllText(arquivo & ".novo", nome & " " & naoTocado)
        File.Move(arquivo & ".novo", arquivo)
        Esperar(Function() Not File.Exists(arquivo))
        Thread.Sleep(pausa)
    End Sub

    ''' <summary>Three readings of one finger after CADASTRAR, until the template is stored. The program takes one reading at a
    ''' time (a new one overwrites the capture still being checked), so the finger stays off the reader for 2 s between them.</summary>
    Public Sub Cadastrar(servidor As Servidor, nIdentificador As String, nome As String)
        Comando("CADASTRAR " & nIdentificador)
        For i = 1 To 3
            Dedo(nome, pausa:=2000)
        Next
        Esperar(Function() CInt(servidor.Consulta("SELECT COUNT(*) FROM templates_usuario").Rows(0)(0)) = 1)
    End Sub

    ''' <summary>The next line the program sent to 3103.</summary>
    Public Function Linha() As String
        Dim l As String = Nothing
        Assert.True(Recebidas.TryTake(l, 15000), "nothing came to 3103")
        Return l
    End Function

    ''' <summary>The program's resident memory, in bytes.</summary>
    Public Function Memoria() As Long
        processo.Refresh()
        Return processo.WorkingSet64
    End Function

    Public Function Terminou() As Boolean
        Return processo.WaitForExit(15000)
    End Function

    Public Shared Sub Esperar(condicao As Func(Of Boolean), Optional ms As Integer = 15000)
        Dim limite = Date.Now.AddMilliseconds(ms)
        Do Until condicao()
            Assert.True(Date.Now < limite, "timed out")
            Thread.Sleep(100)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not processo.HasExited Then processo.Kill()
        processo.WaitForExit()
        ouvinte.Stop()
        Directory.Delete(Pasta, True)
    End Sub
End Class
