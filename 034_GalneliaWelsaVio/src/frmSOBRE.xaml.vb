Imports System.Windows
Imports Galnelia.Com8x

''' <summary>
''' Interaction logic for frmSOBRE.xaml
''' </summary>
Partial Public Class frmSOBRE

    Private Sub frmSOBRE_Initialized(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Initialized
        lblVERSAO.Content = "Versão: " & Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString(3)
    End Sub

    Private Sub Hyperlink_Click(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        ' Opens the link's NavigateUri with the system's default handler.
        Process.Start(CType(sender, Documents.Hyperlink).NavigateUri.ToString)
    End Sub

End Class
