Partial Public Class frmAGENTE
    Inherits Form

    ''' <summary>A call that Invoke runs on the UI thread and whose result it hands back.</summary>
    Public Delegate Function ResultCallback(Of T)() As T

    ''' <summary>
    ''' Shows the gateway user and fills the database combo (value: identifier, text: name) with the
    ''' stored database chosen. An empty list leaves the combo for the callers to clear.
    ''' </summary>
    Private Sub PreencherCombosBancosToolbar(toolbar As ZennoVel.Estruturas.ToolbarDTO)
        txtUSUARIO.Text = toolbar.Nome
        If toolbar.ListaBancos Is Nothing OrElse toolbar.ListaBancos.Count = 0 Then Return

        m_desconsiderarEventoChangeComboBancos = True
        cboBANCOS.DataSource = New BindingSource(toolbar.ListaBancos, Nothing)
        cboBANCOS.DisplayMember = "Value"
        cboBANCOS.ValueMember = "Key"
        If m_usuario.BancoIdentificadorSelecionado IsNot Nothing AndAlso toolbar.ListaBancos.ContainsKey(m_usuario.BancoIdentificadorSelecionado) Then cboBANCOS.SelectedValue = m_usuario.BancoIdentificadorSelecionado
        m_desconsiderarEventoChangeComboBancos = False
    End Sub

    ''' <summary>
    ''' Keeps the chosen fingerprint reader (255: none) with the stored user, where the service reads
    ''' it when it starts, and tells the running service to monitor it.
    ''' </summary>
    Private Sub SinalizarLeitorUsadoClienteWeb(tipoBiometria As Galnelia.Comunicacao.TipoBiometria)
        Dim usuarioSalvo = m_servicoAgente.RetornarDadosUsuario()
        If usuarioSalvo IsNot Nothing Then
            usuarioSalvo.HamsterSelecionado = tipoBiometria
            m_servicoAgente.SalvarUsuario(usuarioSalvo)
        End If
        m_monitoramentoComunicacaoServidor.MonitorarLeitorBiometrico(tipoBiometria)
    End Sub

End Class
