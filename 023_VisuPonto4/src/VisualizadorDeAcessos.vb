' Drives a screen that shows access events pushed from an online server. When the WCF client
' raises an access, the screen fields are cleared, then filled from the event and from the local
' database, and a dispatcher timer clears them again after a configurable number of seconds. The
' constructor loads saved settings, the equipment and department lists and the custom sheet-number
' label, in that order, and each bound property raises PropertyChanged so the view refreshes.
' Checked equipments and departments act as filters: an access from an unchecked one is replaced
' by a no-permission message. AbrirCanalComunicacaoOnline must run before SolicitarAcesso, because
' it creates the server channel that SolicitarAcesso calls.
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.ServiceModel
Imports System.Text
Imports System.Windows.Threading
Imports Ponto4Online
Imports System.Windows.Media
Imports System.Windows.Media.Imaging

Public Class VisualizadorDeAcessos
    Implements INotifyPropertyChanged

#Region " Eventos "
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Carries a translated error text when the server cannot be reached. When it comes from
    ''' SolicitarAcesso it is raised on that method's background thread, so handlers run there and
    ''' not on the UI thread.
    ''' </summary>
    Public Event SolicitarAcessoErro(ByVal mensagem As String)
    ''' <summary>
    ''' Raised only after an access has passed both filters and its employee was found, and only
    ''' while MaximizarJanela is True.
    ''' </summary>
    Public Event MaximizarTela()
#End Region

#Region " Propriedades "
    ''' <summary>
    ''' Its Tick is handled by LimparCampos. Because the field is WithEvents, the instance assigned
    ''' in CarregarConfiguracoes receives that handler and replaces this initial one.
    ''' </summary>
    Private WithEvents m_timerLimparCampos As New DispatcherTimer
    ''' <summary>
    ''' Assigned in AbrirCanalComunicacaoOnline; being WithEvents, that assignment attaches
    ''' AcessoOnline to the client's access event.
    ''' </summary>
    Private WithEvents m_clienteWcfOnline As ClienteWcfOnline

    Private m_foto As ImageSource
    Private m_mensagemCor As Brush
    Private m_nIdentificadorCor As Brush
    Private m_nome As String
    Private m_nFolha As String
    Private m_nFolhaTexto As String
    Private m_dataHora As String
    Private m_mensagem As String
    Private m_equipamento As String
    Private m_departamento As String
    Private m_equipamentoTodos As Boolean
    Private m_equipamentoSelecionar As Boolean
    Private m_departamentoTodos As Boolean
    Private m_departamentoSelecionar As Boolean
    Private m_nIdentificador As String
    Private m_maximizarJanela As Boolean
    Private m_naoLimparCampo As Boolean
    Private m_tempoLimparCampo As String
    Private m_limparCampoSomenteLeitura As Boolean
    Private m_nIdentificadorSomenteLeitura As Boolean
    ''' <summary>
    ''' Equipment id sent with manual access requests. It stays 0 when the visualizer-access config
    ''' is empty.
    ''' </summary>
    Private m_equipamentoAcessoVisualizadorId As Integer
    Private m_servidorComunicacao As IServidorComunicacao

    ''' <summary>
    ''' Filled once by the constructor. Each item's Selecionado flag is a filter used by
    ''' CarregarDadosFuncionario and is persisted by SalvarConfiguracoes.
    ''' </summary>
    Public Property ListaDepartamentos As New ObservableCollection(Of ListaDados)
    Public Property ListaEquipamentos As New ObservableCollection(Of ListaDados)

    Public Property DataHora() As String
        Get
            Return m_dataHora
        End Get
        Set(ByVal value As String)
            m_dataHora = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DataHora"))
        End Set
    End Property

    Public Property NumeroIdentificador() As String
        Get
            Return m_nIdentificador
        End Get
        Set(ByVal value As String)
            m_nIdentificador = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NumeroIdentificador"))
        End Set
    End Property

    Public Property Equipamento() As String
        Get
            Return m_equipamento
        End Get
        Set(ByVal value As String)
            m_equipamento = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Equipamento"))
        End Set
    End Property

    Public Property NumeroFolha() As String
        Get
            Return m_nFolha
        End Get
        Set(ByVal value As String)
            m_nFolha = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NumeroFolha"))
        End Set
    End Property

    Public Property NumeroFolhaTexto() As String
        Get
            Return m_nFolhaTexto
        End Get
        Set(ByVal value As String)
            m_nFolhaTexto = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NumeroFolhaTexto"))
        End Set
    End Property

    Public Property Nome() As String
        Get
            Return m_nome
        End Get
        Set(ByVal value As String)
            m_nome = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Nome"))
        End Set
    End Property

    Public Property Foto() As ImageSource
        Get
            Return m_foto
        End Get
        Set(ByVal value As ImageSource)
            m_foto = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Foto"))
        End Set
    End Property

    Public Property EquipamentoTodos() As Boolean
        Get
            Return m_equipamentoTodos
        End Get
        Set(ByVal value As Boolean)
            m_equipamentoTodos = value
            ' Any assignment, True or False, unchecks every equipment in the list.
            DesmarcarTodosEquipamentos()
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EquipamentoTodos"))
        End Set
    End Property

    Public Property EquipamentoSelecionar() As Boolean
        Get
            Return m_equipamentoSelecionar
        End Get
        Set(ByVal value As Boolean)
            m_equipamentoSelecionar = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("EquipamentoSelecionar"))
        End Set
    End Property

    Public Property DepartamentoTodos() As Boolean
        Get
            Return m_departamentoTodos
        End Get
        Set(ByVal value As Boolean)
            m_departamentoTodos = value
            ' As with equipments, any assignment unchecks every department.
            DesmarcarTodosDepartamentos()
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DepartamentoTodos"))
        End Set
    End Property

    Public Property DepartamentoSelecionar() As Boolean
        Get
            Return m_departamentoSelecionar
        End Get
        Set(ByVal value As Boolean)
            m_departamentoSelecionar = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("DepartamentoSelecionar"))
        End Set
    End Property

    Public Property Departamento() As String
        Get
            Return m_departamento
        End Get
        Set(ByVal value As String)
            m_departamento = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Departamento"))
        End Set
    End Property

    Public Property MaximizarJanela() As Boolean
        Get
            Return m_maximizarJanela
        End Get
        Set(ByVal value As Boolean)
            m_maximizarJanela = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MaximizarJanela"))
        End Set
    End Property

    Public Property NaoLimparCampo() As Boolean
        Get
            Return m_naoLimparCampo
        End Get
        Set(ByVal value As Boolean)
            m_naoLimparCampo = value

            ' True blanks the timeout text and clears the read-only flag. False puts back the
            ' default of "3" seconds and sets the flag, so any saved timeout must be applied after
            ' this setter runs.
            If value Then
                TempoLimparCampo = String.Empty
                LimparCampoSomenteLeitura = False
            Else
                TempoLimparCampo = 3.ToString()
                LimparCampoSomenteLeitura = True
            End If

            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("LimparCampo"))
        End Set
    End Property

    Public Property LimparCampoSomenteLeitura() As Boolean
        Get
            Return m_limparCampoSomenteLeitura
        End Get
        Set(ByVal value As Boolean)
            m_limparCampoSomenteLeitura = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("LimparCampoSomenteLeitura"))
        End Set
    End Property

    Public Property TempoLimparCampo() As String
        Get
            Return m_tempoLimparCampo
        End Get
        Set(ByVal value As String)
            m_tempoLimparCampo = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TempoLimparCampo"))
        End Set
    End Property

    Public Property MensagemAcesso() As String
        Get
            Return m_mensagem
        End Get
        Set(ByVal value As String)
            m_mensagem = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MensagemAcesso"))
        End Set
    End Property

    Public Property MensagemAcessoCor() As Brush
        Get
            Return m_mensagemCor
        End Get
        Set(ByVal value As Brush)
            m_mensagemCor = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MensagemAcessoCor"))
        End Set
    End Property

    Public Property NumeroIdentificadorCor() As Brush
        Get
            Return m_nIdentificadorCor
        End Get
        Set(ByVal value As Brush)
            m_nIdentificadorCor = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NumeroIdentificadorCorCampo"))
        End Set
    End Property

    Public Property NumeroIdentificadorSomenteLeitura() As Boolean
        Get
            Return m_nIdentificadorSomenteLeitura
        End Get
        Set(ByVal value As Boolean)
            m_nIdentificadorSomenteLeitura = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("NumeroIdentificadorSomenteLeitura"))
        End Set
    End Property
#End Region

#Region " Const "
    ''' <summary>
    ''' Settings key whose value, when present, is the numeric equipment id used for manual requests
    ''' and makes the identifier field editable.
    ''' </summary>
    Private Const CONFIG_ACESSO_PELO_VISUALIZADOR As String = "PermitirAcessosViaVisualizador"
    Private Const CONFIG_NUMERO_FOLHA As String = "NomeNFolha"
    Private Const CONFIG_IP_SERVIDOR As String = "IPServidor"
#End Region

    ''' <summary>
    ''' CarregarConfiguracoes runs first so the timer and display options exist before the lists are
    ''' built. The list loaders then apply the saved selection strings to each item.
    ''' </summary>
    Public Sub New()
        CarregarConfiguracoes()
        CarregarEquipamentos()
        CarregarDepartamentos()
        VerificarCamposPersonalizados()
    End Sub

    ''' <summary>
    ''' Abre o canal de comunicação para receber acessos online.
    ''' </summary>
    Public Sub AbrirCanalComunicacaoOnline()
        Try
            ' Server address read from the local configuration; it is passed as is to the client
            ' that builds the channel.
            Dim ip As String = bancoDeDados.LerConfig(CONFIG_IP_SERVIDOR)
            m_clienteWcfOnline = New ClienteWcfOnline()
            m_servidorComunicacao = m_clienteWcfOnline.CriarCanalComunicacaoOnline(ip)
            ' Registers this client with the server so that access events start arriving through
            ' AcessoOnline.
            m_servidorComunicacao.AdicionarClienteContexto()
        Catch ex As EndpointNotFoundException
            GravarErro(ex)
            RaiseEvent SolicitarAcessoErro(traducao.TraduzPalavra("Não foi possível conectar com o servidor online"))
        Catch ex As Exception
            GravarErro(ex)
            RaiseEvent SolicitarAcessoErro(traducao.TraduzPalavra("Houve um erro ao comunicar com o servidor"))
        End Try
    End Sub

    Public Sub SolicitarAcesso(nIdentificador As String)
        ' The server call runs on a new thread so the UI is not blocked while it waits. If the
        ' channel was never opened, the resulting null reference is caught by the general handler
        ' and reported as a communication error.
        Dim th As New System.Threading.Thread(Sub()
                                                  Try
                                                      ' Sends the typed identifier together with the
                                                      ' equipment id from the configuration. Any reply
                                                      ' arrives later as a normal access event.
                                                      m_servidorComunicacao.LiberarAcesso(nIdentificador, m_equipamentoAcessoVisualizadorId)
                                                  Catch ex As EndpointNotFoundException
                                                      GravarErro(ex)
                                                      RaiseEvent SolicitarAcessoErro(traducao.TraduzPalavra("Não foi possível conectar com o servidor online"))
                                                  Catch ex As Exception
                                                      GravarErro(ex)
                                                      RaiseEvent SolicitarAcessoErro(traducao.TraduzPalavra("Houve um erro ao comunicar com o servidor"))
                                                  End Try
                                              End Sub)
        th.Start()
    End Sub

    Public Sub SalvarConfiguracoes()
        Dim itens As New StringBuilder()

        ' Writes each checked id wrapped in parentheses. For example, ids 3 and 12 become
        ' "(3)(12)", which the loaders later search with Contains.
        For nIndex As Integer = 0 To ListaEquipamentos.Count - 1
            If ListaEquipamentos(nIndex).Selecionado Then
                itens.Append("(")
                itens.Append(ListaEquipamentos(nIndex).Id)
                itens.Append(")")
            End If
        Next

        My.Settings.Equipamentos = itens.ToString()
        ' Empties the builder so that it can be reused for the department list.
        itens.Length = 0

        For nIndex As Integer = 0 To ListaDepartamentos.Count - 1
            If ListaDepartamentos(nIndex).Selecionado Then
                itens.Append("(")
                itens.Append(ListaDepartamentos(nIndex).Id)
                itens.Append(")")
            End If
        Next

        My.Settings.Departamentos = itens.ToString()

        My.Settings.NaoLimparDados = Me.NaoLimparCampo
        My.Settings.MaximizarEmAcessos = Me.MaximizarJanela

        ' An empty timeout is saved when clearing is off. On the next start it fails IsNumeric, so
        ' the timer interval falls back to 3 seconds.
        If Me.NaoLimparCampo Then
            My.Settings.TempoLimparTela = String.Empty
        Else
            My.Settings.TempoLimparTela = Me.TempoLimparCampo
        End If

        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Fires for each access pushed by the server. The old data is cleared and the timer stopped
    ''' first, so every access restarts a full clear interval.
    ''' </summary>
    Private Sub AcessoOnline(dadosOnline As DadosAcessoOnline) Handles m_clienteWcfOnline.AcessoOnlineVisualizador
        ' Passing Nothing for both arguments is fine, because LimparCampos ignores its sender and
        ' event arguments.
        LimparCampos(Nothing, Nothing)
        CarregarDadosFuncionario(dadosOnline)
        IniciarTimer()
    End Sub

    ''' <summary>
    ''' Retorna a descrição do equipamento pelo Id.
    ''' </summary>
    Private Function RetornarDescricaoEquipamento(equipamentoId As Integer) As String
        ' The id is an Integer, so it is appended as digits. The query expects that id to exist:
        ' an empty result makes Rows(0) throw.
        Dim sqlDescricao As New StringBuilder()
        sqlDescricao.Append("SELECT descricao ")
        sqlDescricao.Append("FROM equipamentos ")
        sqlDescricao.Append("WHERE id = ")
        sqlDescricao.Append(equipamentoId)

        Return bancoDeDados.RetornaTabela(sqlDescricao.ToString(), 0).Rows(0).Item("descricao").ToString()
    End Function

    ''' <summary>
    ''' Retorna uma DataTable com os dados de um funcionário
    ''' </summary>
    Private Function RetornarDadosFuncionario(dadosAcesso As DadosAcessoOnline) As DataTable
        Dim sqlFuncionario As New StringBuilder()

        sqlFuncionario.Append("SELECT ")
        sqlFuncionario.Append("     f.id AS funcionario_id, ")
        sqlFuncionario.Append("     d.id AS departamento_id, ")
        sqlFuncionario.Append("     f.n_identificador, ")
        sqlFuncionario.Append("     f.nome, ")
        sqlFuncionario.Append("     f.n_folha, ")
        sqlFuncionario.Append("     d.descricao ")
        sqlFuncionario.Append("FROM funcionarios f ")
        sqlFuncionario.Append("  " & vbTab & "INNER JOIN departamentos d ")
        sqlFuncionario.Append("  " & vbTab & vbTab & "ON f.departamento_id = d.id ")
        sqlFuncionario.Append("WHERE f.n_identificador = '")
        ' Both the identifier and the PIS go through TirarZerosEsquerda and have single quotes
        ' doubled before they go into the literal. For example, O'Neil becomes O''Neil.
        sqlFuncionario.Append(Replace(TirarZerosEsquerda(dadosAcesso.NIdentificador), "'", "''"))
        ' A row matches on either the identifier or the PIS. If several rows match, the caller
        ' uses only the first.
        sqlFuncionario.Append("' OR f.n_pis = '")
        sqlFuncionario.Append(Replace(TirarZerosEsquerda(dadosAcesso.PIS), "'", "''"))
        sqlFuncionario.Append("'")

        Return bancoDeDados.RetornaTabela(sqlFuncionario.ToString(), 1)
    End Function

    Private Sub CarregarDadosFuncionario(dadosAcesso As DadosAcessoOnline)
        ' Rejects only an equipment that is in the list and unchecked. An equipment id missing
        ' from the list passes the filter.
        If EquipamentoSelecionar = True Then
            For Each lista As ListaDados In ListaEquipamentos
                If lista.Id = dadosAcesso.EquipamentoId AndAlso Not lista.Selecionado Then
                    InformarAcessoSemPermissao()
                    Exit Sub
                End If
            Next
        End If

        ' The date is formatted as day/month/four-digit year, followed by the time text exactly as
        ' received.
        DataHora = String.Format("{0} {1}", dadosAcesso.Data.ToString("dd/MM/yyyy"), dadosAcesso.Hora)
        Equipamento = RetornarDescricaoEquipamento(dadosAcesso.EquipamentoId)
        ' The received identifier is shown at first. If the employee is found, it is overwritten
        ' by the value stored in the database.
        NumeroIdentificador = dadosAcesso.NIdentificador

        ' An identifier of "0" is shown blank; the null check keeps Equals from being called on
        ' Nothing.
        If dadosAcesso.NIdentificador IsNot Nothing AndAlso dadosAcesso.NIdentificador.Equals("0") Then
            NumeroIdentificador = String.Empty
        End If

        ' Define a cor da mensagem vermelha ou verde
        If dadosAcesso.Negado Then
            MensagemAcessoCor = Brushes.Red
        Else
            MensagemAcessoCor = Brushes.Green
        End If

        ' Define a mensagem
        ' Caso esteja vazio e é um acesso liberado então coloca Liberado
        If String.IsNullOrEmpty(dadosAcesso.Mensagem) AndAlso Not dadosAcesso.Negado Then
            MensagemAcesso = traducao.TraduzPalavra("Liberado")
        Else
            MensagemAcesso = dadosAcesso.Mensagem
        End If

        ' Runs only after the equipment filter and the header fields are set, so an unknown
        ' employee still leaves the date, equipment and message on screen.
        Dim dtbFuncionario As DataTable = RetornarDadosFuncionario(dadosAcesso)

        ' With no matching employee, the name, sheet number, department and photo stay as
        ' LimparCampos left them, and the window is not maximized.
        If dtbFuncionario.Rows.Count = 0 Then
            Exit Sub
        End If

        Dim drwFuncionario As DataRow = dtbFuncionario.Rows(0)

        ' The department filter needs the employee's department, so it can only run after the
        ' query. It follows the same rule as the equipment filter: only a listed, unchecked
        ' department rejects.
        If DepartamentoSelecionar Then
            For Each lista As ListaDados In ListaDepartamentos
                If lista.Id = CInt(drwFuncionario.Item("departamento_id")) AndAlso Not lista.Selecionado Then
                    InformarAcessoSemPermissao()
                    Exit Sub
                End If
            Next
        End If

        NumeroIdentificador = drwFuncionario.Item("n_identificador").ToString()
        Nome = drwFuncionario.Item("nome").ToString()
        NumeroFolha = drwFuncionario.Item("n_folha").ToString()
        Departamento = drwFuncionario.Item("descricao").ToString()

        ' The employee id names the photo file loaded next.
        Dim funcionarioId As Integer = Convert.ToInt32(drwFuncionario.Item("funcionario_id"))

        CarregarFoto(funcionarioId)

        If MaximizarJanela Then
            RaiseEvent MaximizarTela()
        End If
    End Sub

    Private Sub VerificarCamposPersonalizados()
        ' A custom label for the sheet number is read from the configuration. An empty value falls
        ' back to the translated default text.
        Dim nomeNumeroFolha As String = bancoDeDados.LerConfig(CONFIG_NUMERO_FOLHA)

        If String.IsNullOrEmpty(nomeNumeroFolha) Then
            NumeroFolhaTexto = traducao.TraduzPalavra("Nº Folha")
        Else
            NumeroFolhaTexto = nomeNumeroFolha
        End If
    End Sub

    Private Sub CarregarConfiguracoes()
        ' A new timer is built locally and given its interval before it is assigned to the
        ' WithEvents field, which rewires the Tick handler to it.
        Dim m_timerLimparCampos As New DispatcherTimer
        Dim equipamentoAcessoId As String = bancoDeDados.LerConfig(CONFIG_ACESSO_PELO_VISUALIZADOR)

        ' Any non-numeric saved value, including an empty one, gives a 3 second interval.
        If IsNumeric(My.Settings.TempoLimparTela) Then
            m_timerLimparCampos.Interval = TimeSpan.FromSeconds(Convert.ToDouble(My.Settings.TempoLimparTela))
        Else
            m_timerLimparCampos.Interval = TimeSpan.FromSeconds(3)
        End If

        Me.m_timerLimparCampos = m_timerLimparCampos
        ' This setter rewrites TempoLimparCampo, so the saved timeout must be applied after it, as
        ' the next block does.
        NaoLimparCampo = My.Settings.NaoLimparDados
        MaximizarJanela = My.Settings.MaximizarEmAcessos

        ' Example: a saved value of "10" with clearing on turns the setter's "3" into "10". A
        ' saved empty value with clearing off leaves the setter's blank as it is.
        If IsNumeric(My.Settings.TempoLimparTela) Then
            TempoLimparCampo = My.Settings.TempoLimparTela
        ElseIf Not NaoLimparCampo Then
            TempoLimparCampo = 3.ToString()
        End If

        ' An empty config leaves the identifier field read-only and white. A value makes it
        ' editable and light yellow.
        If String.IsNullOrEmpty(equipamentoAcessoId) Then
            NumeroIdentificadorCor = Brushes.White
            NumeroIdentificadorSomenteLeitura = True
        Else
            ' Convert.ToInt32 throws on a non-numeric value, and that exception leaves the
            ' constructor.
            m_equipamentoAcessoVisualizadorId = Convert.ToInt32(equipamentoAcessoId)
            NumeroIdentificadorCor = Brushes.LightYellow
            NumeroIdentificadorSomenteLeitura = False
        End If
    End Sub

    Private Sub CarregarEquipamentos()
        Dim sqlEquipamentos As New StringBuilder
        ' Each description is shown as code, " - ", and description, ordered by code.
        sqlEquipamentos.Append("SELECT id, codigo + ' - ' + descricao AS descricao ")
        sqlEquipamentos.Append("FROM equipamentos ORDER BY codigo")

        Dim dtbEquipamentos As DataTable = bancoDeDados.RetornaTabela(sqlEquipamentos.ToString, 0)

        For Each drwEquipamento As DataRow In dtbEquipamentos.Rows
            Dim lstDados As New ListaDados()

            lstDados.Id = Convert.ToInt32(drwEquipamento.Item("id"))
            lstDados.Descricao = drwEquipamento.Item("descricao").ToString()
            ' The parentheses stop id 1 from matching inside "(12)", because the search text is
            ' "(1)".
            lstDados.Selecionado = My.Settings.Equipamentos.Contains("(" & lstDados.Id & ")")

            ListaEquipamentos.Add(lstDados)
        Next

        ' Equipment filtering turns on if at least one saved id matched a listed equipment.
        For Each lista As ListaDados In ListaEquipamentos
            If lista.Selecionado Then
                EquipamentoSelecionar = True
            End If
        Next

        ' With nothing checked, "all" is turned on. Its setter unchecks items, which changes
        ' nothing here, since none is checked.
        If Not EquipamentoSelecionar Then
            EquipamentoTodos = True
        End If
    End Sub

    Private Sub CarregarDepartamentos()
        Dim sqlDepartamentos As New StringBuilder
        sqlDepartamentos.Append("SELECT id, descricao ")
        sqlDepartamentos.Append("FROM departamentos ORDER BY descricao")

        Dim dtbDepartamentos As DataTable = bancoDeDados.RetornaTabela(sqlDepartamentos.ToString, 0)

        For Each drwDepartamento As DataRow In dtbDepartamentos.Rows
            Dim lstDados As New ListaDados()

            lstDados.Id = Convert.ToInt32(drwDepartamento.Item("id"))
            lstDados.Descricao = drwDepartamento.Item("descricao").ToString()
            lstDados.Selecionado = My.Settings.Departamentos.Contains("(" & lstDados.Id & ")")

            ListaDepartamentos.Add(lstDados)
        Next

        For Each lista As ListaDados In ListaDepartamentos
            If lista.Selecionado Then
                DepartamentoSelecionar = True
            End If
        Next

        If Not DepartamentoSelecionar Then
            DepartamentoTodos = True
        End If
    End Sub

    Private Sub CarregarFoto(funcionarioId As Integer)
        ' Photos are read from a "fotos" folder under the application path, named by employee id,
        ' for example 42.jpg. The folder is created if it is missing.
        Dim caminhoPastaPrincipal As String = CaminhoAplicacao & "fotos"

        If Not IO.Directory.Exists(caminhoPastaPrincipal) Then
            IO.Directory.CreateDirectory(caminhoPastaPrincipal)
        End If

        ' With no file, Foto keeps the Nothing set by LimparCampos.
        If IO.File.Exists(caminhoPastaPrincipal & "\" & funcionarioId & ".jpg") Then
            Dim m_ImagemAntes As New BitmapImage()

            Try
                m_ImagemAntes.BeginInit()
                m_ImagemAntes.UriSource = New Uri(caminhoPastaPrincipal & "\" & funcionarioId & ".jpg", UriKind.Relative)
                ' OnLoad reads the whole image during EndInit, so the file is not held open after
                ' loading.
                m_ImagemAntes.CacheOption = BitmapCacheOption.OnLoad
                m_ImagemAntes.EndInit()
                Foto = m_ImagemAntes
            Catch ex As Exception
                ' A failed load is only logged, and Foto keeps its previous value.
                GravarErro(ex)
            End Try
        End If
    End Sub

    Private Sub DesmarcarTodosEquipamentos()
        For Each lista As ListaDados In ListaEquipamentos
            lista.Selecionado = False
        Next
    End Sub

    Private Sub DesmarcarTodosDepartamentos()
        For Each lista As ListaDados In ListaDepartamentos
            lista.Selecionado = False
        Next
    End Sub

    ''' <summary>
    ''' Clears the access details and shows a red translated refusal. Nome is not reset here; it is
    ''' already empty because AcessoOnline cleared the fields first.
    ''' </summary>
    Private Sub InformarAcessoSemPermissao()
        NumeroIdentificador = String.Empty
        Departamento = String.Empty
        Equipamento = String.Empty
        NumeroFolha = String.Empty
        DataHora = String.Empty
        Foto = Nothing
        MensagemAcessoCor = Brushes.Red
        MensagemAcesso = traducao.TraduzPalavra("Você não tem permissão para visualizar o acesso")
    End Sub

    ''' <summary>
    ''' Handles the timer's Tick and is also called directly before each new access.
    ''' </summary>
    Private Sub LimparCampos(sender As Object, e As EventArgs) Handles m_timerLimparCampos.Tick
        ' Stopping first makes the timer fire only once per access; IniciarTimer starts it again
        ' on the next one.
        PararTimer()

        Foto = Nothing
        Nome = String.Empty
        DataHora = String.Empty
        Equipamento = String.Empty
        NumeroFolha = String.Empty
        Departamento = String.Empty
        MensagemAcesso = String.Empty
        NumeroIdentificador = String.Empty
    End Sub

    Private Sub IniciarTimer()
        ' When clearing is off, the timer is never started and the data stays until the next
        ' access replaces it.
        If Not m_naoLimparCampo Then
            ' The interval is read again from the current timeout text on each start, so an edit
            ' takes effect on the next access. For example, "5" gives 5 seconds.
            m_timerLimparCampos.Interval = TimeSpan.FromSeconds(Convert.ToDouble(m_tempoLimparCampo))
            m_timerLimparCampos.Start()
        End If
    End Sub

    Private Sub PararTimer()
        m_timerLimparCampos.Stop()
    End Sub
End Class
