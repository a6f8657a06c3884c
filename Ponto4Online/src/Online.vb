Imports System.IO
Imports System.ServiceModel
Imports Galnelia.Comunicacao

''' <summary>
''' The online engine that the Ponto4Online service runs: keeps the online devices (equipamentos where on_line)
''' connected through Galnelia.Comunicacao's GerenciamentoComunicacao, and serves IServidorComunicacao on net.tcp
''' to the status monitor, the access viewer and WatchComm. The new records of each connected device are read as the
''' communication service reads them (paused, ReceberRegistros, BuscarListaRegistros) and go to the subscribed clients
''' as accesses.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class Online
    Implements IServidorComunicacao

    Private ReadOnly m_caminhoApp As String
    Private WithEvents m_gerenciamento As New GerenciamentoComunicacao
    Private ReadOnly m_clientes As New List(Of IComunicacaoCallback)
    Private m_host As ServiceHost
    Private ReadOnly m_leituras As New List(Of Threading.Thread)
    Private m_parar As Boolean
    Private m_inicio As Date

    ''' <summary>
    ''' The device codes of this database (equipamentos.tipo) that Galnelia.Comunicacao numbers otherwise, as the
    ''' web export reads them; the other codes are the same numbers.
    ''' </summary>
    Private Shared ReadOnly s_tiposPonto4 As New Dictionary(Of Integer, EquipamentoModelo.TipoEquipamento) From {
        {20, EquipamentoModelo.TipoEquipamento.GarvedexPrimmeAcesso}, {18, EquipamentoModelo.TipoEquipamento.GarvedexPrisma},
        {19, EquipamentoModelo.TipoEquipamento.GarvedexPrimmePonto}, {21, EquipamentoModelo.TipoEquipamento.GarvedexPrismaSF},
        {26, EquipamentoModelo.TipoEquipamento.GarvedexHexa}, {24, EquipamentoModelo.TipoEquipamento.GarvedexPrimmePontoSF},
        {32, EquipamentoModelo.TipoEquipamento.GarvedexPrismaSFAdvanced}, {101, EquipamentoModelo.TipoEquipamento.TopdataInnerRep},
        {103, EquipamentoModelo.TipoEquipamento.DimepPrintPointII}, {104, EquipamentoModelo.TipoEquipamento.DimepPrintPointII},
        {105, EquipamentoModelo.TipoEquipamento.DimepMiniPrint}, {106, EquipamentoModelo.TipoEquipamento.DimepPrintPointIII},
        {107, EquipamentoModelo.TipoEquipamento.SmartPrint}, {108, EquipamentoModelo.TipoEquipamento.SmartPoint}}

    ''' <param name="caminhoApp">The service's folder; bc_config.ini is one level above it.</param>
    Public Sub New(caminhoApp As String)
        m_caminhoApp = If(caminhoApp.EndsWith("\") OrElse caminhoApp.EndsWith("/"), caminhoApp, caminhoApp & "\")
    End Sub

    Public Sub Iniciar()
        m_host = New ServiceHost(Me)
        m_host.AddServiceEndpoint(GetType(IServidorComunicacao), ClienteWcfOnline.CriarBinding(), ClienteWcfOnline.Endereco("localhost"))
        m_host.Open()
        ' Opening a host under Mono leaves an ambient transaction on this thread, which later database work here would join.
        Transactions.Transaction.Current = Nothing

        GerenciamentoComunicacao.PermitirIniciarComunicacaoEquipamento = True
        m_inicio = Date.Now
        Dim equipamentos As List(Of DadosEquipamento) = BuscarEquipamentosOnline()
        m_gerenciamento.IniciarGerenciamento(equipamentos)
        For Each equipamento As DadosEquipamento In equipamentos
            Dim leitura As New Threading.Thread(AddressOf LerAcessos) With {.IsBackground = True, .Name = "Acessos: " & equipamento.Id}
            m_leituras.Add(leitura)
            leitura.Start(equipamento)
        Next
    End Sub

    Public Sub Finalizar()
        m_parar = True
        For Each leitura As Threading.Thread In m_leituras
            leitura.Join(TimeSpan.FromSeconds(10))
        Next
        m_gerenciamento.PararGerenciamento()
        Try
            m_host.Close(TimeSpan.FromSeconds(5))
        Catch ex As Exception
            m_host.Abort()
        End Try
    End Sub

    Private Function BuscarEquipamentosOnline() As List(Of DadosEquipamento)
        Dim dados As New Dados(m_caminhoApp)
        Dim lista As New List(Of DadosEquipamento)
        For Each linha As DataRow In dados.RetornaTabela("SELECT id, descricao, ip, tipo, config FROM equipamentos WHERE on_line = " & dados.BooleanSQL(True)).Rows
            Dim tipo As Integer = CInt(linha("tipo"))
            lista.Add(New DadosEquipamento With {.Id = CInt(linha("id")), .Descricao = linha("descricao").ToString(), .Ip = linha("ip").ToString(),
                                                 .Tipo = If(s_tiposPonto4.ContainsKey(tipo), s_tiposPonto4(tipo), CType(tipo, EquipamentoModelo.TipoEquipamento)),
                                                 .Configuracao = linha("config").ToString()})
        Next
        Return lista
    End Function

    Public Function RetornaStatusComunicacao(equipamentoId As Integer) As Boolean Implements IServidorComunicacao.RetornaStatusComunicacao
        Return m_gerenciamento.ConsultarStatus(equipamentoId)
    End Function

    Public Sub AdicionarClienteContexto() Implements IServidorComunicacao.AdicionarClienteContexto
        Dim cliente As IComunicacaoCallback = OperationContext.Current.GetCallbackChannel(Of IComunicacaoCallback)()
        SyncLock m_clientes
            If Not m_clientes.Contains(cliente) Then m_clientes.Add(cliente)
        End SyncLock
    End Sub

    ''' <summary>
    ''' Released for a person registered under that identifier (leading zeros aside), denied otherwise; either way
    ''' the access goes to every subscribed client.
    ''' </summary>
    Public Sub LiberarAcesso(nIdentificador As String, equipamentoId As Integer) Implements IServidorComunicacao.LiberarAcesso
        Dim conexao As Galnelia.DBA.IDBConnection = New Dados(m_caminhoApp).RetornarConexao()
        conexao.PreparaSelectComando("SELECT n_pis FROM funcionarios WHERE n_identificador = @n_identificador")
        conexao.Insere_Parametro("@n_identificador", nIdentificador.Trim().TrimStart("0"c), Galnelia.DBA.TiposCampos.Texto)
        Dim funcionario As DataTable = conexao.RetornaSelectComando()

        Dim acesso As New DadosAcessoOnline With {.NIdentificador = nIdentificador, .EquipamentoId = equipamentoId, .Data = Date.Today, .Hora = Date.Now.ToString("HH:mm:ss")}
        If funcionario.Rows.Count = 0 Then
            acesso.Negado = True
            acesso.Mensagem = "Funcionário não encontrado"
        Else
            acesso.PIS = funcionario.Rows(0)("n_pis").ToString()
        End If

        EnviarAcesso(acesso)
    End Sub

    ''' <summary>
    ''' Reads the new records of a device once a second while it is connected. The records of the first reading that
    ''' were made before the server started (by the device's clock, in whole seconds or minutes) were already there and
    ''' are not sent; the device's record pointer, kept in its settings line, makes each record come once.
    ''' </summary>
    Private Sub LerAcessos(estado As Object)
        Dim dados As DadosEquipamento = DirectCast(estado, DadosEquipamento)
        Dim primeiraLeitura As Boolean = True
        Do Until m_parar
            Threading.Thread.Sleep(1000)
            If m_parar OrElse Not m_gerenciamento.ConsultarStatus(dados.Id) Then Continue Do
            Try
                m_gerenciamento.PausarComunicacao(dados.Id)
                Dim equipamento As IEquipamento = m_gerenciamento.BuscarInstanciaEquipamento(dados)
                equipamento.LimparListaRegistrosOffline()
                equipamento.ReceberRegistros(dados, TipoTarefa.ReceberRegistros)
                Dim registros As List(Of DadosRegistroOffline) = equipamento.BuscarListaRegistros().ToList()
                equipamento.LimparListaRegistrosOffline()
                For Each registro As DadosRegistroOffline In registros.Where(Function(r) Not primeiraLeitura OrElse r.DataHora >= m_inicio)
                    EnviarAcesso(CriarAcesso(registro, dados.Id))
                Next
                primeiraLeitura = False
            Catch ex As Exception
                GravarErro(ex)
            Finally
                m_gerenciamento.ContinuarComunicacao(dados.Id)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' A device's record as the clients see it: the person's identifier and PIS (the one the device did not give comes
    ''' from funcionarios), denied with the device's reason.
    ''' </summary>
    Private Function CriarAcesso(registro As DadosRegistroOffline, equipamentoId As Integer) As DadosAcessoOnline
        Dim acesso As New DadosAcessoOnline With {.NIdentificador = registro.Matricula, .PIS = registro.PIS, .EquipamentoId = equipamentoId,
                                                  .Data = registro.DataHora.Date, .Hora = registro.DataHora.ToString("HH:mm:ss")}
        Select Case registro.Tipo
            Case DadosRegistroOffline.TipoAcesso.Negado, DadosRegistroOffline.TipoAcesso.NegadoPorBloqueioPessoa, DadosRegistroOffline.TipoAcesso.NegadoPorHorario
                acesso.Negado = True
                acesso.Mensagem = ModuloGeral.RetornarDescricaoValorEnum(registro.Tipo)
        End Select

        Dim conexao As Galnelia.DBA.IDBConnection = New Dados(m_caminhoApp).RetornarConexao()
        If Not String.IsNullOrEmpty(acesso.NIdentificador) Then
            conexao.PreparaSelectComando("SELECT n_identificador, n_pis FROM funcionarios WHERE n_identificador = @valor")
            conexao.Insere_Parametro("@valor", acesso.NIdentificador.Trim().TrimStart("0"c), Galnelia.DBA.TiposCampos.Texto)
        Else
            conexao.PreparaSelectComando("SELECT n_identificador, n_pis FROM funcionarios WHERE n_pis = @valor")
            conexao.Insere_Parametro("@valor", If(acesso.PIS, "").Trim().TrimStart("0"c), Galnelia.DBA.TiposCampos.Texto)
        End If
        Dim funcionario As DataTable = conexao.RetornaSelectComando()
        If funcionario.Rows.Count > 0 Then
            If String.IsNullOrEmpty(acesso.NIdentificador) Then acesso.NIdentificador = funcionario.Rows(0)("n_identificador").ToString()
            If String.IsNullOrEmpty(acesso.PIS) Then acesso.PIS = funcionario.Rows(0)("n_pis").ToString()
        End If
        Return acesso
    End Function

    ''' <summary>Sends an access to every subscribed client.</summary>
    Private Sub EnviarAcesso(acesso As DadosAcessoOnline)
        SyncLock m_clientes
            For Each cliente As IComunicacaoCallback In m_clientes.ToList()
                Try
                    cliente.AcessoOnline(acesso)
                Catch ex As Exception
                    ' A client that went away is dropped; the others still receive the access.
                    m_clientes.Remove(cliente)
                End Try
            Next
        End SyncLock
    End Sub

    Private Sub GravarErro(ex As Exception) Handles m_gerenciamento.ErroComunicacao
        SyncLock m_clientes
            File.AppendAllText(m_caminhoApp & "Log-Erros.txt", New String("-"c, 30) & vbCrLf & Now.ToString() & vbCrLf & ex.Message & vbCrLf & ex.StackTrace & vbCrLf,
                               Text.Encoding.GetEncoding(1252))
        End SyncLock
    End Sub

End Class
