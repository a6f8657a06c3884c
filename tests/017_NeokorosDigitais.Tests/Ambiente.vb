<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program as it runs: NeokorosDigitais.exe of this folder (its conexao_db.ini pointed at the SQL Server stand-in,
''' started once on a free port of 127.0.0.1), one process per operation under the tests' X display, in a working folder
''' with Neokoros\, and the SDK stand-ins' devices in their own folder (NEOKOROS_SDK_DIR).
''' </summary>
Public NotInheritable Class Ambiente
    Implements IDisposable

    ''' <summary>
    ''' The program's folder is the tests' bin folder, where conexao_db.ini is written.
    ''' </summary>
    Public Shared ReadOnly App As String = AppDomain.CurrentDomain.BaseDirectory
    ''' <summary>
    ''' A fresh data folder per fixture, removed in Dispose.
    ''' </summary>
    Private ReadOnly dados As String = Path.Combine(Path.GetTempPath(), "sql017-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly servidor As Process
    Public ReadOnly Conexao As String

    Public Sub New()
        ' Walks up from the bin folder until the built server executable is found; that folder is
        ' the root for the executable and for schema.
        Dim raiz = App
        Do Until File.Exists(Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"))
            raiz = Path.GetDirectoryName(raiz.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        ' Binding to port 0 makes the system pick a free port, which is read and then released for
        ' the server to take.
        Dim livre As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        livre.Start() : Dim porta = CType(livre.LocalEndpoint, Net.IPEndPoint).Port : livre.Stop()
        servidor = Process.Start(New ProcessStartInfo("mono", String.Format("""{0}"" --port {1} --data ""{2}"" --schema ""{3}""",
            Path.Combine(raiz, "out", "stubs", "SqlServer", "SqlServer.exe"), porta, dados, Path.Combine(raiz, "schema"))) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Blocks until the server prints a line containing "listening". If the output ends first,
        ' the server has exited, so the test run stops here.
        Do
            Dim linha = servidor.StandardOutput.ReadLine()
            If linha Is Nothing Then Throw New InvalidOperationException("the SQL Server stand-in ended before listening")
            If linha.Contains("listening") Then Exit Do
        Loop
        ' Overwritten on every run, with the same server, user and database as Conexao below.
        File.WriteAllLines(Path.Combine(App, "conexao_db.ini"), {"TIPO_BANCO: SQL SERVER", "SERVIDOR: 127.0.0.1," & porta, "USUARIO: sa", "SENHA: galnelia", "NOME_BANCOS: PontoGalnelia4"})
        Conexao = "Data Source=127.0.0.1," & porta & ";Initial Catalog=PontoGalnelia4;User ID=sa;Password=galnelia"
    End Sub

    ''' <summary>
    ''' Returns a new connection object on each call; the tests take one per operation.
    ''' </summary>
    Public Function Banco() As Galnelia.DBA.IDBConnection
        Return New Galnelia.DBA.clsSQLSERVER(Conexao)
    End Function

    ''' <summary>
    ''' Pools are cleared before the kill so no pooled connection keeps talking to a dead server.
    ''' WaitForExit then lets the data folder be deleted without the process still holding it.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Data.SqlClient.SqlConnection.ClearAllPools()
        If Not servidor.HasExited Then servidor.Kill()
        servidor.WaitForExit()
        Directory.Delete(dados, True)
    End Sub
End Class

''' <summary>
''' Test classes marked Collection("programa") share one Ambiente, so the server starts once per
''' run.
''' </summary>
<CollectionDefinition("programa")>
Public Class ColecaoPrograma
    Implements ICollectionFixture(Of Ambiente)
End Class

''' <summary>One test's folders: the working folder (with Neokoros\) and the devices (NEOKOROS_SDK_DIR).</summary>
Public Class Execucao
    ''' <summary>
    ''' A GUID folder per Execucao; the test class deletes it in its Dispose.
    ''' </summary>
    Public ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "nk017-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Property Sdk As String = Path.Combine(Pasta, "sdk")
    Public ReadOnly Property Trabalho As String = Path.Combine(Pasta, "trab")

    Public Sub New()
        ' The program writes its results (digital.bin, digital.jpg, erro.txt) under Neokoros in
        ' the working folder, so that folder must exist before it runs.
        Directory.CreateDirectory(Path.Combine(Trabalho, "Neokoros"))
        Directory.CreateDirectory(Sdk)
    End Sub

    ''' <summary>Runs NeokorosDigitais.exe from folder app with the arguments; fails if it does not end by itself.</summary>
    Public Sub Rodar(argumentos As String, Optional app As String = Nothing, Optional monoPath As String = Nothing)
        ' app defaults to the bin folder. The working folder is Trabalho, so the program's
        ' relative paths land in this test's folder.
        Dim inicio As New ProcessStartInfo("mono", """" & Path.Combine(If(app, Ambiente.App), "NeokorosDigitais.exe") & """ " & argumentos) With {
            .UseShellExecute = False, .WorkingDirectory = Trabalho, .RedirectStandardError = True}
        ' MONO_IOMAP=all lets Mono resolve Windows-style paths, such as backslashes and mismatched
        ' case.
        inicio.EnvironmentVariables("MONO_IOMAP") = "all"
        inicio.EnvironmentVariables("NEOKOROS_SDK_DIR") = Sdk
        If monoPath IsNot Nothing Then inicio.EnvironmentVariables("MONO_PATH") = monoPath
        Using p = Process.Start(inicio)
            ' Standard error is read asynchronously before waiting, so a full pipe cannot stall
            ' the child. The text becomes the message of a failed exit-code assert.
            Dim saida = p.StandardError.ReadToEndAsync()
            ' After 60 s the process is killed and the arguments are reported in the timeout.
            If Not p.WaitForExit(60000) Then p.Kill() : Throw New TimeoutException(argumentos)
            Assert.True(p.ExitCode = 0, saida.Result)
        End Using
    End Sub

    Public Function Arquivo(nome As String) As String
        Return Path.Combine(Trabalho, "Neokoros", nome)
    End Function

    Public Function Erro() As String
        ' Nothing means no erro.txt, which the tests treat as success.
        Return If(File.Exists(Arquivo("erro.txt")), File.ReadAllText(Arquivo("erro.txt")).Trim(), Nothing)
    End Function

    ''' <summary>Puts a finger (an image drawn from seed) on the sensor in folder: dedo.png, or dedoN.png for sample N.</summary>
    Public Sub Dedo(pasta As String, semente As Integer, Optional amostra As String = "")
        Directory.CreateDirectory(pasta)
        ' Seeded, so the same seed always draws the same image. Centre x 40–79, centre y 50–99,
        ' rings every 6–11 pixels from radius 4 to 120, plus four random 30×30 black squares. For
        ' example, seeds 4 and 5 give different fingers.
        Dim r As New Random(semente)
        Using b As New Bitmap(120, 150), g = Graphics.FromImage(b)
            g.Clear(Color.White)
            Dim cx = 40 + r.Next(40), cy = 50 + r.Next(50), passo = 6 + r.Next(6)
            For raio = 4 To 120 Step passo
                g.DrawEllipse(New Pen(Color.Black, 3), cx - raio, cy - raio * 1.2F, raio * 2, raio * 2.4F)
            Next
            For i = 1 To 4
                g.FillRectangle(Brushes.Black, r.Next(90), r.Next(120), 30, 30)
            Next
            b.Save(Path.Combine(pasta, "dedo" & amostra & ".png"), Imaging.ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>
    ''' Only builds the path; Dedo creates the folder when it draws.
    ''' </summary>
    Public Function Usb(serial As String) As String
        Return Path.Combine(Sdk, "usb", serial)
    End Function

    Public Function Terminal(ip As String, serial As String) As String
        Dim pasta = Path.Combine(Sdk, "terminais", ip)
        Directory.CreateDirectory(pasta)
        ' The serial goes into terminal.ini, and the program later adds a servidor= line there.
        File.WriteAllText(Path.Combine(pasta, "terminal.ini"), "serial=" & serial & vbLf)
        Return pasta
    End Function

    ''' <summary>The templates of the capture server "localhost": (code, finger, data).</summary>
    Public Function Base() As List(Of Tuple(Of String, Integer, Byte()))
        ' Each line is tab-separated: index, code, finger, "HWT", base64 template. Only the code,
        ' finger and template are returned; a missing file gives an empty list.
        Dim arquivo = Path.Combine(Sdk, "servidores", "localhost", "base.txt")
        If Not File.Exists(arquivo) Then Return New List(Of Tuple(Of String, Integer, Byte()))
        Return File.ReadAllLines(arquivo).Where(Function(l) l <> "").Select(Function(l) l.Split(CChar(vbTab))).
            Select(Function(c) Tuple.Create(c(1), CInt(c(2)), Convert.FromBase64String(c(4)))).ToList()
    End Function

    Public Sub GravarBase(ParamArray modelos As Tuple(Of String, Integer, Byte())())
        Dim arquivo = Path.Combine(Sdk, "servidores", "localhost", "base.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(arquivo))
        ' Replaces the whole file, numbering lines from 1.
        File.WriteAllLines(arquivo, modelos.Select(Function(m, i) String.Join(vbTab, i + 1, m.Item1, m.Item2, "HWT", Convert.ToBase64String(m.Item3))))
    End Sub
End Class
