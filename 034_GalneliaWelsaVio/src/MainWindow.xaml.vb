' Main window of the application. It lists equipment records from EquipamentosRepositorio, and its
' menu, key and mouse handlers open modal windows for the selected item, passing its Id through
' InformarIdEquipamento. The repository is created in the Loaded handler and must exist before
' CarregaLista runs. Deleting an entry goes through the repository and then rebuilds the list from
' it.
Imports System.Windows
Imports System.Windows.Input
Imports Galnelia.Com8x

Partial Public Class MainWindow
    ''' <summary>
    ''' Created in the Loaded handler, and every method that lists or deletes equipment goes through
    ''' this instance, so a call made before Loaded would find it Nothing.
    ''' </summary>
    Private _repositorioEquip As EquipamentosRepositorio

    Public Sub CarregaLista()
        Dim lista = _repositorioEquip.Listar
        ' SelectedValuePath makes SelectedValue return each item's Id, which the Abre* methods and
        ' ExcluiEquipamento convert with CInt. The items returned by Listar therefore need an Id
        ' that converts to Integer.
        lstEQUIPAMENTOS.SelectedValuePath = "Id"
        ' Assigning a new ItemsSource replaces the whole list, which is how ExcluiEquipamento
        ' refreshes after a delete.
        lstEQUIPAMENTOS.ItemsSource = lista
    End Sub

    Private Sub frmPRINCIPAL_Loaded(sender As System.Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        ' Must come before AjustarTela, which calls CarregaLista and reads this field.
        _repositorioEquip = New EquipamentosRepositorio

        AjustarTela()

        ' The splash is closed only after the list is loaded. The frmPROPAGANDA window is then
        ' shown modeless, so the main window stays usable while it is open.
        frmSPLASH.FecharSplashWindow()
        Dim propaganda = New frmPROPAGANDA()
        propaganda.Owner = Me
        propaganda.Show()

    End Sub

    Private Sub AjustarTela()
        CarregaLista()

        lstEQUIPAMENTOS.Focus()
    End Sub

    Protected Sub AbreEquipamento()
        ' SelectedIndex is -1 when nothing is selected, and every Abre* method that passes an Id
        ' repeats this guard.
        If lstEQUIPAMENTOS.SelectedIndex = -1 Then
            MsgBox("Você deve selecionar um equipamento antes.", MsgBoxStyle.Exclamation)
        Else
            Dim frmManutencaoEquip = New EquipamentoDadosWindow
            frmManutencaoEquip.InformarIdEquipamento(CInt(lstEQUIPAMENTOS.SelectedValue))
            frmManutencaoEquip.Owner = Me
            ' ShowDialog blocks until the window closes, and Owner keeps it above the main window.
            frmManutencaoEquip.ShowDialog()
        End If
    End Sub

    Protected Sub AbreConfiguracaoEquipamento()
        If lstEQUIPAMENTOS.SelectedIndex = -1 Then
            MsgBox("Você deve selecionar um equipamento antes.", MsgBoxStyle.Exclamation)
        Else
            Dim frmConfigEquip = New FormConfiguracoesEquipamento
            frmConfigEquip.InformarIdEquipamento(CInt(lstEQUIPAMENTOS.SelectedValue))
            frmConfigEquip.Owner = Me
            frmConfigEquip.ShowDialog()
        End If
    End Sub

    Protected Sub AbreDataHora()
        If lstEQUIPAMENTOS.SelectedIndex = -1 Then
            MsgBox("Você deve selecionar um equipamento antes.", MsgBoxStyle.Exclamation)
        Else
            Dim frmDtHora = New DateTimeDialog
            frmDtHora.InformarIdEquipamento(CInt(lstEQUIPAMENTOS.SelectedValue))
            frmDtHora.Owner = Me
            frmDtHora.ShowDialog()
        End If
    End Sub

    Protected Sub AbreEmpregador()
        If lstEQUIPAMENTOS.SelectedIndex = -1 Then
            MsgBox("Você deve selecionar um equipamento antes.", MsgBoxStyle.Exclamation)
        Else
            Dim frmEmpregador = New EmployerWindow
            frmEmpregador.InformarIdEquipamento(CInt(lstEQUIPAMENTOS.SelectedValue))
            frmEmpregador.Owner = Me
            frmEmpregador.ShowDialog()
        End If
    End Sub

    Protected Sub AbreManutencaoColaboradores()
        If lstEQUIPAMENTOS.SelectedIndex = -1 Then
            MsgBox("Você deve selecionar um equipamento antes.", MsgBoxStyle.Exclamation)
        Else
            Dim frmManutencaoColaboradores = New ColaboradoresManutencaoWindow
            frmManutencaoColaboradores.InformarIdEquipamento(CInt(lstEQUIPAMENTOS.SelectedValue))
            frmManutencaoColaboradores.Owner = Me
            frmManutencaoColaboradores.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Needs no selection, because this window receives no equipment Id.
    ''' </summary>
    Protected Sub AbreColaboradores()
        Dim frmColab = New ColaboradoresWindow
        frmColab.Owner = Me
        frmColab.ShowDialog()
    End Sub

    Protected Sub AbreReceberArquivoAFD()
        If lstEQUIPAMENTOS.SelectedIndex = -1 Then
            MsgBox("Você deve selecionar um equipamento antes.", MsgBoxStyle.Exclamation)
        Else
            Dim frmrcbAFD = New ReceberAfdWindow
            frmrcbAFD.InformarIdEquipamento(CInt(lstEQUIPAMENTOS.SelectedValue))
            frmrcbAFD.Owner = Me
            frmrcbAFD.ShowDialog()
        End If
    End Sub

    Protected Sub AbreSobre()
        Dim frmSOB = New frmSOBRE
        frmSOB.Owner = Me
        frmSOB.ShowDialog()
    End Sub


    Protected Sub ExcluiEquipamento()
        If lstEQUIPAMENTOS.SelectedIndex <> -1 Then
            ' Uses the project's MessageBox module, whose arguments are message, icon, buttons.
            ' Nothing is deleted unless the user answers Yes.
            If MessageBox.Show("Deseja excluir o equipamento selecionado?", MessageBoxImage.Question, MessageBoxButton.YesNo) = MessageBoxResult.Yes Then

                _repositorioEquip.Excluir(CInt(lstEQUIPAMENTOS.SelectedValue))
                ' Reloads from the repository so the deleted entry leaves the list.
                CarregaLista()

            End If

        End If
    End Sub

    Private Sub lstEQUIPAMENTOS_KeyDown(sender As Object, _
                                 e As System.Windows.Input.KeyEventArgs)

        ' Each key is tested on its own: Enter opens the configuration window, F2 the equipment
        ' data window, and Delete asks to delete.
        If e.Key = Key.Enter Then AbreConfiguracaoEquipamento()
        If e.Key = Key.F2 Then AbreEquipamento()
        If e.Key = Key.Delete Then ExcluiEquipamento()
    End Sub

    Private Sub cmdNOVO_EQUIP_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        ' Unlike AbreEquipamento, there is no InformarIdEquipamento call here, so the same window
        ' opens without an equipment Id.
        Dim frmNovoEquip = New EquipamentoDadosWindow
        frmNovoEquip.Owner = Me
        frmNovoEquip.ShowDialog()
    End Sub

    Private Sub lstEQUIPAMENTOS_MouseDoubleClick(sender As System.Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' Same action as the Enter key.
        AbreConfiguracaoEquipamento()
    End Sub

    ''' <summary>
    ''' The End statement terminates the process at once, without the usual window closing sequence.
    ''' </summary>
    Private Sub cmdSAIR_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        End
    End Sub

    Private Sub Ajuda_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        AbreHelp("index")
    End Sub

    Private Sub Sobre_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        AbreSobre()
    End Sub

    Private Sub cmdLOCALIZAR_EQUIP_Click(sender As System.Object, e As System.Windows.RoutedEventArgs)
        Dim frmLocalEquip = New EquipmentLocatorWindow
        frmLocalEquip.Owner = Me
        frmLocalEquip.ShowDialog()
    End Sub
End Class
