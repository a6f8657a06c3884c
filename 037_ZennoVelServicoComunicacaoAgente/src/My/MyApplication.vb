Imports ZennoVel.ServicoComunicacaoDll.ModuloGeral

Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Any exception not caught elsewhere is logged, then shown in a critical message box with
        ''' translated text around its message. Setting ExitApplication then closes the program
        ''' instead of letting it continue.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            Dim objTraducao As Galnelia.Traducao.Traducao = CriarObjetoTraducao()
            GravarErro(e.Exception)
            MsgBox(objTraducao.TraduzPalavra("Ocorreu um erro na execução do sistema ", False, False) & vbCr & vbCr & e.Exception.Message & vbCr & vbCr & objTraducao.TraduzPalavra("O programa terá que ser finalizado", False, False), MsgBoxStyle.Critical)
            e.ExitApplication = True
        End Sub

    End Class
End Namespace
