Partial Public Class Comunicacao8x

    ''' <summary>
    ''' A capture from the USB reader (BioMiniAdv): the image and template taken, or Falha with the reader's message.
    ''' </summary>
    Public Class TemplateScanner
        Public Property Falha As Boolean
        Public Property MensagemFalha As String
        Public Property Imagem As Drawing.Image
        Public Property Template As Byte()
    End Class

End Class
