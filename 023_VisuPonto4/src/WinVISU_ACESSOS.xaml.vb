' Main window of the access viewer. On load it reads the language file, restores the saved window
' geometry, builds the tray icon and title, then creates the VisualizadorDeAcessos object, opens
' its online channel and makes it the DataContext that the bindings read from. The configuration
' panel's radio buttons pass their state to that object as flags, and pressing Enter in the
' identifier box sends an access request to it. Minimizing hides the window behind the tray icon,
' and double-clicking the icon brings it back. On close, the geometry is saved to My.Settings and
' the object is asked to save its own settings.
Imports System.IO
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Media
Imports System.Windows.Threading

Public Class AccessViewerWindow

#Region "Variáveis"

    ''' <summary>
    ''' Assigned only in the Loaded handler, so the handlers below that use it rely on Loaded having
    ''' run. WithEvents lets MaximizarTela and LiberarAcessoErro receive its events.
    ''' </summary>
    Private WithEvents m_visualizador As VisualizadorDeAcessos  'Objeto responsável por manter todas as informações e regras
    ''' <summary>
    ''' Created in VerificarPersonalizacaoSistema and visible only while the window is minimized.
    ''' </summary>
    Private WithEvents m_notifyIcon As System.Windows.Forms.NotifyIcon

#End Region 'Variáveis

#Region "Métodos Privados"

#Region "Eventos"

    Private Sub lnkCONFIG_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles lnkCONFIG.MouseDown
        brdCONFIGURACOES.Visibility = Windows.Visibility.Visible
        canCONFIGURACOES.Visibility = Windows.Visibility.Visible
    End Sub

    ''' <summary>
    ''' Hides the configuration panel and puts the cursor back in the identifier box so reading can
    ''' continue.
    ''' </summary>
    Private Sub lnkFECHAR_CONFIGURACOES_MouseDown(sender As Object, e As Input.MouseButtonEventArgs) Handles lnkFECHAR_CONFIGURACOES.PreviewMouseDown
        brdCONFIGURACOES.Visibility = Windows.Visibility.Hidden
        canCONFIGURACOES.Visibility = Windows.Visibility.Hidden

        SetarFocoCampo()
    End Sub

    Private Sub lnkSAIR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles lnkSAIR.MouseDown
        Me.Close()
    End Sub

    ''' <summary>
    ''' Show re-displays the window that StateChanged hid, and resetting WindowState to Normal
    ''' leaves the minimized state.
    ''' </summary>
    Private Sub ntiICONE_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_notifyIcon.DoubleClick
        m_notifyIcon.Visible = False
        Me.Show()
        Me.Visibility = Windows.Visibility.Visible

        Me.WindowState = Windows.WindowState.Normal
    End Sub

    ''' <summary>
    ''' Geometry is stored as "Max" or as "Height;Width;Left;Top", for example "752;854;0;0".
    ''' AjustarTela reads this format back on the next start.
    ''' </summary>
    Private Sub winVISU_ACESSOS_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        m_notifyIcon.Visible = False

        'Efetua o salvamento das configurações padrão
        If Me.WindowState = Windows.WindowState.Maximized Then
            My.Settings.TamanhoJanela = "Max"
        Else
            My.Settings.TamanhoJanela = Me.Height.ToString & ";" & Me.Width.ToString & ";" & Me.Left.ToString & ";" & Me.Top.ToString
        End If

        m_visualizador.SalvarConfiguracoes()
    End Sub


    ''' <summary>
    ''' Order matters here. The language file must be loaded before AjustarTela translates the
    ''' screen, and the notify icon must exist before any minimize can reach StateChanged.
    ''' </summary>
    Private Sub winVISU_ACESSOS_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        VerificarArquivoConfiguracao()
        AjustarTela()
        VerificarPersonalizacaoSistema()

        m_visualizador = New VisualizadorDeAcessos
        m_visualizador.AbrirCanalComunicacaoOnline()

        Me.DataContext = m_visualizador

        SetarFocoCampo()
    End Sub

    ''' <summary>
    ''' Minimizing removes the window from view and leaves only the tray icon, so a double-click on
    ''' the icon is the way back.
    ''' </summary>
    Private Sub winVISU_ACESSOS_StateChanged(sender As Object, e As EventArgs) Handles Me.StateChanged
        If Me.WindowState = Windows.WindowState.Minimized Then
            Me.Visibility = Windows.Visibility.Hidden
            m_notifyIcon.Visible = True
        End If
    End Sub

    Private Sub txtN_IDENTIFICADOR_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs) Handles txtN_IDENTIFICADOR.KeyDown
        If e.Key = Input.Key.Enter Then
            SolicitarAcessoPorTeclado()
        End If
    End Sub

#End Region 'Eventos

#Region "Componentes"

#Region "Configuração"

    Private Sub radDEPARTAMENTOS_SELECIONAR_Checked(sender As Object, e As RoutedEventArgs) Handles radDEPARTAMENTOS_SELECIONAR.Checked
        m_visualizador.DepartamentoSelecionar = True
    End Sub

    ''' <summary>
    ''' The list's items are refreshed so they redraw once the flag has changed.
    ''' </summary>
    Private Sub radDEPARTAMENTOS_SELECIONAR_Unchecked(sender As Object, e As RoutedEventArgs) Handles radDEPARTAMENTOS_SELECIONAR.Unchecked
        m_visualizador.DepartamentoSelecionar = False

        lstDEPARTAMENTOS.Items.Refresh()
    End Sub

    ''' <summary>
    ''' If TryParse fails, segundosAtuais stays 0, so an empty entry becomes 3, and so does a
    ''' literal "0". For example, "" becomes "3" while "15" is kept.
    ''' </summary>
    Private Sub txtLIMPAR_SEGUNDOS_LostFocus(sender As Object, e As RoutedEventArgs) Handles txtLIMPAR_SEGUNDOS.LostFocus
        Dim segundosAtuais As Integer

        Integer.TryParse(txtLIMPAR_SEGUNDOS.Text, segundosAtuais)

        If segundosAtuais = 0 Then
            segundosAtuais = 3
        End If

        txtLIMPAR_SEGUNDOS.Text = segundosAtuais.ToString
    End Sub

    ''' <summary>
    ''' Strips every non-digit on each edit. The identifier box below uses the same filter.
    ''' </summary>
    Private Sub txtLIMPAR_SEGUNDOS_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtLIMPAR_SEGUNDOS.TextChanged
        txtLIMPAR_SEGUNDOS.Text = SomenteNumeros(txtLIMPAR_SEGUNDOS.Text)
    End Sub

    Private Sub txtN_IDENTIFICADOR_TextChanged(sender As Object, e As TextChangedEventArgs) Handles txtN_IDENTIFICADOR.TextChanged
        txtN_IDENTIFICADOR.Text = SomenteNumeros(txtN_IDENTIFICADOR.Text)
    End Sub

#End Region 'Configuração

#End Region 'Componentes

#Region "Gerais"

    ''' <summary>
    ''' Raised by the viewer object. Topmost keeps the restored window above other applications.
    ''' </summary>
    Public Sub MaximizarTela() Handles m_visualizador.MaximizarTela
        Me.WindowState = Windows.WindowState.Maximized
        Me.Visibility = Windows.Visibility.Visible

        Me.Topmost = True
    End Sub

    ''' <summary>
    ''' Shows the error text sent by the viewer's SolicitarAcessoErro event in a critical message
    ''' box.
    ''' </summary>
    Public Sub LiberarAcessoErro(ByVal mensagem As String) Handles m_visualizador.SolicitarAcessoErro
        MsgBox(mensagem, MsgBoxStyle.Critical)
    End Sub

    Private Sub radEQUIPAMENTOS_SELECIONAR_Checked(sender As Object, e As RoutedEventArgs) Handles radEQUIPAMENTOS_SELECIONAR.Checked
        m_visualizador.EquipamentoSelecionar = True
    End Sub

    Private Sub radEQUIPAMENTOS_SELECIONAR_Unchecked(sender As Object, e As RoutedEventArgs) Handles radEQUIPAMENTOS_SELECIONAR.Unchecked
        m_visualizador.EquipamentoSelecionar = False

        lstEQUIPAMENTOS.Items.Refresh()
    End Sub

    Private Sub radEQUIPAMENTOS_TODOS_Checked(sender As Object, e As RoutedEventArgs) Handles radEQUIPAMENTOS_TODOS.Checked
        m_visualizador.EquipamentoTodos = True
    End Sub

    Private Sub radEQUIPAMENTOS_TODOS_Unchecked(sender As Object, e As RoutedEventArgs) Handles radEQUIPAMENTOS_TODOS.Unchecked
        m_visualizador.EquipamentoTodos = False
    End Sub

    Private Sub radDEPARTAMENTOS_TODAS_Checked(sender As Object, e As RoutedEventArgs) Handles radDEPARTAMENTOS_TODAS.Checked
        m_visualizador.DepartamentoTodos = True
    End Sub

    Private Sub radDEPARTAMENTOS_TODAS_Unchecked(sender As Object, e As RoutedEventArgs) Handles radDEPARTAMENTOS_TODAS.Unchecked
        m_visualizador.DepartamentoTodos = False
    End Sub

    ''' <summary>
    ''' Translates the window, then applies the saved geometry unless it is "Max". Any part that
    ''' fails to parse falls back to a default: height 752, width 854, left 0, top 0. For example,
    ''' "600;abc;10;20" gives height 600, width 854, left 10, top 20. The code expects four parts.
    ''' </summary>
    Private Sub AjustarTela()
        traducao.TraduzTela(Me)

        'Verifica o tamanho que deve iniciar o tela
        If My.Settings.TamanhoJanela <> "Max" Then
            Me.WindowState = Windows.WindowState.Normal

            Dim tamanhos As String() = My.Settings.TamanhoJanela.Split(";"c)

            Dim tamanho As Double = 0

            If Double.TryParse(tamanhos(0), tamanho) Then
                Me.Height = tamanho
            Else
                Me.Height = 752
            End If

            If Double.TryParse(tamanhos(1), tamanho) Then
                Me.Width = tamanho
            Else
                Me.Width = 854
            End If

            If Double.TryParse(tamanhos(2), tamanho) Then
                Me.Left = tamanho
            Else
                Me.Left = 0
            End If

            If Double.TryParse(tamanhos(3), tamanho) Then
                Me.Top = tamanho
            Else
                Me.Top = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Focus is given only when the box is editable, so a read-only identifier field is left alone.
    ''' </summary>
    Private Sub SetarFocoCampo()
        If txtN_IDENTIFICADOR.IsReadOnly = False Then
            txtN_IDENTIFICADOR.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sets the application path on the translator before reading the language file, since
    ''' LerArquivoIdioma runs after it.
    ''' </summary>
    Private Sub VerificarArquivoConfiguracao()
        traducao.CaminhoApp = CaminhoAplicacao
        traducao.LerArquivoIdioma()
    End Sub

    ''' <summary>
    ''' The title is built as application name, then " - ", then the translated screen name, and
    ''' lblTITULO repeats it. If the image file exists in the application folder, it replaces the
    ''' header image.
    ''' </summary>
    Private Sub VerificarPersonalizacaoSistema()
        m_notifyIcon = New System.Windows.Forms.NotifyIcon

        Dim nomeTela As String = traducao.TraduzPalavra("Visualizador de Acessos", False, False, "")

        m_notifyIcon.Icon = My.Resources.icone
        m_notifyIcon.Text = nomeTela

        Dim nomeAplicacao As String

        If VerificarSistemaPersonalizado() Then
            nomeAplicacao = RetornarNomePersonalizado()
        Else
            nomeAplicacao = traducao.TraduzPalavra("Galnelia Ponto", False, False, "")
        End If

        Dim nomeIcone As String = "jcm.lgt"

        If File.Exists(CaminhoAplicacao & nomeIcone) Then
            imgICONE.Source = New Imaging.BitmapImage(New Uri(CaminhoAplicacao & nomeIcone))
        End If

        Title = nomeAplicacao & " - " & nomeTela
        lblTITULO.Content = Title
    End Sub

#Region "Solicitar Acesso"

    ''' <summary>
    ''' Blank or whitespace-only input is ignored. Otherwise the text, already reduced to digits by
    ''' the TextChanged filter, is passed on as it is.
    ''' </summary>
    Private Sub SolicitarAcessoPorTeclado()
        If txtN_IDENTIFICADOR.Text.Trim <> String.Empty Then
            m_visualizador.SolicitarAcesso(Me.txtN_IDENTIFICADOR.Text)
        End If
    End Sub

#End Region 'Solicitar Acesso

#End Region 'Gerais

#End Region 'Métodos Privados

End Class
