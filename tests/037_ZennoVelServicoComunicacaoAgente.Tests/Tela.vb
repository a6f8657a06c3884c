Imports System.Reflection

''' <summary>
''' frmAGENTE as My.Application runs it: on an STA thread with a message loop. The test reads and works its controls
''' on that thread; message boxes the form shows are read and answered. One UI thread serves every form, as in the
''' program: Mono's WindowsFormsSynchronizationContext posts the form's Await continuations to the first UI thread.
''' </summary>
Public NotInheritable Class Tela
    Implements IDisposable

    Private Shared ReadOnly s_ui As Control = IniciarThreadUi()
    Private m_form As frmAGENTE

    Private Shared Function IniciarThreadUi() As Control
        Dim controle As Control = Nothing
        Dim pronto As New Threading.ManualResetEventSlim()
        Dim thread As New Threading.Thread(Sub()
                                               controle = New Control()
                                               controle.CreateControl()
                                               pronto.Set()
                                               Application.Run()
                                           End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        pronto.Wait()
        Return controle
    End Function

    Public Sub New()
        s_ui.Invoke(New MethodInvoker(Sub()
                                          m_form = New frmAGENTE()
                                          m_form.Show()
                                      End Sub))
    End Sub

    ''' <summary>Waits for the load (or any later job) to finish: processing panel down and buttons back.</summary>
    Public Sub EsperarOcioso(Optional segundos As Integer = 60)
        Servidores.Esperar(Function() Na(Function() Not Controle(Of Control)("pnlPROCESSANDO").Visible AndAlso Controle(Of Control)("btnOKLOGIN").Enabled), segundos, "agent idle")
        Na(Function() True)
    End Sub

    Public Function Na(Of T)(acao As Func(Of T)) As T
        Return DirectCast(m_form.Invoke(acao), T)
    End Function

    Public Sub Fazer(acao As Action)
        m_form.Invoke(acao)
    End Sub

    ''' <summary>A control or field of the form by its name in the Designer files.</summary>
    Public Function Controle(Of T)(nome As String) As T
        Dim tipo = GetType(frmAGENTE)
        Dim p = tipo.GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If p IsNot Nothing Then Return DirectCast(p.GetValue(m_form), T)
        Return DirectCast(tipo.GetField(nome, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(m_form), T)
    End Function

    Public Function Texto(nome As String) As String
        Return Na(Function() Controle(Of Control)(nome).Text)
    End Function

    Public Sub Clicar(nome As String)
        Fazer(Sub() Controle(Of Button)(nome).PerformClick())
    End Sub

    Public Sub ClicarLink(nome As String)
        Fazer(Sub()
                  Dim link = Controle(Of LinkLabel)(nome)
                  GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
              End Sub)
    End Sub

    ''' <summary>Waits for a message box, answers it and returns its text (Nothing when an optional one did not come).</summary>
    Public Function Responder(resposta As DialogResult, Optional segundos As Integer = 60, Optional obrigatoria As Boolean = True) As String
        Dim caixa As Form = Nothing
        Try
            Servidores.Esperar(Function()
                                   caixa = Na(Function() Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible))
                                   Return caixa IsNot Nothing
                               End Function, segundos, "message box")
        Catch ex As TimeoutException When Not obrigatoria
            Return Nothing
        End Try
        Dim mensagem = CStr(caixa.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(caixa))
        Fazer(Sub() caixa.DialogResult = resposta)
        Return mensagem
    End Function

    Public ReadOnly Property Form As frmAGENTE
        Get
            Return m_form
        End Get
    End Property

    ''' <summary>
    ''' Set where the service ran: the monitor's thread then made a WCF client, and Mono leaves that thread unable to
    ''' open SqlClient connections (README, 033); the monitor keeps that thread in its loop, as in the program.
    ''' </summary>
    Public Property MonitorContinua As Boolean

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The monitor polls the service until its process ends; in this process it is stopped and its channel closed.
        Dim monitor = Controle(Of MonitorarWcfServico)("m_monitoramentoComunicacaoServidor")
        If monitor IsNot Nothing AndAlso Not MonitorContinua Then
            Dim tipo = GetType(MonitorarWcfServico)
            tipo.GetField("m_pararMonitoramentoWcfServico", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(monitor, True)
            tipo.GetMethod("FecharCanalComunicacaoServico", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(monitor, Nothing)
        End If
        s_ui.Invoke(New MethodInvoker(AddressOf m_form.Close))
    End Sub
End Class
