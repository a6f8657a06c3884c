' Splash window whose shared methods open and close one instance, kept in Principal's _splash.
' Opening it writes the version label and runs the database update before the window is shown.
Imports System.Threading
Imports System.Windows

''' <summary>
''' Interaction logic for frmSPLASH.xaml
''' </summary>
Partial Public Class frmSPLASH

    Public Shared Sub AbrirSplashWindow()
        _splash = New frmSPLASH
        _splash.AtualizarVersao()
        _splash.Show()

        ' Blocks the calling thread for about a second (3 × 333 ms) after Show returns.
        For index = 1 To 3
            Thread.Sleep(333)
        Next
    End Sub

    Public Shared Sub FecharSplashWindow()
        If _splash IsNot Nothing Then
            _splash.Close()
        End If
    End Sub

    Private Sub AtualizarVersao()
        lblVERSAO.Content = "Versão: " & Reflection.Assembly.GetExecutingAssembly.GetName().Version.ToString(3)

        Try
            Dim bd As New BancoDeDados
            bd.AtualizaBancoDeDados()
        Catch ex As Exception
            ' When the database update fails, a message is shown and then End terminates the whole
            ' application at once.
            MessageBox.Show("Houve um erro ao conectar com o banco de dados.", MessageBoxImage.Error)
            End
        End Try
    End Sub
End Class
