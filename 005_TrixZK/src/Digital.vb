''' <summary>
''' One finger's template: finger number, template code, raw template bytes and a flag value.
''' </summary>
Public Class Digital

    Public Property Dedo() As Integer

    Public Property TemplateCodigo() As String

    Public Property Template() As Byte()

    Public Property Flag() As Integer
End Class
