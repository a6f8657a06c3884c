Imports System.Windows

''' <summary>
''' Finds employees by any part of their PIS, name or badge; ColaboradorPis is the one chosen (Nothing when none).
''' </summary>
Partial Public Class PesquisaColaboradorWindow

    Public Property ColaboradorPis As String

    Private Sub btnPesquisar_Click(sender As Object, e As RoutedEventArgs) Handles btnPesquisar.Click
        Dim texto = txtPesquisa.Text.Trim()
        ' The same trimmed text is searched as PIS, name and badge, each matching when it contains
        ' the text.
        dtgCOLABORADORES.DataContext = New ColaboradoresRepositorio().LocalizarColaboradores(texto, texto, texto, ColaboradoresRepositorio.TipoCoincidirCampoPesquisa.EhParteDoTexto, False)
    End Sub

    Private Sub btnSelecionar_Click(sender As Object, e As RoutedEventArgs) Handles btnSelecionar.Click
        Selecionar()
    End Sub

    Private Sub dtgCOLABORADORES_MouseDoubleClick(sender As Object, e As Input.MouseButtonEventArgs) Handles dtgCOLABORADORES.MouseDoubleClick
        Selecionar()
    End Sub

    Private Sub Selecionar()
        ' With no row selected the window stays open and ColaboradorPis keeps its value.
        If dtgCOLABORADORES.SelectedItem Is Nothing Then Return
        ' Reads the "pis" column of the DataRowView bound to the selected row.
        ColaboradorPis = DirectCast(dtgCOLABORADORES.SelectedItem, DataRowView)("pis").ToString()
        Close()
    End Sub

    Private Sub btnCancelar_Click(sender As Object, e As RoutedEventArgs) Handles btnCancelar.Click
        ' Closing without a selection leaves ColaboradorPis unset, which is how the caller tells a
        ' cancel apart.
        Close()
    End Sub

End Class
