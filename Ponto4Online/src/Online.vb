Imports System.IO
Imports System.ServiceModel
Imports Galnelia.Comunicacao

''' <summary>
''' The online engine that the Ponto4Online service runs: keeps the online devices (equipamentos where on_line)
''' connected through Galnelia.Comunicacao's GerenciamentoComunicacao, and serves IServidorComunicacao on net.tcp
''' to the status monitor, the access viewer and WatchComm.
''' </summary>
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple)>
Public Class Online
    Implements IServidorComunicacao

    Private ReadOnly m_caminhoApp As String
    Private WithEvents m_gerenciamento As New GerenciamentoComunicacao
    Private ReadOnly m_clientes As New List(Of IComunicacaoCallback)
    Private m_host As ServiceHost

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
        m_gerenciamento.IniciarGerenciamento(BuscarEquipamentosOnline())
    End Sub

    Public Sub Finalizar()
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
