' A combo box that selects all of its text when it gets focus. Pressing Enter moves focus to the
' next control as Tab would.
Imports System.ComponentModel, System.Windows.Forms.VisualStyles, System.ComponentModel.Design, System.Windows.Forms.PropertyGridInternal
Imports System.Drawing.Design
Imports System.Drawing.Imaging.ColorMatrix
Imports System.Drawing.Drawing2D

Public Class secCOMBOBOX
    Inherits System.Windows.Forms.ComboBox

    Private Sub secCOMBOBOX_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        Me.SelectAll()
    End Sub
    Private Sub secCOMBOBOX_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Enter is marked handled and a Tab keystroke is sent in its place. Any exception from
            ' SendKeys is swallowed.
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
