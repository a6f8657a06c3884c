' Stand-in for WPF's PresentationCore (System.Windows.Media), which Mono lacks: the brushes and the image that VisuPonto4's VisualizadorDeAcessos sets.
Namespace System.Windows.Media

    Public MustInherit Class Brush
    End Class

    ''' <summary>A brush of one colour, known by its name.</summary>
    Public NotInheritable Class SolidColorBrush
        Inherits Brush
        Public ReadOnly Property Nome As String
        Friend Sub New(nome As String)
            Me.Nome = nome
        End Sub
        Public Overrides Function ToString() As String
            Return Nome
        End Function
    End Class

    Public NotInheritable Class Brushes
        Public Shared ReadOnly Property Red As SolidColorBrush = New SolidColorBrush("Red")
        Public Shared ReadOnly Property Green As SolidColorBrush = New SolidColorBrush("Green")
        Public Shared ReadOnly Property White As SolidColorBrush = New SolidColorBrush("White")
        Public Shared ReadOnly Property LightYellow As SolidColorBrush = New SolidColorBrush("LightYellow")
    End Class

    Public MustInherit Class ImageSource
    End Class

End Namespace

Namespace System.Windows.Media.Imaging

    Public Enum BitmapCacheOption
        [Default] = 0
        OnDemand = 0
        OnLoad = 1
        None = 2
    End Enum

    ''' <summary>An image file; with OnLoad its bytes are read at EndInit, so the file is not held.</summary>
    Public Class BitmapImage
        Inherits ImageSource
        Public Property UriSource As Uri
        Public Property CacheOption As BitmapCacheOption
        Public ReadOnly Property Bytes As Byte()

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
            Dim caminho As String = If(UriSource.IsAbsoluteUri, UriSource.LocalPath, UriSource.OriginalString)
            If CacheOption = BitmapCacheOption.OnLoad Then _Bytes = IO.File.ReadAllBytes(caminho) Else If Not IO.File.Exists(caminho) Then Throw New IO.FileNotFoundException(caminho)
        End Sub
    End Class

End Namespace
