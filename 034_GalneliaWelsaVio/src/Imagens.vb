' Builds WPF image sources from image files compiled into the Galnelia.WelsaVio assembly's Imagens
' folder, by file name.
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Media.Imaging

Module Imagens
    Public Function GetImageSourceFromResource(ByVal NomeImagem As String) As ImageSource
        Return BitmapFrame.Create(New Uri("pack://application:,,,/Galnelia.WelsaVio;component/Imagens/" + NomeImagem, UriKind.Absolute))
    End Function

End Module
