' At startup, loads the language file, stores the application folder in the shared session and
' checks the communication SDK version. It then reads the command-line arguments to pick the main
' form and to set automatic-action flags on that session. The first argument must be an equipment
' code and the second a mode word; any further arguments are optional flags. Bad arguments show a
' message, log the error and end the process, and an SDK version mismatch launches a restart
' helper and ends it too.
Namespace My
Partial Class MyApplication

    ''' <summary>
    ''' Exact version string the SDK must report; any other value triggers the restart helper.
    ''' </summary>
    Const VERSAO_SDK As String = "6.2.4.1"

    Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
        Dim formToShow As Form = Nothing
        Traducao._traducao.CaminhoApp = "..\"
        Traducao._traducao.LerArquivoIdioma()

        Try
            Aplicacao.RetornarSessao.CaminhoAplicacao = My.Application.Info.DirectoryPath
            ' Runs before the trailing backslash is appended, so the helper paths add their own
            ' "\" separator.
            If Not TestarVersaoSDK() Then
                End
            End If
            If Not Aplicacao.RetornarSessao.CaminhoAplicacao.EndsWith("\") Then Aplicacao.RetornarSessao.CaminhoAplicacao &= "\"

            ' With fewer than two arguments, reading x(0) or x(1) raises IndexOutOfRangeException,
            ' which the filtered Catch handles.
            Dim x() As String = New String(My.Application.CommandLineArgs.Count - 1) {}
            My.Application.CommandLineArgs.CopyTo(x, 0)
            ' A non-numeric code such as "abc" makes CInt raise InvalidCastException, also handled
            ' by that Catch.
            Aplicacao.RetornarSessao.CodigoEquipamento = CInt(x(0))
            Select Case x(1).ToLower
                Case "config"
                    formToShow = frmCONFIGURACOES
                    Exit Select
                Case "env"
                    formToShow = frmENVIAR
                    Exit Select
                Case "rec"
                    formToShow = frmRECEBER
                    Exit Select
                Case "dig"
                    formToShow = frmDIGITAIS
                    Exit Select
            End Select

            ' Flags begin at index 2 and are matched case-insensitively; unrecognised ones are
            ' ignored, and "zk" is written without a slash.
            For i As Integer = 2 To x.Length - 1
                Select Case x(i).ToLower
                    Case "/datahora"
                        Aplicacao.RetornarSessao.DataHoraAutomatico = True
                        Exit Select
                    Case "/lista"
                        Aplicacao.RetornarSessao.FuncionariosAutomatico = True
                        Exit Select
                    Case "/coleta"
                        Aplicacao.RetornarSessao.BatidasAutomatico = True
                        Exit Select
                    Case "zk"
                        Aplicacao.RetornarSessao.EhLinhaZk = True
                        Exit Select
                End Select
            Next

        Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is InvalidCastException

            Aplicacao.RetornarSessao.ExibirMensagem("Falha na inicialização do aplicativo. Verifique se os parâmetros informados estão corretos.", MsgBoxStyle.Critical)
            Aplicacao.GravarErro(ex)

            End
        End Try

        ' Reached only after arguments parsed without an exception.
        Me.MainForm = formToShow
    End Sub

    Private Function TestarVersaoSDK() As Boolean
        Try
            Dim trix As New TrixZK
            Dim versao As String = ""
            ' Fills versao by reference.
            trix.ReceberVersaoSdk(versao)

            If versao <> VERSAO_SDK Then
                Dim processo As New Process
                ' Starts reiniciaSDK.exe with argument "s" from the sibling ZKTrix folder; the End
                ' below exits without waiting for it.
                processo.StartInfo = New ProcessStartInfo(Aplicacao.RetornarSessao.CaminhoAplicacao & "\..\ZKTrix\reiniciaSDK.exe", "s")
                processo.StartInfo.WorkingDirectory = Aplicacao.RetornarSessao.CaminhoAplicacao & "\..\ZKTrix\"
                processo.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                processo.Start()

                End
            End If
        Catch ex As System.Runtime.InteropServices.COMException
            Aplicacao.RetornarSessao.ExibirMensagem("Falha na inicialização do aplicativo. Reinstale o pacote de comunicação do equipamento.", MsgBoxStyle.Critical)
            Aplicacao.GravarErro(ex)
            ' A False result makes the startup handler end the application.
            Return False

        Catch ex As IndexOutOfRangeException
            Aplicacao.RetornarSessao.ExibirMensagem("Falha na inicialização do aplicativo. Verifique se os parâmetros informados estão corretos.", MsgBoxStyle.Critical)
            Aplicacao.GravarErro(ex)
            Return False

        End Try

        Return True
    End Function

End Class
End Namespace
