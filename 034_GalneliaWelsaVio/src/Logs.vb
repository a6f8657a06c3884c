' Appends an exception report to Log-Erros.txt in CaminhoApp, the folder set in Principal, and
' retries when the file cannot be opened or written.
Imports System.Text

Module Logs

    Public Sub GravarErro(ByVal exception As Exception)
        Dim mensagemLog As New StringBuilder
        mensagemLog.AppendLine(StrDup(30, "-"c))
        mensagemLog.AppendLine(Now.ToString())
        mensagemLog.AppendLine(exception.Message)

        If IsNothing(exception.InnerException) Then
            mensagemLog.AppendLine("")
        Else
            mensagemLog.AppendLine(exception.InnerException.ToString)
        End If

        mensagemLog.AppendLine(exception.Source)
        mensagemLog.AppendLine(exception.StackTrace)

        ' Makes up to ten attempts, half a second apart. Exit For is reached only after a
        ' successful write, so after ten failures the entry is dropped without notice.
        For i = 1 To 10
            Try
                Dim arquivoErros As System.IO.StreamWriter
                arquivoErros = New System.IO.StreamWriter(CaminhoApp & "Log-Erros.txt", True)
                arquivoErros.WriteLine(mensagemLog)
                arquivoErros.Dispose()
            Catch ex As Exception
                System.Threading.Thread.Sleep(500)
                Continue For
            End Try
            Exit For
        Next
    End Sub
End Module
