' A borderless flat button. Its pressed and hover background colours are set in the constructor.
' The Paint handler draws a thin blue-grey outline only while the mouse is over it. The enter and
' leave handlers set the hover flag and request a repaint, so the outline appears and disappears
' with the pointer.
Imports System.Drawing
Imports System.ComponentModel
Imports System.Drawing.Text

Public Class secFLATBOTAO
    Inherits System.Windows.Forms.Button

    Private components As IContainer

    ''' <summary>
    ''' Setting flat style with a zero border size removes the standard button frame, so the only
    ''' outline is the one the Paint handler adds on hover. TabStop is False, so the Tab key skips
    ''' this button.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FlatAppearance.BorderSize = 0
        Dim sColor As Color
        Me.FlatAppearance.BorderColor = sColor
        Me.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(144, 200, 232)
        Me.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(216, 232, 240)
        Me.TabStop = False
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not Me.components Is Nothing) Then
            Me.components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
    End Sub
    Private Sub secBOTAO_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter
        inMouseOver = True
        Me.Invalidate()
    End Sub
    Private Sub secBOTAO_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave
        Me.inMouseOver = False
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' This runs after the base flat rendering. It only adds the one-pixel border at x 0 to W-1 and
    ''' y 0 to H-1 on top of that rendering.
    ''' </summary>
    Private Sub secBOTAO_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        If Me.inMouseOver = True Then
            Dim rect1 As Rectangle = New Rectangle(0, 0, (Me.Width - 1), (Me.Height - 1))
            Using pen1 As New Drawing.Pen(Color.FromArgb(140, 165, 195), 1)
                e.Graphics.DrawRectangle(pen1, rect1)
            End Using
        End If
    End Sub
    Private Sub secFLATBOTAO_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        Me.Refresh()
    End Sub
    Private Sub secFLATBOTAO_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Me.Invalidate()
    End Sub
    Private inFocus As Boolean
    Private inMouseOver As Boolean
End Class
