' Lists collaborators in a grid and lets the user add, edit, search and delete them through a
' repository. Each editing path first stores a PIS in the shared _colaboradorPis field.
' AbrirFormColaboradoresDados then passes it to a data window with a flag that separates insert
' from change. Deletion gathers the PIS of every selected row, asks for confirmation and sends
' them to the repository, refreshing the grid only on success.
Imports System.Windows
Imports System.Windows.Input

Partial Public Class ColaboradoresWindow
    Private _colaboradorRepositorio As ColaboradoresRepositorio = New ColaboradoresRepositorio()
    Private _colaborador As Colaborador = New Colaborador()
    ''' <summary>
    ''' Holds the PIS handed to the data window; empty or Nothing means no record was chosen.
    ''' </summary>
    Private _colaboradorPis As String
    Public Sub New()
        InitializeComponent()
        AtualizarGrade()
    End Sub

    Public Sub AtualizarGrade()
        ' Rebinding DataContext replaces the whole list, dropping any filter left by the quick
        ' search.
        dtgCOLABORADORES.DataContext = _colaboradorRepositorio.LocalizarColaboradores()
    End Sub

    Private Function ConfirmarExclusao() As Boolean

        Dim result As MessageBoxResult = MessageBox.Show("Deseja realmente excluir o(s) colaborador(es) selecionado(s)?", MessageBoxImage.Question, MessageBoxButton.YesNo)

        ' Any answer other than No counts as confirmation.
        If (result = MessageBoxResult.No) Then Return False
        Return True
    End Function

    Private Function AbrirPesquisa() As String
        Dim pesquisa As New PesquisaColaboradorWindow With {
            .Owner = Me
        }

        pesquisa.ShowDialog()

        ' Read after ShowDialog returns; an empty or Nothing value makes the caller stop.
        Return pesquisa.ColaboradorPis
    End Function

    Private Sub GuardarPisColaboradorSelecionado()
        ' Clearing the field makes callers that test for empty skip the data window.
        If (dtgCOLABORADORES.SelectedItems.Count < 1) Then
            _colaboradorPis = ""
            Return
        End If

        ' With several rows selected only SelectedItem is used, so editing works on one record;
        ' the cast requires the grid rows to be DataRowView.
        Dim selecionado = DirectCast(dtgCOLABORADORES.SelectedItem, System.Data.DataRowView)
        _colaboradorPis = selecionado("pis").ToString()
    End Sub

    Private Sub AbrirFormColaboradoresDados(alteracao As Boolean)
        Dim dados As New ColaboradorDadosWindow()
        dados.Owner = Me
        ' Show is modeless, so this window stays usable while the data window is open.
        dados.Show()
        dados.ColaboradorPis = _colaboradorPis

        If (alteracao) Then
            dados.Alterar = True
        Else
            dados.Alterar = False
        End If
        ' Runs after ColaboradorPis and Alterar are assigned, so it sees the PIS and mode set just
        ' above.
        dados.VerificarAlteracaoColaborador()
    End Sub
    Private Sub TratarResultadoExclusao(resultado As ColaboradoresRepositorio.ResultadoExclusaoColaborador)
        ' Only OK refreshes the grid; RegistroNaoEncontrado shows an error, and any other result
        ' is ignored.
        Select Case resultado
            Case ColaboradoresRepositorio.ResultadoExclusaoColaborador.OK
                AtualizarGrade()
                Exit Select
            Case ColaboradoresRepositorio.ResultadoExclusaoColaborador.RegistroNaoEncontrado
                MessageBox.Show("houve um erro ao excluir  o colaborador", MessageBoxImage.Exclamation)
        End Select

    End Sub
    Private Sub ProcessarExclusao()
        Dim funcionariosPis As List(Of String)
        funcionariosPis = PrepararListaFuncionariosAExcluir()
        ' Returns before asking anything when no rows are selected.
        If (funcionariosPis.Count < 1) Then
            Return
        End If

        If Not ConfirmarExclusao() Then
            Return
        End If

        ' One call receives the whole list, and its single result decides the follow-up for all
        ' selected rows.
        Dim resultado = _colaboradorRepositorio.TornarExcluido(funcionariosPis)
        TratarResultadoExclusao(resultado)
    End Sub
    Private Function PrepararListaFuncionariosAExcluir() As List(Of String)
        Dim funcionariosPis As New List(Of String)
        If (dtgCOLABORADORES.SelectedItems.Count > 0) Then
            ' Each selected row adds its PIS, so three highlighted rows give a three-item list.
            For Each selecionado In dtgCOLABORADORES.SelectedItems
                Dim reg = DirectCast(selecionado, System.Data.DataRowView)
                funcionariosPis.Add(reg("pis").ToString())
            Next
        End If

        Return funcionariosPis
    End Function
#Region "Funcões de Eventos"
    Private Sub dtgCOLABORADORES_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles dtgCOLABORADORES.PreviewKeyDown
        ' PreviewKeyDown sees Delete before the grid handles the key.
        If (e.Key = Key.Delete) Then
            ProcessarExclusao()
        End If
    End Sub


    Private Sub dtgCOLABORADORES_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs) Handles dtgCOLABORADORES.MouseDoubleClick
        GuardarPisColaboradorSelecionado()
        If (String.IsNullOrEmpty(_colaboradorPis)) Then
            Return
        End If
        AbrirFormColaboradoresDados(True)
    End Sub

    Private Sub btnPROCURAR_Click(sender As Object, e As RoutedEventArgs) Handles btnPROCURAR.Click
        _colaboradorPis = AbrirPesquisa()
        If (String.IsNullOrEmpty(_colaboradorPis)) Then
            Return
        End If

        _colaborador = _colaboradorRepositorio.CarregarDados(_colaboradorPis)
        AbrirFormColaboradoresDados(True)
    End Sub

    Private Sub btnFECHAR_Click(sender As Object, e As RoutedEventArgs) Handles btnFECHAR.Click
        Close()
    End Sub

    Private Sub btnEXCLUIR_Click(sender As Object, e As RoutedEventArgs) Handles btnEXCLUIR.Click
        ProcessarExclusao()
    End Sub

    Private Sub btnALTERAR_Click(sender As Object, e As RoutedEventArgs) Handles btnALTERAR.Click
        GuardarPisColaboradorSelecionado()
        If (String.IsNullOrEmpty(_colaboradorPis)) Then
            Return
        End If

        AbrirFormColaboradoresDados(True)
    End Sub

    Private Sub btnINCLUIR_Click(sender As Object, e As RoutedEventArgs) Handles btnINCLUIR.Click
        ' Nothing gives the data window no existing record, and Alterar False marks an insert.
        _colaboradorPis = Nothing
        AbrirFormColaboradoresDados(False)
    End Sub

    Private Sub txtPESQUISARAPIDA_Pesquisou() Handles txtPESQUISARAPIDA.Pesquisou
        Dim textoParaPesquisar As String = String.Empty
        ' The typed text is used only when the Tag converts to 1; otherwise the search runs with
        ' an empty string.
        If CInt(txtPESQUISARAPIDA.TextBoxPesquisa.txtPesquisa.Tag) = 1 Then
            textoParaPesquisar = txtPESQUISARAPIDA.TextBoxPesquisa.txtPesquisa.Text
        End If

        textoParaPesquisar = Banco.CorrigirAspasSql(textoParaPesquisar)
        ' The same text is passed for three criteria, each matched as the start of the value.
        dtgCOLABORADORES.DataContext = _colaboradorRepositorio.LocalizarColaboradores(textoParaPesquisar, textoParaPesquisar, textoParaPesquisar, ColaboradoresRepositorio.TipoCoincidirCampoPesquisa.EhParteComecoDeTexto, False)
    End Sub

    Private Sub cmdAJUDA_Click(sender As Object, e As RoutedEventArgs) Handles cmdAJUDA.Click
        Help.AbreHelp("colaboradores")
    End Sub

    Private Sub AbrirTelaColaboradoresArquivoTexto(sender As Object, e As RoutedEventArgs)
        Dim frmTXTColab As New ColaboradoresManutencaoWindow() With {
            .Owner = Me
        }

        ' ShowDialog blocks this window until the maintenance window closes.
        frmTXTColab.ShowDialog()
    End Sub

#End Region


End Class
