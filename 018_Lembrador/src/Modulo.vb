''' <summary>
''' Loads the language file from the application folder, then opens the data layer and queries the
''' usuarios table; any failure shows the error message and ends the program.
''' </summary>
Module Modulo

    Public objDados As Dados
    Public objTraducao As Galnelia.Traducao.Traducao

    Sub IniciaApp()
        Try

            objTraducao = New Galnelia.Traducao.Traducao
            objTraducao.CaminhoApp = My.Application.Info.DirectoryPath & "\"
            objTraducao.LerArquivoIdioma()

            'Tenta conectar no banco
            objDados = New Dados(My.Application.Info.DirectoryPath & "\")
            ' This query only tests the connection, and its result is ignored.
            objDados.TemRegistros("select * from usuarios")

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            End
        End Try
    End Sub

End Module
