''' <summary>
''' Shows a device's network settings and record counts, lets the user refresh them from the device
''' by IP, and saves them on conclude. On load, the form reads data through m_comunicacao.LerDados
''' into m_dadosEquipamento and CarregarDados fills the text boxes and grid. Receiving runs
''' ReceberDadosEquipamento on a task while the UI thread keeps pumping messages. It then sets
''' m_alteroudados, so the conclude button saves m_dadosEquipamento before closing.
''' </summary>
Public Class FrmCONFIG

    Private m_comunicacao As New Comunicacao
    ''' <summary>
    ''' Set once any receive attempt finishes, even one that raised an error, and never cleared.
    ''' </summary>
    Private m_alteroudados As Boolean
    Private m_dadosEquipamento As New Comunicacao.DadosRedeEquipamento

#Region "BTNs"

    Private Sub BtnRECEBER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRECEBER.Click
        If String.IsNullOrEmpty(txtIP.Text.Trim) Then
            Mensagem(Traducao.TraduzPalavra("Preencha o IP corretamente"), MsgBoxStyle.Exclamation)
            txtIP.Focus()
        Else
            HabilitarBotoes((False))
            ' The loop sleeps 50 ms and calls DoEvents so the form keeps handling input while the
            ' task runs, such as the cancel-communication click.
            Dim tarefa As New Task(AddressOf ReceberDadosEquipamento)
            tarefa.Start()

            'Aguarda enquanto a task esta sendo executada
            While Not tarefa.IsCompleted
                Threading.Thread.Sleep(50)
                Application.DoEvents()
            End While
            m_alteroudados = True
            HabilitarBotoes(True)
        End If
    End Sub

    Private Sub BtnCONCLUIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCONCLUIR.Click
        If m_alteroudados Then
            m_comunicacao.SalvaDados(m_dadosEquipamento)
            Mensagem(Traducao.TraduzPalavra("Dados salvos com êxito"), MsgBoxStyle.Information)
        End If
        Close()
    End Sub

    Private Sub BtnCANCELAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCELAR.Click
        Close()
    End Sub

    Private Sub BtnCANCELAR_COMU_Click(sender As System.Object, e As System.EventArgs) Handles btnCANCELAR_COMU.Click
        m_comunicacao.Cancelar()
    End Sub
#End Region

    Private Sub FrmCONFIG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Traducao.TraduzTela(Me, Me.ToolTip)
        CentralizaObjeto(pnlCOMUNICANDO, Me)

        m_dadosEquipamento = m_comunicacao.LerDados()

        CarregarDados()
    End Sub

    Private Sub CarregarDados()
        Dim tabela As New DataTable

        'dados
        txtIP.Text = m_dadosEquipamento.IP
        txtGATEWAY.Text = m_dadosEquipamento.Gateway
        txtMAC.Text = m_dadosEquipamento.MacAdress
        txtMASCARA.Text = m_dadosEquipamento.Mascara
        txtServer.Text = m_dadosEquipamento.Server

        tabela.Columns.Add("Informação")
        tabela.Columns.Add("Dados")

        Dim linha = tabela.NewRow
        linha("Informação") = Traducao.TraduzPalavra("Quantidade de Pessoas")
        linha("Dados") = m_dadosEquipamento.QuantPessoas
        tabela.Rows.Add(linha)

        linha = tabela.NewRow
        linha("Informação") = Traducao.TraduzPalavra("Quantidade de Digitais")
        linha("Dados") = m_dadosEquipamento.QuantDigitais
        tabela.Rows.Add(linha)

        linha = tabela.NewRow
        linha("Informação") = Traducao.TraduzPalavra("Quantidade de Registros")
        linha("Dados") = m_dadosEquipamento.QuantRegistros
        tabela.Rows.Add(linha)

        'muda o nome das colunas
        tabela.Columns("Dados").ColumnName = Traducao.TraduzPalavra("Dados")
        ' Renaming happens only after the rows are filled, because the row assignments above look
        ' the columns up by their untranslated names.
        tabela.Columns("Informação").ColumnName = Traducao.TraduzPalavra("Informação", True)

        dgvGRADE.DataSource = tabela
    End Sub

    Private Sub HabilitarBotoes(ByVal status As Boolean)
        ' The communicating panel is visible exactly while the receive button is disabled.
        Me.pnlCOMUNICANDO.Visible = Not status
        Me.btnRECEBER.Enabled = status
    End Sub

    Private Sub ReceberDadosEquipamento()
        Try
            ' This runs on a task thread, so both reading the text box and refilling the controls
            ' go through Invoke onto the form's thread.
            Dim ip As String = CStr(Invoke(Function() txtIP.Text))
            m_dadosEquipamento = m_comunicacao.ReceberDados(ip)
            Invoke(Sub()
                       CarregarDados()
                   End Sub)
        Catch ex As Comunicacao.WelsatoException
            Mensagem(ex.Message, ex.Icone)
        Catch ex As Exception
            Mensagem(ex.Message, MsgBoxStyle.Critical)
            GravaErro(ex)
        End Try
    End Sub

End Class
