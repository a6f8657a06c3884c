''' <summary>
''' Shared state: the splash window instance and the application folder path, which ends with a
''' backslash.
''' </summary>
Module Principal

    Public _splash As frmSPLASH
    Public CaminhoApp As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location) + "\"

    Public Sub AbreSplash()
        frmSPLASH.AbrirSplashWindow()
    End Sub

End Module
