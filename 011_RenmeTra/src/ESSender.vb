Option Explicit On
Imports System
Imports System.Net.Sockets
Imports System.Threading

Public Class ESSender

    Private myREMOTE_IP As String
    Private myREMOTE_PORT As Short
    ''' <summary>
    ''' Seconds to wait for the connection, compared against TotalSeconds; default is 3.
    ''' </summary>
    Private myTIMEOUT As Double = 3
    Private myCLIENT As TcpClient
    Private IsConnected As Boolean
#Region "Propriedades"

    Public Property RemotePort() As Short
        Get
            Return myREMOTE_PORT
        End Get
        Set(ByVal value As Short)
            myREMOTE_PORT = value
        End Set
    End Property

    Public Property ConnectionTimeout() As Double
        Get
            Return myTIMEOUT
        End Get
        Set(ByVal value As Double)
            myTIMEOUT = value
        End Set
    End Property

    Public Property RemoteIP() As String
        Get
            Return myREMOTE_IP
        End Get
        Set(ByVal value As String)
            myREMOTE_IP = value
        End Set
    End Property
#End Region

#Region "Métodos"
    Public Function SendData(ByVal xDATA As Object, _
                             Optional ByVal xIP As String = "", _
                             Optional ByVal xPORT As Short = 0) As Boolean
        'NOTA: Se xDATA for um endereço em Bytes (variavel) então é enviado raw,
        '      Se xDATA for um String (text) então é convertido para bytes
        Dim cNET As NetworkStream
        Dim xSENT As Boolean
        Dim xSUCCESS As Boolean = False '----------------------------------
        ' A blank IP or a port of 0 falls back to the RemoteIP and RemotePort properties.
        If xIP.Trim.Length = 0 Then xIP = myREMOTE_IP
        If xPORT = 0 Then xPORT = myREMOTE_PORT
        '-- Endereço remoto sendo carregado no Socket
        myCLIENT = New TcpClient
        IsConnected = False
        Try
            myCLIENT.BeginConnect(xIP, xPORT, New AsyncCallback(AddressOf SocketAccepted), Nothing)
            ' This only means BeginConnect started; the wait below turns it False on timeout.
            xSUCCESS = True '-- Foi setado um BeginConnect e sem erro, deve retornar false se erro
            '-- Controle do Connection Timeout
            Dim xIDT As Date = Now
            Dim xTMO As New TimeSpan
            ' IsConnected is set only by SocketAccepted, so a refused connection still waits the
            ' full timeout. DoEvents keeps the form responsive meanwhile.
            Do Until IsConnected
                Application.DoEvents() '-- Desalienado, se requerer
                xTMO = Now.Subtract(xIDT)
                If xTMO.TotalSeconds >= myTIMEOUT Then
                    '-- Vencido o timeout para conectar no IP remoto
                    xSUCCESS = False '-- Não houve sucesso na conexão com o IP remoto
                    Exit Do
                End If
            Loop
            If xSUCCESS Then
                '-- Caso tenha conectado no IP remoto então transmite
                cNET = myCLIENT.GetStream
                If cNET.CanWrite Then
                    Dim xBUFFER() As Byte
                    '-- Codifica (ou transforma em Bytes) os dados enviados
                    If TypeOf xDATA Is Array Then
                        xBUFFER = CType(xDATA, Byte())
                    Else
                        xBUFFER = System.Text.Encoding.Default.GetBytes(xDATA.ToString)
                    End If
                    cNET.Write(xBUFFER, 0, xBUFFER.Length)
                    cNET.Flush()
                    xSENT = True '-- Enviado com sucesso ao IP remoto
                End If
                cNET.Close()
                cNET.Dispose()
            End If
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
        Finally
            myCLIENT.Close()
        End Try
        cNET = Nothing
        myCLIENT = Nothing
        ' True only after the write and flush completed; errors are logged and give False.
        Return xSENT '-- Retorna True se foi enviado para o IP remoto
    End Function

    '-----------------------------------------------------------
    'Esta função é executada quando a conexão com o IP remoto termina
    '-----------------------------------------------------------
    Private Sub SocketAccepted(ByVal ar As IAsyncResult)
        ' The callback can arrive after SendData has cleared myCLIENT, and then it does nothing.
        If myCLIENT Is Nothing Then Exit Sub
        If ar.IsCompleted Then
            Try
                ' EndConnect throws if the connection failed; the error is logged and IsConnected
                ' stays False.
                myCLIENT.EndConnect(ar)
                IsConnected = True
            Catch ex As Exception
                My.Application.Grava_Log_Erro(ex)
            End Try
        End If
    End Sub

    Private Sub Connected(ByVal ar As IAsyncResult)
        If ar.IsCompleted Then
        End If
    End Sub

#End Region

End Class
