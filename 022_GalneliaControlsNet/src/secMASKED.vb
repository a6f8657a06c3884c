Imports System.ComponentModel, System.Windows.Forms.VisualStyles, System.ComponentModel.Design, System.Windows.Forms.PropertyGridInternal
Imports System.Drawing.Design
Imports System.Drawing.Imaging.ColorMatrix
Imports System.Drawing.Drawing2D

Public Class secMASKED
    Inherits System.Windows.Forms.MaskedTextBox

    Private Sub secMASKED_GotFocus(sender As Object, e As System.EventArgs) Handles Me.GotFocus
        Me.SelectAll()
    End Sub
    Private Sub secMASKED_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Try
            ' Enter is swallowed and sent on as Tab, moving focus to the next field.
            If e.KeyChar = vbCr Then
                e.Handled = True
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub secMASKED_LostFocus(sender As Object, e As System.EventArgs) Handles Me.LostFocus
        ' Spaces and underscores in unfilled positions are stripped, so "1 /3 /2024" becomes
        ' "1/3/2024". IsDate and CDate follow the current culture; text that does not parse is
        ' left unchanged.
        If Me.Mask = "##/##/####" Then
            'Aí eu estou tratando especificamente a máscara de data
            Dim SDA As String = ""
            For I As Integer = 0 To Me.Text.Length - 1
                If Me.Text(I) <> " " And Me.Text(I) <> "_" Then
                    SDA += Me.Text.Substring(I, 1)
                End If
            Next
            'Para validar se a data é válida eu uso a função IsDate, que retorna True se for uma data válida 
            If IsDate(SDA) = True Then
                'Aí agora eu formato a data da maneira que eu quiser
                Me.Text = CDate(SDA).ToString("dd/MM/yyyy")
            End If
        End If
    End Sub
End Class
