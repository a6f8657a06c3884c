''' <summary>The login (frmSenha) and the clearing of a password in frmUSUARIOS, as the program runs them.</summary>
<Collection("ponto4")>
Public Class LembradorTests
    ''' <summary>
    ''' Database fixture from the "ponto4" collection. xUnit shares one instance across the
    ''' collection's tests, so rows inserted here stay visible to the later tests.
    ''' </summary>
    Private ReadOnly m_ambiente As Ambiente

    Public Sub New(ambiente As Ambiente)
        m_ambiente = ambiente
    End Sub

    <Fact>
    Public Sub Login_RecusaSenhaErradaVaziaOuDeOutroEAceitaACerta()
        ' Two users are seeded. The loop can then try the right user with a password that differs
        ' only in case ('abc1') and with the other user's password ('x9').
        m_ambiente.Executar("INSERT INTO usuarios (nome, senha_entrada) VALUES ('ANA', 'Abc1'); INSERT INTO usuarios (nome, senha_entrada) VALUES ('BIA', 'x9')")
        Dim senha = Lembrador.My.MyProject.Forms.frmSenha
        senha.Show()

        ' Each rejected attempt must show the same warning and empty the password box. The case
        ' mismatch, the blank and the other user's password are treated alike.
        For Each tentativa In {"abc1", "", "x9"}
            senha.txtUSUARIO.Text = "ANA" : senha.txtSENHA.Text = tentativa
            senha.btnOK.PerformClick()
            Assert.Equal("Usuário ou senha inválidos", senha.lblAVISO.Text)
            Assert.Equal("", senha.txtSENHA.Text)
        Next

        ' txtUSUARIO still holds "ANA" from the loop, so only the exact-case password changes
        ' between failure and success.
        senha.txtSENHA.Text = "Abc1"
        senha.btnOK.PerformClick()
        Dim usuarios = Lembrador.My.MyProject.Forms.frmUSUARIOS
        Assert.True(usuarios.Visible)
        ' A successful login disposes the login form and shows the user list. The grid must
        ' contain the other user too, not only the one who logged in.
        Assert.True(senha.IsDisposed)
        Assert.Contains("BIA", usuarios.dgvGRADE.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value.ToString()))
        usuarios.Dispose()
    End Sub

    <Fact>
    Public Sub LimparSenha_ConfirmadaApagaSoAQuelaSenhaEDesativaOLink()
        ' The user has both passwords set, so the test can show that clearing one leaves the
        ' other.
        m_ambiente.Executar("INSERT INTO usuarios (nome, senha_entrada, senha_comunicar) VALUES ('CAIO', 'c1', '777')")
        Dim id = CInt(m_ambiente.Executar("SELECT id FROM usuarios WHERE nome = 'CAIO'"))
        Lembrador.Modulo.IniciaApp()
        Using usuarios As New Lembrador.frmUSUARIOS
            usuarios.Show()
            ' With senha_comunicar set, the communication label becomes enabled, while the viewing
            ' label stays disabled.
            usuarios.Mostra_Senhas(id)
            Assert.True(usuarios.lblComunicacao.Enabled)
            Assert.False(usuarios.lblVisualizacao.Enabled)

            ' The confirmation is answered Yes as the user does, from the dialog's own button.
            Dim resposta As New Timer With {.Interval = 200}
            AddHandler resposta.Tick, Sub()
                                          ' Polls every 200 ms through all open forms for a "Yes"
                                          ' button. It stops the timer before clicking, so the
                                          ' confirmation is answered only once while the click
                                          ' handler below waits on the modal dialog.
                                          For Each sim In Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.OfType(Of Button)).Where(Function(b) b.Text = "Yes").ToList()
                                              resposta.Stop() : sim.PerformClick()
                                          Next
                                      End Sub
            resposta.Start()
            ' OnClick is protected, so it is reached through reflection to raise the label's Click
            ' as a real click would. It returns after the timer has answered the dialog.
            GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(usuarios.lblComunicacao, {EventArgs.Empty})

            ' The cleared password is stored as NULL, not as an empty string, and senha_entrada
            ' keeps its value.
            Assert.Equal(DBNull.Value, m_ambiente.Executar("SELECT senha_comunicar FROM usuarios WHERE id = " & id))
            Assert.Equal("c1", m_ambiente.Executar("SELECT senha_entrada FROM usuarios WHERE id = " & id))
            Assert.False(usuarios.lblComunicacao.Enabled)
        End Using
    End Sub
End Class
