' Wraps System.Windows.MessageBox so every dialog is titled with the application assembly's name,
' and the two-argument form shows only an OK button.
Imports System.Windows

Module MessageBox

     Function Show(mensagem As String, icone As MessageBoxImage, botoes As MessageBoxButton) As MessageBoxResult

        Dim nome = Application.ResourceAssembly.GetName.Name
        Return System.Windows.MessageBox.Show(mensagem, nome, botoes, icone)


    End Function

    Public Function Show(mensagem As String, icone As MessageBoxImage) As MessageBoxResult
        Return Show(mensagem, icone, MessageBoxButton.OK)

    End Function

End Module
