' A panel with a one-pixel blue-grey border drawn around its edge.
Imports System.Drawing
Imports System.Drawing.Text

Public Class secPANEL
    Inherits System.Windows.Forms.Panel

    Private Sub secPANEL_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim rect1 As Rectangle = New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1))
        Using borderPen As New Drawing.Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawRectangle(borderPen, rect1)
        End Using
    End Sub
    ''' <summary>
    ''' A full repaint on resize redraws the border at the new edges.
    ''' </summary>
    Private Sub secPANEL_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Me.Refresh()
    End Sub
End Class
