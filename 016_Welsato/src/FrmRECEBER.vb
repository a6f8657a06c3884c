''' <summary>
''' Runs Comunicacao.RecebeBatidas on a background task while the UI thread polls until it finishes,
''' then closes the form; the close button calls Cancelar on the same Comunicacao instance used by
''' that task, and errors are shown and, if not WelsatoException, logged.
''' </summary>
Public Class FrmRECEBER

    Private m_comunicacao As New Comunicacao

    Private Sub BtnFECHAR_Click(sender As Object, e As EventArgs) Handles btnFECHAR.Click

        m_comunicacao.Cancelar()

    End Sub

    Private Sub FrmRECEBER_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ReceberBatidas()
        Close()

    End Sub

    Private Sub FrmRECEBER_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Traducao.TraduzTela(Me, ToolTip, False, False)

        If _silence Then

            ReceberBatidas()
            Close()

        End If

    End Sub

    Private Sub ReceberBatidas()

        Dim thread = New Task(AddressOf ReceberBatidasEquipamento)

        thread.Start()

        ' Pumping messages every 100 ms keeps the form responsive, so btnFECHAR clicks can reach
        ' Cancelar mid-transfer.
        While Not thread.IsCompleted

            Threading.Thread.Sleep(100)
            Application.DoEvents()

        End While

        Close()

    End Sub

    Private Sub ReceberBatidasEquipamento()

        ' Exceptions are handled inside the task, so the polling loop always ends normally.
        Try

            m_comunicacao.RecebeBatidas()

        Catch ex As Comunicacao.WelsatoException

            Mensagem(ex.Message, ex.Icone)

        Catch ex As Exception

            Mensagem(ex.Message, MsgBoxStyle.Critical)

            GravaErro(ex)

        End Try

    End Sub

End Class
