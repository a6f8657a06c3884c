' Moves fingerprint records between two grids, one filled from m_comunicacao.ReceberDigital and
' one from m_comunicacao.ListarDigitais, and sends, saves or deletes the selected entries through
' the same Comunicacao instance. Each action follows the same pattern on the UI thread: lock the
' buttons with HabilitarBotoes(False), run the work in a Task or Thread, poll it with Sleep and
' DoEvents until it ends, reload the affected grid, then unlock the buttons. The background
' methods read the Digitais object stored in each selected row's Tag. The listing methods write
' back to the grids through Invoke.
Imports System.Threading

Public Class FrmMANUTENCAO_DIGITAL
    ''' <summary>
    ''' Shared by every background method and by the cancel button, so Cancelar acts on whichever
    ''' operation is running.
    ''' </summary>
    Private m_comunicacao As New Comunicacao()
    Private m_listaDigitaisCadastradas As List(Of Comunicacao.Digitais)
    Private m_listaDigitaisSistema As List(Of Comunicacao.Digitais)

    Private Sub FrmMANUTENCAO_DIGITAL_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Traducao.TraduzTela(Me, ToolTip, False, False)

        ' Column order matches the Rows.Add(PessoaID, Nome) calls in ReceberDigitais and
        ' ListarDigitaisEquipamento.
        dgvDIGITAIS_EQUIPAMENTO.Columns.Add("id", Traducao.TraduzPalavra("Nº Identificador", False, False))
        dgvDIGITAIS_EQUIPAMENTO.Columns.Add("nome", Traducao.TraduzPalavra("Nome", False, False))

        dgvDIGITAIS_SISTEMA.Columns.Add("id", Traducao.TraduzPalavra("Nº Identificador", False, False))
        dgvDIGITAIS_SISTEMA.Columns.Add("nome", Traducao.TraduzPalavra("Nome", False, False))

        ' Only the grid filled by ListarDigitais is loaded on open; the other grid stays empty
        ' until btnLISTAR is clicked.
        AtualizarListaDigitaisSistema()
        CentralizaObjeto(pnlCOMUNICANDO, Me)
    End Sub

    Private Sub BtnLISTAR_Click(sender As Object, e As EventArgs) Handles btnLISTAR.Click
        AtualizarListaDigitaisEquipamento()
    End Sub

    Private Sub BtnAPAGAR_EQUIP_Click(sender As Object, e As EventArgs) Handles btnAPAGAR_EQUIP.Click
        ' With no selection, the handler returns before the buttons are locked, so the form's
        ' state is unchanged.
        If dgvDIGITAIS_EQUIPAMENTO.SelectedRows.Count = 0 Then Exit Sub

        lblINFO.Text = Traducao.TraduzPalavra("Apagando biometrias", False, False)
        HabilitarBotoes(False)

        Dim action = New Action(AddressOf ApagarDigitaisEquipamento)

        Dim task = New Task(action)
        task.Start()

        ' The loop keeps the click handler waiting while still pumping messages, so the progress
        ' panel repaints and btnCANCELAR_COMU can be clicked.
        While Not task.IsCompleted
            Thread.Sleep(100)
            Application.DoEvents()
        End While

        ' The grid is reloaded after the delete so it shows what ReceberDigital now returns.
        AtualizarListaDigitaisEquipamento()
        HabilitarBotoes(True)
    End Sub

    Private Sub BtnRECEBER_Click(sender As Object, e As EventArgs) Handles btnRECEBER.Click
        If dgvDIGITAIS_EQUIPAMENTO.SelectedRows.Count = 0 Then Exit Sub

        lblINFO.Text = Traducao.TraduzPalavra("Recebendo biometrias", False, False)
        HabilitarBotoes(False)
        If m_listaDigitaisCadastradas.Count = 0 Then Exit Sub

        ' This handler uses a plain Thread instead of a Task, so it waits on IsAlive rather than
        ' IsCompleted.
        Dim thrReceberBuffer As New Thread(AddressOf SalvarDigitais)
        thrReceberBuffer.Start()

        While thrReceberBuffer.IsAlive
            Thread.Sleep(100)
            Application.DoEvents()
        End While

        AtualizarListaDigitaisSistema()
        HabilitarBotoes(True)
    End Sub

    Private Sub BtnAPAGAR_LOCAL_Click(sender As Object, e As EventArgs) Handles btnAPAGAR_LOCAL.Click
        If dgvDIGITAIS_SISTEMA.SelectedRows.Count = 0 Then Exit Sub

        ' Only this delete asks for confirmation; any answer other than Yes leaves the form
        ' untouched.
        If Mensagem(Traducao.TraduzPalavra("Deseja apagar as digitais selecionadas?", False, False), MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> vbYes Then Exit Sub

        lblINFO.Text = Traducao.TraduzPalavra("Apagando biometrias", False, False)
        HabilitarBotoes(False)

        Dim action = New Action(AddressOf ApagarDigitais)

        Dim task = New Task(action)
        task.Start()

        While Not task.IsCompleted
            Thread.Sleep(100)
            Application.DoEvents()

        End While
        ' SalvarDigitais, ApagarDigitais and EnviarDigitaisEquipamento each rebuild their list
        ' from the current selection, so reloading here does not affect a later action.
        AtualizarListaDigitaisSistema()
        HabilitarBotoes(True)
    End Sub

    Private Sub BtnENVIAR_Click(sender As Object, e As EventArgs) Handles btnENVIAR.Click
        If dgvDIGITAIS_SISTEMA.SelectedRows.Count = 0 Then Exit Sub

        lblINFO.Text = Traducao.TraduzPalavra("Enviando biometrias", False, False)
        HabilitarBotoes(False)

        Dim action = New Action(AddressOf EnviarDigitaisEquipamento)
        Dim task = New Task(action)
        task.Start()
        While Not task.IsCompleted
            Thread.Sleep(100)
            Application.DoEvents()
        End While
        ' After sending, the device grid is refreshed, because that is the side the records were
        ' sent to.
        AtualizarListaDigitaisEquipamento()
        HabilitarBotoes(True)
    End Sub

    Private Sub AtualizarListaDigitaisSistema()
        ' The listing method appends rows, so clearing first stops entries from appearing twice
        ' after a second refresh.
        dgvDIGITAIS_SISTEMA.Rows.Clear()
        lblINFO.Text = Traducao.TraduzPalavra("Listando biometrias", False, False)
        HabilitarBotoes(False)

        Dim action As Action = AddressOf ListarDigitaisEquipamento
        Dim task = New Task(action)
        task.Start()
        ' DoEvents also lets the Invoke inside the listing method run. Invoke waits for the UI
        ' thread, and without message pumping here the two threads would wait on each other.
        While Not task.IsCompleted
            Thread.Sleep(50)
            Application.DoEvents()
        End While
        HabilitarBotoes(True)
    End Sub

    Private Sub AtualizarListaDigitaisEquipamento()
        dgvDIGITAIS_EQUIPAMENTO.Rows.Clear()
        lblINFO.Text = Traducao.TraduzPalavra("Listando biometrias", False, False)
        HabilitarBotoes(False)

        ' Pumps once before the task starts so the cleared grid and the new lblINFO text are
        ' painted right away.
        Application.DoEvents()

        Dim action = New Action(AddressOf ReceberDigitais)
        Dim task = New Task(action)
        task.Start()
        While Not task.IsCompleted
            Thread.Sleep(50)
            Application.DoEvents()
        End While
        HabilitarBotoes(True)
    End Sub

    Private Sub BtnCANCELAR_COMU_Click(sender As Object, e As EventArgs) Handles btnCANCELAR_COMU.Click
        ' Disabled immediately so a second click cannot request a cancel again; HabilitarBotoes
        ' turns it back on when the next operation starts.
        btnCANCELAR_COMU.Enabled = False
        m_comunicacao.Cancelar()
    End Sub

    Private Sub BtnDESMARCAR_EQUIP_Click(sender As Object, e As EventArgs) Handles btnDESMARCAR_EQUIP.Click
        For Each dr As DataGridViewRow In dgvDIGITAIS_EQUIPAMENTO.Rows
            dr.Selected = False
        Next
    End Sub

    Private Sub BtnMARCAR_LOCAL_Click(sender As Object, e As EventArgs) Handles btnMARCAR_LOCAL.Click
        For Each dr As DataGridViewRow In dgvDIGITAIS_SISTEMA.Rows
            dr.Selected = True
        Next
    End Sub

    Private Sub BtnDESMARCAR_LOCAL_Click(sender As Object, e As EventArgs) Handles btnDESMARCAR_LOCAL.Click
        For Each dr As DataGridViewRow In dgvDIGITAIS_SISTEMA.Rows
            dr.Selected = False
        Next
    End Sub

    Private Sub BtnMARCAR_EQUIP_Click(sender As Object, e As EventArgs) Handles btnMARCAR_EQUIP.Click
        For Each dr As DataGridViewRow In dgvDIGITAIS_EQUIPAMENTO.Rows
            dr.Selected = True
        Next
    End Sub

#Region "Métodos de busca de informações no equipamento"

    ''' <summary>
    ''' Device errors of type WelsatoException are shown with their own icon; any other error is shown
    ''' as critical and also written with GravaErro.
    ''' </summary>
    Private Sub ReceberDigitais()
        Try
            ' The whole list is replaced. Each row gets its Digitais object as Tag, which
            ' SalvarDigitais and ApagarDigitaisEquipamento read back later.
            m_listaDigitaisCadastradas = m_comunicacao.ReceberDigital()
            ' Runs on the task thread, so the grid and label updates are marshalled to the UI
            ' thread through Invoke.
            Invoke(Sub()
                       For Each d As Comunicacao.Digitais In m_listaDigitaisCadastradas
                           dgvDIGITAIS_EQUIPAMENTO.Rows(dgvDIGITAIS_EQUIPAMENTO.Rows.Add(d.Pessoa.PessoaID, d.Pessoa.Nome)).Tag = d
                       Next
                       ' The total shown is the list count, not the number of rows selected.
                       lblT_EQUIP.Text = m_listaDigitaisCadastradas.Count
                   End Sub)
        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills dgvDIGITAIS_SISTEMA from ListarDigitais and is called through
    ''' AtualizarListaDigitaisSistema. Errors are handled the same way as in ReceberDigitais.
    ''' </summary>
    Private Sub ListarDigitaisEquipamento()
        Try
            m_listaDigitaisSistema = m_comunicacao.ListarDigitais()
            Invoke(Sub()
                       For Each d As Comunicacao.Digitais In m_listaDigitaisSistema
                           dgvDIGITAIS_SISTEMA.Rows(dgvDIGITAIS_SISTEMA.Rows.Add(d.Pessoa.PessoaID, d.Pessoa.Nome)).Tag = d
                       Next
                       ' Counterpart of lblT_EQUIP: for example, 4 entries returned shows 4 here.
                       lblT_LOCAL.Text = m_listaDigitaisSistema.Count
                   End Sub)

        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' False shows the progress panel and leaves only the cancel button enabled; True does the
    ''' reverse. The mark and unmark buttons are not touched, so they stay usable in both states.
    ''' </summary>
    Private Sub HabilitarBotoes(estado As Boolean)
        pnlCOMUNICANDO.Visible = Not estado
        btnCANCELAR_COMU.Enabled = Not estado
        btnENVIAR.Enabled = estado
        btnAPAGAR_LOCAL.Enabled = estado
        btnAPAGAR_EQUIP.Enabled = estado
        btnRECEBER.Enabled = estado
        btnLISTAR.Enabled = estado
    End Sub

#Region "Métodos executados em segundo plano"

    ''' <summary>
    ''' Collects the selected system-grid entries and passes them together in one EnviaDigitais
    ''' call; the caller has already checked that at least one row is selected.
    ''' </summary>
    Private Sub EnviarDigitaisEquipamento()
        Try
            Dim digitais As New List(Of Comunicacao.Digitais)

            For Each dr As DataGridViewRow In dgvDIGITAIS_SISTEMA.SelectedRows
                ' Each row carries its own entry of m_listaDigitaisSistema in Tag, set by
                ' ListarDigitaisEquipamento, so the order of dgvDIGITAIS_SISTEMA rows does not
                ' matter.
                digitais.Add(DirectCast(dr.Tag, Comunicacao.Digitais))
            Next

            m_comunicacao.EnviaDigitais(digitais)
        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds its list from the system grid like EnviarDigitaisEquipamento, but passes it to
    ''' ExcluirDigital; the confirmation has already been given in BtnAPAGAR_LOCAL_Click.
    ''' </summary>
    Private Sub ApagarDigitais()
        Try
            Dim digitais As New List(Of Comunicacao.Digitais)

            For Each dr As DataGridViewRow In dgvDIGITAIS_SISTEMA.SelectedRows
                digitais.Add(DirectCast(dr.Tag, Comunicacao.Digitais))
            Next

            m_comunicacao.ExcluirDigital(digitais)
        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected device-grid entries to SalvarDigital; BtnRECEBER_Click refreshes the
    ''' system grid once this thread ends.
    ''' </summary>
    Private Sub SalvarDigitais()
        Dim digitais As New List(Of Comunicacao.Digitais)

        Try
            For Each dr As DataGridViewRow In dgvDIGITAIS_EQUIPAMENTO.SelectedRows
                ' Same mapping as above, through the Tag that ReceberDigitais sets on each row
                ' of dgvDIGITAIS_EQUIPAMENTO.
                digitais.Add(DirectCast(dr.Tag, Comunicacao.Digitais))
            Next

            m_comunicacao.SalvarDigital(digitais)
        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Passes the selected device-grid entries to ApagarDigital; the caller then reloads the device
    ''' grid, so the removed entries disappear from it.
    ''' </summary>
    Private Sub ApagarDigitaisEquipamento()
        Dim digitais As New List(Of Comunicacao.Digitais)

        Try
            For Each dr As DataGridViewRow In dgvDIGITAIS_EQUIPAMENTO.SelectedRows
                digitais.Add(DirectCast(dr.Tag, Comunicacao.Digitais))
            Next

            m_comunicacao.ApagarDigital(digitais)
        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

#End Region

End Class
