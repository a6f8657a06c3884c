''' <summary>A device this computer controls, kept in the local database of the communication service (dbo.Equipamento); Id is the gateway's id.</summary>
Public Class Equipamento
    Public Property Id As Integer
End Class
