<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class secTOUCH_LIST
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblTOP = New System.Windows.Forms.Label()
        Me.lblBOT = New System.Windows.Forms.Label()
        Me.lblSCROLL = New System.Windows.Forms.Label()
        Me.pnlLista = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'lblTOP
        '
        Me.lblTOP.BackColor = System.Drawing.Color.White
        Me.lblTOP.Image = My.Resources.Resources.arrow_up
        Me.lblTOP.Location = New System.Drawing.Point(707, 1)
        Me.lblTOP.Name = "lblTOP"
        Me.lblTOP.Size = New System.Drawing.Size(52, 52)
        Me.lblTOP.TabIndex = 0
        '
        'lblBOT
        '
        Me.lblBOT.BackColor = System.Drawing.Color.White
        Me.lblBOT.Image = My.Resources.Resources.arrow_down
        Me.lblBOT.Location = New System.Drawing.Point(707, 151)
        Me.lblBOT.Name = "lblBOT"
        Me.lblBOT.Size = New System.Drawing.Size(52, 52)
        Me.lblBOT.TabIndex = 1
        '
        'lblSCROLL
        '
        Me.lblSCROLL.BackColor = System.Drawing.Color.White
        Me.lblSCROLL.Location = New System.Drawing.Point(707, 52)
        Me.lblSCROLL.Name = "lblSCROLL"
        Me.lblSCROLL.Size = New System.Drawing.Size(52, 100)
        Me.lblSCROLL.TabIndex = 2
        '
        'pnlLista
        '
        Me.pnlLista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLista.BackColor = System.Drawing.Color.White
        Me.pnlLista.Location = New System.Drawing.Point(1, 1)
        Me.pnlLista.Name = "pnlLista"
        Me.pnlLista.Size = New System.Drawing.Size(706, 202)
        Me.pnlLista.TabIndex = 3
        '
        'secTOUCH_LIST
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlLista)
        Me.Controls.Add(Me.lblTOP)
        Me.Controls.Add(Me.lblBOT)
        Me.Controls.Add(Me.lblSCROLL)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(83, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Name = "secTOUCH_LIST"
        Me.Size = New System.Drawing.Size(760, 204)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTOP As System.Windows.Forms.Label
    Friend WithEvents lblBOT As System.Windows.Forms.Label
    Friend WithEvents lblSCROLL As System.Windows.Forms.Label
    Friend WithEvents pnlLista As System.Windows.Forms.Panel

End Class
