Imports Galnelia.Traducao.Mensagens
Imports Galnelia.Traducao
Public Class frmUSUARIOS

    Private Sub frmUSUARIOS_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form ends the application.
        Application.Exit()
    End Sub
    Private Sub frmUSUARIOS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim objDataTable As DataTable
        objTraducao.TraduzTela(Me, Nothing, False, False)
        Try
            objDataTable = objDados.RetornaTabela("select Nome, Id from Usuarios")
            ' frmSenha is closed only after the query succeeds. On failure, End stops the whole
            ' process.
            frmSenha.Close()
        Catch ex As Exception
            MessageBox.Show("Não foi possível conectar com a base de dados.", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End
        End Try

        dgvGRADE.DataSource = objDataTable
        TamanhoCelula()
        ' The query selects Nome and Id in that order, so column 1 is the id. The double-click
        ' handler also reads it from Cells(1).
        dgvGRADE.Columns(1).Visible = False
        dgvGRADE.Columns(0).HeaderText = "Nome"

        CentralizaObjeto(pnlAVISO, Me)
        pnlAVISO.Visible = True
        Cursor.Current = Cursors.Default
    End Sub

    Sub CentralizaObjeto(ByVal controle As Control, ByVal pai As Control)
        Dim xAlturaPai As Integer = pai.Height
        ' The 34 is taken off only when the parent's class derives directly from Form. Example: a
        ' parent 398 high and a control 237 high give (398 - 34) \ 2 - 237 \ 2 = 64.
        If pai.GetType.BaseType Is GetType(Form) Then
            xAlturaPai -= 34
        End If
        Try
            With controle
                .Location = New Point(pai.Width \ 2 - .Width \ 2, xAlturaPai \ 2 - .Height \ 2)
            End With
        Catch ex As Exception
        End Try
    End Sub

    Private Sub dgvGRADE_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGRADE.CellDoubleClick
        If dgvGRADE.CurrentRow Is Nothing Then Exit Sub
        Mostra_Senhas(Integer.Parse(dgvGRADE.CurrentRow.Cells(1).Value.ToString()))
    End Sub

    Private Sub dgvGRADE_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvGRADE.MouseUp
        pnlSenhas.Refresh()
    End Sub

    Private Sub dgvGRADE_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvGRADE.Resize
        TamanhoCelula()
    End Sub

    Private Sub dgvGRADE_RowHeightChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvGRADE.RowHeightChanged
        pnlSenhas.Refresh()
    End Sub
    Protected Friend Sub TamanhoCelula()
        ' Resize can fire before the data source is set, when there are no columns yet.
        If dgvGRADE.ColumnCount > 0 Then
            dgvGRADE.Columns(0).Width = dgvGRADE.Width - 5
        End If
    End Sub

    Protected Friend Sub Mostra_Senhas(ByVal xID As Integer)

        Dim objDataTable As DataTable

        CentralizaObjeto(pnlSenhas, Me)

        pnlSenhas.Visible = True

        objDataTable = objDados.RetornaTabela("select * from usuarios where id = " + xID.ToString())

        If objDataTable.Rows.Count <> 0 Then

            ' A link is enabled only when its password column is non-empty, and a DBNull value
            ' converts to an empty string.
            lblEntrada.Enabled = Not String.IsNullOrEmpty(objDataTable.Rows(0)("senha_entrada").ToString())
            lblAlteracao.Enabled = Not String.IsNullOrEmpty(objDataTable.Rows(0)("senha_alterar_ponto").ToString())
            lblComunicacao.Enabled = Not String.IsNullOrEmpty(objDataTable.Rows(0)("senha_comunicar").ToString())
            lblVisualizacao.Enabled = Not String.IsNullOrEmpty(objDataTable.Rows(0)("senha_ver_ponto").ToString())
            lblCadastramento.Enabled = Not String.IsNullOrEmpty(objDataTable.Rows(0)("senha_cadastro").ToString())
            lblExclusao.Enabled = Not String.IsNullOrEmpty(objDataTable.Rows(0)("senha_exclusao").ToString())

            pnlSenhas.Tag = xID
        End If
    End Sub

    Private Sub cmdFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFechar.Click
        pnlSenhas.Visible = False
    End Sub

    Private Sub cmdVisu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVisu.Click
        ' The handler reads only CurrentRow, so the Nothing arguments are never used.
        dgvGRADE_CellDoubleClick(Nothing, Nothing)
    End Sub

    Private Sub SecBOTAO1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecBOTAO1.Click
        Me.Close()
    End Sub
    Private Sub LimparSenha(ByVal tipo As String)
        If MsgBox(objTraducao.TraduzPalavra("Tem certeza que deseja limpar esta senha?", False, False, ""), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Tag holds the id of the user last shown by Mostra_Senhas, and the clear links only
            ' become visible after it runs.
            Dim xId As Integer = CInt(pnlSenhas.Tag)
            Dim xTable As String = ""

            Select Case tipo

                Case "lblEntrada"
                    xTable = "senha_entrada"

                Case "lblAlteracao"
                    xTable = "senha_alterar_ponto"

                Case "lblComunicacao"
                    xTable = "senha_comunicar"

                Case "lblVisualizacao"
                    xTable = "senha_ver_ponto"

                Case "lblExclusao"
                    xTable = "senha_exclusao"

                Case "lblCadastramento"
                    xTable = "senha_cadastro"

            End Select

            objDados.ExecutaComando(xTable, xId.ToString())
            ' Reloading the user disables the link of the password that was just cleared.
            Mostra_Senhas(xId)
        End If

    End Sub

    Private Sub lblEntrada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEntrada.Click, lblComunicacao.Click, lblVisualizacao.Click, lblCadastramento.Click, lblExclusao.Click, lblAlteracao.Click
        ' The label's Name picks the password column in LimparSenha, so each handled label needs a
        ' matching Case there. An unmatched name leaves the column name empty.
        LimparSenha(CType(sender, Label).Name)
    End Sub


    Private Sub lnkMAIS_INFORMACOES_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMAIS_INFORMACOES.LinkClicked
        System.Diagnostics.Process.Start("https://www.fabricante.example/pf?id=47")
    End Sub

    Private Sub btnAVISO_PACOTE_MOSTRAR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAVISO_PACOTE_MOSTRAR.Click
        pnlAVISO.Visible = False
    End Sub

End Class
