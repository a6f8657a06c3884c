Class Application

    ''' <summary>
    ''' The splash updates the database (or ends the program) before StartupUri opens MainWindow, which closes it.
    ''' </summary>
    Private Sub Application_Startup(sender As Object, e As System.Windows.StartupEventArgs) Handles Me.Startup
        AbreSplash()
    End Sub

End Class
