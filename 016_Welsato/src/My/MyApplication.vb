' Loads the translation file, reads the command line and chooses which form the application opens,
' or ends the process when none fits. The first argument is the equipment number, the second
' selects the form, and any further switches set scheduling flags in modPRINCIPAL.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            ' The language path is set before LerArquivoIdioma so the startup error message below
            ' can be translated.
            modPRINCIPAL.Traducao.CaminhoApp = "..\"
            modPRINCIPAL.Traducao.LerArquivoIdioma()

            Dim frm As Form = Nothing

            modPRINCIPAL.AppPath = My.Application.Info.DirectoryPath
            If Not modPRINCIPAL.AppPath.EndsWith("\") Then modPRINCIPAL.AppPath += "\"

            Try
                modPRINCIPAL.NumeroEquipamento = CInt(My.Application.CommandLineArgs(0).ToLower)

                ' Casing the value upward makes the match case-insensitive; for example, "env"
                ' selects the sending form.
                Select Case My.Application.CommandLineArgs(1).ToLower.ToUpper
                    Case "CONFIG"
                        frm = My.Forms.FrmCONFIG
                    Case "ENV"
                        frm = My.Forms.FrmENVIAR
                    Case "REC"
                        frm = My.Forms.FrmRECEBER
                    Case "MANDIG"
                        frm = My.Forms.FrmMANUTENCAO_DIGITAL
                End Select

                If My.Application.CommandLineArgs.Count > 2 Then
                    For i As Integer = 2 To My.Application.CommandLineArgs.Count - 1
                        Select Case My.Application.CommandLineArgs(i).ToLower
                            Case "/datahora"
                                modPRINCIPAL.m_agendaDataHora = True
                            Case "/lista"
                                modPRINCIPAL.m_agendaLista = True
                            Case "/coleta"
                                modPRINCIPAL.m_agendaColeta = True
                        End Select
                    Next

                    ' Any single scheduling switch is enough to turn on silent mode.
                    If modPRINCIPAL.m_agendaDataHora Or modPRINCIPAL.m_agendaLista Or modPRINCIPAL.m_agendaColeta Then
                        modPRINCIPAL._silence = True
                    End If
                End If
            Catch ex As Exception
                ' A missing or non-numeric argument lands here, leaving frm Nothing unless the
                ' mode had already been read.
                modPRINCIPAL.Mensagem(modPRINCIPAL.Traducao.TraduzPalavra("Falha na inicialização do aplicativo. Verifique se os parâmetros informados estão corretos.", False, False), MsgBoxStyle.Critical)
            End Try

            ' An unknown or missing mode leaves no form, so End stops the process before anything
            ' opens.
            If frm Is Nothing Then
                End
            End If

            My.Application.MainForm = frm
        End Sub

    End Class

End Namespace
