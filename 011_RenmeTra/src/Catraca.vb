''' <summary>
''' A turnstile released through a port. The entry and exit are released by their output lines; the arm's turn comes
''' back on an input line per direction. A Garvedex semi-electronic turnstile stays released until its arm turns (or
''' TEMPO_GIRO passes); a Trix XP Lite takes a pulse of PULSO_TRIX.
''' </summary>
Public MustInherit Class CatracaGenerica

    Public Const TEMPO_GIRO As Integer = 10000
    Public Const PULSO_TRIX As Integer = 500

    Public Usa_Garvedex As Boolean
    Public Usa_Trix As Boolean

    Protected ReadOnly mPORTA As PortaCatraca
    Private ReadOnly mCOMPLEMENTO As String
    Private ReadOnly mLIGADAS As New List(Of String)
    Private ReadOnly mSENSOR_ENTRADA As String
    Private ReadOnly mSENSOR_SAIDA As String

    Protected Sub New(ByVal NomePorta As String, ByVal Complemento As String, ByVal SensorEntrada As String, ByVal SensorSaida As String)
        mPORTA = New PortaCatraca(NomePorta)
        mCOMPLEMENTO = Complemento.Trim.ToUpper
        mSENSOR_ENTRADA = SensorEntrada
        mSENSOR_SAIDA = SensorSaida
    End Sub

    Protected Sub Liga(ByVal Linha As String)
        mPORTA.Escreve(Linha, True)
        mLIGADAS.Add(Linha)
    End Sub

    ''' <summary>Waits for the turn (Garvedex) or the pulse (Trix), then drops the lines it raised.</summary>
    Protected Sub Monitora()
        Dim limite As Date = Now.AddMilliseconds(If(Usa_Trix, PULSO_TRIX, TEMPO_GIRO))
        Do Until (Usa_Garvedex AndAlso Girou()) OrElse Now > limite
            Threading.Thread.Sleep(50)
        Loop
        For Each linha As String In mLIGADAS
            mPORTA.Escreve(linha, False)
        Next
        mLIGADAS.Clear()
    End Sub

    ''' <summary>ENT watches the entry sensor, SAI the exit's, anything else either.</summary>
    Private Function Girou() As Boolean
        Select Case mCOMPLEMENTO
            Case "ENT" : Return mPORTA.Le(mSENSOR_ENTRADA)
            Case "SAI" : Return mPORTA.Le(mSENSOR_SAIDA)
            Case Else : Return mPORTA.Le(mSENSOR_ENTRADA) Or mPORTA.Le(mSENSOR_SAIDA)
        End Select
    End Function

End Class

''' <summary>Turnstile on serial port COMn: DTR releases the entry, RTS the exit; the turn comes back on CTS (entry) or DSR (exit).</summary>
Public Class ComSERIALGenerico
    Inherits CatracaGenerica

    Public Sub New(ByVal Porta As Integer, ByVal Complemento As String)
        MyBase.New("COM" & Porta, Complemento, "CTS", "DSR")
    End Sub

    Public Function Abre_Porta() As Boolean
        Return mPORTA.Abre()
    End Function

    Public Sub Liga_DTR()
        Liga("DTR")
    End Sub

    Public Sub Liga_RTS()
        Liga("RTS")
    End Sub

    Public Sub Monitora_Giro()
        Monitora()
    End Sub

End Class

''' <summary>Turnstile on parallel port LPTn: data pin 2 releases the entry, pin 3 the exit; the turn comes back on pin 10 (entry) or 11 (exit).</summary>
Public Class ComLPTGenerico
    Inherits CatracaGenerica

    Public Enum PinoAcionar
        PINO_2
        PINO_3
    End Enum

    Private ReadOnly mPINOS As New List(Of PinoAcionar)

    Public Sub New(ByVal Porta As Integer, ByVal Complemento As String)
        MyBase.New("LPT" & Porta, Complemento, "PINO_10", "PINO_11")
    End Sub

    Public Sub Adiciona_Pino(ByVal Pino As PinoAcionar)
        mPINOS.Add(Pino)
    End Sub

    ''' <summary>Raises the pins added; nothing happens when the port does not open.</summary>
    Public Sub Aciona_Pinos()
        If Not mPORTA.Abre() Then Return
        For Each pino As PinoAcionar In mPINOS
            Liga(pino.ToString())
        Next
    End Sub

    Public Sub Monitora_Giro_Braco()
        If mPORTA.Abre() Then Monitora()
    End Sub

End Class
