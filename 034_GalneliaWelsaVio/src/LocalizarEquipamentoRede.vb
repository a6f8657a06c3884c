Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Net
Imports System.Net.NetworkInformation
Imports System.Threading
Imports Galnelia.Com8x

''' <summary>
''' The locator's work (EquipmentLocatorWindow): this computer's networks, and the 8x clocks found on the chosen one, each
''' address of its range asked for a status on Porta.
''' </summary>
Public Class LocalizarEquipamentoRede
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _ip, _mascara As String
    Private _cancelar As Boolean

    ''' <summary>
    ''' The up adapters with an IPv4 address (not the loopback), in order; Indice is the place in the list.
    ''' </summary>
    Public ReadOnly Property ListaRedes As List(Of RedeLocalizada) = Redes().Select(Function(x, i) New RedeLocalizada With {.Indice = i, .Descricao = x.Item1.Name & " - " & x.Item2.Address.ToString()}).ToList()
    Public Property RedeSelecionada As Integer
    Public ReadOnly Property EquipamentosLocalizados As New ObservableCollection(Of EquipamentoLocalizado)
    ''' <summary>
    ''' The 8x clocks' port.
    ''' </summary>
    Public Property Porta As Integer = 3000
    ''' <summary>
    ''' Seconds each address has to answer.
    ''' </summary>
    Public Property TempoLimite As Integer = 1

    Public Property Ip As String
        Get
            Return _ip
        End Get
        Set(value As String)
            _ip = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Ip"))
        End Set
    End Property

    Public Property Mascara As String
        Get
            Return _mascara
        End Get
        Set(value As String)
            _mascara = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Mascara"))
        End Set
    End Property

    Friend Shared Function Redes() As List(Of Tuple(Of NetworkInterface, UnicastIPAddressInformation))
        Return NetworkInterface.GetAllNetworkInterfaces().Where(Function(x) x.OperationalStatus = OperationalStatus.Up AndAlso x.NetworkInterfaceType <> NetworkInterfaceType.Loopback).
            SelectMany(Function(x) x.GetIPProperties().UnicastAddresses.Where(Function(y) y.Address.AddressFamily = Sockets.AddressFamily.InterNetwork AndAlso Not IPAddress.IsLoopback(y.Address)).
            Select(Function(y) Tuple.Create(x, y))).ToList()
    End Function

    ''' <summary>
    ''' The network's address and mask (Nothing clears them).
    ''' </summary>
    Public Sub CarregarConfiguracoesDeRede(rede As RedeLocalizada)
        If rede Is Nothing Then
            Ip = Nothing
            Mascara = Nothing
            Return
        End If
        Dim endereco = Redes()(rede.Indice).Item2
        Ip = endereco.Address.ToString()
        Mascara = If(endereco.IPv4Mask, IPAddress.Any).ToString()
    End Sub

    ''' <summary>
    ''' Asks every host address of Ip/Mascara, several at once; each clock that answers is added to EquipamentosLocalizados
    ''' (on the caller's thread when it has a synchronization context, as a window does). Returns at once; the task ends with
    ''' the search.
    ''' </summary>
    Public Function BuscarEquipamentosNaRede() As Task
        _cancelar = False
        EquipamentosLocalizados.Clear()
        Dim contexto = SynchronizationContext.Current
        Dim enderecos = EnderecosDaRede(Ip, Mascara)
        Return Task.Run(Sub()
                            Parallel.ForEach(enderecos, New ParallelOptions With {.MaxDegreeOfParallelism = 32},
                                Sub(endereco, estado)
                                    If _cancelar Then estado.Stop() : Return
                                    If Not Responde(endereco) Then Return
                                    Dim encontrado = New EquipamentoLocalizado With {.Ip = endereco}
                                    If contexto Is Nothing Then
                                        SyncLock EquipamentosLocalizados
                                            EquipamentosLocalizados.Add(encontrado)
                                        End SyncLock
                                    Else
                                        contexto.Post(Sub() EquipamentosLocalizados.Add(encontrado), Nothing)
                                    End If
                                End Sub)
                        End Sub)
    End Function

    Public Sub CancelarBusca()
        _cancelar = True
    End Sub

    ''' <summary>
    ''' The host addresses of the network: from the first after the network's own to the last before its broadcast.
    ''' </summary>
    Private Shared Function EnderecosDaRede(ip As String, mascara As String) As List(Of String)
        Dim bytesIp = IPAddress.Parse(ip).GetAddressBytes()
        Dim bytesMascara = IPAddress.Parse(mascara).GetAddressBytes()
        Dim numero = Function(b As Byte()) (CLng(b(0)) << 24) Or (CLng(b(1)) << 16) Or (CLng(b(2)) << 8) Or b(3)
        Dim rede = numero(bytesIp) And numero(bytesMascara)
        Dim difusao = rede Or (Not numero(bytesMascara) And &HFFFFFFFFL)
        Dim lista As New List(Of String)
        For n = rede + 1 To difusao - 1
            lista.Add(String.Join(".", (n >> 24) And 255, (n >> 16) And 255, (n >> 8) And 255, n And 255))
        Next
        Return lista
    End Function

    ''' <summary>
    ''' A clock is there when it answers a status (its number of records) on Porta.
    ''' </summary>
    Private Function Responde(endereco As String) As Boolean
        Dim comunicacao As New Comunicacao8x With {.Ip = endereco, .Porta = Porta, .DesativarICMP = True, .TempoLimiteConexao = TempoLimite}
        Try
            If comunicacao.Conectar() <> Comunicacao8x.ResultadoConectar.Normal Then Return False
            Dim registros As String = Nothing
            Return comunicacao.RecebeStatus(Comunicacao8x.TipoStatus.QtdRegistros, registros) = Comunicacao8x.ResultadoComunicacao.OK
        Finally
            comunicacao.Desconectar()
        End Try
    End Function

    ''' <summary>
    ''' Opens each found clock's own web page in the browser.
    ''' </summary>
    Public Sub AbrirWebService(itens As IList)
        For Each equipamento In itens.OfType(Of EquipamentoLocalizado)()
            Process.Start("http://" & equipamento.Ip & "/")
        Next
    End Sub

End Class
