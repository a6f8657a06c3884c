' Implements an on-screen keyboard user control that types into a separate target control set
' through Componente. The target is treated as a secCOMBOBOX if it is one, and as a secTEXT
' otherwise. Four panels hold the key layouts; setting TipoTeclado hides them all and shows the
' chosen one, and the layout buttons only change that property. TeclaNormal and TeclaBackspace
' first call PreencheVariaveisTexto to split the target's text around its selection into shared
' fields, then rebuild the text and move the caret. A pressed accent key is held in mAcento until
' the next key combines with it through the table that AdicionarAcentos builds.
Partial Public Class secTECLADO_VIRTUAL
  Inherits System.Windows.Forms.UserControl


  Public Sub New()
    MyBase.New()

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    AdicionarHandlers()
    ' The accent table is built here, so mListaAcentos exists before TeclaNormal looks up pairs in
    ' it.
    AdicionarAcentos()

  End Sub

  Public Property TipoTeclado As TiposTeclado
    Get
      Return mTipoTeclado
    End Get
    Set(value As TiposTeclado)
      mTipoTeclado = value
      ' Setting the property swaps the visible panel at once; Load calls AjustaTipoTeclado again
      ' for a value set before the control loads.
      AjustaTipoTeclado()
    End Set
  End Property

  Public Property Componente() As Control
    Get
      Return mComponente
    End Get
    Set(value As Control)
      mComponente = value
    End Set
  End Property


  ''' <summary>
  ''' Every panel is hidden first so that at most one is visible afterwards; a value outside the
  ''' four cases leaves all of them hidden.
  ''' </summary>
  Private Sub AjustaTipoTeclado()
    pnlNUMERICO.Visible = False
    pnlTEXTO.Visible = False
    pnlSIMBOLOS.Visible = False
    pnlEMAIL.Visible = False

    Select Case mTipoTeclado
      Case TiposTeclado.Numerico
        pnlNUMERICO.Visible = True
      Case TiposTeclado.Texto
        pnlTEXTO.Visible = True
      Case TiposTeclado.Simbolos
        pnlSIMBOLOS.Visible = True
      Case TiposTeclado.Email
        pnlEMAIL.Visible = True
    End Select
  End Sub

  ''' <summary>
  ''' Paints a fixed 760 by 283 white area with a light border, and pins all four panels to the
  ''' top-left corner so whichever one is visible sits in the same place.
  ''' </summary>
  Private Sub secTECLADO_VIRTUAL_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
    SuspendLayout()
    Using br As New SolidBrush(Color.White)
      e.Graphics.FillRectangle(br, New Rectangle(0, 0, 760, 283))
    End Using

    Using p As New Pen(Color.FromArgb(140, 165, 195), 1)
      e.Graphics.DrawRectangle(p, New Rectangle(0, 0, 760, 283))
    End Using

    pnlNUMERICO.Location = New Point(0, 0)
    pnlTEXTO.Location = New Point(0, 0)
    pnlSIMBOLOS.Location = New Point(0, 0)
    pnlEMAIL.Location = New Point(0, 0)
    ResumeLayout()
  End Sub

  ''' <summary>
  ''' A mouse press on the background or on any of the four panels raises GotFocus for the keyboard
  ''' control itself.
  ''' </summary>
  Private Sub secTECLADO_VIRTUAL_MouseDown(sender As Object, e As EventArgs) Handles Me.MouseDown
    InvokeGotFocus(Me, Nothing)
  End Sub

  Private Sub pnlNUMERICO_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlNUMERICO.MouseDown
    InvokeGotFocus(Me, Nothing)
  End Sub

  Private Sub pnlSIMBOLOS_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlSIMBOLOS.MouseDown
    InvokeGotFocus(Me, Nothing)
  End Sub

  Private Sub pnlEMAIL_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlEMAIL.MouseDown
    InvokeGotFocus(Me, Nothing)
  End Sub

  Private Sub pnlTEXTO_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlTEXTO.MouseDown
    InvokeGotFocus(Me, Nothing)
  End Sub

  ''' <summary>
  ''' The layout buttons only set TipoTeclado; the property setter does the panel swap.
  ''' </summary>
  Private Sub cmdTEC_ABC_NUM_Click(sender As Object, e As EventArgs) Handles cmdTEC_ABC_NUM.Click
    TipoTeclado = TiposTeclado.Numerico
  End Sub

  Private Sub cmdTEC_NUM_ABC_Click(sender As Object, e As EventArgs) Handles cmdTEC_NUM_ABC.Click
    TipoTeclado = TiposTeclado.Texto
  End Sub

  Private Sub cmdTEC_SIMB_NUM_Click(sender As Object, e As EventArgs) Handles cmdTEC_SIMB_NUM.Click
    TipoTeclado = TiposTeclado.Numerico
  End Sub

  Private Sub cmdTEC_SIMB_TEXTO_Click(sender As Object, e As EventArgs) Handles cmdTEC_SIMB_TEXTO.Click
    TipoTeclado = TiposTeclado.Texto
  End Sub

  Private Sub cmdTEC_ABC_SIMBOLOS_Click(sender As Object, e As EventArgs) Handles cmdTEC_ABC_SIMBOLOS.Click
    TipoTeclado = TiposTeclado.Simbolos
  End Sub

  Private Sub cmdTEC_EMAIL_SIMBOLOS_Click(sender As Object, e As EventArgs) Handles cmdTEC_EMAIL_SIMBOLOS.Click
    TipoTeclado = TiposTeclado.Simbolos
  End Sub

  Private Sub cmdTEC_EMAIL_NUMERICO_Click(sender As Object, e As EventArgs) Handles cmdTEC_EMAIL_NUMERICO.Click
    TipoTeclado = TiposTeclado.Numerico
  End Sub

  Private Sub secTECLADO_VIRTUAL_Load(sender As Object, e As EventArgs) Handles Me.Load
    AjustaTipoTeclado()
  End Sub

  ''' <summary>
  ''' Inserts one character at the caret, replacing any selection, and ignores the key when the
  ''' target's text is already at MaxLength.
  ''' </summary>
  Private Sub TeclaNormal(texto As String)
    Dim combo = TryCast(mComponente, secCOMBOBOX)
    If combo IsNot Nothing Then
      If combo.MaxLength = combo.Text.Length Then
        Return
      End If
    Else
      Dim txt = TryCast(mComponente, secTEXT)
      If txt.MaxLength = txt.Text.Length Then
        Return
      End If
    End If

    ' Only the first character is used, so a key text of "Ab" types "A".
    texto = texto.Substring(0, 1)

    PreencheVariaveisTexto()
    If mAcento Is Nothing Then
      mTextoAntesSelecao += texto
    Else
      ' With an accent pending, a pair in the table becomes one character, e.g. "~" then "A" gives
      ' "Ã"; a pair not in it, e.g. "^" then "I", is typed as "^I". The accent key is then
      ' released and cleared.
      If mListaAcentos.ContainsKey(New Tuple(Of String, String)(mAcento.Texto, texto)) = True Then
        mTextoAntesSelecao += mListaAcentos.Item(New Tuple(Of String, String)(mAcento.Texto, texto))
      Else
        mTextoAntesSelecao += mAcento.Texto + texto
      End If

      mAcento.Pressionado = False
      mAcento = Nothing
    End If

    ' Rejoining with the text after the selection is what drops any selected text.
    mComponente.Text = mTextoAntesSelecao + mTextoDepoisSelecao

    ' Uses mIndiceSelecao from before the edit, so the caret lands just after the new character.
    AlterarCursor()
  End Sub

  Private Sub TeclaBackspace()
    PreencheVariaveisTexto()
    ' With a selection only the selected text is removed; otherwise one character before the caret
    ' goes, e.g. "abcdef" with the caret at 5 becomes "abcdf".
    If (mTextoAntesSelecao.Length <> 0) And Not mTemSelecao Then
      mTextoAntesSelecao = mTextoAntesSelecao.Remove(mTextoAntesSelecao.Length - 1, 1)
    End If

    mComponente.Text = mTextoAntesSelecao + mTextoDepoisSelecao
    If mComponente.Text.Length > 0 Then
      Dim combo = TryCast(mComponente, secCOMBOBOX)
      If combo IsNot Nothing Then
        ' With a selection the caret stays at its start; otherwise it moves back one, clamped at
        ' zero.
        combo.SelectionStart = If(mTemSelecao, mIndiceSelecao, Math.Max(0, mIndiceSelecao - 1))
      Else
        Dim txt = TryCast(mComponente, secTEXT)
        txt.SelectionStart = If(mTemSelecao, mIndiceSelecao, Math.Max(0, mIndiceSelecao - 1))
      End If
    End If
  End Sub

  ''' <summary>
  ''' For a combo this autocompletes: the first item whose column-1 text starts with the typed text,
  ''' ignoring case, is selected and shown in upper case, and the caret is placed after the typed
  ''' character with the suggested rest selected. Typing "sa" with an item "Santos" shows "SANTOS"
  ''' and selects from position 2 onwards.
  ''' </summary>
  Private Sub AlterarCursor()
    Dim textoNovo = mComponente.Text
    Dim combo = TryCast(mComponente, secCOMBOBOX)

    If combo IsNot Nothing Then
      ' Items must be DataRowView rows, with the value in column 0 and the display text in column
      ' 1.
      Dim drv = combo.Items.Cast(Of DataRowView).Where(Function(d)
                                                         Return d(1).ToString().StartsWith(textoNovo, StringComparison.CurrentCultureIgnoreCase)
                                                       End Function).FirstOrDefault

      If drv Is Nothing = False Then
        combo.SelectedValue = CInt(drv(0))
        combo.Text = drv(1).ToString().ToUpper()
        combo.SelectionStart = mIndiceSelecao + 1
        combo.SelectionLength = drv(1).ToString().Length
      Else
        combo.SelectionStart = mIndiceSelecao + 1
      End If
    Else
      Dim txt = TryCast(mComponente, secTEXT)
      txt.SelectionStart = mIndiceSelecao + 1
    End If
  End Sub

  ''' <summary>
  ''' The first accent press is only held. A second accent while one is held appends both accent
  ''' characters to the end of the text, not at the caret.
  ''' </summary>
  Private Sub TeclaAcento(texto As secTECLADO_VIRTUAL_BOTAO)
    If mAcento Is Nothing Then
      mAcento = texto
    Else
      mComponente.Text += mAcento.Texto + texto.Texto
      ' Set one short of the end because AlterarCursor adds one, which leaves the caret after the
      ' last character.
      mIndiceSelecao = mComponente.Text.Length - 1
      mAcento.Pressionado = False
      mAcento = Nothing

      AlterarCursor()
    End If
  End Sub

  ''' <summary>
  ''' Keys pair an accent with an uppercase letter only, so a lowercase letter after an accent falls
  ''' back to the literal pair in TeclaNormal.
  ''' </summary>
  Private Sub AdicionarAcentos()
    mListaAcentos = New Dictionary(Of Tuple(Of String, String), String)
    mListaAcentos.Add(New Tuple(Of String, String)("^", "A"), "Â")
    mListaAcentos.Add(New Tuple(Of String, String)("~", "A"), "Ã")
    mListaAcentos.Add(New Tuple(Of String, String)("´", "A"), "Á")
    mListaAcentos.Add(New Tuple(Of String, String)("`", "A"), "À")

    mListaAcentos.Add(New Tuple(Of String, String)("^", "E"), "Ê")
    mListaAcentos.Add(New Tuple(Of String, String)("´", "E"), "É")

    mListaAcentos.Add(New Tuple(Of String, String)("´", "I"), "Í")

    mListaAcentos.Add(New Tuple(Of String, String)("^", "O"), "Ô")
    mListaAcentos.Add(New Tuple(Of String, String)("~", "O"), "Õ")
    mListaAcentos.Add(New Tuple(Of String, String)("´", "O"), "Ó")

    mListaAcentos.Add(New Tuple(Of String, String)("´", "U"), "Ú")
  End Sub

  ''' <summary>
  ''' Splits the target text into the parts before and after the selection and records the selection
  ''' start. For example, "abcdef" with start 2 and length 2 gives "ab" and "ef", with mTemSelecao
  ''' True and mIndiceSelecao 2.
  ''' </summary>
  Private Sub PreencheVariaveisTexto()
    Dim combo = TryCast(mComponente, secCOMBOBOX)
    If combo IsNot Nothing Then
      Dim final As Integer
      If combo.SelectionLength > 0 Then
        final = combo.SelectionStart + combo.SelectionLength
        mTextoAntesSelecao = mComponente.Text.Substring(0, combo.SelectionStart)
        mTextoDepoisSelecao = mComponente.Text.Substring(final, combo.Text.Length - final)
        mTemSelecao = True
      Else
        mTextoAntesSelecao = combo.Text.Substring(0, combo.SelectionStart)
        mTextoDepoisSelecao = combo.Text.Substring(combo.SelectionStart, combo.Text.Length - combo.SelectionStart)
        mTemSelecao = False
      End If
      mIndiceSelecao = combo.SelectionStart
    Else
      Dim txt = TryCast(mComponente, secTEXT)
      Dim final As Integer
      If txt.SelectionLength > 0 Then
        final = txt.SelectionStart + txt.SelectionLength
        mTextoAntesSelecao = mComponente.Text.Substring(0, txt.SelectionStart)
        mTextoDepoisSelecao = mComponente.Text.Substring(final, txt.Text.Length - final)
        mTemSelecao = True
      Else
        mTextoAntesSelecao = txt.Text.Substring(0, txt.SelectionStart)
        mTextoDepoisSelecao = txt.Text.Substring(txt.SelectionStart, txt.Text.Length - txt.SelectionStart)
        mTemSelecao = False
      End If
      mIndiceSelecao = txt.SelectionStart
    End If
  End Sub

End Class
