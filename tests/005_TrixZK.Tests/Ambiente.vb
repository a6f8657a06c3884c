Imports Newtonsoft.Json.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' One install per test: a temp folder with app\ (the program's folder), the device files of the
''' SDK stand-in (ZKEM_DIR) and one device at 127.0.0.1:4370, set up as the program's session.
''' </summary>
Module Ambiente
    Public Pasta As String

    Public ReadOnly Property App As String
        Get
            Return Path.Combine(Pasta, "app") & "/"
        End Get
    End Property

    Public ReadOnly Property ArquivoDispositivo As String
        Get
            Return Path.Combine(Pasta, "zkem", "127.0.0.1_4370.json")
        End Get
    End Property

    Sub Preparar(dispositivo As String, ParamArray cfg As String())
        If Pasta IsNot Nothing AndAlso Directory.Exists(Pasta) Then Directory.Delete(Pasta, True)
        Pasta = Path.Combine(Path.GetTempPath(), "trixzk-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(Pasta, "app"))
        Directory.CreateDirectory(Path.Combine(Pasta, "zkem"))
        Environment.SetEnvironmentVariable("ZKEM_DIR", Path.Combine(Pasta, "zkem"))
        File.WriteAllText(ArquivoDispositivo, dispositivo)
        File.WriteAllLines(App & "00001.cfg", {"tipo_comunicacao=1", "porta=4370", "endereco_ip=127.0.0.1"}.Concat(cfg))
        With Aplicacao.RetornarSessao()
            .CaminhoAplicacao = App
            .CodigoEquipamento = 1
            .CaminhoArquivoUsb = Path.Combine(Pasta, "usb") & "/"
        End With
        Directory.CreateDirectory(Path.Combine(Pasta, "usb"))
    End Sub

    Function Dispositivo() As JObject
        Return JObject.Parse(File.ReadAllText(ArquivoDispositivo))
    End Function

    Function NovoZK() As TrixZK.TrixZK
        Return Aplicacao.RetornarSessao().CriarObjetoComunicacao()
    End Function

    ''' <summary>A fun_sai.txt line: ID 0-19, name 24-73, PIS 74-84, password 96-101, provisional 105-124.</summary>
    Function LinhaFunSai(id As String, nome As String, pis As String, senha As String, Optional provisorio As String = Nothing) As String
        Dim s = If(id = "", Space(20), id.PadLeft(20, "0"c)) & Space(4) & nome.PadRight(50) & pis.PadLeft(11) & Space(11) & senha.PadLeft(6, "0"c) & Space(3)
        If provisorio IsNot Nothing Then s &= provisorio.PadLeft(20, "0"c)
        Return s
    End Function

    ''' <summary>Runs the installed program (the TrixZK.exe beside this assembly) under Mono and waits for it.</summary>
    Function RodarPrograma(ParamArray argumentos As String()) As Integer
        Dim pasta = Path.GetDirectoryName(GetType(Aplicacao).Assembly.Location)
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(pasta, "TrixZK.exe") & """ " & String.Join(" ", argumentos)) With {.UseShellExecute = False, .WorkingDirectory = pasta}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("LANG") = "pt_BR.UTF-8"
        Using p = Process.Start(info)
            Assert.True(p.WaitForExit(60000), "TrixZK.exe did not end")
            Return p.ExitCode
        End Using
    End Function
End Module
