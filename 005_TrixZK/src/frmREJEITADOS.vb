''' <summary>
''' Lists the employees that frmENVIAR did not send, each with the reason (Funcionario.Nome and
''' Funcionario.MotivoRejeicao); opened with ShowDialog after a send.
''' </summary>
Public Class frmREJEITADOS
    Inherits Form

    ''' <summary>
    ''' Shows, read-only, whatever list the caller passes to AdicionarListaRejeitados. The grid
    ''' binds to it with only its two declared columns, filled from the Nome and MotivoRejeicao
    ''' properties, and the button (or Esc) closes the form.
    ''' </summary>
    Friend WithEvents dgvREJEITADOS As New DataGridView
    Friend WithEvents btnFECHAR As New Galnelia.ControlsNet.secBOTAO

    Public Sub New()
        Me.Text = "Funcionários não enviados"
        Me.ClientSize = New Size(560, 320)
        Me.StartPosition = FormStartPosition.CenterParent

        With dgvREJEITADOS
            .SetBounds(8, 8, 544, 264)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            ' Without this, binding would add a column for every public property of Funcionario
            ' beside the two declared below.
            .AutoGenerateColumns = False
            .ReadOnly = True
            .AllowUserToAddRows = False
            .RowHeadersVisible = False
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "Nome", .HeaderText = "Nome", .DataPropertyName = "Nome", .Width = 240})
            .Columns.Add(New DataGridViewTextBoxColumn With {.Name = "MotivoRejeicao", .HeaderText = "Motivo", .DataPropertyName = "MotivoRejeicao", .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill})
        End With

        btnFECHAR.Text = "Fechar"
        btnFECHAR.SetBounds(452, 282, 100, 30)
        btnFECHAR.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right

        Me.Controls.Add(dgvREJEITADOS)
        Me.Controls.Add(btnFECHAR)
        ' Esc acts as a click on btnFECHAR, so both ways out go through btnFECHAR_Click.
        Me.CancelButton = btnFECHAR
        Galnelia.Traducao._traducao.TraduzTela(Me)
    End Sub

    Public Sub AdicionarListaRejeitados(ByVal listaRejeitados As List(Of Funcionario))
        dgvREJEITADOS.DataSource = listaRejeitados
    End Sub

    Private Sub btnFECHAR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFECHAR.Click
        Me.Close()
    End Sub
End Class
