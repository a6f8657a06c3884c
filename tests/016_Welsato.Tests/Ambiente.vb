Imports System.Diagnostics
Imports System.Net
Imports System.Net.Sockets

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The install folder of the tests is their bin folder (Welsato.exe is copied beside them). One clock
''' stand-in runs for the whole run on a free port of 127.0.0.1; each test starts with a clean device and
''' clean files. Device number 16 (00016.cfg).
''' </summary>
Module Ambiente
    Public ReadOnly Pasta As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Raiz As String = AcharRaiz()
    Public ReadOnly EstadoRelogio As String = Path.Combine(Path.GetTempPath(), "welsato-testes-" & Process.GetCurrentProcess().Id)
    Public ReadOnly Endereco As String = IniciarRelogio()

    Private Function AcharRaiz() As String
        Dim d = New DirectoryInfo(Pasta)
        While Not File.Exists(Path.Combine(d.FullName, "Directory.Build.props"))
            d = d.Parent
        End While
        Return d.FullName
    End Function

    Private Function IniciarRelogio() As String
        Dim livre As New TcpListener(IPAddress.Loopback, 0)
        livre.Start()
        Dim porta = CType(livre.LocalEndpoint, IPEndPoint).Port
        livre.Stop()
        Dim p = Iniciar(Path.Combine(Raiz, "out/stubs/WelsatoClock/WelsatoClock.exe"), "serve " & porta)
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub()
                                                             p.Kill()
                                                             If Directory.Exists(EstadoRelogio) Then Directory.Delete(EstadoRelogio, True)
                                                         End Sub
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() If Not p.HasExited Then p.Kill()
        For i = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", porta)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return "127.0.0.1:" & porta
    End Function

    Private Function Iniciar(exe As String, args As String) As Process
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False, .WorkingDirectory = Pasta,
                                                                                   .RedirectStandardOutput = True, .RedirectStandardError = True}
        psi.EnvironmentVariables("WELSATOCLOCK_DIR") = EstadoRelogio
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(psi)
    End Function

    ''' <summary>Something done at the clock itself (keypad, a punch, a finger enrolled).</summary>
    Sub NoRelogio(ParamArray args As String())
        Using p = Iniciar(Path.Combine(Raiz, "out/stubs/WelsatoClock/WelsatoClock.exe"), Endereco & " " & String.Join(" ", args))
            p.WaitForExit()
        End Using
    End Sub

    ''' <summary>Runs the program as it is started: Welsato.exe ARGS from the install folder.</summary>
    Function Executar(args As String) As Integer
        Using p = Iniciar(Path.Combine(Pasta, "Welsato.exe"), args)
            If Not p.WaitForExit(60000) Then p.Kill()
            Return p.ExitCode
        End Using
    End Function

    ''' <summary>Clean device and files; in-process forms run with the settings the startup gives them.</summary>
    Sub Preparar(Optional configurado As Boolean = True)
        If Directory.Exists(EstadoRelogio) Then Directory.Delete(EstadoRelogio, True)
        For Each arquivo In {"00016.cfg", "log.txt", "envio_ok.txt", "registros.txt", "fun_sai.txt"}
            File.Delete(Path.Combine(Pasta, arquivo))
        Next
        If configurado Then File.WriteAllText(Path.Combine(Pasta, "00016.cfg"), "IP=" & Endereco & vbCrLf)
        modPRINCIPAL.AppPath = Pasta.TrimEnd("/"c, "\"c) & "\"
        modPRINCIPAL.NumeroEquipamento = 16
        modPRINCIPAL._silence = True
    End Sub

    ''' <summary>fun_sai.txt lines: number (20), 4 spaces, name (50), PIS (20), flags.</summary>
    Sub GravarFuncionarios(ParamArray pessoas As String())
        File.WriteAllLines(Path.Combine(Pasta, "fun_sai.txt"),
                           pessoas.Select(Function(p) p.Split("|"c)).Select(Function(c) c(0).PadLeft(20, "0"c) & "    " & c(1).PadRight(50) & c(2).PadRight(20) & "NA000000"))
    End Sub

    Function Log() As String
        Return File.ReadAllText(Path.Combine(Pasta, "log.txt"))
    End Function

    ''' <summary>Runs a form in its own message loop and plays the steps one by one on a timer.</summary>
    Sub Rodar(form As Form, ParamArray passos As Action())
        Dim i = 0
        Dim fechado = False
        Dim erro As Exception = Nothing
        Dim relogio As New Timer With {.Interval = 200}
        AddHandler form.FormClosed, Sub() fechado = True
        ' The timer stops while a step runs: the forms pump messages (DoEvents) inside their handlers.
        AddHandler relogio.Tick, Sub()
                                     relogio.Stop()
                                     Try
                                         If i < passos.Length Then passos(i)() Else form.Close()
                                     Catch ex As Exception
                                         erro = ex : form.Close()
                                     End Try
                                     i += 1
                                     If Not fechado Then relogio.Start()
                                 End Sub
        ' Started once the form is shown: Load pumps messages too (DoEvents) while it lists, with the buttons off.
        AddHandler form.Shown, Sub() relogio.Start()
        Application.Run(form)
        If erro IsNot Nothing Then Throw New Exception("passo " & i, erro)
    End Sub
End Module
