''' <summary>
''' A text box that selects all its text each time it gains focus. While AutoTab is True, it
''' swallows the Enter key and sends Tab through SendKeys to move focus to the next control. Any
''' exception from sending is ignored.
''' </summary>
Public Class secTEXT
    Inherits TextBox

    Public Property AutoTab() As Boolean = True

    Public Sub New()
        MyBase.New()

        AddHandler Me.GotFocus, _
            AddressOf secTEXT_GotFocus

        AddHandler Me.KeyPress, _
            AddressOf secTEXT_KeyPress
    End Sub

    Private Sub secTEXT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.SelectAll()
    End Sub

    Private Sub secTEXT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try
            If e.KeyChar = ChrW(Keys.Enter) AndAlso AutoTab = True Then
                e.Handled = True
                SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
