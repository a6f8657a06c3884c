' Manages one Windows service from a desktop program by running installutil and sc as child
' processes, ServiceController for start and stop, and WMI for state and start mode. Most calls
' find the service through ObterNomeServico, which reads NomeInstanciaAgente from the service
' executable's own config file. Install and uninstall can instead take an args array whose first
' two items are the instance name and port, and VerificarStatusServico uses that same name.
' Install and uninstall first ask VerificarStatusServico, which reports any WMI failure as
' Desinstalado. An install run then sets up sc failure recovery, and expected failures come back
' as a GerenciarServicoRetorno with OcorreuErro set.
Imports System.Management
Imports System.ServiceProcess
Imports System.Configuration

''' <summary>
''' Installs and removes the service with installutil and reads or changes its start mode
''' through WMI Win32_Service. The service name is "ZennoVel", or
''' "ZennoVel_&lt;instance&gt;" when an instance name is configured.
''' </summary>
Public Class GerenciarServico
    Private Const NOME_INSTANCIA_PADRAO As String = "ZennoVel"

    ''' <summary>
    ''' Returns an Exclamation message when the service is in any state other than Desinstalado.
    ''' Otherwise it passes "/servicename=X /serviceport=Y" to installutil, where args(0) is the
    ''' instance name and args(1) the port when args are given.
    ''' </summary>
    Public Function InstalarServico(mostrarJanela As Boolean, Optional args() As String = Nothing) As GerenciarServicoRetorno
        Dim retorno As New GerenciarServicoRetorno()

        Dim tipoStatus = VerificarStatusServico(args)
        If tipoStatus <> TipoStatusServico.Desinstalado Then
            retorno.OcorreuErro = True
            retorno.Icone = MsgBoxStyle.Exclamation
            retorno.MensagemErro = "O serviço já foi instalado."
            Return retorno
        End If

        Dim parametro = ObterParametrosInstalacao(args)
        Return ExecutarComandoInstalacao(parametro, mostrarJanela)
    End Function

    ''' <summary>
    ''' Needs the service to exist, the reverse of InstalarServico. The "/u " prefix it adds is what
    ''' ExecutarComandoInstalacao checks to choose the uninstall wording and to skip the recovery
    ''' step.
    ''' </summary>
    Public Function DesinstalarServico(mostrarJanela As Boolean, Optional args() As String = Nothing) As GerenciarServicoRetorno
        Dim retorno As New GerenciarServicoRetorno()

        Dim tipoStatus = VerificarStatusServico(args)
        If tipoStatus = TipoStatusServico.Desinstalado Then
            retorno.OcorreuErro = True
            retorno.Icone = MsgBoxStyle.Exclamation
            retorno.MensagemErro = "O serviço já foi desinstalado."
            Return retorno
        End If

        ' For args {"Loja1", "9000"} this yields "/u /servicename=Loja1 /serviceport=9000".
        Dim parametro = String.Format("/u {0}", ObterParametrosInstalacao(args))
        Return ExecutarComandoInstalacao(parametro, mostrarJanela)
    End Function

    ''' <summary>
    ''' Starting and stopping act on the name from ObterNomeServico, never on an args-supplied name.
    ''' </summary>
    Public Function IniciarServico() As GerenciarServicoRetorno
        Return ExecutarServico(TipoAcaoServico.Iniciar)
    End Function

    Public Function PararServico() As GerenciarServicoRetorno
        Return ExecutarServico(TipoAcaoServico.Parar)
    End Function

    ''' <summary>
    ''' Maps the WMI StartMode text to TipoModoServico. Any exception while binding or reading, such
    ''' as no service with that name, gives Desinstalado.
    ''' </summary>
    Public Function RetornarModoServico() As TipoModoServico
        Try
            Using wmi As New ManagementObject(String.Format("Win32_Service.Name='{0}'", ObterNomeServico()))
                Select Case wmi.Properties("StartMode").Value.ToString()
                    Case "Auto"
                        Return TipoModoServico.Automatico
                    Case "Manual"
                        Return TipoModoServico.Manual
                End Select
            End Using
        Catch ex As Exception
            Return TipoModoServico.Desinstalado
        End Try

        ' Reached for any StartMode other than "Auto" or "Manual", for example "Disabled", which
        ' is then reported as Automatico.
        Return TipoModoServico.Automatico
    End Function

    ''' <summary>
    ''' Calls the Win32_Service ChangeStartMode method, which takes "Automatic" while StartMode
    ''' reads back as "Auto", hence the different strings here and in RetornarModoServico.
    ''' </summary>
    Public Function AlterarModoServico(tipoModo As TipoModoServico) As GerenciarServicoRetorno
        Dim retorno As New GerenciarServicoRetorno()

        Try
            Using wmi As New ManagementObject(String.Format("Win32_Service.Name='{0}'", ObterNomeServico()))
                Dim parameters(0) As Object

                Select Case tipoModo
                    Case TipoModoServico.Automatico
                        parameters(0) = "Automatic"
                    ' Every value other than Automatico, Desinstalado included, sets Manual.
                    Case Else
                        parameters(0) = "Manual"
                End Select

                ' A non-zero return code or an exception reaches the error result.
                Dim resultado = wmi.InvokeMethod("ChangeStartMode", parameters)
                If Convert.ToInt32(resultado) <> 0 Then
                    retorno.OcorreuErro = True
                    retorno.MensagemErro = "Houve um erro ao configurar o serviço. Verifique se o serviço está instalado corretamente."
                    Return retorno
                End If
                wmi.Put()
            End Using
        Catch ex As Exception
            retorno.OcorreuErro = True
            retorno.MensagemErro = "Houve um erro ao configurar o serviço. Verifique se o serviço está instalado corretamente."
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Runs installutil from the v4.0.30319 Framework folder under the Windows directory against
    ''' the service executable next to this program. It blocks until installutil exits, and the
    ''' wording of any error depends on the "/u " prefix.
    ''' </summary>
    Private Function ExecutarComandoInstalacao(parametro As String, mostrarJanela As Boolean) As GerenciarServicoRetorno
        Dim retorno As New GerenciarServicoRetorno()

        Try
            Dim startInfo As New ProcessStartInfo()
            Dim caminhoLogInstalacao = My.Application.Info.DirectoryPath & "\GatewayGalnelia.InstallLog"
            Dim caminhoServico = My.Application.Info.DirectoryPath & "\GatewayServicoComunicacao.exe"

            ' Checked before any process starts, so a missing executable never reaches
            ' installutil.
            If Not IO.File.Exists(caminhoServico) Then
                retorno.OcorreuErro = True
                retorno.MensagemErro = "Arquivo do serviço não encontrado."
                Return retorno
            End If

            startInfo.FileName = Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\Microsoft.NET\Framework\v4.0.30319\installutil.exe"
            ' The result has the form /LogFile="<dir>\GatewayGalnelia.InstallLog"
            ' /servicename=X /serviceport=Y "<dir>\GatewayServicoComunicacao.exe".
            startInfo.Arguments = String.Format("/LogFile=""{0}"" {1} ""{2}""", caminhoLogInstalacao, parametro, caminhoServico)

            ' When mostrarJanela is True the default window style leaves the installutil console
            ' visible.
            If Not mostrarJanela Then
                startInfo.WindowStyle = ProcessWindowStyle.Hidden
            End If

            Using p As New Process()
                p.StartInfo = startInfo

                p.Start()
                ' ExitCode can be read only after the process has ended, so the wait must come
                ' first.
                p.WaitForExit()

                If p.ExitCode <> 0 Then
                    retorno.OcorreuErro = True
                    retorno.MensagemErro = If(parametro.StartsWith("/u "), "Houve um erro ao desinstalar o serviço. Verifique o log de instalação.", "Houve um erro ao instalar o serviço. Verifique o log de instalação.")
                End If
            End Using

            ' Se o parametro não começar com /u é instalação, então configura o serviço para reiniciar.
            If Not parametro.StartsWith("/u ") Then
                ' Runs after installutil has finished. Exceptions from it land in the catch below
                ' and are reported as an install error.
                ConfigurarRecuperacaoServico()
            End If
        Catch ex As Exception
            ' Covers failures to launch either process, for example a missing installutil.exe.
            retorno.OcorreuErro = True

            If Not parametro.StartsWith("/u ") Then
                retorno.MensagemErro = "Houve um erro ao instalar o serviço. Verifique o log de instalação."
            Else
                retorno.MensagemErro = "Houve um erro ao desinstalar o serviço. Verifique o log de instalação."
            End If
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Args take priority. Otherwise the name and port come from the service's config file, and a
    ''' missing key gives an empty value, for example "/servicename= /serviceport=".
    ''' </summary>
    Private Function ObterParametrosInstalacao(args() As String) As String
        If Not args Is Nothing AndAlso args.Length > 0 Then
            ' Once args has any item, args(1) must also exist, because the port is read without a
            ' length check.
            Return "/servicename=" & args(0) & " /serviceport=" & args(1)
        End If

        If IsNothing(args) OrElse args.Length <= 0 Then
            Dim nomeServicoInstalado = ObterConfiguracaoAppSettings("NomeInstanciaAgente")
            Dim porta = ObterConfiguracaoAppSettings("PortaInstanciaAgente")

            Return "/servicename=" & nomeServicoInstalado & " /serviceport=" & porta
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' With args, the name is built from args(0), for example "Loja1" gives
    ''' "ZennoVel_Loja1". Without args, the configured instance name is used.
    ''' </summary>
    Public Function VerificarStatusServico(Optional args() As String = Nothing) As TipoStatusServico
        Dim nomeServico As String = NOME_INSTANCIA_PADRAO

        If Not args Is Nothing AndAlso args.Length > 0 Then
            nomeServico = String.Format("{0}_{1}", NOME_INSTANCIA_PADRAO, args(0))
        End If

        If IsNothing(args) OrElse args.Length <= 0 Then
            nomeServico = ObterNomeServico()
        End If

        Try
            Using wmi As New ManagementObject(String.Format("Win32_Service.Name='{0}'", nomeServico))
                ' The WMI State text is matched exactly, and a state without its own case becomes
                ' Processando.
                Select Case wmi.Properties("State").Value.ToString()
                    Case "Running"
                        Return TipoStatusServico.Executando
                    Case "Stopped"
                        Return TipoStatusServico.Parado
                    Case "Stop Pending"
                        Return TipoStatusServico.Parando
                    Case "Start Pending"
                        Return TipoStatusServico.Iniciando
                    Case "Continue Pending"
                        Return TipoStatusServico.Continuando
                    Case "Paused"
                        Return TipoStatusServico.Pausado
                    Case "Pause Pending"
                        Return TipoStatusServico.Pausando
                    Case Else
                        Return TipoStatusServico.Processando
                End Select
            End Using
        Catch ex As Exception
            ' Any exception, including a missing service, reads as Desinstalado, and install and
            ' uninstall decide from this result alone.
            Return TipoStatusServico.Desinstalado
        End Try
    End Function

    ''' <summary>
    ''' Waits up to one minute (TimeSpan 0,1,0) for Running or Stopped. Starting a running service,
    ''' stopping a stopped one, denied access or a timed-out wait all throw and become the matching
    ''' error message.
    ''' </summary>
    Private Function ExecutarServico(acao As TipoAcaoServico) As GerenciarServicoRetorno
        Dim retorno As New GerenciarServicoRetorno()

        Try
            Using serviceController As New ServiceController()
                serviceController.ServiceName = ObterNomeServico()

                If acao = TipoAcaoServico.Iniciar Then
                    serviceController.Start()
                    serviceController.WaitForStatus(ServiceControllerStatus.Running, New TimeSpan(0, 1, 0))
                Else
                    serviceController.Stop()
                    serviceController.WaitForStatus(ServiceControllerStatus.Stopped, New TimeSpan(0, 1, 0))
                End If
            End Using
        Catch ex As Exception
            retorno.OcorreuErro = True

            If acao = TipoAcaoServico.Iniciar Then
                retorno.MensagemErro = "Houve um erro ao iniciar o serviço."
            Else
                retorno.MensagemErro = "Houve um erro ao parar o serviço."
            End If
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Runs "sc failure" on the configured name so the service control manager restarts the service
    ''' after it fails. restart/300000 is a restart action with a 300000 ms delay, and reset= 0 is
    ''' the failure-count reset period in seconds.
    ''' </summary>
    Private Sub ConfigurarRecuperacaoServico()
        Using newProcess As New Process()
            Dim startInfo As ProcessStartInfo = newProcess.StartInfo
            startInfo.FileName = "sc"
            startInfo.WindowStyle = ProcessWindowStyle.Hidden

            ' Reinicia o serviço após 5 minutos. Isso evitará que após várias tentativas de reinício seguidas o serviço deixe de iniciar.
            startInfo.Arguments = String.Format("failure {0} reset= 0 actions= restart/300000", ObterNomeServico())

            newProcess.Start()
            newProcess.WaitForExit()
        End Using
    End Sub

    ''' <summary>
    ''' NomeInstanciaAgente "Loja1" gives "ZennoVel_Loja1", and an empty or missing value
    ''' gives "ZennoVel".
    ''' </summary>
    Private Function ObterNomeServico() As String
        Dim nomeInstancia = ObterConfiguracaoAppSettings("NomeInstanciaAgente")

        If String.IsNullOrEmpty(nomeInstancia) Then
            Return NOME_INSTANCIA_PADRAO
        End If

        Return String.Format("{0}_{1}", NOME_INSTANCIA_PADRAO, nomeInstancia)
    End Function

    ''' <summary>
    ''' Opens GatewayServicoComunicacao.exe.config from the AppDomain base directory on each call
    ''' instead of the running process's default config, so later edits to that file are seen. A
    ''' missing key returns String.Empty rather than Nothing.
    ''' </summary>
    Public Function ObterConfiguracaoAppSettings(chave As String) As String
        Dim configurationFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GatewayServicoComunicacao.exe.config")
        Dim fileMap As New ExeConfigurationFileMap() With {
            .ExeConfigFilename = configurationFile
            }

        Dim config As Configuration = ConfigurationManager.OpenMappedExeConfiguration(fileMap, ConfigurationUserLevel.None)
        Dim valor = If(config.AppSettings.Settings(chave) IsNot Nothing,
            config.AppSettings.Settings(chave).Value,
            String.Empty)

        Return valor
    End Function

    Public Enum TipoAcaoServico
        Iniciar
        Parar
    End Enum

    Public Enum TipoModoServico
        Desinstalado = -1
        Automatico = 0
        Manual = 1
    End Enum

    ''' <summary>
    ''' Processando covers any WMI state without its own member, and Desinstalado covers a failed
    ''' lookup.
    ''' </summary>
    Public Enum TipoStatusServico
        Executando
        Parado
        Parando
        Processando
        Continuando
        Pausado
        Pausando
        Iniciando
        Desinstalado
    End Enum
End Class
