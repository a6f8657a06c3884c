Imports System.ComponentModel
Imports System.Configuration.Install

''' <summary>
''' What installutil installs from this exe: the service ZennoVel, or ZennoVel_NAME for the instance
''' given as /servicename=NAME (the name GerenciarServico looks the service up by).
''' </summary>
<RunInstaller(True)>
Public Class ProjectInstaller
    Inherits Installer

    Private ReadOnly m_processo As New ServiceProcessInstaller With {.Account = ServiceAccount.LocalSystem}
    Private ReadOnly m_servico As New ServiceInstaller With {.ServiceName = "ZennoVel", .DisplayName = "ZennoVel", .StartType = ServiceStartMode.Automatic}

    Public Sub New()
        Installers.AddRange(New Installer() {m_processo, m_servico})
    End Sub

    Private Sub DefinirNomeInstancia(sender As Object, e As InstallEventArgs) Handles Me.BeforeInstall, Me.BeforeUninstall
        Dim instancia = Context.Parameters("servicename")
        If Not String.IsNullOrEmpty(instancia) Then
            m_servico.ServiceName = "ZennoVel_" & instancia
            m_servico.DisplayName = m_servico.ServiceName
        End If
    End Sub
End Class
