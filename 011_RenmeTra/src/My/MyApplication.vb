Namespace My

    ''' <summary>
    ''' The program's start (frmPrincipal, the tray form, with a wait screen until it has loaded) and the helpers that the
    ''' code calls through My.Application.
    ''' </summary>
    Partial Friend Class MyApplication

        Private frmAGUARDE As Form

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutdownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            MensagemAguarde(True, "Aguarde...")
            Me.MainForm = Global.RenmeTra.frmPrincipal
            ' Its window is made here, before Load opens the command port: Mono takes a form's thread from when its
            ' window is made, and a command that came during Load would otherwise run on the port's thread.
            Dim janela As IntPtr = Me.MainForm.Handle
        End Sub

        ''' <summary>Folder of the executable with a closing "\", where cfg_pelvarix.ini lives (set by frmPrincipal).</summary>
        Public Property CaminhoSistema As String = ""

        ''' <summary>Appends the error with its stack to log_erros.txt beside the executable.</summary>
        Public Sub Grava_Log_Erro(ByVal ex As Exception)
            SyncLock Me
                IO.File.AppendAllText(IO.Path.Combine(Me.Info.DirectoryPath, "log_erros.txt"), Now.ToString("dd/MM/yyyy HH:mm:ss ") & ex.ToString() & vbCrLf)
            End SyncLock
        End Sub

        ''' <summary>"000123" gives "123".</summary>
        Public Function TiraZerosEsquerda(ByVal Texto As String) As String
            Return Texto.TrimStart("0"c)
        End Function

        ''' <summary>The Indice-th (from 1) part of Texto split at Separador; "" past the last.</summary>
        Public Function Obter_parametro(ByVal Texto As String, ByVal Indice As Integer, ByVal Separador As String) As String
            Dim partes() As String = Texto.Split(New String() {Separador}, StringSplitOptions.None)
            Return If(Indice >= 1 AndAlso Indice <= partes.Length, partes(Indice - 1), "")
        End Function

        ''' <summary>Shows a small wait screen with Mensagem, or closes it.</summary>
        Public Sub MensagemAguarde(ByVal Mostrar As Boolean, ByVal Mensagem As String)
            If frmAGUARDE IsNot Nothing Then frmAGUARDE.Close() : frmAGUARDE = Nothing
            If Not Mostrar Then Return
            frmAGUARDE = New Form With {.Text = Mensagem, .FormBorderStyle = FormBorderStyle.FixedToolWindow, .ControlBox = False,
                                        .StartPosition = FormStartPosition.CenterScreen, .Size = New Size(260, 40), .ShowInTaskbar = False}
            frmAGUARDE.Show()
            frmAGUARDE.Refresh()
        End Sub

    End Class

End Namespace
