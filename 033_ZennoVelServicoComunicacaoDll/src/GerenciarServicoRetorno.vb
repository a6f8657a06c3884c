''' <summary>
''' Outcome of a service operation; Icone starts as Critical until a caller changes it.
''' </summary>
Public Class GerenciarServicoRetorno
    Public Sub New()
        Me.Icone = MsgBoxStyle.Critical
    End Sub

    Public Property Icone As MsgBoxStyle
    Public Property OcorreuErro As Boolean
    Public Property MensagemErro As String
End Class
