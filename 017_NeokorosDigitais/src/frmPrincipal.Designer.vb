<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPrincipal
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblMensagem = New System.Windows.Forms.Label()
        Me.picDigital = New System.Windows.Forms.PictureBox()
        Me.axCaptura = New AxNkBioSolution.AxNeokorosFPMultiCapture()
        CType(Me.picDigital, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMensagem
        '
        Me.lblMensagem.Location = New System.Drawing.Point(12, 9)
        Me.lblMensagem.Name = "lblMensagem"
        Me.lblMensagem.Size = New System.Drawing.Size(260, 40)
        Me.lblMensagem.TabIndex = 0
        '
        'picDigital
        '
        Me.picDigital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picDigital.Location = New System.Drawing.Point(72, 52)
        Me.picDigital.Name = "picDigital"
        Me.picDigital.Size = New System.Drawing.Size(140, 180)
        Me.picDigital.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDigital.TabIndex = 1
        Me.picDigital.TabStop = False
        '
        'axCaptura
        '
        Me.axCaptura.Location = New System.Drawing.Point(12, 240)
        Me.axCaptura.Name = "axCaptura"
        Me.axCaptura.Size = New System.Drawing.Size(16, 16)
        Me.axCaptura.TabIndex = 2
        '
        'frmPrincipal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.axCaptura)
        Me.Controls.Add(Me.picDigital)
        Me.Controls.Add(Me.lblMensagem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmPrincipal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Digitais"
        CType(Me.picDigital, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblMensagem As System.Windows.Forms.Label
    Friend WithEvents picDigital As System.Windows.Forms.PictureBox
    Friend WithEvents axCaptura As AxNkBioSolution.AxNeokorosFPMultiCapture
End Class
