' Stand-in for the port (COMn, LPTn) with a turnstile on it: there is no such port here, so the port is the folder
' RENMETRA_CATRACA_DIR\<port> (default .\catraca\<port>), the turnstile's state. A missing folder is a port that
' does not open. Each line the program drives (DTR, RTS; PINO_2, PINO_3) is a file holding 1 or 0, and every change
' is added to "historico"; a line the turnstile drives (CTS, DSR; PINO_10, PINO_11) is a file the arm's sensor sets
' to 1 when the arm turns, a pulse that reading takes back to 0.
Public Class PortaCatraca

    Private ReadOnly mPASTA As String

    Public Sub New(ByVal Nome As String)
        Dim raiz As String = Environment.GetEnvironmentVariable("RENMETRA_CATRACA_DIR")
        mPASTA = IO.Path.Combine(If(String.IsNullOrEmpty(raiz), "catraca", raiz), Nome)
    End Sub

    Public Function Abre() As Boolean
        Return IO.Directory.Exists(mPASTA)
    End Function

    Public Sub Escreve(ByVal Linha As String, ByVal Ligada As Boolean)
        IO.File.WriteAllText(IO.Path.Combine(mPASTA, Linha), If(Ligada, "1", "0"))
        IO.File.AppendAllText(IO.Path.Combine(mPASTA, "historico"), Linha & "=" & If(Ligada, "1", "0") & vbLf)
    End Sub

    Public Function Le(ByVal Linha As String) As Boolean
        Dim arquivo As String = IO.Path.Combine(mPASTA, Linha)
        If Not IO.File.Exists(arquivo) OrElse IO.File.ReadAllText(arquivo).Trim() <> "1" Then Return False
        IO.File.WriteAllText(arquivo, "0")
        Return True
    End Function

End Class
