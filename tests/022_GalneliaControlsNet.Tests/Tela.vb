Imports System.Runtime.InteropServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a form in its own message loop (Tab moves focus only there) and plays the steps one by one
''' on a timer. Mono's SendKeys types into the window that holds the X input focus; under Xvfb no
''' window manager hands it to the form, so the form gets it here as a window manager would.
''' </summary>
Module Tela
    <DllImport("libX11")> Private Function XOpenDisplay(nome As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Function XSetInputFocus(d As IntPtr, janela As IntPtr, reverter As Integer, tempo As IntPtr) As Integer
    End Function
    <DllImport("libX11")> Private Function XCloseDisplay(d As IntPtr) As Integer
    End Function

    Sub Rodar(form As Form, ParamArray passos As Action())
        Dim i = -1
        Dim erro As Exception = Nothing
        Dim relogio As New Timer With {.Interval = 150}
        AddHandler relogio.Tick, Sub()
                                     Try
                                         If i = -1 Then
                                             Dim d = XOpenDisplay(IntPtr.Zero)
                                             XSetInputFocus(d, form.Handle, 2, IntPtr.Zero)
                                             XCloseDisplay(d)
                                         ElseIf i < passos.Length Then
                                             passos(i)()
                                         Else
                                             relogio.Stop() : form.Close()
                                         End If
                                     Catch ex As Exception
                                         erro = ex : relogio.Stop() : form.Close()
                                     End Try
                                     i += 1
                                 End Sub
        relogio.Start()
        Application.Run(form)
        If erro IsNot Nothing Then Throw New Exception("passo " & i, erro)
    End Sub

    ''' <summary>Raises a control's own mouse event, as a tap on it does.</summary>
    Sub Tocar(controle As Control, evento As String)
        GetType(Control).GetMethod("On" & evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(controle, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub
End Module
