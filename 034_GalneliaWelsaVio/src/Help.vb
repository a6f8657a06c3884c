' Opens help\<pagina>.html in the folder of the running executable with the shell's default
' program, and shows a single error message if the launch fails.
Imports System.IO

Module Help

    Public Sub AbreHelp(ByVal pagina As String)
        Dim caminho As String
        Dim executaveis As String = System.Diagnostics.Process.GetCurrentProcess.MainModule.FileName
        caminho = Path.GetDirectoryName(executaveis) + "\help\"
        caminho += pagina + ".html"
        Try
            Process.Start(caminho)
        Catch ex As Exception
            MsgBox("Arquivo de ajuda não foi encontrado no diretório do sistema", MsgBoxStyle.Critical)
        End Try
    End Sub
End Module
