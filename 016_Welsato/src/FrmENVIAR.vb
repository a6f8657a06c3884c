' Sends the clock and the employee list to the equipment through one shared Comunicacao instance.
' Each link click disables the links, shows the busy panel, runs the send on a Task and pumps
' messages until it ends, then restores the controls. The cancel button is enabled only during
' that wait and acts on the same Comunicacao. On load, when _silence is set, the flagged sends run
' in order, date/time first and then employees, and the form closes.
Imports System.Threading

Public Class FrmENVIAR


    Private m_comunicacao As New Comunicacao

    Private Sub LnkDATA_HORA_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDATA_HORA.LinkClicked

        HabilitarBotoes(False)
        ' The handler blocks until the send finishes, but DoEvents keeps the form painting and
        ' lets a cancel click be handled meanwhile.
        Dim tarefa = New Task(AddressOf EnviarDataHora)
        tarefa.Start()
        ' Polls every 50 ms until IsCompleted is set.
        While Not tarefa.IsCompleted
            Thread.Sleep(50)
            Application.DoEvents()
        End While

        HabilitarBotoes(True)

    End Sub

    Private Sub LnkFUNCIONARIOS_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkFUNCIONARIOS.LinkClicked

        HabilitarBotoes(False)

        Dim tarefa = New Task(AddressOf EnviarPessoas)
        tarefa.Start()
        While Not tarefa.IsCompleted
            Thread.Sleep(50)
            Application.DoEvents()
        End While

        HabilitarBotoes(True)

    End Sub

    Private Sub BtnFECHAR_Click(sender As System.Object, e As System.EventArgs) Handles btnFECHAR.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Clickable only while a send is in progress, since HabilitarBotoes(False) enables it.
    ''' </summary>
    Private Sub btnCANCELAR_COMU_Click(sender As System.Object, e As System.EventArgs) Handles btnCANCELAR_COMU.Click

        m_comunicacao.Cancelar()

    End Sub

    Private Sub FrmENVIAR_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Traducao.TraduzTela(Me, ToolTip)
        CentralizaObjeto(pnlCOMUNICANDO, Me)

        If _silence Then

            If m_agendaDataHora Then
                ' Each call returns only after its send completes, so the two sends never overlap.
                LnkDATA_HORA_LinkClicked(sender, Nothing)
            End If

            If m_agendaLista Then
                LnkFUNCIONARIOS_LinkClicked(sender, Nothing)
            End If

            Me.Close()

        End If

    End Sub

    ''' <summary>
    ''' Runs on a pool thread. WelsatoException shows its own icon and is not logged; any other error
    ''' is shown and logged, so the task never ends faulted.
    ''' </summary>
    Private Sub EnviarDataHora()

        Try

            m_comunicacao.EnviarDataHora()
            Mensagem(Traducao.TraduzPalavra("Data e hora enviada com sucesso"), MsgBoxStyle.Information)

        Catch ex As Comunicacao.WelsatoException

            Mensagem(ex.Message, ex.Icone)

        Catch ex As Exception

            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same error handling as EnviarDataHora.
    ''' </summary>
    Private Sub EnviarPessoas()

        Try

            m_comunicacao.EnviaPessoasParaEquipamento()
            Mensagem(Traducao.TraduzPalavra("Funcionários enviados com sucesso"), MsgBoxStyle.Information)

        Catch ex As Comunicacao.WelsatoException

            Mensagem(ex.Message, ex.Icone)

        Catch ex As Exception

            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)

        End Try

    End Sub

    ''' <summary>
    ''' False means busy, with links off, cancel on and the panel visible; True reverses all four.
    ''' </summary>
    Private Sub HabilitarBotoes(ByVal estado As Boolean)

        Me.lnkDATA_HORA.Enabled = estado
        Me.lnkFUNCIONARIOS.Enabled = estado
        Me.btnCANCELAR_COMU.Enabled = Not estado
        Me.pnlCOMUNICANDO.Visible = Not estado

    End Sub

End Class
