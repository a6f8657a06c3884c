' Lets the user search the network for equipment and, optionally, hand back the IP address of the
' device they pick. All the work goes through one LocalizarEquipamentoRede instance, created on
' Loaded and bound as the DataContext. The button and selection handlers only forward calls to
' that instance. The chosen network index is kept in My.Settings so the next opening restores it.
' A caller that needs an IP sets RetornarIp before the window loads and reads IpEquipamento after
' it closes.
Imports System.ComponentModel

Partial Public Class EquipmentLocatorWindow

    ''' <summary>
    ''' Set only by RetornarIpEquipamentoSelecionado just before Close. If the window closes any
    ''' other way, it keeps whatever value it held before.
    ''' </summary>
    Public Property IpEquipamento As String
    ''' <summary>
    ''' Read on Loaded to show or hide btnSELECIONAR and on every double-click, so it must be set
    ''' before the window is shown.
    ''' </summary>
    Public Property RetornarIp As Boolean

    Dim m_localizarEquipamentos As LocalizarEquipamentoRede


    Private Sub frmLOCALIZAR_EQUIPAMENTOS_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles MyBase.Loaded
        Me.m_localizarEquipamentos = New LocalizarEquipamentoRede()

        If Me.RetornarIp Then
            Me.btnSELECIONAR.Visibility = System.Windows.Visibility.Visible
        Else
            Me.btnSELECIONAR.Visibility = System.Windows.Visibility.Collapsed
        End If

        ' The setting is stored as a string, because cboREDE_SelectionChanged saves
        ' SelectedIndex.ToString.
        Dim redeSelecionada As Integer = CInt(My.Settings.RedeSelecionada)

        ' A saved index that no longer exists falls back to the first network. For example, a
        ' saved "3" with only 2 networks found gives Count 2 > 3 = False, so 0 is used.
        If Me.m_localizarEquipamentos.ListaRedes.Count > redeSelecionada Then
            Me.m_localizarEquipamentos.RedeSelecionada = redeSelecionada
        Else
            Me.m_localizarEquipamentos.RedeSelecionada = 0
        End If

        ' Binding happens only after RedeSelecionada is set, so the combo box opens on the
        ' restored network.
        Me.DataContext = Me.m_localizarEquipamentos
    End Sub

    Private Sub btnPESQUISAR_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnBUSCAR.Click
        Me.m_localizarEquipamentos.BuscarEquipamentosNaRede()
    End Sub

    Private Sub btnCANCELAR_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnCANCELAR.Click
        Me.m_localizarEquipamentos.CancelarBusca()
    End Sub

    Private Sub btnWEB_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnWEB.Click
        Me.m_localizarEquipamentos.AbrirWebService(Me.dtgEQUIPAMENTOS.SelectedItems)
    End Sub

    Private Sub btnSELECIONAR_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnSELECIONAR.Click
        Me.RetornarIpEquipamentoSelecionado()
    End Sub

    Private Sub cboREDE_SelectionChanged(ByVal sender As System.Object, ByVal e As System.Windows.Controls.SelectionChangedEventArgs) Handles cboREDE.SelectionChanged
        Dim redeSelecionada As RedeLocalizada = CType(Me.cboREDE.SelectedItem, RedeLocalizada)
        Me.m_localizarEquipamentos.CarregarConfiguracoesDeRede(redeSelecionada)

        ' Saved on every change, not just on close, so the choice survives even if the window is
        ' not closed normally.
        My.Settings.RedeSelecionada = Me.cboREDE.SelectedIndex.ToString
        My.Settings.Save()
    End Sub

    Private Sub cmdAJUDA_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles cmdAJUDA.Click
        Help.AbreHelp("localizarequipamento")
    End Sub

    Private Sub dtgEQUIPAMENTOS_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs) Handles dtgEQUIPAMENTOS.MouseDoubleClick
        If Me.RetornarIp Then
            Me.RetornarIpEquipamentoSelecionado()
        Else
            Me.m_localizarEquipamentos.AbrirWebService(Me.dtgEQUIPAMENTOS.SelectedItems)
        End If
    End Sub

    ''' <summary>
    ''' Stops any search still running when the window closes, whether by Cancel, select or the
    ''' title bar.
    ''' </summary>
    Private Sub frmLOCALIZAR_EQUIPAMENTOS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.m_localizarEquipamentos.CancelarBusca()
    End Sub

    Private Sub RetornarIpEquipamentoSelecionado()
        ' With several rows selected, only the first is used.
        If Me.dtgEQUIPAMENTOS.SelectedItems.Count = 0 Then
            MsgBox("Selecione um equipamento.", MsgBoxStyle.Exclamation)
            Return
        End If

        Dim equipSelecionado As EquipamentoLocalizado = CType(Me.dtgEQUIPAMENTOS.SelectedItems(0), EquipamentoLocalizado)
        Me.IpEquipamento = equipSelecionado.Ip

        Me.Close()
    End Sub
End Class
