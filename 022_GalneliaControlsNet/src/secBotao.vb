' Draws a custom button by hand instead of using the standard look. It clears the face to white,
' adds a thin blue-grey border, and adds an inner frame that shows hover or focus. It then draws
' sixteen coloured horizontal lines as a gradient face, with a second palette while the mouse
' button is held. It draws the caption last. The mouse, focus and enabled event handlers only set
' the three Boolean fields and call Invalidate. The Paint handler reads those fields, so every
' visual change goes through a repaint.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Text
Imports System.Drawing.Drawing2D

''' <summary>
''' Subclasses Button but takes over its look: the Paint handler clears the whole surface, so the
''' base button's own rendering does not show through.
''' </summary>
Public Class secBOTAO
    Inherits Button

    ''' <summary>
    ''' Holds the container that InitializeComponent creates and Dispose releases.
    ''' </summary>
    Private components As IContainer

    Public Sub New()
        Me.InitializeComponent()
    End Sub
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not Me.components Is Nothing) Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    ''' <summary>
    ''' Measures the caption with the current font and places it by TextAlign. With Width 75 and a
    ''' text width of 35, the centred alignments start at x = (75 - 35) / 2 = 20. If the text is
    ''' wider than the control, the centred or right offsets go negative and the text is clipped at
    ''' the left edge.
    ''' </summary>
    Private Sub DrawText(ByVal e As Graphics)
        Dim bsize1 As SizeF = New SizeF(e.MeasureString(Me.Text, Me.Font))
        Dim WriteColor As System.Drawing.Color
        ' Disabled buttons draw their caption in dark grey, and enabled ones in a dark slate
        ' colour.
        If Me.Enabled = True Then
            WriteColor = System.Drawing.Color.FromArgb(83, 84, 102)
        Else
            WriteColor = System.Drawing.Color.DarkGray
        End If
        Dim pincel As New System.Drawing.SolidBrush(WriteColor)
        ' An alignment with no matching Case draws no caption at all.
        Select Case Me.TextAlign
            Case System.Drawing.ContentAlignment.BottomCenter
                e.DrawString(Me.Text, Me.Font, pincel, (Me.Width - bsize1.Width) / 2, Me.Size.Height - bsize1.Height)
            Case System.Drawing.ContentAlignment.BottomLeft
                e.DrawString(Me.Text, Me.Font, pincel, 0, Me.Size.Height - bsize1.Height)
            Case System.Drawing.ContentAlignment.BottomRight
                e.DrawString(Me.Text, Me.Font, pincel, Me.Width - bsize1.Width, Me.Size.Height - bsize1.Height)
            Case System.Drawing.ContentAlignment.MiddleCenter
                e.DrawString(Me.Text, Me.Font, pincel, (Me.Width - bsize1.Width) / 2, (Me.Size.Height - bsize1.Height) / 2)
            Case System.Drawing.ContentAlignment.MiddleLeft
                e.DrawString(Me.Text, Me.Font, pincel, 0, (Me.Size.Height - bsize1.Height) / 2)
            Case System.Drawing.ContentAlignment.MiddleRight
                e.DrawString(Me.Text, Me.Font, pincel, Me.Width - bsize1.Width, (Me.Size.Height - bsize1.Height) / 2)
            Case System.Drawing.ContentAlignment.TopCenter
                e.DrawString(Me.Text, Me.Font, pincel, (Me.Width - bsize1.Width) / 2, 0)
            Case System.Drawing.ContentAlignment.TopLeft
                e.DrawString(Me.Text, Me.Font, pincel, 0, 0)
            Case System.Drawing.ContentAlignment.TopRight
                e.DrawString(Me.Text, Me.Font, pincel, Me.Width - bsize1.Width, 0)
            Case 3
        End Select
        pincel.Dispose()
    End Sub
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
    End Sub
    ''' <summary>
    ''' These handlers only flip a state flag and request a repaint; the Paint handler reads the
    ''' flags.
    ''' </summary>
    Private Sub secBOTAO_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.GotFocus
        inFocus = True
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LostFocus
        inFocus = False
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        inClick = True
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        inMouseOver = True
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        Me.inMouseOver = False
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        Me.inClick = False
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        Me.inClick = True
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' Paints in layers, so the order matters. First the white background, then the outer border
    ''' and the inner hover or focus frame, then the gradient rows. The caption goes last so it
    ''' stays on top.
    ''' </summary>
    Private Sub secBOTAO_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        e.Graphics.Clear(Color.White)
        ' The height is forced to 20 on every paint because the gradient rows are fixed at y = 2
        ' through 17. Those rows only fill the area inside the borders when the control is exactly
        ' this tall.
        Me.Height = 20
        ' With Width 75, rect1 spans x 0 to 74 and y 0 to 19, the outer edge. rect2 spans x 1 to
        ' 73 and y 1 to 18, one pixel inside it.
        Dim rect1 As Rectangle = New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1))
        Dim rect2 As Rectangle = New Rectangle(1, 1, (Me.Width - 3), (Me.Height - 3))
        Using caneta As New Drawing.Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawRectangle(caneta, rect1)
        End Using
        ' Hover takes priority over focus: a focused button under the mouse shows the orange
        ' frame, not the blue gradient.
        If Me.inMouseOver = True Then
            Using caneta As New Drawing.Pen(Color.FromArgb(250, 149, 31), 1)
                e.Graphics.DrawRectangle(caneta, rect2)
            End Using
        Else
            If inFocus = True Then
                ' The rectangle grows by one pixel because FillRectangle, unlike DrawRectangle,
                ' does not include the right and bottom edge pixels. The fill then covers x 1 to
                ' W-2 and y 1 to 18. The later gradient rows paint over x 2 to W-3 and y 2 to 17,
                ' so only a one-pixel blue frame of this fill remains visible.
                rect2.Height = rect2.Height + 1
                rect2.Width = rect2.Width + 1
                Dim maingradientbrsh1 As LinearGradientBrush = New LinearGradientBrush(rect2, Color.FromArgb(34, 176, 246), Color.FromArgb(3, 33, 253), LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(maingradientbrsh1, rect2)
                maingradientbrsh1.Dispose()
            Else
                Using caneta As New Drawing.Pen(Color.White, 1)
                    e.Graphics.DrawRectangle(caneta, rect2)
                End Using
            End If
        End If
        ' While the button is held down, the palette is darker at the top and lighter at the
        ' bottom, so the face looks pressed. The other branch uses roughly the reverse.
        If Me.inClick = True Then
            DesenhaLinha(e.Graphics, Color.FromArgb(205, 217, 231), 2, 2, (Me.Width - 3), 2)
            DesenhaLinha(e.Graphics, Color.FromArgb(200, 212, 228), 2, 3, (Me.Width - 3), 3)
            DesenhaLinha(e.Graphics, Color.FromArgb(194, 207, 224), 2, 4, (Me.Width - 3), 4)
            DesenhaLinha(e.Graphics, Color.FromArgb(189, 205, 221), 2, 5, (Me.Width - 3), 5)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 6, (Me.Width - 3), 6)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 7, (Me.Width - 3), 7)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 8, (Me.Width - 3), 8)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 9, (Me.Width - 3), 9)
            DesenhaLinha(e.Graphics, Color.FromArgb(209, 219, 231), 2, 10, (Me.Width - 3), 10)
            DesenhaLinha(e.Graphics, Color.FromArgb(212, 222, 232), 2, 11, (Me.Width - 3), 11)
            DesenhaLinha(e.Graphics, Color.FromArgb(214, 224, 234), 2, 12, (Me.Width - 3), 12)
            DesenhaLinha(e.Graphics, Color.FromArgb(219, 228, 237), 2, 13, (Me.Width - 3), 13)
            DesenhaLinha(e.Graphics, Color.FromArgb(223, 232, 239), 2, 14, (Me.Width - 3), 14)
            DesenhaLinha(e.Graphics, Color.FromArgb(226, 233, 243), 2, 15, (Me.Width - 3), 15)
            DesenhaLinha(e.Graphics, Color.FromArgb(229, 236, 242), 2, 16, (Me.Width - 3), 16)
            DesenhaLinha(e.Graphics, Color.FromArgb(229, 236, 242), 2, 17, (Me.Width - 3), 17)
        Else
            DesenhaLinha(e.Graphics, Color.FromArgb(231, 236, 240), 2, 2, (Me.Width - 3), 2)
            DesenhaLinha(e.Graphics, Color.FromArgb(229, 236, 244), 2, 3, (Me.Width - 3), 3)
            DesenhaLinha(e.Graphics, Color.FromArgb(225, 234, 243), 2, 4, (Me.Width - 3), 4)
            DesenhaLinha(e.Graphics, Color.FromArgb(222, 231, 240), 2, 5, (Me.Width - 3), 5)
            DesenhaLinha(e.Graphics, Color.FromArgb(219, 228, 237), 2, 6, (Me.Width - 3), 6)
            DesenhaLinha(e.Graphics, Color.FromArgb(214, 224, 234), 2, 7, (Me.Width - 3), 7)
            DesenhaLinha(e.Graphics, Color.FromArgb(212, 222, 232), 2, 8, (Me.Width - 3), 8)
            DesenhaLinha(e.Graphics, Color.FromArgb(207, 219, 231), 2, 9, (Me.Width - 3), 9)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 10, (Me.Width - 3), 10)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 11, (Me.Width - 3), 11)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 12, (Me.Width - 3), 12)
            DesenhaLinha(e.Graphics, Color.FromArgb(185, 200, 219), 2, 13, (Me.Width - 3), 13)
            DesenhaLinha(e.Graphics, Color.FromArgb(189, 204, 225), 2, 14, (Me.Width - 3), 14)
            DesenhaLinha(e.Graphics, Color.FromArgb(195, 208, 224), 2, 15, (Me.Width - 3), 15)
            DesenhaLinha(e.Graphics, Color.FromArgb(199, 212, 228), 2, 16, (Me.Width - 3), 16)
            DesenhaLinha(e.Graphics, Color.FromArgb(205, 217, 231), 2, 17, (Me.Width - 3), 17)
        End If
        ' The caption is drawn after the gradient rows so they do not cover it.
        DrawText(e.Graphics)

    End Sub
    ''' <summary>
    ''' Draws one line with a temporary one-pixel pen, which is disposed at once. A full paint
    ''' creates sixteen of these pens.
    ''' </summary>
    Private Sub DesenhaLinha(ByVal g As Graphics, ByVal cor As Color, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Using caneta As New Drawing.Pen(cor, 1)
            g.DrawLine(caneta, x1, y1, x2, y2)
        End Using
    End Sub
    ''' <summary>
    ''' State shared between the event handlers and the Paint handler. Each handler changes only its
    ''' own flag.
    ''' </summary>
    Private inClick As Boolean
    Private inFocus As Boolean
    Private inMouseOver As Boolean
End Class
