''' <summary>
''' The login of the tool: a user of the main program with his entry password (usuarios.senha_entrada) opens
''' frmUSUARIOS, which closes this form.
''' </summary>
Public Class frmSenha

    Private Sub frmSenha_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IniciaApp()
        objTraducao.TraduzTela(Me, Nothing, False, False)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If SenhaConfere(txtUSUARIO.Text, txtSENHA.Text) Then
            frmUSUARIOS.Show()
        Else
            lblAVISO.Text = objTraducao.TraduzPalavra("Usuário ou senha inválidos")
            txtSENHA.Clear()
            txtSENHA.Focus()
        End If
    End Sub

    Private Sub btnCANCELAR_Click(sender As Object, e As EventArgs) Handles btnCANCELAR.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' True when a user of that name has exactly that entry password; an empty or cleared password never
    ''' matches.
    ''' </summary>
    Private Function SenhaConfere(usuario As String, senha As String) As Boolean
        If String.IsNullOrEmpty(senha) Then Return False

        Dim conexao As Galnelia.DBA.IDBConnection = objDados.RetornarConexao()
        conexao.PreparaSelectComando("SELECT senha_entrada FROM usuarios WHERE nome = @nome")
        conexao.Insere_Parametro("@nome", usuario.Trim(), Galnelia.DBA.TiposCampos.Texto)
        Return conexao.RetornaSelectComando().Rows.Cast(Of DataRow)().Any(Function(linha) String.Equals(linha("senha_entrada").ToString(), senha, StringComparison.Ordinal))
    End Function

End Class
