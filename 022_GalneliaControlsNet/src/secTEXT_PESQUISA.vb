''' <summary>
''' A search box with hint text. An italic txt font marks that the hint is showing; Text then
''' returns "" and TextChanged is not raised.
''' </summary>
Public Class secTEXT_PESQUISA
    Inherits Panel

#Region "Variáveis globais"
    Dim txt As New TextBox
    Dim btn As New Button
#End Region

#Region "Constantes"
    Dim TEXTO_PESQUISA As String = "Pesquisa Rápida"
    ''' <summary>
    ''' Built from txt's default font, because Font returns txt.Font and txt is created above.
    ''' </summary>
    Dim FONTE_TEXTO_PESQUISA As Font = New Font("Verdana", Font.Size, FontStyle.Italic, Font.Unit, Font.GdiCharSet)
    Dim COR_TEXTO_PESQUISA As Color = System.Drawing.Color.Gray
#End Region

#Region "Eventos"
    Public Event Pesquisa(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region


#Region "Método para configurar o botão"
    Private Sub ConfigButton()
        btn.FlatStyle = Windows.Forms.FlatStyle.Flat
        btn.FlatAppearance.BorderSize = 0
        btn.BackgroundImage = My.Resources.lupa
        btn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        btn.FlatAppearance.MouseDownBackColor = Drawing.Color.White
        btn.FlatAppearance.MouseOverBackColor = Drawing.Color.White
        btn.Height = 18
        btn.Width = 20
        btn.Top = 1
        btn.Left = Me.Width - btn.Width - 1
        btn.Cursor = Cursors.Hand
        btn.TabStop = False
    End Sub
#End Region

#Region "Método para configurar a caixa de texto"
    Private Sub ConfigTextBox()
        txt.BorderStyle = BorderStyle.None
        txt.ForeColor = COR_TEXTO_PESQUISA
        txt.Font = FONTE_TEXTO_PESQUISA
        txt.Text = TEXTO_PESQUISA
        txt.Top = 2
        txt.Left = 2
        txt.Width = Me.Width - btn.Width - 3
    End Sub
#End Region

#Region "TextoPadrao"
    'TEXTO PADRAO PESQUISA RAPIDA
    Public Property TextoPadrao() As String
        Get
            Return TEXTO_PESQUISA
        End Get
        Set(ByVal texto As String)
            TEXTO_PESQUISA = texto
            ' The box text changes only while it shows the hint; an empty value is stored, but the
            ' box text is left as it is.
            If TEXTO_PESQUISA <> "" AndAlso txt.Font.Italic = True Then
                txt.Text = TEXTO_PESQUISA
            End If
        End Set
    End Property
#End Region

#Region "Método para inicializar o controle"
    Dim _font As Font
    Dim _fore_color As Color
    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ' Captured before ConfigTextBox puts the italic hint font on txt, so focus can restore the
        ' caller's font.
        _font = Me.Font
        _fore_color = Me.ForeColor
        Me.BackColor = Drawing.Color.White
        Me.BorderStyle = BorderStyle.None
        Me.Height = 20
        ' The button is set up first because the text box width is taken from btn.Width.
        ConfigButton() 'Configura o button
        ConfigTextBox() 'Configura a caixa de texto
        Me.Controls.Add(btn) 'Adiciona o botão aos controles da barra
        Me.Controls.Add(txt) 'Adiciona a caixa de texto aos controles da barra
        AddHandler txt.TextChanged, AddressOf txt_TextChanged 'Adiciona o evento TextChanged ao txt
        AddHandler txt.GotFocus, AddressOf txt_GotFocus 'Adiciona o evento GotFocus ao txt
        AddHandler txt.LostFocus, AddressOf txt_LostFocus 'Adiciona o evento LostFocus ao txt
        AddHandler txt.KeyPress, AddressOf txt_KeyPress 'Adiciona o evento KeyPress ao txt
        AddHandler btn.Click, AddressOf btn_Click 'Adiciona o evento Click ao btn
    End Sub
#End Region

#Region "Método para desenhar uma borda simples"
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' Width and Height minus one keep the right and bottom edges inside the control.
        Dim border As New Rectangle(0, 0, Me.Width - 1, Me.Height - 1)
        Using borderPen As New Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawRectangle(borderPen, border)
        End Using
    End Sub
#End Region

#Region "Método para acompanhar o tamanho do contrle desde o botão ao txt"
    Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
        MyBase.OnResize(eventargs)

        ' With Width 200 the button spans 179 to 198 and the text box 2 to 178.
        btn.Left = Me.Width - btn.Width - 1
        txt.Width = Me.Width - btn.Width - 3
    End Sub
#End Region

#Region "Eventos da caixa de texto e do botão"
    Private Sub txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Typed text gets a light yellow background; an empty box or the hint gets white.
        If Not String.IsNullOrEmpty(txt.Text) And txt.Font.Italic = False Then
            Me.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
            txt.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
            btn.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
            btn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(255, 255, 192)
            btn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Else
            Me.BackColor = System.Drawing.Color.White
            txt.BackColor = System.Drawing.Color.White
            btn.BackColor = System.Drawing.Color.White
            btn.FlatAppearance.MouseDownBackColor = Drawing.Color.White
            btn.FlatAppearance.MouseOverBackColor = Drawing.Color.White
        End If
        If txt.Font.Italic = False Then         'Verificar se a pesquisa foi feita pela ação do usuário e não pela linha de código 'txtPesquisa.Text = ""' 
            RaiseEvent TextChanged(sender, e)   'Executar o evento somente se a pesquisa foi feita pela ação do usuário
        End If
    End Sub

    Private Sub txt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Seleciona todo texto para digitar o texto diretamente
        txt.SelectAll()

        If txt.Font.Italic = True Then
            'Remove o texto padrão
            txt.ForeColor = _fore_color
            ' The font is switched before the text is cleared, so this clear does raise
            ' TextChanged with empty text.
            txt.Font = _font
            txt.Text = ""
        End If
    End Sub

    Private Sub txt_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If txt.Text = "" Then
            'Adiciona o texto padrão para ser pesquisado
            txt.ForeColor = COR_TEXTO_PESQUISA
            ' The italic font is set before the hint text, so showing the hint never raises
            ' TextChanged.
            txt.Font = FONTE_TEXTO_PESQUISA
            txt.Text = TEXTO_PESQUISA
        End If
    End Sub

    Private Sub txt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' 13 is Enter. Pesquisa gets txt as sender here and btn from a click.
        If Convert.ToInt32(e.KeyChar) = 13 Then
            RaiseEvent Pesquisa(sender, e)
        End If
    End Sub

    Private Sub btn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseEvent Pesquisa(sender, e)
    End Sub
#End Region

#Region "Métodos personalizados para o barra de pesquisa"

    'Text
    Public Overrides Property Text() As String
        Get
            If txt.Font.Italic = True Then
                Return ""
            Else
                Return txt.Text
            End If
        End Get
        Set(ByVal value As String)
            If txt.Font.Italic = True AndAlso value <> "" Then
                txt.ForeColor = _fore_color
                txt.Font = _font
            End If
            txt.Text = value
            If Not txt.Focused Then
                ' Outside focus, an empty value brings back the hint.
                txt_LostFocus(Me, Nothing)
            End If
        End Set
    End Property

    'Font
    Public Overrides Property Font() As Font
        Get
            Return txt.Font
        End Get
        Set(ByVal value As Font)
            txt.Font = value
        End Set
    End Property

    'MaxLength
    Public Property MaxLength() As Integer
        Get
            Return txt.MaxLength
        End Get
        Set(ByVal value As Integer)
            txt.MaxLength = value
        End Set
    End Property

    'Evento Foco
    Public Shadows Sub Focus()
        ' Focusing txt clears the hint through txt_GotFocus.
        txt.Focus()
    End Sub

#End Region

End Class
