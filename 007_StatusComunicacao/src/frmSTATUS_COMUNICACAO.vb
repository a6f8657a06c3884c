Imports System.ServiceModel
Imports Ponto4Online

Public Class frmSTATUS_COMUNICACAO

    Private ipServidor As String
    Private dados As Dados
    Const CONFIG_IP_SERVIDOR As String = "IPServidor"

    ''' <summary>
    ''' Only the tick handler starts this timer, and only after a successful query.
    ''' </summary>
    Private WithEvents tmrATUALIZA As New Timer With {.Enabled = False, .Interval = 1000}

    Private Sub frmSTATUS_COMUNICACAO_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        tmrATUALIZA.Stop()
    End Sub

    Private Sub frmSTATUS_COMUNICACAO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            dados = New Dados

            Call AjustaTela()

            Call CarregaGrade()
        Catch ex As Exception
            ' Any failure while creating Dados, translating the screen or loading the grid ends
            ' the whole process after the message.
            MsgBox(Traducao.TraduzPalavra("Não foi possível conectar ao banco de dados"), MsgBoxStyle.Critical)
            End
        End Try
    End Sub

    Private Sub frmSTATUS_COMUNICACAO_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs the first query through the button path, which disables the button before querying.
        If btnATUALIZAR.Enabled Then
            Call btnATUALIZAR_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnATUALIZAR_Click(sender As Object, e As EventArgs) Handles btnATUALIZAR.Click
        btnATUALIZAR.Enabled = False
        Call tmrATUALIZA_Tick(Nothing, Nothing)
    End Sub

    Private Sub btnFECHAR_Click(sender As Object, e As EventArgs) Handles btnFECHAR.Click
        Me.Close()
    End Sub

    Private Sub tmrATUALIZA_Tick(sender As Object, e As EventArgs) Handles tmrATUALIZA.Tick
        Dim statusOK As Boolean

        ' Stopping first means no further tick is queued while the query or its message box is
        ' running.
        tmrATUALIZA.Stop()

        statusOK = ConsultaStatus(CType(dgvGRADE.DataSource, DataTable))

        If statusOK Then
            lblAUTO.Visible = True
            btnATUALIZAR.Enabled = False
            tmrATUALIZA.Start()
        Else
            lblAUTO.Visible = False
            btnATUALIZAR.Enabled = True
        End If
    End Sub

    Private Sub AjustaTela()
        Traducao.TraduzTela(Me)

        ipServidor = dados.LerConfig(CONFIG_IP_SERVIDOR)
        ' A missing or empty config value falls back to the local machine.
        If String.IsNullOrEmpty(ipServidor) Then
            ipServidor = "localhost"
        End If
    End Sub

    Private Sub CarregaGrade()
        Dim dt As DataTable

        ' Column order is fixed by this select plus the added status column: id, codigo,
        ' descricao, status map to indexes 0 to 3 below. The hidden id stays in the table for
        ' ConsultaStatus.
        dt = dados.RetornaTabela("select id, codigo, descricao from equipamentos where on_line = " & dados.BooleanSQL(True) & " order by codigo")
        dt.Columns.Add("status", GetType(String))
        dgvGRADE.DataSource = dt

        dgvGRADE.Columns(0).Visible = False
        dgvGRADE.Columns(1).HeaderText = Traducao.TraduzPalavra("Código")
        dgvGRADE.Columns(1).Width = 70

        dgvGRADE.Columns(2).HeaderText = Traducao.TraduzPalavra("Descrição")
        dgvGRADE.Columns(2).Width = 300

        dgvGRADE.Columns(3).HeaderText = Traducao.TraduzPalavra("Status")
        dgvGRADE.Columns(3).Width = 100
    End Sub

    Private Function ConsultaStatus(ByRef dt As DataTable) As Boolean
        Dim binding As NetTcpBinding
        Dim channelFactory As DuplexChannelFactory(Of IServidorComunicacao) = Nothing
        Dim proxy As IServidorComunicacao

        Try
            binding = New NetTcpBinding(SecurityMode.None)
            ' One two-second limit is shared by open, send and receive, so an unreachable server
            ' fails quickly.
            binding.OpenTimeout = New TimeSpan(0, 0, 2)
            binding.SendTimeout = binding.OpenTimeout
            binding.ReceiveTimeout = binding.OpenTimeout
            binding.MaxBufferSize *= 50
            ' Buffered WCF transfers require MaxReceivedMessageSize to equal MaxBufferSize, so it
            ' copies the enlarged buffer size.
            binding.MaxReceivedMessageSize = binding.MaxBufferSize

            ' A duplex factory needs a callback instance even though only request calls are made
            ' here.
            channelFactory = New DuplexChannelFactory(Of IServidorComunicacao)(New ComunicacaoCallback, binding, "net.tcp://" & ipServidor & ":" & ClienteWcfOnline.Porta)
            proxy = channelFactory.CreateChannel

            For Each row As DataRow In dt.Rows
                ' Makes one service call per row, keyed by the row's id.
                If proxy.RetornaStatusComunicacao(CInt(row("id"))) Then
                    row("status") = Traducao.TraduzPalavra("Conectado")
                Else
                    row("status") = Traducao.TraduzPalavra("Desconectado")
                End If
            Next

            channelFactory.Close()

            Return True
        Catch ex As EndpointNotFoundException
            MsgBox(Traducao.TraduzPalavra("Não foi possível conectar com o servidor para verificar o status da comunicação"), MsgBoxStyle.Exclamation)
        Catch ex As TimeoutException
            Return True
        Catch ex As Exception
            MsgBox(Traducao.TraduzPalavra("Houve um erro ao tentar conectar ao servidor para verificar o status da comunicação"), MsgBoxStyle.Exclamation)
        Finally
            ' After a successful Close the state is Closed, so only failed paths abort.
            If channelFactory IsNot Nothing AndAlso channelFactory.State <> CommunicationState.Closed Then
                channelFactory.Abort()
            End If
        End Try

        ' Reached only after the not-found or general error branches. It blanks every status so
        ' stale values are not shown.
        For Each row As DataRow In dt.Rows
            row("status") = ""
        Next

        Return False
    End Function

    ''' <summary>
    ''' Classe com implementação de funções vazias para IComunicacaoCallback.
    ''' Evita a necessidade de implementar todas as funções do contrato de comunicação.
    ''' </summary>
    Private Class ComunicacaoCallback
        Implements Ponto4Online.IComunicacaoCallback

        Public Sub FimComunicacao(ByVal Resultado As RespostaComunicacao) Implements IComunicacaoCallback.FimComunicacao
        End Sub

        Public Sub LinhaDadosRetorno(ByVal Linha() As DadosCelula) Implements IComunicacaoCallback.LinhaDadosRetorno
        End Sub

        Public Sub Progresso(ByVal Mensagem As String, ByVal Atual As Integer, ByVal Total As Integer) Implements IComunicacaoCallback.Progresso
        End Sub

        Public Sub Mensagem(ByVal Mensagem As String) Implements IComunicacaoCallback.Mensagem
        End Sub

        Public Sub AcessoOnline(ByVal dadosAcesso As DadosAcessoOnline) Implements IComunicacaoCallback.AcessoOnline
        End Sub

        Public Sub Sincronizou() Implements IComunicacaoCallback.Sincronizou
        End Sub

        Public Sub FuncionarioNaoEncontrado(ByVal matricula As String) Implements IComunicacaoCallback.FuncionarioNaoEncontrado
        End Sub
    End Class

End Class
