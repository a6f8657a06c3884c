' Holds a combo-box item's value, description and image; ToString shows only the value's text.
Imports System.Windows.Media

Public Class DadosComboBox

    Public Property Descricao As String
    Public Property Valor As Object
    Public Property Imagem As ImageSource


    Public Overrides Function ToString() As String
        Return Valor.ToString()
    End Function

End Class
