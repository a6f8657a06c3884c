''' <summary>
''' Receives the system's commands on TCP LocalPort (the counterpart of ESSender): each connection carries one command,
''' raised as DataArrival, on the listening thread, once the sender has closed it.
''' </summary>
Public Class EsListener

    Public Event DataArrival(ByVal ESData As String)

    Public Property LocalPort As Integer

    Private mSERVIDOR As Net.Sockets.TcpListener

    Public Sub Listen()
        mSERVIDOR = New Net.Sockets.TcpListener(Net.IPAddress.Loopback, LocalPort)
        mSERVIDOR.Start()
        With New Threading.Thread(AddressOf Recebe)
            .IsBackground = True
            .Start()
        End With
    End Sub

    Private Sub Recebe()
        Do
            Using cliente = mSERVIDOR.AcceptTcpClient(), leitor As New IO.StreamReader(cliente.GetStream(), Text.Encoding.Default)
                RaiseEvent DataArrival(leitor.ReadToEnd())
            End Using
        Loop
    End Sub

End Class
