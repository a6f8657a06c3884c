<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSenha
    Inherits System.Windows.Forms.Form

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtUSUARIO = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSENHA = New System.Windows.Forms.TextBox()
        Me.lblAVISO = New System.Windows.Forms.Label()
        Me.btnOK = New Galnelia.ControlsNet.secBOTAO()
        Me.btnCANCELAR = New Galnelia.ControlsNet.secBOTAO()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Usuário"
        '
        'txtUSUARIO
        '
        Me.txtUSUARIO.Location = New System.Drawing.Point(80, 12)
        Me.txtUSUARIO.Name = "txtUSUARIO"
        Me.txtUSUARIO.Size = New System.Drawing.Size(180, 21)
        Me.txtUSUARIO.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Senha"
        '
        'txtSENHA
        '
        Me.txtSENHA.Location = New System.Drawing.Point(80, 39)
        Me.txtSENHA.Name = "txtSENHA"
        Me.txtSENHA.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtSENHA.Size = New System.Drawing.Size(180, 21)
        Me.txtSENHA.TabIndex = 1
        '
        'lblAVISO
        '
        Me.lblAVISO.ForeColor = System.Drawing.Color.Red
        Me.lblAVISO.Location = New System.Drawing.Point(12, 66)
        Me.lblAVISO.Name = "lblAVISO"
        Me.lblAVISO.Size = New System.Drawing.Size(248, 16)
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(92, 88)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(81, 20)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCANCELAR
        '
        Me.btnCANCELAR.Location = New System.Drawing.Point(179, 88)
        Me.btnCANCELAR.Name = "btnCANCELAR"
        Me.btnCANCELAR.Size = New System.Drawing.Size(81, 20)
        Me.btnCANCELAR.TabIndex = 3
        Me.btnCANCELAR.Text = "Cancelar"
        '
        'frmSenha
        '
        Me.AcceptButton = Me.btnOK
        Me.CancelButton = Me.btnCANCELAR
        Me.ClientSize = New System.Drawing.Size(272, 120)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtUSUARIO)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSENHA)
        Me.Controls.Add(Me.lblAVISO)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCANCELAR)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSenha"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lembrador"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtUSUARIO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSENHA As System.Windows.Forms.TextBox
    Friend WithEvents lblAVISO As System.Windows.Forms.Label
    Friend WithEvents btnOK As Galnelia.ControlsNet.secBOTAO
    Friend WithEvents btnCANCELAR As Galnelia.ControlsNet.secBOTAO
End Class
