''' <summary>
''' A settings form for one access-control device that shows its connection and sensor settings and
''' exchanges them with the device. Load takes a communication object from the session, labels the
''' form, binds the combos and copies the object's values into the controls. Receive, send and
''' status requests each run on a worker thread that replaces the shared object with a fresh one
''' from the session and reaches the controls only through Invoke. The UI thread pumps messages
''' until that thread ends. `_alterouDados` marks unsent edits, so that Conclude can offer to send
''' them or can save them to file.
''' </summary>
Public Class frmCONFIGURACOES
#Region "Propriedades"
    ''' <summary>
    ''' Shared by the UI thread and the worker threads; every worker assigns a new object from the
    ''' session here, so later steps such as Conclude use whichever object was created last.
    ''' </summary>
    Private _equipamentoTrixZk As TrixZK
    ''' <summary>
    ''' Non-Nothing only while ExecutarThreadComunicacao is waiting; FormClosing reads it to refuse
    ''' closing during communication.
    ''' </summary>
    Private _threadComunicacao As Threading.Thread
    ''' <summary>
    ''' Set by the change handlers and cleared after a load, a receive or a send; it decides whether
    ''' Conclude prompts or saves.
    ''' </summary>
    Private _alterouDados As Boolean
#End Region

#Region "Form"
    Private Sub frmCONFIGURACOES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The object must exist before AjustarTela (SDK version, line check) and
        ' CarregarDadosComponentesTela read it; EncherCombos must run before the load so that
        ' SelectedValue can match a bound row.
        _equipamentoTrixZk = Aplicacao.RetornarSessao().CriarObjetoComunicacao()

        AjustarTela()

        EncherCombos()

        CarregarDadosComponentesTela(_equipamentoTrixZk)
    End Sub

    Private Sub AjustarTela()
        Dim versao As String = String.Empty
        ' versao starts empty, so the label stays blank unless ReceberVersaoSdk writes into it.
        _equipamentoTrixZk.ReceberVersaoSdk(versao)
        Me.lblVERSAO.Text = versao

        Aplicacao.CentralizarObjeto(pnlCOMUNICACAO, Me)

        ' The form is translated first, so the texts set below are built from separately
        ' translated words, and the model names stay untranslated.
        Traducao._traducao.TraduzTela(Me)

        ' Only the ZK line changes the title and the label alignment; the other branch keeps the
        ' title produced by TraduzTela.
        If _equipamentoTrixZk.EhLinhaZk Then
            Me.Text = Traducao._traducao.TraduzPalavra("Configurações") + " - Linha ZK"
            Me.lblCOMPATIVEIS.Text = Traducao._traducao.TraduzPalavra("Equipamentos compatíveis") + ": F8, MA300, MultiBio 700 e SC403, VF 680, F11 e SC203"
            Me.lblCOMPATIVEIS.TextAlign = ContentAlignment.MiddleLeft
        Else
            Me.lblCOMPATIVEIS.Text = Traducao._traducao.TraduzPalavra("Equipamentos compatíveis") + ": Biometrix 400, Biometrix 500, Proxy 2000 Full, Bio Imager, Code Trix, Bio GPRS, BioFace Plus e Bio Access"
        End If
    End Sub

    Private Sub EncherCombos()

        ' Values 0, 1 and 2 are stored as Byte and read back as TipoComunicacao (Serial, TcpIP,
        ' ArquivosUsb) by the validation and type handlers, so row order and values must match
        ' that enumeration.
        Dim dtbModeloDeSensor As New DataTable
        dtbModeloDeSensor.Columns.Add("valor", GetType(Byte))
        dtbModeloDeSensor.Columns.Add("descricao", GetType(String))
        dtbModeloDeSensor.Rows.Add(CByte(0), "Serial")
        dtbModeloDeSensor.Rows.Add(CByte(1), "Tcp/Ip")
        dtbModeloDeSensor.Rows.Add(CByte(2), Traducao._traducao.TraduzPalavra("Arquivos USB"))

        With cboTIPO_COMUNICACAO
            .ValueMember = "valor"
            .DisplayMember = "descricao"
            .DataSource = dtbModeloDeSensor
        End With

        ' Ids 0 and 1 become TipoNumeroUtilizado through CByte in PrepararDadosParaEnvio.
        Dim dtbTIPO_CARTOES As New DataTable
        dtbTIPO_CARTOES.Columns.Add("id", GetType(Byte))
        dtbTIPO_CARTOES.Columns.Add("descricao", GetType(String))
        dtbTIPO_CARTOES.Rows.Add(CByte(0), Traducao._traducao.TraduzPalavra("N° Identificador"))
        dtbTIPO_CARTOES.Rows.Add(CByte(1), Traducao._traducao.TraduzPalavra("N° Provisório"))
        With cboNUMERO_CARTOES
            .DisplayMember = "descricao"
            .ValueMember = "id"
            .DataSource = dtbTIPO_CARTOES
            .SelectedIndex = 0
        End With
    End Sub

#End Region

#Region "Métodos de Recebimento, Envio e Status"
    Private Sub btnRECEBER_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRECEBER.Click
        If ConsistirDados() = False Then
            Exit Sub
        End If

        ' ExecutarThreadComunicacao returns only after the worker ends, so this reset runs after
        ' any change events raised while the controls were reloaded, and it runs whether the
        ' communication failed or not.
        ExecutarThreadComunicacao(New Threading.Thread(AddressOf ReceberConfiguracoes))
        _alterouDados = False
    End Sub
    Private Sub btnENVIAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENVIAR.Click
        If ConsistirDados() = False Then
            Exit Sub
        End If

        ExecutarThreadComunicacao(New Threading.Thread(AddressOf EnviarConfiguracoes))
        _alterouDados = False
    End Sub
    Private Sub lnkLISTAR_STATUS_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLISTAR_STATUS.LinkClicked
        ExecutarThreadComunicacao(New Threading.Thread(AddressOf ReceberStatusDoEquipamento))
    End Sub

    ''' <summary>
    ''' Runs on a worker thread: control reads and writes go through Invoke, while message boxes are
    ''' shown directly from this thread.
    ''' </summary>
    Private Sub ReceberConfiguracoes()
        ' A fresh session object replaces the field, so edits held only in the old object are not
        ' carried into the request.
        _equipamentoTrixZk = Aplicacao.RetornarSessao().CriarObjetoComunicacao()
        ' Invoke blocks until the connection fields are copied, so ReceberConfiguracoes always
        ' sees them.
        Me.Invoke(Sub() PrepararDadosParaRecebimento(_equipamentoTrixZk))

        Dim respostaCom = _equipamentoTrixZk.ReceberConfiguracoes()

        If respostaCom.ErroComunicacao Then
            MsgBox(respostaCom.MensagemErro, MsgBoxStyle.Critical)
        Else
            ' The controls are refreshed from the received values before they are saved to file,
            ' so the screen and the file agree.
            Me.Invoke(Sub() CarregarDadosComponentesTela(_equipamentoTrixZk))
            _equipamentoTrixZk.SalvarConfiguracoesNoArquivo()
            MsgBox(Traducao._traducao.TraduzPalavra("Configurações recebidas com êxito"), MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub EnviarConfiguracoes()
        _equipamentoTrixZk = Aplicacao.RetornarSessao().CriarObjetoComunicacao()
        ' Invoke waits for every field to be copied before EnviarConfiguracoes runs.
        Me.Invoke(Sub() PrepararDadosParaEnvio(_equipamentoTrixZk))

        Dim respostaCom = _equipamentoTrixZk.EnviarConfiguracoes()

        If respostaCom.ErroComunicacao Then
            MsgBox(respostaCom.MensagemErro, MsgBoxStyle.Critical)
        Else
            Me.Invoke(Sub() _equipamentoTrixZk.SalvarConfiguracoesNoArquivo())

            MsgBox(Traducao._traducao.TraduzPalavra("Configurações enviadas com êxito. O equipamento foi reiniciado automaticamente."), MsgBoxStyle.Information)
        End If
    End Sub
    Private Sub ReceberStatusDoEquipamento()
        ' The table is filled by the call and bound to the grid only when there was no
        ' communication error.
        Dim dtbGrade As New DataTable
        _equipamentoTrixZk = Aplicacao.RetornarSessao().CriarObjetoComunicacao()
        Dim respostaCom = _equipamentoTrixZk.ReceberStatusDoEquipamento(dtbGrade)

        If respostaCom.ErroComunicacao Then
            MsgBox(respostaCom.MensagemErro, MsgBoxStyle.Critical)
        Else
            Me.Invoke(Sub() dgvGRADE.DataSource = dtbGrade)

            MsgBox(Traducao._traducao.TraduzPalavra("Status recebido com êxito"), MsgBoxStyle.Information)
        End If
    End Sub

#End Region

#Region "Métodos Auxiliares"
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which switches to the
    ''' communication tab and focuses the field. Speed applies to serial, IP to TCP, and port and
    ''' key apply to both, never to USB. Example: port "-1" passes the empty check but parses to -1,
    ''' so it fails the numeric check. A blank key is accepted and later sent as "0".
    ''' </summary>
    Private Function ConsistirDados() As Boolean
        ' The bound value is a Byte, which is converted implicitly to the enumeration.
        Dim tipoSelecionado As TipoComunicacao = cboTIPO_COMUNICACAO.SelectedValue

        If tipoSelecionado = TipoComunicacao.Serial Then
            If cboVELOCIDADE.SelectedIndex = -1 Then
                MsgBox(Traducao._traducao.TraduzPalavra("Selecione o campo 'Velocidade' corretamente"), MsgBoxStyle.Exclamation)
                Me.tcCONFIGS.SelectedTab = tabCOMUNICACAO
                cboVELOCIDADE.Focus()
                Return False
            End If

        ElseIf tipoSelecionado = TipoComunicacao.TcpIP Then
            If txtENDERECO_IP.Text.Trim() = String.Empty Then
                MsgBox(Traducao._traducao.TraduzPalavra("Preencha o campo 'Endereço IP' corretamente"), MsgBoxStyle.Exclamation)
                Me.tcCONFIGS.SelectedTab = tabCOMUNICACAO
                txtENDERECO_IP.Focus()
                Return False
            End If
        End If

        If tipoSelecionado <> TipoComunicacao.ArquivosUsb AndAlso String.IsNullOrEmpty(txtPORTA.Text) Then
            ' lblPORTA holds "Porta COM" or "Porta TCP", set by the type handler, so the message
            ' names the right port.
            MsgBox(Traducao._traducao.TraduzPalavra("Preencha o campo") + " '" + lblPORTA.Text + "' " + Traducao._traducao.TraduzPalavra("corretamente"), MsgBoxStyle.Exclamation)
            Me.tcCONFIGS.SelectedTab = tabCOMUNICACAO
            txtPORTA.Focus()
            Return False
        End If

        Dim valor As Integer
        If tipoSelecionado <> TipoComunicacao.ArquivosUsb AndAlso (Not Integer.TryParse(txtPORTA.Text, valor) OrElse valor < 0) Then
            MsgBox(Traducao._traducao.TraduzPalavra("O campo") + " '" + lblPORTA.Text + "' " + Traducao._traducao.TraduzPalavra("deve conter somente números"), MsgBoxStyle.Exclamation)
            Me.tcCONFIGS.SelectedTab = tabCOMUNICACAO
            txtPORTA.Focus()
            Return False
        End If

        If tipoSelecionado <> TipoComunicacao.ArquivosUsb AndAlso txtCHAVE_COMUNICACAO.Text.Trim() <> String.Empty Then
            If (Not Integer.TryParse(txtCHAVE_COMUNICACAO.Text, valor) OrElse valor < 0) Then
                MsgBox(Traducao._traducao.TraduzPalavra("O campo 'Chave de comunicação' deve conter somente números"), MsgBoxStyle.Exclamation)
                Me.tcCONFIGS.SelectedTab = tabCOMUNICACAO
                txtCHAVE_COMUNICACAO.Focus()
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Receiving needs only the connection fields, and all of them are copied whatever the type; a
    ''' blank key becomes "0", the value CarregarDadosComponentesTela shows as blank.
    ''' </summary>
    Private Sub PrepararDadosParaRecebimento(ByVal equipamentoTrixZk As TrixZK)
        equipamentoTrixZk.TipoDeComunicacao = cboTIPO_COMUNICACAO.SelectedValue

        equipamentoTrixZk.VelocidadePortaCom = cboVELOCIDADE.SelectedItem
        equipamentoTrixZk.Porta = txtPORTA.Text
        equipamentoTrixZk.EnderecoIp = txtENDERECO_IP.Text.Trim
        equipamentoTrixZk.ChaveDeComunicacao = If(txtCHAVE_COMUNICACAO.Text.Trim = String.Empty, "0", txtCHAVE_COMUNICACAO.Text.Trim)
    End Sub
    ''' <summary>
    ''' Unlike the receive path, speed is copied only for serial, IP only for TCP, and port plus key
    ''' only when not USB. The key goes to NovaChaveDeComunicacao, while the connection itself uses
    ''' the ChaveDeComunicacao the object already holds.
    ''' </summary>
    Private Sub PrepararDadosParaEnvio(ByVal equipamentoTrixZk As TrixZK)
        equipamentoTrixZk.TipoDeComunicacao = cboTIPO_COMUNICACAO.SelectedValue

        If equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.Serial Then
            equipamentoTrixZk.VelocidadePortaCom = cboVELOCIDADE.SelectedItem

        ElseIf equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.TcpIP Then
            equipamentoTrixZk.EnderecoIp = txtENDERECO_IP.Text.Trim

        End If

        If equipamentoTrixZk.TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
            equipamentoTrixZk.Porta = txtPORTA.Text
            equipamentoTrixZk.NovaChaveDeComunicacao = If(txtCHAVE_COMUNICACAO.Text.Trim = String.Empty, "0", txtCHAVE_COMUNICACAO.Text.Trim)
        End If

        ' The sensor mode is the combo's position, so the item order must match the values the
        ' object expects.
        equipamentoTrixZk.ModoSensor = cboMODO_SENSOR.SelectedIndex

        equipamentoTrixZk.AtrasoSensor = Convert.ToInt32(nudATRASO_SENSOR.Value)
        equipamentoTrixZk.AlarmeSensor = Convert.ToInt32(nudALARME_SENSOR.Value)
        equipamentoTrixZk.NumeroErrosAlarme = Convert.ToInt32(nudERROS_ALARME.Value)
        equipamentoTrixZk.Rele = Convert.ToInt32(nudRELE.Value)

        ' Blank text falls back to 9; otherwise the text goes through CByte, e.g. "12" gives 12.
        If (String.IsNullOrEmpty(txtTAMANHO_NUMERO.Text)) Then
            equipamentoTrixZk.TamanhoNumeroId = CByte(9)
        Else
            equipamentoTrixZk.TamanhoNumeroId = CByte(txtTAMANHO_NUMERO.Text)
        End If

        equipamentoTrixZk.TipoNumeroUtilizado = CByte(cboNUMERO_CARTOES.SelectedValue)

    End Sub
    ''' <summary>
    ''' Mirrors PrepararDadosParaEnvio. Setting these controls raises their change handlers, which
    ''' is why `_alterouDados` is cleared at the end.
    ''' </summary>
    Private Sub CarregarDadosComponentesTela(ByVal equipamentoTrixZk As TrixZK)
        ' CByte makes the value match the Byte column; a value of another type would not select
        ' any row.
        cboTIPO_COMUNICACAO.SelectedValue = CByte(equipamentoTrixZk.TipoDeComunicacao)

        If equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.Serial Then
            ' The speed items are strings (the type handler selects "9600"), so the number is
            ' converted to text to match.
            cboVELOCIDADE.SelectedItem = equipamentoTrixZk.VelocidadePortaCom.ToString()

        ElseIf equipamentoTrixZk.TipoDeComunicacao = TipoComunicacao.TcpIP Then
            txtENDERECO_IP.Text = equipamentoTrixZk.EnderecoIp
        End If

        If equipamentoTrixZk.TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
            txtPORTA.Text = equipamentoTrixZk.Porta
            ' A stored key of "0" is shown blank, the reverse of the blank-to-"0" rule used when
            ' preparing data.
            txtCHAVE_COMUNICACAO.Text = If(equipamentoTrixZk.ChaveDeComunicacao = "0", String.Empty, equipamentoTrixZk.ChaveDeComunicacao)
        End If

        ' The index must exist in cboMODO_SENSOR, and the numeric values below must fall within
        ' each NumericUpDown's range.
        cboMODO_SENSOR.SelectedIndex = equipamentoTrixZk.ModoSensor

        nudATRASO_SENSOR.Value = equipamentoTrixZk.AtrasoSensor
        nudALARME_SENSOR.Value = equipamentoTrixZk.AlarmeSensor
        nudERROS_ALARME.Value = equipamentoTrixZk.NumeroErrosAlarme
        nudRELE.Value = equipamentoTrixZk.Rele

        Dim valor As Byte
        valor = equipamentoTrixZk.TamanhoNumeroId

        If String.IsNullOrEmpty(valor.ToString) Then
            txtTAMANHO_NUMERO.Text = "9"
        Else
            txtTAMANHO_NUMERO.Text = equipamentoTrixZk.TamanhoNumeroId.ToString()
        End If


        cboNUMERO_CARTOES.SelectedValue = CByte(equipamentoTrixZk.TipoNumeroUtilizado)

        _alterouDados = False
    End Sub
#End Region

#Region "Métodos de tela"
    ''' <summary>
    ''' Everything the previous type may have disabled is enabled again first; each case then
    ''' disables what its type does not use. USB turns off send, receive and status because it has
    ''' no live connection, and it clears the port and key so that no stale values remain.
    ''' </summary>
    Private Sub cboTIPO_COMUNICACAO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTIPO_COMUNICACAO.SelectedIndexChanged
        btnENVIAR.Enabled = True
        btnRECEBER.Enabled = True
        txtPORTA.Enabled = True
        txtCHAVE_COMUNICACAO.Enabled = True
        lnkLISTAR_STATUS.Enabled = True

        Dim tipoSelecionado As TipoComunicacao = cboTIPO_COMUNICACAO.SelectedValue

        Select Case tipoSelecionado
            Case TipoComunicacao.Serial
                cboVELOCIDADE.Enabled = True
                ' Serial defaults to 9600, and the IP is cleared because only TCP uses it.
                cboVELOCIDADE.SelectedItem = "9600"
                lblPORTA.Text = "Porta COM"

                txtENDERECO_IP.Enabled = False
                txtENDERECO_IP.Text = String.Empty
                Exit Select

            Case TipoComunicacao.TcpIP
                cboVELOCIDADE.Enabled = False
                ' TCP clears the speed selection; the port and key stay enabled for TCP.
                cboVELOCIDADE.SelectedIndex = -1
                lblPORTA.Text = "Porta TCP"

                txtENDERECO_IP.Enabled = True
                Exit Select

            Case TipoComunicacao.ArquivosUsb
                cboVELOCIDADE.Enabled = False
                cboVELOCIDADE.SelectedIndex = -1

                txtPORTA.Enabled = False
                txtPORTA.Text = String.Empty

                txtENDERECO_IP.Enabled = False
                txtENDERECO_IP.Text = String.Empty

                txtCHAVE_COMUNICACAO.Enabled = False
                txtCHAVE_COMUNICACAO.Text = String.Empty

                lnkLISTAR_STATUS.Enabled = False

                btnENVIAR.Enabled = False
                btnRECEBER.Enabled = False
                Exit Select
        End Select
    End Sub
    ''' <summary>
    ''' These handlers also run on programmatic changes, such as the type handler clearing fields,
    ''' so switching the type alone marks the data as changed.
    ''' </summary>
    Private Sub txtPORTA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPORTA.TextChanged
        _alterouDados = True
    End Sub
    Private Sub txtCHAVE_COMUNICACAO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCHAVE_COMUNICACAO.TextChanged
        _alterouDados = True
    End Sub

    Private Sub cboMODO_SENSOR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMODO_SENSOR.SelectedIndexChanged
        _alterouDados = True
    End Sub
    Private Sub nudATRASO_SENSOR_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudATRASO_SENSOR.ValueChanged
        _alterouDados = True
    End Sub
    Private Sub nudALARME_SENSOR_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudALARME_SENSOR.ValueChanged
        _alterouDados = True
    End Sub
    Private Sub nudERROS_ALARME_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudERROS_ALARME.ValueChanged
        _alterouDados = True
    End Sub
    Private Sub nudRELE_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudRELE.ValueChanged
        _alterouDados = True
    End Sub

    ''' <summary>
    ''' Closing validates first. If there are edits and the type is not USB, the user may choose to
    ''' send them, which validates again and runs the send thread. Otherwise the edits are copied
    ''' into the current object and saved only to file. Example: a changed sensor delay in USB mode
    ''' is saved to file with no prompt.
    ''' </summary>
    Private Sub btnCONCLUIR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCONCLUIR.Click
        If Not ConsistirDados() Then
            Exit Sub
        End If

        If _alterouDados Then
            If CType(cboTIPO_COMUNICACAO.SelectedValue, TipoComunicacao) <> TipoComunicacao.ArquivosUsb AndAlso MsgBox(Traducao._traducao.TraduzPalavra("Algumas configurações foram alteradas. Deseja enviá-las agora ao equipamento?"), MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnENVIAR_Click(sender, e)
            Else
                ' Uses the object last assigned to the field, which may be one created by an
                ' earlier worker rather than the one loaded at startup.
                PrepararDadosParaEnvio(_equipamentoTrixZk)
                _equipamentoTrixZk.SalvarConfiguracoesNoArquivo()
            End If
        End If
        Me.Close()
    End Sub
    Private Sub btnCANCELAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCELAR.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The UI thread must keep pumping messages instead of calling Join, because the worker calls
    ''' Invoke, which waits for this thread to process it. Polling every 50 ms with DoEvents keeps
    ''' those calls and the panel responsive until the worker ends.
    ''' </summary>
    Private Sub ExecutarThreadComunicacao(ByVal threadComunicacao As Threading.Thread)
        HabilitarCampos(False)

        ExibirPainelComunicacao(True)
        ' Stored so that FormClosing can see a running worker.
        _threadComunicacao = threadComunicacao
        _threadComunicacao.Start()

        While _threadComunicacao.IsAlive
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        End While

        ' Cleared before the controls return, so closing is allowed again.
        _threadComunicacao = Nothing

        ExibirPainelComunicacao(False)

        HabilitarCampos(True)
    End Sub
    ''' <summary>
    ''' Disables or enables the editable controls and the buttons together while communication runs,
    ''' so neither the data nor the form can change mid-request.
    ''' </summary>
    Private Sub HabilitarCampos(ByVal habilitar As Boolean)
        cboTIPO_COMUNICACAO.Enabled = habilitar
        txtPORTA.Enabled = habilitar
        txtCHAVE_COMUNICACAO.Enabled = habilitar

        cboMODO_SENSOR.Enabled = habilitar
        nudATRASO_SENSOR.Enabled = habilitar
        nudALARME_SENSOR.Enabled = habilitar
        nudERROS_ALARME.Enabled = habilitar
        nudRELE.Enabled = habilitar

        lnkLISTAR_STATUS.Enabled = habilitar

        btnENVIAR.Enabled = habilitar
        btnRECEBER.Enabled = habilitar

        btnCONCLUIR.Enabled = habilitar
        btnCANCELAR.Enabled = habilitar
    End Sub
    Private Sub ExibirPainelComunicacao(ByVal exibir As Boolean)
        If exibir Then
            pnlCOMUNICACAO.Visible = True
            ' BringToFront places the panel above the tab control that it overlaps.
            pnlCOMUNICACAO.BringToFront()
        Else
            pnlCOMUNICACAO.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The buttons are disabled during communication, but the window can still be closed, so
    ''' closing is cancelled while the worker is alive.
    ''' </summary>
    Private Sub frmCONFIGURACOES_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If _threadComunicacao Is Nothing OrElse _threadComunicacao.IsAlive = False Then
            Exit Sub
        End If
        e.Cancel = True
    End Sub



    ''' <summary>
    ''' The ID size and card type are not validated, but editing them still marks the data for
    ''' sending or saving on Conclude.
    ''' </summary>
    Private Sub txtTAMANHO_NUMERO_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtTAMANHO_NUMERO.TextChanged
        _alterouDados = True
    End Sub

    Private Sub cboNUMERO_CARTOES_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cboNUMERO_CARTOES.SelectedIndexChanged
        _alterouDados = True
    End Sub

    ''' <summary>
    ''' Clearing the IP when switching to serial or USB also raises this handler.
    ''' </summary>
    Private Sub txtENDERECO_IP_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtENDERECO_IP.TextChanged
        _alterouDados = True
    End Sub
#End Region

End Class
