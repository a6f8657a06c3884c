Imports System.Windows

''' <summary>
''' Includes an employee, or changes the one of ColaboradorPis when Alterar (its PIS then stays).
''' </summary>
Partial Public Class ColaboradorDadosWindow

    ''' <summary>
    ''' The repository loads an employee by PIS and saves one, returning a
    ''' ResultadoGravacaoColaborador code that the Concluir handler switches on.
    ''' </summary>
    Private _repositorio As New ColaboradoresRepositorio()
    ''' <summary>
    ''' A blank employee for inclusion, replaced by the loaded one when Alterar is set. The form
    ''' binds to this object, so edits land in it directly.
    ''' </summary>
    Private _colaborador As New Colaborador()

    Public Property ColaboradorPis As String
    Public Property Alterar As Boolean

    ''' <summary>
    ''' Set ColaboradorPis and Alterar before calling this, since both decide which employee the
    ''' form binds to.
    ''' </summary>
    Public Sub VerificarAlteracaoColaborador()
        If Alterar Then
            _colaborador = _repositorio.CarregarDados(ColaboradorPis)
            ' PIS is the key, so it cannot change while editing.
            txtPis.IsReadOnly = True
        End If
        Me.DataContext = _colaborador
        txtNome.Focus()
    End Sub

    ''' <summary>
    ''' Alterar tells Salvar whether to update or insert. Each failure shows a message and focuses
    ''' the field at fault, leaving the window open for correction.
    ''' </summary>
    Private Sub btnConcluir_Click(sender As Object, e As RoutedEventArgs) Handles btnConcluir.Click
        Select Case _repositorio.Salvar(_colaborador, Alterar)
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.OK
                ' The owner must be a ColaboradoresWindow, or this cast throws. Its grid is
                ' refreshed before this window closes.
                CType(Me.Owner, ColaboradoresWindow).AtualizarGrade()
                Close()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisVazio
                MessageBox.Show("Preencha o campo 'PIS' corretamente", MessageBoxImage.Exclamation)
                txtPis.Focus()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisInvalido
                MessageBox.Show("O PIS informado é inválido", MessageBoxImage.Exclamation)
                txtPis.Focus()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisJaExiste
                MessageBox.Show("Já existe um colaborador cadastrado com este PIS", MessageBoxImage.Exclamation)
                txtPis.Focus()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.NomeVazio
                MessageBox.Show("Preencha o campo 'Nome' corretamente", MessageBoxImage.Exclamation)
                txtNome.Focus()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.NomeCaracteresInvalidos
                MessageBox.Show("O campo 'Nome' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtNome.Focus()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.NIdentificadorCaracteresInvalidos
                MessageBox.Show("O campo 'Nº Identificador' deve conter somente números", MessageBoxImage.Exclamation)
                txtNIdentificador.Focus()
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.RegistroNaoEncontrado
                ' This case has no field to focus.
                MessageBox.Show("Registro não encontrado", MessageBoxImage.Exclamation)
        End Select
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As RoutedEventArgs) Handles btnCancelar.Click
        Close()
    End Sub

End Class
