Imports System.Configuration.Install
Imports System.ComponentModel

<RunInstaller(True)> Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add initialization code after the call to InitializeComponent

    End Sub

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ServiceProcessInstaller1 = New System.ServiceProcess.ServiceProcessInstaller
        Me.ServiceInstaller1 = New System.ServiceProcess.ServiceInstaller
        '
        'ServiceProcessInstaller1
        '
        Me.ServiceProcessInstaller1.Account = System.ServiceProcess.ServiceAccount.LocalSystem
        Me.ServiceProcessInstaller1.Password = Nothing
        Me.ServiceProcessInstaller1.Username = Nothing
        '
        'ServiceInstaller1
        '
        Me.ServiceInstaller1.Description = "Comunicação online dos equipamentos"
        Me.ServiceInstaller1.DisplayName = "Ponto4Online"
        Me.ServiceInstaller1.ServiceName = "Ponto4Online"
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.ServiceProcessInstaller1, Me.ServiceInstaller1})

    End Sub
    Friend WithEvents ServiceProcessInstaller1 As System.ServiceProcess.ServiceProcessInstaller
    Friend WithEvents ServiceInstaller1 As System.ServiceProcess.ServiceInstaller

#Region " Evento para trocar o nome do serviço "

    ''' <summary>
    ''' The designer sets ServiceName to Ponto4Online, so the name is rewritten here before install
    ''' to let several instances register under distinct names.
    ''' </summary>
    Private Sub ProjectInstaller_BeforeInstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.BeforeInstall
        TrocarNomeServico()
    End Sub

    ''' <summary>
    ''' Uninstall must work out the same name from the configuration, or it would target
    ''' Ponto4Online instead of this instance.
    ''' </summary>
    Private Sub ProjectInstaller_BeforeUninstall(ByVal sender As Object, ByVal e As System.Configuration.Install.InstallEventArgs) Handles Me.BeforeUninstall
        TrocarNomeServico()
    End Sub

    ''' <summary>
    ''' Service1 calls the same function, so the installer and the running service agree only while
    ''' the configuration stays unchanged between them.
    ''' </summary>
    Private Sub TrocarNomeServico()
        Dim strNomeServico As String = RetornarNomeServico()
        Me.ServiceInstaller1.DisplayName = strNomeServico
        Me.ServiceInstaller1.ServiceName = strNomeServico
    End Sub

#End Region

End Class
