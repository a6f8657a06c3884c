''' <summary>
''' Enrolment screen: takes readings of one finger of an N. Identificador through PelvaRix's enrolment steps
''' (IniciaNovaDigital, then one PassoCadastro per reading) and, once MinimoDigitaisCadastro readings agree, stores the
''' best one (FinalizaCadastro). Closing the screen cancels what was not stored.
''' </summary>
Public Class frmCADASTRO
    Inherits Form

    ''' <summary>
    ''' Keeps the enrolment state between the reader's events. The caller must hand over the reader
    ''' with InformaObjtetoPelvaRix before the screen is used or closed, because the start, step and
    ''' closing code all use objPELVARIX directly. A start, from the button or from
    ''' InformaNIdentificador, resets the count of accepted readings. Each step raised on the
    ''' reader's thread is moved to the screen's thread and counted, and at the reader's minimum the
    ''' enrolment is finished. Closing always cancels on the reader and drops it.
    ''' </summary>
    Private WithEvents objPELVARIX As PelvaRix
    Private WithEvents cmdIniciar As New Button With {.Text = "Iniciar", .Location = New Point(190, 40), .Width = 80}
    Private WithEvents cmdCancelar As New Button With {.Text = "Cancelar", .Location = New Point(280, 40), .Width = 80}
    Private txtNIdentificador As New TextBox With {.Location = New Point(110, 12), .Width = 160}
    Private cboDedo As New ComboBox With {.Location = New Point(110, 40), .Width = 60, .DropDownStyle = ComboBoxStyle.DropDownList}
    Private picMaos As New PictureBox With {.Image = My.Resources.maos, .Location = New Point(12, 72), .Size = New Size(170, 150), .SizeMode = PictureBoxSizeMode.Zoom}
    Private picDigital As New PictureBox With {.Location = New Point(190, 72), .Size = New Size(170, 150), .SizeMode = PictureBoxSizeMode.Zoom}
    Private lblPasso As New Label With {.Location = New Point(12, 230), .Size = New Size(348, 36)}
    ''' <summary>
    ''' Readings accepted since the last start; compared with MinimoDigitaisCadastro to decide when
    ''' to finish.
    ''' </summary>
    Private mLEITURAS As Integer

    ''' <summary>
    ''' Signature Invoke needs to call MostraPasso with the step as its single argument.
    ''' </summary>
    Private Delegate Sub dlgPASSO_CADASTRO(ByVal Passo As PelvaRix.TipoPassoCadastro)

    Public Sub New()
        Text = "Cadastro de digital"
        ClientSize = New Size(372, 272)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Icon = My.Resources.icone_pelvarix
        For dedo As Integer = 1 To 10
            cboDedo.Items.Add(dedo.ToString())
        Next
        cboDedo.SelectedIndex = 0
        Controls.AddRange(New Control() {New Label With {.Text = "N. Identificador", .Location = New Point(12, 15), .AutoSize = True},
                                         New Label With {.Text = "Dedo", .Location = New Point(12, 43), .AutoSize = True},
                                         txtNIdentificador, cboDedo, cmdIniciar, cmdCancelar, picMaos, picDigital, lblPasso})
    End Sub

    Public Sub InformaObjtetoPelvaRix(ByVal obj As PelvaRix)
        objPELVARIX = obj
    End Sub

    ''' <summary>With an identifier given (the CADASTRAR command), the enrolment of the chosen finger starts at once.</summary>
    Public Sub InformaNIdentificador(ByVal NIdentificador As String)
        txtNIdentificador.Text = NIdentificador.Trim()
        If txtNIdentificador.Text <> "" Then IniciaCadastro()
    End Sub

    Private Sub IniciaCadastro()
        ' The number reaches the reader without leading zeros, so "00042" and "42" enrol the same
        ' identifier; an identifier of only zeros becomes "" and is refused on the next line.
        Dim numero As String = My.Application.TiraZerosEsquerda(txtNIdentificador.Text.Trim())
        If numero = "" Then lblPasso.Text = "Informe o N. Identificador." : Return
        mLEITURAS = 0
        ' The finger is the combo's text, always 1 to 10 as filled in New.
        objPELVARIX.IniciaNovaDigital(numero, CInt(cboDedo.Text))
        picDigital.Image = My.Resources.sensor_ani1
        lblPasso.Text = "Coloque o dedo " & cboDedo.Text & " no leitor."
    End Sub

    Private Sub cmdIniciar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdIniciar.Click
        IniciaCadastro()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancelar.Click
        Close()
    End Sub

    Private Sub frmCADASTRO_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Runs on every close, including the one after CadastroOK, so the reader is told to cancel
        ' even then; setting the WithEvents field to Nothing also unhooks PassoCadastro.
        objPELVARIX.CancelaCadastro()
        objPELVARIX = Nothing
    End Sub

    ''' <summary>Raised on the reader's thread: shown on the screen's.</summary>
    Private Sub objPELVARIX_PassoCadastro(ByVal Passo As PelvaRix.TipoPassoCadastro) Handles objPELVARIX.PassoCadastro
        ' Invoke blocks the reader's thread until MostraPasso has run, so counting and finishing
        ' happen on the screen's thread in the order the steps came.
        Me.Invoke(New dlgPASSO_CADASTRO(AddressOf MostraPasso), New Object() {Passo})
    End Sub

    Private Sub MostraPasso(ByVal Passo As PelvaRix.TipoPassoCadastro)
        Select Case Passo
            Case PelvaRix.TipoPassoCadastro.InsiraNovaDigital
                mLEITURAS += 1
                ' The captured image when the reader has one, otherwise a stock picture.
                picDigital.Image = If(objPELVARIX.DigitalCapturada().Imagem, My.Resources.sensor_ani2)
                ' Example: with a minimum of 3, readings 1 and 2 only update the label, and the
                ' third calls FinalizaCadastro.
                If mLEITURAS >= objPELVARIX.MinimoDigitaisCadastro Then
                    FinalizaCadastro()
                Else
                    lblPasso.Text = "Leitura " & mLEITURAS & " de " & objPELVARIX.MinimoDigitaisCadastro & " aceita. Coloque o mesmo dedo outra vez."
                End If
            Case PelvaRix.TipoPassoCadastro.ErroDigitalBaixaQualidade
                lblPasso.Text = "Digital de baixa qualidade. Coloque o dedo outra vez."
            Case PelvaRix.TipoPassoCadastro.ErroNaoConfere
                lblPasso.Text = "A digital não confere com as anteriores. Coloque o mesmo dedo."
        End Select
    End Sub

    Private Sub FinalizaCadastro()
        Select Case objPELVARIX.FinalizaCadastro()
            Case PelvaRix.ResultadoCadastro.CadastroOK
                Close()
            Case PelvaRix.ResultadoCadastro.ErroDigitalJaExistente
                ' The readings taken are discarded; the user must start again, which sets the
                ' count back to 0.
                objPELVARIX.CancelaCadastro()
                lblPasso.Text = "Esta digital já está cadastrada."
                picDigital.Image = My.Resources.sensor_ani1
            Case PelvaRix.ResultadoCadastro.ErroCadastrarMaisDigitais
                ' Nothing is reset here: mLEITURAS stays at the minimum, so the next accepted
                ' reading calls FinalizaCadastro again.
                lblPasso.Text = "Coloque o dedo outra vez."
        End Select
    End Sub

End Class
