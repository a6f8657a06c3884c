' Carries one time band of a schedule: start and end times kept as strings, seven day flags from
' Seg to Dom, an extra Fer flag and a title.
Imports Galnelia.Comunicacao

Public Class HorarioItemDTO

#Region "Propriedades"

    Public Property Id As Integer
    Public Property HorarioId As Integer
    ''' <summary>
    ''' Both times are plain strings, so no format or ordering is enforced here.
    ''' </summary>
    Public Property HoraInicio As String
    Public Property HoraFim As String
    Public Property Seg As Boolean
    Public Property Ter As Boolean
    Public Property Qua As Boolean
    Public Property Qui As Boolean
    Public Property Sex As Boolean
    Public Property Sab As Boolean
    Public Property Dom As Boolean
    Public Property Fer As Boolean
    Public Property TituloFaixas As String

#End Region

End Class
