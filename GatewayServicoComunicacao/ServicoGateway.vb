''' <summary>
''' The Windows service of the communication service (GatewayServicoComunicacao.exe): it runs 033's
''' ServicoComunicacao while the service runs. Settings come from GatewayServicoComunicacao.exe.config.
''' </summary>
Public Class ServicoGateway
    Inherits ServiceBase

    Private m_servico As ServicoComunicacaoDll.ServicoComunicacao

    Public Shared Sub Main()
        ServiceBase.Run(New ServicoGateway() With {.ServiceName = "ZennoVel"})
    End Sub

    Protected Overrides Sub OnStart(args() As String)
        ' This process is the one that talks to the devices.
        Galnelia.Comunicacao.GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = True
        m_servico = New ServicoComunicacaoDll.ServicoComunicacao()
        m_servico.IniciarComunicacao()
    End Sub

    Protected Overrides Sub OnStop()
        m_servico.PararComunicacao()
    End Sub
End Class
