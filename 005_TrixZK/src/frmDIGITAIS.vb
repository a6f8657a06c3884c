' Windows Forms screen that moves fingerprint templates between the local database (left grid,
' dgvLOCAIS) and a TrixZK terminal or its USB file (right grid, dgvEQUIP). Each action button
' checks the selection, clears the cancel flag and passes a worker method to
' ExecutarThreadComunicacao. That method disables the action buttons, shows the progress panel and
' pumps UI messages until the thread ends. Workers read grid rows, call the database or the
' communication object, and push grid changes back to the UI thread through Me.Invoke, while the
' object's status event feeds the progress label. Clicking a row selects every row with the same
' identifier, and fingers are stored as numbers but shown as letters starting at A.
Imports Galnelia.Traducao
Imports Biblioteca
Imports Galnelia.ControlsNet
Imports Galnelia.DBA

Public Class frmDIGITAIS

    ''' <summary>
    ''' ListarDigitaisEquipamento, ApagarDigitaisEquipamento and the non-USB send replace this
    ''' object from their worker thread; the other actions use whichever object is current at that
    ''' moment.
    ''' </summary>
    Private WithEvents _equipamentoTrixZk As TrixZK 'Serve para executar e comunicar com o equipamento em outra thread
    ''' <summary>
    ''' Database fingerprints with the finger shown as a letter, bound to dgvLOCAIS. It is refilled
    ''' by AtualizarGridDigitaisSistema, which workers reach only through Me.Invoke, so the bound
    ''' table is changed on the UI thread.
    ''' </summary>
    Private _dataTableDigitaisSistema As DataTableListaDigitais = New DataTableListaDigitais()
    ''' <summary>
    ''' Fingerprints read from the terminal or merged in by the USB send, bound to dgvEQUIP. Every
    ''' worker change to it goes through Me.Invoke.
    ''' </summary>
    Private _dataTableDigitaisEquipamento As DataTableListaDigitais = New DataTableListaDigitais()
    Private _threadComunicacao As Threading.Thread 'Serve para rodar o _equipamentoTrixZk
    ''' <summary>
    ''' Set to False by each action before its thread starts and to True by the Cancel button. The
    ''' grid-based workers poll it between rows, and it is forwarded to a newly created
    ''' communication object.
    ''' </summary>
    Private _cancelarOperacao As Boolean

#Region "Formulário"
    ''' <summary>
    ''' AjustarTela must run before AtualizarGridDigitaisSistema. The refill ends in
    ''' AgruparListaDigitais, which reads the n_identificador cell, and that cell exists only once
    ''' the grid is bound.
    ''' </summary>
    Private Sub frmDIGITAIS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        _equipamentoTrixZk = Aplicacao.RetornarSessao().CriarObjetoComunicacao()

        ' A missing configuration file shows the message and then End stops the whole application,
        ' not just this form.
        If Not System.IO.File.Exists(_equipamentoTrixZk.CaminhoArquivoConfiguracao) Then
            Aplicacao.RetornarSessao().ExibirMensagem("Arquivo de configurações não encontrado. Antes de comunicar, é necessário configurar o equipamento.", MsgBoxStyle.Critical)
            End
        End If

        AjustarTela()
        AtualizarGridDigitaisSistema()
    End Sub

    ''' <summary>
    ''' A click on a right-grid cell widens the selection to all rows of that employee, so the
    ''' actions below act on whole employees unless the selection is changed afterwards.
    ''' </summary>
    Private Sub dgvEQUIP_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvEQUIP.CellClick
        AgruparListaDigitais(dgvEQUIP, e.RowIndex)
    End Sub

    Private Sub dgvLOCAIS_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvLOCAIS.RowsAdded
        ' The count comes from the bound DataTable rather than the grid. It is refreshed on every
        ' add and remove, so bulk loads update it once per RowsAdded event.
        AtualizarContagemDigitais(lblTOTAL_BIO_LOCAL, _dataTableDigitaisSistema)
    End Sub

    Private Sub dgvLOCAIS_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvLOCAIS.RowsRemoved
        AtualizarContagemDigitais(lblTOTAL_BIO_LOCAL, _dataTableDigitaisSistema)
    End Sub

    Private Sub dgvEQUIP_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles dgvEQUIP.RowsAdded
        AtualizarContagemDigitais(lblTOTAL_BIO_EQUIP, _dataTableDigitaisEquipamento)
    End Sub

    Private Sub dgvEQUIP_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvEQUIP.RowsRemoved
        AtualizarContagemDigitais(lblTOTAL_BIO_EQUIP, _dataTableDigitaisEquipamento)
    End Sub

    ''' <summary>
    ''' Selects rows directly without going through AgruparListaDigitais. With every row selected,
    ''' the delete actions take their 'all rows' branches (Clear or ApagarTodasAsDigitais).
    ''' </summary>
    Private Sub btnMARCAR_LOCAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMARCAR_LOCAL.Click
        For Each r As DataGridViewRow In dgvLOCAIS.Rows
            r.Selected = True 'Marca todas as linhas
        Next
    End Sub

    Private Sub btnDESMARCAR_LOCAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDESMARCAR_LOCAL.Click
        For Each r As DataGridViewRow In dgvLOCAIS.Rows
            r.Selected = False 'Desmarca todas as linhas
        Next
    End Sub

    Private Sub btnMARCAR_EQUIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMARCAR_EQUIP.Click
        For Each r As DataGridViewRow In dgvEQUIP.Rows
            r.Selected = True 'Marca todas as linhas
        Next
    End Sub

    Private Sub btnDESMARCAR_EQUIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDESMARCAR_EQUIP.Click
        For Each r As DataGridViewRow In dgvEQUIP.Rows
            r.Selected = False 'Desmarca todas as linhas
        Next
    End Sub

    Private Sub btnCANCELAR_COMUNICACAO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCELAR_COMUNICACAO.Click
        ' The button is re-enabled only by the worker that notices the cancellation. It is left
        ' out of HabilitarCampos so it stays usable while an action runs.
        btnCANCELAR_COMUNICACAO.Enabled = False
        _cancelarOperacao = True
        ' Forwards the cancel request to the communication object currently held, for its own
        ' long-running calls. The grid loops here read _cancelarOperacao instead.
        _equipamentoTrixZk.CancelarComunicacao()

        'Todo processo de cancelar é realizado dentro da execução de cada ação
    End Sub

    'Event handler do equipamentoTrixZk que irá fazer a comunicação entre as threads ou seja, a thread que controla o equipamento e a thread principal
    Private Sub AtualizarStatusComunicacao(ByVal status As String) Handles _equipamentoTrixZk.AtualizarStatusComunicacao
        ' Invoke blocks the calling worker until the label is set on the UI thread. This completes
        ' because ExecutarThreadComunicacao keeps pumping messages. Workers also call this method
        ' directly to post their own status text.
        Me.Invoke(Sub() lblSTATUS_COMUNICACAO.Text = status)
    End Sub

    Private Sub AtualizarContagemDigitais(ByVal label As Label, ByVal dataTable As DataTableListaDigitais)
        ' Shows the row count of the table passed in, for example 37 fingerprints rather than the
        ' number of employees.
        label.Text = dataTable.Rows.Count.ToString()
    End Sub

    Private Sub frmDIGITAIS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps the progress panel and both drive-picker panels centred whenever the form size
        ' changes.
        Aplicacao.CentralizarObjeto(pnlCOMUNICACAO, Me)
        Aplicacao.CentralizarObjeto(pnlSELECIONAR_DRIVE_LISTAR, Me)
        Aplicacao.CentralizarObjeto(pnlSELECIONAR_DRIVE_SALVAR, Me)
    End Sub

    Private Sub frmDIGITAIS_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while a worker is alive, because the worker still reads this form's
        ' grids and invokes onto it.
        If _threadComunicacao IsNot Nothing AndAlso _threadComunicacao.IsAlive Then
            e.Cancel = True
        End If
    End Sub
#End Region

#Region "Ações"
    Private Sub btnENVIAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENVIAR.Click
        ' With nothing selected no thread starts, so EnviarDigitaisEquipamento never runs on an
        ' empty selection.
        If dgvLOCAIS.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        _cancelarOperacao = False
        ExecutarThreadComunicacao(New Threading.Thread(AddressOf EnviarDigitaisEquipamento))
    End Sub

    Private Sub btnAPAGAR_LOCAL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAPAGAR_LOCAL.Click
        If dgvLOCAIS.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        ' The question text goes through the translator. Any answer other than Yes, including
        ' closing the box, aborts before the flag is touched.
        If MsgBox(_traducao.TraduzPalavra("Deseja apagar as digitais selecionadas?", False, False), MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        _cancelarOperacao = False
        ExecutarThreadComunicacao(New Threading.Thread(AddressOf ApagarDigitaisSistema))
    End Sub

    Private Sub btnRECEBER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRECEBER.Click
        If dgvEQUIP.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        _cancelarOperacao = False
        ExecutarThreadComunicacao(New Threading.Thread(AddressOf ReceberDigitaisEquipamento))
    End Sub

    Private Sub btnAPAGAR_EQUIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAPAGAR_EQUIP.Click
        If dgvEQUIP.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        If MsgBox(_traducao.TraduzPalavra("Deseja apagar as digitais selecionadas?", False, False), MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        _cancelarOperacao = False
        ' In USB mode the right grid is only an in-memory copy, so deleting removes grid rows.
        ' Otherwise the deletion is sent to the terminal.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            ExecutarThreadComunicacao(New Threading.Thread(AddressOf ApagarDigitaisGridEquipamento))
        Else
            ExecutarThreadComunicacao(New Threading.Thread(AddressOf ApagarDigitaisEquipamento))
        End If

    End Sub

    Private Sub dgvLOCAIS_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvLOCAIS.CellClick
        AgruparListaDigitais(dgvLOCAIS, e.RowIndex)
    End Sub

    Private Sub btnLISTAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLISTAR.Click
        ' USB mode needs a drive chosen first, so listing starts from btnDRIVE_LISTAR_OK. Other
        ' modes list straight away.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            Aplicacao.EncherComboDrives(cboDRIVE_LISTAR)
            pnlSELECIONAR_DRIVE_LISTAR.Visible = True
            pnlSELECIONAR_DRIVE_LISTAR.BringToFront()
        Else
            _cancelarOperacao = False
            ExecutarThreadComunicacao(New Threading.Thread(AddressOf ListarDigitaisEquipamento))
        End If
    End Sub

    Private Sub btnDRIVE_LISTAR_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRIVE_LISTAR_OK.Click
        ' SelectedIndex is -1 when the combo is empty or nothing is chosen, and the panel stays
        ' open for another try.
        If cboDRIVE_LISTAR.SelectedIndex < 0 Then
            MsgBox(_traducao.TraduzPalavra("Você deve selecionar um dispositivo", False, False), MsgBoxStyle.Exclamation)
            cboDRIVE_LISTAR.Focus()
            Exit Sub
        End If

        ' The chosen drive value is stored on the session before the list thread starts, so the
        ' communication object created in ListarDigitaisEquipamento can use it.
        Aplicacao.RetornarSessao.CaminhoArquivoUsb = cboDRIVE_LISTAR.SelectedValue.ToString
        pnlSELECIONAR_DRIVE_LISTAR.Visible = False

        _cancelarOperacao = False
        ExecutarThreadComunicacao(New Threading.Thread(AddressOf ListarDigitaisEquipamento))
    End Sub

    Private Sub btnDRIVE_LISTAR_FECHAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRIVE_LISTAR_FECHAR.Click
        pnlSELECIONAR_DRIVE_LISTAR.Visible = False
    End Sub

    Private Sub btnSALVAR_ARQUIVO_USB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSALVAR_ARQUIVO_USB.Click
        Aplicacao.EncherComboDrives(cboDRIVE_SALVAR)
        pnlSELECIONAR_DRIVE_SALVAR.Visible = True
        pnlSELECIONAR_DRIVE_SALVAR.BringToFront()
    End Sub

    Private Sub btnDRIVE_SALVAR_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRIVE_SALVAR_OK.Click
        If cboDRIVE_SALVAR.SelectedIndex < 0 Then
            MsgBox(_traducao.TraduzPalavra("Você deve selecionar um dispositivo", False, False), MsgBoxStyle.Exclamation)
            cboDRIVE_SALVAR.Focus()
            Exit Sub
        End If

        ' Same session property as for listing, set before SalvarDigitaisArquivoUsb runs.
        Aplicacao.RetornarSessao.CaminhoArquivoUsb = cboDRIVE_SALVAR.SelectedValue.ToString
        pnlSELECIONAR_DRIVE_SALVAR.Visible = False

        ExecutarThreadComunicacao(New Threading.Thread(AddressOf SalvarDigitaisArquivoUsb))
    End Sub

    Private Sub btnDRIVE_SALVAR_FECHAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDRIVE_SALVAR_FECHAR.Click
        pnlSELECIONAR_DRIVE_SALVAR.Visible = False
    End Sub
#End Region

#Region "Carregar dados da tela"   
    Private Sub AjustarTela()
        ' Mono's DataGridView makes no column for a Byte() field, and the actions read the template
        ' from this cell: both grids get the "template" column before they are bound.
        dgvLOCAIS.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "template", .DataPropertyName = "template"})
        dgvEQUIP.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "template", .DataPropertyName = "template"})
        ' The remaining columns are generated from the DataTable schema on binding, so the
        ' settings below refer to them by their table column names.
        dgvLOCAIS.DataSource = _dataTableDigitaisSistema
        With dgvLOCAIS
            ' The hidden columns still carry the values that the worker methods read through
            ' Cells(...), for example template_codigo for deletes and estado for sends.
            .Columns("funcionario_id").Visible = False
            .Columns("n_identificador").HeaderText = "Nº Identificador"
            .Columns("n_identificador").Width = 120
            .Columns("nome").HeaderText = "Nome"
            .Columns("nome").Width = 280
            .Columns("template_codigo").Visible = False
            .Columns("template").Visible = False
            .Columns("dedo").HeaderText = "Dedo"
            .Columns("dedo").Width = 60
            .Columns("master").Visible = False
            .Columns("estado").Visible = False
        End With

        dgvEQUIP.DataSource = _dataTableDigitaisEquipamento
        With dgvEQUIP
            .Columns("funcionario_id").Visible = False
            .Columns("n_identificador").HeaderText = "Nº Identificador"
            .Columns("n_identificador").Width = 120
            .Columns("nome").HeaderText = "Nome"
            .Columns("nome").Width = 280
            .Columns("template_codigo").Visible = False
            .Columns("template").Visible = False
            .Columns("dedo").HeaderText = "Dedo"
            .Columns("dedo").Width = 60
            .Columns("master").Visible = False
            .Columns("estado").Visible = False
        End With

        _traducao.TraduzTela(Me, ToolTip1, False, False)

        ' The save-to-USB button and both drive panels are used only in USB mode. The panels are
        ' centred here because Resize may not have fired yet.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            btnSALVAR_ARQUIVO_USB.Visible = True
            Aplicacao.CentralizarObjeto(pnlSELECIONAR_DRIVE_LISTAR, Me)
            Aplicacao.CentralizarObjeto(pnlSELECIONAR_DRIVE_SALVAR, Me)
        End If
    End Sub

    Private Sub AtualizarGridDigitaisSistema()
        Dim banco As Galnelia.DBA.IDBConnection = Aplicacao.RetornarSessao().CriarConexaoBanco()

        ' Clearing the table first means a reload after a delete or receive replaces the list
        ' instead of appending to it.
        _dataTableDigitaisSistema.Clear()
        Dim dt As DataTable = banco.RetornaTabela("select fd.funcionario_id, f.n_identificador, f.nome, fd.template_codigo, fd.template, fd.dedo, fd.master, f.estado " &
                                                  "from funcionarios_digitais fd " &
                                                  "inner join funcionarios f on f.id = fd.funcionario_id " &
                                                  "order by f.n_identificador, fd.dedo", 0)

        For Each dr As DataRow In dt.Rows
            ' Only templates whose code contains TrixZK are shown. Other template codes stay in
            ' the table but never reach this screen.
            If Not dr("template_codigo").ToString.Contains("TrixZK") Then Continue For

            ' The finger number becomes a letter: 0 gives "A" and 4 gives "E". The workers reverse
            ' this with Asc(letter) - 65.
            _dataTableDigitaisSistema.Rows.Add(dr("funcionario_id"),
                                               dr("n_identificador"),
                                               dr("nome"),
                                               dr("template_codigo"),
                                               CType(dr("template"), Byte()),
                                               Chr(65 + CInt(dr("dedo"))),
                                               dr("master"),
                                               dr("estado"))

        Next

        ' After a reload the first employee's rows are selected, and nothing is selected when the
        ' query returns no TrixZK rows.
        AgruparListaDigitais(dgvLOCAIS, 0)
    End Sub

    'Thread executada através do btnENVIAR_Click
    Private Sub EnviarDigitaisEquipamento()
        'Agrupa digitais com mesmo número de identificador '
        Dim funcionarios As New List(Of Funcionario)
        Dim nIdentificadorVazio As New List(Of String) 'Contém os nomes dos funcionários sem Nº Identificador

        ' SelectedRows is read on this worker thread. The rows are grouped into one Funcionario
        ' per identifier, each holding its list of fingers.
        For Each dgvRow As DataGridViewRow In dgvLOCAIS.SelectedRows
            Dim numeroIdentificador As String = dgvRow.Cells("n_identificador").Value.ToString
            Dim nome As String = dgvRow.Cells("nome").Value.ToString

            ' Rows with an empty identifier are skipped and their names collected once each, so an
            ' employee with three fingers appears once in the warning.
            If numeroIdentificador = String.Empty Then
                If Not nIdentificadorVazio.Contains(nome) Then nIdentificadorVazio.Add(nome)
                Continue For
            End If

            Dim dedo As New Digital
            ' Reverses the letter shown in the grid: "C" gives 2.
            dedo.Dedo = Asc(dgvRow.Cells("dedo").Value.ToString) - 65
            dedo.TemplateCodigo = dgvRow.Cells("template_codigo").Value.ToString
            dedo.Template = CType(dgvRow.Cells("template").Value, Byte())
            ' The fourth dash-separated part of the template code becomes the Flag byte. A code
            ' with fewer than four parts, or a non-numeric fourth part, makes this line throw.
            dedo.Flag = CByte(dedo.TemplateCodigo.Split("-"c)(3))

            ' Linear search by identifier. Rows sorted by identifier keep an employee's fingers in
            ' order, but grouping works in any row order.
            Dim funcionario As Funcionario = funcionarios.Find(Function(x) x.NumeroIdentificador = numeroIdentificador)
            If funcionario Is Nothing Then
                funcionario = New Funcionario
                funcionario.NumeroIdentificador = numeroIdentificador
                funcionario.Nome = nome
                ' Estado and Nome come from the first row seen for the identifier. Later rows only
                ' add fingers.
                funcionario.Estado = CType(CByte(dgvRow.Cells("estado").Value), TipoEstadoFuncionario)
                funcionario.ListaDigitais.Add(dedo)
                funcionarios.Add(funcionario)
            Else
                funcionario.ListaDigitais.Add(dedo)
            End If
        Next

        'Retira os funcionários vazios das listas '
        If nIdentificadorVazio.Count > 0 Then
            ' Set when the list is cut, so the message ends with "Entre outros" and "...".
            Dim mais10 As Boolean
            Dim msg As New System.Text.StringBuilder

            'Caso exista mais de 10 funcionários sem o nº identificador, filtra os 10 primeiros
            nIdentificadorVazio.Sort()
            ' Example: with 13 names, the list is sorted and the last 3 alphabetically are
            ' dropped, leaving 10 in the message.
            If nIdentificadorVazio.Count > 10 Then
                nIdentificadorVazio.RemoveRange(10, nIdentificadorVazio.Count - 10)
                mais10 = True
            End If

            msg.AppendLine(_traducao.TraduzPalavra("O(s) seguinte(s) funcionário(s) não pode(m) ser enviado(s) pois possue(m) o Nº Identificador vazio", False, False) & ": ")
            For Each f As String In nIdentificadorVazio
                msg.AppendLine(f)
            Next

            If mais10 Then
                msg.AppendLine(_traducao.TraduzPalavra("Entre outros", False, False))
                msg.AppendLine("...")
            End If

            MsgBox(msg.ToString, MsgBoxStyle.Exclamation)
        End If

        'Continua o processamento '
        If funcionarios.Count = 0 Then Exit Sub

        ' In USB mode sending only merges into the right grid. The terminal or file is written
        ' later through SalvarDigitaisArquivoUsb.
        If _equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
            EnviarDigitaisGridEquipamento(funcionarios)
        Else
            'Necessário criar um novo objeto de comunicação pois o rodando em outra thread pois quando o comando Dim RETURN As Integer = Equipamento.DBPut_EnrollData
            'que contém um sleep que contém um Application.DoEvents() é executado, acontece um StackOverFlow.
            _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()
            ' Assigning to a WithEvents field moves the AtualizarStatusComunicacao handler to the
            ' new object, so status still reaches the form. A Cancel clicked before that reached the
            ' previous object, so it is passed on.
            If _cancelarOperacao Then _equipamentoTrixZk.CancelarComunicacao()
            ' Runs on this worker thread, and progress arrives through the
            ' AtualizarStatusComunicacao event.
            Dim retorno As RespostaOffline = _equipamentoTrixZk.EnviarDigitais(funcionarios)

            ' Cancellation is checked first, so a cancelled run that also reports an error shows
            ' only the cancel message.
            If retorno.ComunicacaoCancelada Then
                MsgBox("Processo cancelado", MsgBoxStyle.Information)
                Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
            ElseIf retorno.ErroComunicacao Then
                MsgBox(retorno.MensagemErro, MsgBoxStyle.Critical)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Merges employees into the right grid. A finger that already exists for the identifier has
    ''' its template replaced, and a new finger is appended. Example: the grid holds "15"/A and
    ''' employee "15" brings A and C, so A's template is overwritten and a C row is added.
    ''' </summary>
    Private Sub EnviarDigitaisGridEquipamento(ByVal funcionarios As List(Of Funcionario))
        For Each f As Funcionario In funcionarios
            ' Checked once per employee, so an employee already started is always finished before
            ' the loop stops.
            If _cancelarOperacao Then
                MsgBox(_traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
                Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
                Exit Sub
            End If


            ' The match is by identifier only. Each finger is then compared by letter against
            ' these rows.
            Dim linhasEncontradas As DataRow() = _dataTableDigitaisEquipamento.Select("n_identificador = '" & f.NumeroIdentificador & "'")
            For Each d As Digital In f.ListaDigitais
                ' When the identifier is not on the grid, each finger becomes a new row. Rows
                ' added here are not in linhasEncontradas, so they are never matched within the
                ' same call.
                If linhasEncontradas.Length = 0 Then
                    Me.Invoke(Sub() _dataTableDigitaisEquipamento.IncluirLinha(f.NumeroIdentificador,
                                                                               Chr(65 + d.Dedo),
                                                                               d.TemplateCodigo,
                                                                               d.Template))
                Else
                    Dim encontrou As Boolean = False
                    For Each linha As DataRow In linhasEncontradas
                        ' Converts the grid letter back to the finger number, so "B" gives 1, for
                        ' comparison with d.Dedo.
                        Dim dedo As Int32 = Asc(linha("dedo").ToString) - 65
                        If d.Dedo = dedo Then
                            ' Only the template cell changes, and the row keeps its existing
                            ' template_codigo.
                            Me.Invoke(Sub() linha("template") = d.Template)
                            encontrou = True
                            Exit For
                        End If
                    Next

                    If Not encontrou Then
                        Me.Invoke(Sub() _dataTableDigitaisEquipamento.IncluirLinha(f.NumeroIdentificador,
                                                                           Chr(65 + d.Dedo),
                                                                           d.TemplateCodigo,
                                                                           d.Template))
                    End If
                End If
            Next
        Next

        ' The first employee's rows are selected again after the merge, on the UI thread.
        Me.Invoke(Sub() AgruparListaDigitais(dgvEQUIP, 0))
    End Sub

    ''' <summary>
    ''' Gathers every right-grid row, not only the selected ones, and sends them through the current
    ''' communication object to the drive chosen in btnDRIVE_SALVAR_OK. The grouping and warning
    ''' steps match EnviarDigitaisEquipamento.
    ''' </summary>
    Public Sub SalvarDigitaisArquivoUsb()
        'Agrupa digitais com mesmo número de identificador '
        Dim funcionarios As New List(Of Funcionario)
        Dim nIdentificadorVazio As New List(Of String) 'Contém os nomes dos funcionários sem Nº Identificador

        ' Iterates Rows instead of SelectedRows, so the whole merged list is written in one call.
        For Each dgvRow As DataGridViewRow In dgvEQUIP.Rows
            Dim numeroIdentificador As String = dgvRow.Cells("n_identificador").Value.ToString
            Dim nome As String = dgvRow.Cells("nome").Value.ToString

            If numeroIdentificador = String.Empty Then
                If Not nIdentificadorVazio.Contains(nome) Then nIdentificadorVazio.Add(nome)
                Continue For
            End If

            Dim dedo As New Digital
            dedo.Dedo = Asc(dgvRow.Cells("dedo").Value.ToString) - 65
            dedo.TemplateCodigo = dgvRow.Cells("template_codigo").Value.ToString
            dedo.Template = CType(dgvRow.Cells("template").Value, Byte())
            dedo.Flag = CByte(dedo.TemplateCodigo.Split("-"c)(3))

            Dim funcionario As Funcionario = funcionarios.Find(Function(x) x.NumeroIdentificador = numeroIdentificador)
            If funcionario Is Nothing Then
                funcionario = New Funcionario
                funcionario.NumeroIdentificador = numeroIdentificador
                funcionario.Nome = nome
                funcionario.Estado = CType(CByte(dgvRow.Cells("estado").Value), TipoEstadoFuncionario)
                funcionario.ListaDigitais.Add(dedo)
                funcionarios.Add(funcionario)
            Else
                funcionario.ListaDigitais.Add(dedo)
            End If
        Next

        'Retira os funcionários vazios das listas '
        If nIdentificadorVazio.Count > 0 Then
            Dim mais10 As Boolean
            Dim msg As New System.Text.StringBuilder

            'Caso exista mais de 10 funcionários sem o nº identificador, filtra os 10 primeiros
            nIdentificadorVazio.Sort()
            If nIdentificadorVazio.Count > 10 Then
                nIdentificadorVazio.RemoveRange(10, nIdentificadorVazio.Count - 10)
                mais10 = True
            End If

            msg.AppendLine(_traducao.TraduzPalavra("O(s) seguinte(s) funcionário(s) não pode(m) ser enviado(s) pois possue(m) o Nº Identificador vazio", False, False) & ": ")
            For Each f As String In nIdentificadorVazio
                msg.AppendLine(f)
            Next

            If mais10 Then
                msg.AppendLine(_traducao.TraduzPalavra("Entre outros", False, False))
                msg.AppendLine("...")
            End If

            MsgBox(msg.ToString, MsgBoxStyle.Exclamation)
        End If

        'Continua o processamento '
        If funcionarios.Count = 0 Then Exit Sub

        ' The current object is used here. Unlike the non-USB send, no new object is created.
        Dim retorno As RespostaOffline = _equipamentoTrixZk.EnviarDigitais(funcionarios)
        If retorno.ComunicacaoCancelada Then
            MsgBox("Processo cancelado", MsgBoxStyle.Information)
            Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
        ElseIf retorno.ErroComunicacao Then
            MsgBox(retorno.MensagemErro, MsgBoxStyle.Critical)
        End If
    End Sub

    'Thread executada através do btnAPAGAR_EQUIP_Click
    Private Sub ApagarDigitaisGridEquipamento() 'Apaga as digitais do grid, não do equipamento
        ' The whole deletion runs inside one Invoke on the UI thread, because the rows belong to
        ' the bound grid. Exit Sub below leaves only this lambda.
        Me.Invoke(Sub()
                      ' With every row selected, one Clear replaces removing the rows one by one,
                      ' and RowsRemoved then updates the count once.
                      If dgvEQUIP.SelectedRows.Count = dgvEQUIP.RowCount Then
                          _dataTableDigitaisEquipamento.Clear()
                      Else
                          For Each dgvRow As DataGridViewRow In dgvEQUIP.SelectedRows
                              If _cancelarOperacao Then
                                  MsgBox(_traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
                                  btnCANCELAR_COMUNICACAO.Enabled = True
                                  Exit Sub
                              End If

                              ' Removing a row from dgvEQUIP also removes its row from the bound
                              ' table, which drives lblTOTAL_BIO_EQUIP.
                              dgvEQUIP.Rows.Remove(dgvRow)
                          Next
                      End If
                  End Sub)

    End Sub

    ''' <summary>
    ''' Deletes each selected fingerprint from funcionarios_digitais by its template_codigo, one
    ''' delete per row, and then reloads the left grid.
    ''' </summary>
    Private Sub ApagarDigitaisSistema()
        Dim banco As Galnelia.DBA.IDBConnection = Aplicacao.RetornarSessao().CriarConexaoBanco()
        AtualizarStatusComunicacao(_traducao.TraduzPalavra("Apagando biometrias", False, False))

        'Apaga as digitais do grid e do sistema'
        For Each dgvRow As DataGridViewRow In dgvLOCAIS.SelectedRows
            ' Exit For instead of Exit Sub, so deletes already done are still reflected by the
            ' reload below.
            If _cancelarOperacao Then
                MsgBox(_traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
                Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
                Exit For
            End If

            ' Template codes are the key. Every database row with the same code is removed,
            ' including one that belongs to another employee.
            banco.Inicia_Delete("funcionarios_digitais")
            banco.Insere_Where("template_codigo", dgvRow.Cells("template_codigo").Value, TiposCampos.Texto, "=")
            banco.Atualiza()
        Next

        'Atualiza o grid pra mostrar que as digitais foram apagadas do sistema
        Me.Invoke(Sub() AtualizarGridDigitaisSistema())
    End Sub

    'Thread executada através do btnRECEBER_Click
    Private Sub ReceberDigitaisEquipamento()
        ' Copies the selected right-grid rows into the database. Each row's identifier is looked
        ' up in funcionarios and the fingerprint is inserted or updated by template_codigo.
        ' Identifiers without an employee are collected in funcionariosPresentes, which holds only
        ' the missing ones despite its name.
        Dim banco As Galnelia.DBA.IDBConnection = Aplicacao.RetornarSessao().CriarConexaoBanco()
        Dim dt As New DataTable
        Dim funcionariosPresentes As New List(Of String)
        Dim numeroIdentificador As String
        Dim contador As Int32
        ' Read once before the loop, so the progress text keeps the total from the start, as in
        ' "Recebendo 3 de 10".
        Dim qtdeSelecionadas As Int32 = dgvEQUIP.SelectedRows.Count
        AtualizarStatusComunicacao(_traducao.TraduzPalavra("Recebendo biometrias", False, False))

        For Each dgvRow As DataGridViewRow In dgvEQUIP.SelectedRows
            If _cancelarOperacao Then
                MsgBox(_traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
                Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
                Exit For
            End If

            ' contador + 1 is shown before the row is processed, so the first row reads 1. Every
            ' path below increments contador once per row.
            Me.AtualizarStatusComunicacao(_traducao.TraduzPalavra("Recebendo", False, False) & " " & contador + 1 & " " & _traducao.TraduzPalavra("de", False, False) & " " & qtdeSelecionadas)

            numeroIdentificador = dgvRow.Cells("n_identificador").Value.ToString

            ' An identifier already known to be missing is skipped without another query, so an
            ' employee with five fingers is queried once.
            If funcionariosPresentes.Contains(numeroIdentificador) Then
                contador = contador + 1
                Continue For
            End If

            ' Single quotes are doubled before the identifier is placed in the SQL text. Only the
            ' first matching employee is used.
            dt = banco.RetornaTabela("select id, nome, estado from funcionarios where n_identificador = '" & numeroIdentificador.Replace("'", "''") & "'", 0)

            If dt.Rows.Count = 0 Then
                contador = contador + 1
                funcionariosPresentes.Add(numeroIdentificador)
                Continue For
            End If

            ' Invoke is synchronous, so funcionario_id is already in the grid cell when the insert
            ' below reads it.
            Me.Invoke(Sub()
                          dgvRow.Cells("funcionario_id").Value = CInt(dt.Rows(0).Item("id"))
                          dgvRow.Cells("nome").Value = dt.Rows(0).Item("nome")
                          dgvRow.Cells("estado").Value = dt.Rows(0).Item("estado")
                      End Sub)

            ' An existing row with the same template code is updated instead of duplicated.
            dt = banco.RetornaTabela("select id from funcionarios_digitais where template_codigo = '" & dgvRow.Cells("template_codigo").Value.ToString.Replace("'", "''") & "'", 0)

            ' A new row gets the employee, code, finger number and master flag. An update changes
            ' nothing but the template, so an existing row keeps its employee and finger.
            If dt.Rows.Count = 0 Then
                banco.Inicia_Insert("funcionarios_digitais")
                banco.Insere_Campo("funcionario_id", dgvRow.Cells("funcionario_id").Value, TiposCampos.Inteiro)
                banco.Insere_Campo("template_codigo", dgvRow.Cells("template_codigo").Value, TiposCampos.Texto)
                banco.Insere_Campo("dedo", Asc(dgvRow.Cells("dedo").Value.ToString) - 65, TiposCampos.Inteiro)
                banco.Insere_Campo("master", dgvRow.Cells("master").Value, TiposCampos.Logico)
            Else
                banco.Inicia_Update("funcionarios_digitais")
                banco.Insere_Where("id", dt.Rows(0).Item("id"), TiposCampos.Inteiro, "=")
            End If

            ' Appended after either branch, so insert and update both write the template blob
            ' before Atualiza runs the statement.
            banco.Insere_Campo("template", dgvRow.Cells("template").Value, TiposCampos.Blob)
            banco.Atualiza()

            contador = contador + 1
        Next

        ' Disposes only the DataTable from the last query, or the empty one created above when no
        ' query ran.
        dt.Dispose()

        'Caso não ache um determinado número de identificador, imprime as 10 primeiras ocorrências pois pode ser que o usuário necessite verificar antes de fazer uma importação
        If funcionariosPresentes.Count > 0 Then
            Dim mais10 As Boolean
            Dim msg As New System.Text.StringBuilder

            'Caso exista mais de 10 funcionários não encontrados, filtra os 10 primeiros
            funcionariosPresentes.Sort()
            ' Example: with 12 missing identifiers, the sorted list keeps the first 10 and ends
            ' with "Entre outros...".
            If funcionariosPresentes.Count > 10 Then
                funcionariosPresentes.RemoveRange(10, funcionariosPresentes.Count - 10)
                mais10 = True
            End If

            msg.AppendLine(_traducao.TraduzPalavra("Não foi possível encontrar o(s) seguinte(s) funcionário(s) no banco de dados", False, False) & ": ")
            For Each f As String In funcionariosPresentes
                msg.AppendLine(f)
            Next

            If mais10 Then msg.AppendLine(_traducao.TraduzPalavra("Entre outros...", False, False))

            MsgBox(msg.ToString, MsgBoxStyle.Exclamation)
        End If

        ' Reloads the left grid so received fingerprints appear, including after a cancel part-way
        ' through.
        Me.Invoke(Sub() AtualizarGridDigitaisSistema())
    End Sub

    ''' <summary>
    ''' Reads the terminal's fingerprints into a separate table on the worker thread. The bound
    ''' table is replaced only after a successful read, so a cancelled or failed read leaves the old
    ''' list on screen.
    ''' </summary>
    Private Sub ListarDigitaisEquipamento()
        Dim dataTableDigitais As New DataTableListaDigitais
        ' A new communication object is created on this worker thread for each listing.
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()
        ' A Cancel clicked before the line above reached the previous object, so it is passed on.
        If _cancelarOperacao Then _equipamentoTrixZk.CancelarComunicacao()
        Dim retorno As RespostaOffline = _equipamentoTrixZk.ReceberDigitais(dataTableDigitais)

        If retorno.ComunicacaoCancelada Then
            MsgBox(_traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
            Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
            Exit Sub
        End If

        If retorno.ErroComunicacao Then
            MsgBox(retorno.MensagemErro, MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Clearing and ImportRow run on the UI thread because _dataTableDigitaisEquipamento is
        ' bound to dgvEQUIP. ImportRow copies each row's values and state into the bound table.
        Me.Invoke(Sub()
                      _dataTableDigitaisEquipamento.Clear()

                      For Each row As DataRow In dataTableDigitais.Rows
                          _dataTableDigitaisEquipamento.ImportRow(row)
                      Next

                      AgruparListaDigitais(dgvEQUIP, 0)
                  End Sub)

    End Sub

    ''' <summary>
    ''' Deletes on the terminal either everything or the selected template codes, and then lists
    ''' again so the grid matches the device.
    ''' </summary>
    Private Sub ApagarDigitaisEquipamento()
        Dim listaDigitais As New List(Of String)
        _equipamentoTrixZk = Aplicacao.RetornarSessao.CriarObjetoComunicacao()
        If _cancelarOperacao Then _equipamentoTrixZk.CancelarComunicacao()

        Dim retorno As RespostaOffline
        ' When every row is selected, one delete-all call replaces sending each code. The button
        ' already requires at least one selected row.
        If dgvEQUIP.SelectedRows.Count = dgvEQUIP.RowCount Then
            'Apaga todas as digitais do equipamento'
            retorno = _equipamentoTrixZk.ApagarTodasAsDigitais()
        Else
            'Apaga somente as seleciondas, ou seja, pode apagar um todo funcionário ou uma digital somente
            For Each dgvRow As DataGridViewRow In dgvEQUIP.SelectedRows
                ' Codes are collected per selected row, so selecting one finger deletes only that
                ' finger, and a whole employee can be deleted through AgruparListaDigitais.
                listaDigitais.Add(dgvRow.Cells("template_codigo").Value.ToString)
            Next

            retorno = _equipamentoTrixZk.ApagarDigitais(listaDigitais)
        End If

        If retorno.ComunicacaoCancelada Then
            MsgBox(_traducao.TraduzPalavra("Processo cancelado", False, False), MsgBoxStyle.Information)
            Me.Invoke(Sub() btnCANCELAR_COMUNICACAO.Enabled = True)
            Exit Sub
        End If

        If retorno.ErroComunicacao Then
            MsgBox(retorno.MensagemErro, MsgBoxStyle.Critical)
            Exit Sub
        End If

        'Atualiza o grid pra mostrar que as digitais foram apagadas do equipamento
        ListarDigitaisEquipamento()
    End Sub
#End Region

#Region "Métodos auxiliares"
    ''' <summary>
    ''' Runs on the UI thread and does not return until the worker ends. Because it pumps messages
    ''' every 50 ms, the worker's Invoke calls, status updates and the Cancel button keep working.
    ''' </summary>
    Private Sub ExecutarThreadComunicacao(ByVal threadComunicacao As Threading.Thread)
        ' Disabling the action buttons first stops another action from starting through the
        ' message pump while this one runs.
        HabilitarCampos(False)
        ExibirPainelComunicacao(True)

        _threadComunicacao = threadComunicacao
        _threadComunicacao.Start()

        ' While this loop runs, FormClosing refuses to close the form because the thread is alive.
        While _threadComunicacao.IsAlive
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While

        ' Cleared so FormClosing allows closing again. The buttons come back last, after the panel
        ' is hidden.
        _threadComunicacao = Nothing
        ExibirPainelComunicacao(False)
        HabilitarCampos(True)
    End Sub

    ''' <summary>
    ''' Cancel and the select/deselect buttons are not listed, so they stay usable while a worker
    ''' runs.
    ''' </summary>
    Private Sub HabilitarCampos(ByVal habilitar As Boolean)
        btnENVIAR.Enabled = habilitar
        btnAPAGAR_LOCAL.Enabled = habilitar
        btnRECEBER.Enabled = habilitar
        btnLISTAR.Enabled = habilitar
        btnAPAGAR_EQUIP.Enabled = habilitar
        btnSALVAR_ARQUIVO_USB.Enabled = habilitar
    End Sub

    Private Sub ExibirPainelComunicacao(ByVal exibir As Boolean)
        If exibir Then
            pnlCOMUNICACAO.Visible = True
            pnlCOMUNICACAO.BringToFront()
        Else
            pnlCOMUNICACAO.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Selects every row whose identifier equals that of row linha and deselects all others, so a
    ''' click gathers all fingers of one employee. Example: clicking one row with "15" selects all
    ''' three rows holding "15".
    ''' </summary>
    Private Sub AgruparListaDigitais(ByVal gridView As DataGridView, ByVal linha As Int32)
        If gridView.RowCount = 0 Then Exit Sub
        ' RowIndex is -1 for a header click, which leaves the selection unchanged.
        If linha < 0 Then Exit Sub

        Dim numeroIdentificadorSelecionado As String = gridView.Rows(linha).Cells("n_identificador").Value.ToString

        For Each r As DataGridViewRow In gridView.Rows
            ' Compared as strings, so an empty identifier also groups all rows with an empty
            ' identifier.
            If r.Cells("n_identificador").Value.ToString = numeroIdentificadorSelecionado Then
                r.Selected = True
            Else
                r.Selected = False
            End If
        Next
    End Sub
#End Region

End Class
