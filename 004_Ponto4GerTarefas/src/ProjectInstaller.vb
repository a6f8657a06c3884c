Imports System.ComponentModel
Imports System.Configuration.Install

<System.ComponentModel.RunInstaller(True)> _
Public Class ProjectInstaller
    Inherits System.Configuration.Install.Installer

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mServiceProcessInstaller As System.ServiceProcess.ServiceProcessInstaller
    Friend WithEvents mServiceInstaller As System.ServiceProcess.ServiceInstaller

    'Installer overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mServiceProcessInstaller = New System.ServiceProcess.ServiceProcessInstaller()
        Me.mServiceInstaller = New System.ServiceProcess.ServiceInstaller()
        '
        'mServiceProcessInstaller
        '
        Me.mServiceProcessInstaller.Account = System.ServiceProcess.ServiceAccount.NetworkService
        Me.mServiceProcessInstaller.Password = Nothing
        Me.mServiceProcessInstaller.Username = Nothing
        '
        'mServiceInstaller
        '
        Me.mServiceInstaller.Description = "Gerenciador de tarefas do Ponto Galnelia 4"
        Me.mServiceInstaller.DisplayName = "Ponto4GerTarefas"
        Me.mServiceInstaller.ServiceName = "Ponto4GerTarefas"
        Me.mServiceInstaller.StartType = System.ServiceProcess.ServiceStartMode.Automatic
        '
        'ProjectInstaller
        '
        Me.Installers.AddRange(New System.Configuration.Install.Installer() {Me.mServiceProcessInstaller, Me.mServiceInstaller})

    End Sub

    ' Construtor
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs before the service is registered, so the registered service gets the instance name.
    ''' </summary>
    Private Sub ProjectInstaller_BeforeInstall(sender As Object, e As InstallEventArgs) Handles MyBase.BeforeInstall
        ' Troca o nome para não conflitar com outro serviço
        TrocarNomeServico()
    End Sub

    ''' <summary>
    ''' Uninstall must rebuild the same name used at install, so the instance setting must not
    ''' change between them.
    ''' </summary>
    Private Sub ProjectInstaller_BeforeUninstall(sender As Object, e As InstallEventArgs) Handles MyBase.BeforeUninstall
        ' Troca o nome para não conflitar com outro serviço
        TrocarNomeServico()
    End Sub

    Private Sub TrocarNomeServico()
        Dim nome As String = RetornarNomeServico()

        ' Overrides the designer values, which only hold when no instance name is configured.
        mServiceInstaller.DisplayName = nome
        mServiceInstaller.ServiceName = nome

    End Sub

End Class
