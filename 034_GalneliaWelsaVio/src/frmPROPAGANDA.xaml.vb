' Shows a promotional page in a WebBrowser. It loads the online URL when wininet reports a
' connection, otherwise a local HTML file under CaminhoApp. After the first page finishes loading,
' every later navigation inside the control is cancelled, and http/https links open in the
' system's default handler instead.
Partial Public Class frmPROPAGANDA

    ''' <summary>
    ''' Once True, Navigating cancels every navigation inside the control.
    ''' </summary>
    Private _monitorar_clicks As Boolean

    ''' <summary>
    ''' When True, _monitorar_clicks is turned on once the first page has loaded.
    ''' </summary>
    Private _ativar_monitoramento As Boolean

    Private Sub frmPROPAGANDA_Initialized(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Initialized
        Dim dwFlags As ConnectionStates


        Try
            ' The returned flags are not inspected; only the Boolean result chooses online or
            ' local.
            If InternetGetConnectedState(dwFlags, 0) = True Then
                Me.WebBrowser1.Source = New Uri("http://www.fornecedor.example/propaganda_garvedex_configs/")
            Else
                Me.WebBrowser1.Source = New Uri(CaminhoApp + "conheca_a_galnelia.html")
            End If

            ' Reached only if setting Source did not throw. On an exception it stays False, so
            ' links keep navigating inside the control.
            _ativar_monitoramento = True
            Return
        Catch ex As Exception
        End Try

        
    End Sub

    Enum ConnectionStates As Integer
        Modem = &H1I
        LAN = &H2I
        Proxy = &H4I
        RasInstalled = &H10I
        Offline = &H20I
        Configured = &H40I
    End Enum

    Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As ConnectionStates, ByVal dwReserved As Integer) As Boolean

    ''' <summary>
    ''' Arming here, after the first load, keeps the initial page itself from being cancelled in
    ''' Navigating.
    ''' </summary>
    Private Sub WebBrowser1_LoadCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Navigation.NavigationEventArgs) Handles WebBrowser1.LoadCompleted
        If Me._ativar_monitoramento Then
            Me._monitorar_clicks = True
        End If
    End Sub

    Private Sub WebBrowser1_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Navigation.NavigatingCancelEventArgs) Handles WebBrowser1.Navigating
        If Me._monitorar_clicks Then
            e.Cancel = True
            ' Relative URIs and non-web schemes are cancelled and then dropped without opening
            ' anything.
            If e.Uri IsNot Nothing AndAlso e.Uri.IsAbsoluteUri AndAlso _
               (e.Uri.Scheme = Uri.UriSchemeHttp OrElse e.Uri.Scheme = Uri.UriSchemeHttps) Then
                System.Diagnostics.Process.Start(e.Uri.ToString)
            End If
        End If
    End Sub
End Class
