' Edits one equipment record in a WPF window and saves it through EquipamentosRepositorio. The
' caller may first pass an id so that record is loaded; otherwise a blank Equipamento is edited.
' On load, the model and communication combos are filled and the record becomes the DataContext
' the controls bind to. Concluir sends the record to the repository and turns each rejection into
' a message, with focus on the field at fault. On success it closes the window and has the owning
' MainWindow reload its list.
Imports System.Windows
Imports Galnelia.Com8x

Public Class EquipamentoDadosWindow

    Private _repositorioEquip As EquipamentosRepositorio = New EquipamentosRepositorio
    ''' <summary>
    ''' Record being edited. InformarIdEquipamento replaces it and AjustarTela makes it the
    ''' DataContext, so both must see the same instance for edits to reach Salvar.
    ''' </summary>
    Private _equipDados As Equipamento = New Equipamento


    Private Sub AjustarTela()
        EncherComboModelos()
        EncherComboTipoComunicacao()

        ' The DataContext is taken once, at load, so a record loaded after this point would be
        ' neither shown nor saved.
        Me.DataContext = _equipDados
        txtNome.Focus()
    End Sub

    ''' <summary>
    ''' Must be called before the window loads, because AjustarTela binds whatever _equipDados holds
    ''' at that moment.
    ''' </summary>
    Public Sub InformarIdEquipamento(ByVal id As Integer)
        _equipDados = _repositorioEquip.Carregar(id)
    End Sub

    Private Sub EncherComboModelos()
        Dim dadosComboModelos As New List(Of DadosComboBox)

        With dadosComboModelos
            ' Valor holds the ModeloEquipamento enum value, and SelectedValuePath below exposes it
            ' as the combo's SelectedValue. Some models share an image; for example, Primme Ponto
            ' Super Fácil reuses iPRIMME.png.
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.Prisma, .Descricao = "Prisma", .Imagem = GetImageSourceFromResource("iPRISMA.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.Primme, .Descricao = "Primme Ponto", .Imagem = GetImageSourceFromResource("iPRIMME.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.PrismaSuperFacil, .Descricao = "Prisma Super Fácil", .Imagem = GetImageSourceFromResource("iPRISMA_SF.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.PrimmeSuperFacil, .Descricao = "Primme Ponto Super Fácil", .Imagem = GetImageSourceFromResource("iPRIMME.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.Hexa, .Descricao = "Hexa", .Imagem = GetImageSourceFromResource("iHEXA.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.CompactoS, .Descricao = "Compacto S", .Imagem = GetImageSourceFromResource("iCOMPACTO.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.PrismaSuperFacilAdv, .Descricao = "Prisma Super Fácil Advanced", .Imagem = GetImageSourceFromResource("iPRISMA_SF_ADV.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.PontoEAdvanced, .Descricao = "Ponto E Advanced", .Imagem = GetImageSourceFromResource("iCOMPACTO.png")})
            .Add(New DadosComboBox With {.Valor = Comunicacao8x.ModeloEquipamento.HexaAdvanced, .Descricao = "Hexa Advanced", .Imagem = GetImageSourceFromResource("iHEXA_ADV.png")})
        End With

        cboModelo.SelectedValuePath = "Valor"
        cboModelo.ItemsSource = dadosComboModelos
        ' Starts on the first entry, Prisma, before the record is bound.
        cboModelo.SelectedIndex = 0
    End Sub

    Private Sub EncherComboTipoComunicacao()
        Dim dadosComboTipoComunicacao As New List(Of DadosComboBox)

        With dadosComboTipoComunicacao
            ' Ethernet, shown as TCP / IP, is the only communication type offered, and no initial
            ' selection is set here.
            .Add(New DadosComboBox With {.Descricao = "TCP / IP", .Valor = Comunicacao8x.TipoComunicacao.Ethernet})
        End With

        cboTipoComunicacao.SelectedValuePath = "Valor"
        cboTipoComunicacao.ItemsSource = dadosComboTipoComunicacao
    End Sub

    Private Function EnviarDados() As Boolean
        ' Salvar both validates and stores the record. Each rejection code maps to a message and
        ' to focus on the control that needs correcting; for example, IpJaExiste focuses txtIP.
        Dim resultado As EquipamentosRepositorio.ResultadoGravacaoEquipamento = _repositorioEquip.Salvar(_equipDados)

        Select Case resultado
            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.NomeVazio
                MessageBox.Show("Preencha o campo 'Nome' corretamente", MessageBoxImage.Exclamation)
                txtNome.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.NomeCaracteresInvalidos
                MessageBox.Show("O campo 'Nome' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtNome.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.NomeJaExiste
                MessageBox.Show("Já existe um equipamento cadastrado com este nome", MessageBoxImage.Exclamation)
                txtNome.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.IpVazio
                MessageBox.Show("Preencha o campo 'IP / Nome da Rede' corretamente", MessageBoxImage.Exclamation)
                txtIP.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.IpCaracteresInvalidos
                MessageBox.Show(" O campo 'IP / Nome da Rede' contém caracteres inválidos", MessageBoxImage.Exclamation)
                txtIP.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.PortaVazia
                MessageBox.Show("O campo 'Porta Comunicação' deve ser maior que 0", MessageBoxImage.Exclamation)
                txtPorta.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.IpJaExiste
                MessageBox.Show("Já existe um equipamento cadastrado com este IP / Nome da Rede", MessageBoxImage.Exclamation)
                txtIP.Focus()

            Case EquipamentosRepositorio.ResultadoGravacaoEquipamento.OK
                Return True
        End Select

        ' Any result other than OK, including codes not listed above, counts as a failure and
        ' keeps the window open.
        Return False
    End Function

    Private Sub btnConcluir_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnConcluir.Click
        If EnviarDados() Then
            Me.Close()
            ' The owner is read after Close and must be a MainWindow, whose list is reloaded so it
            ' shows the saved record.
            CType(Me.Owner, MainWindow).CarregaLista()
        End If
    End Sub

    Private Sub txtPorta_LostFocus(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles txtPorta.LostFocus
        ' An emptied port box is refilled with 3000 when it loses focus.
        If txtPorta.Text.Length = 0 Then txtPorta.Text = "3000"
    End Sub

    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub frmEQUIPAMENTO_DADOS_Loaded(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        AjustarTela()
    End Sub

    Private Sub cmdAJUDA_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles cmdAJUDA.Click
        Help.AbreHelp("alterarequipamento")
    End Sub

    Private Sub btnPROCURAR_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnPROCURAR.Click
        Dim consulta As New EquipmentLocatorWindow
        consulta.Owner = Me
        consulta.RetornarIp = True
        consulta.ShowDialog()

        ' Ip is read once the modal locator returns and replaces the current value only when a device was chosen.
        If Not String.IsNullOrEmpty(consulta.IpEquipamento) Then _equipDados.Ip = consulta.IpEquipamento
    End Sub
End Class
