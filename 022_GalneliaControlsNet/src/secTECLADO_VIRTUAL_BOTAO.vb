' A virtual keyboard key, painted as a gray vertical gradient with Label1 on top. Its look comes
' from two flags: mClicando is set while the mouse is held down, and mPressionado is a latched
' state that only pressable keys toggle. On mouse-up the key raises one of three events, in this
' order of priority: backspace, accent (the key is now latched) or its label text. A mouse-up on
' the label goes through the control's own handler first and then also raises Click.
Imports System.Drawing.Drawing2D

Class secTECLADO_VIRTUAL_BOTAO

    Private mTamFonte As Integer = 24
    Private mClicando As Boolean, mSendKeysAutomatico As Boolean = True
    Private mBackspace, mEhPressionavel As Boolean
    Private mPressionado As Boolean
    Public Event ApertouBotao(ByVal texto As String)
    Public Event ApertouAcento(ByVal texto As secTECLADO_VIRTUAL_BOTAO)
    Public Event ApertouBackspace()

#Region " Propriedades "

    Public Property Pressionado() As Boolean
        Get
            Return mPressionado
        End Get
        Set(ByVal value As Boolean)
            mPressionado = value

            ' Repaints at once so the gradient matches the new state.
            AjustaBotaoPressionavel()
        End Set
    End Property

    Public Property EhPressionavel() As Boolean
        Get
            Return mEhPressionavel
        End Get
        Set(ByVal value As Boolean)
            mEhPressionavel = value

            ' A key that can no longer be pressed must not stay drawn as pressed.
            If Not mEhPressionavel Then
                mPressionado = False
            End If

            AjustaBotaoPressionavel()
        End Set
    End Property

    Public Property EhBackspace() As Boolean
        Get
            Return mBackspace
        End Get
        Set(ByVal value As Boolean)
            mBackspace = value

            ' Swaps between the backspace image and plain text.
            AjustaImagemBackspace()
        End Set
    End Property

    Public Property SendKeysAutomatico() As Boolean
        Get
            Return mSendKeysAutomatico
        End Get
        Set(ByVal value As Boolean)
            mSendKeysAutomatico = value
        End Set
    End Property

    Public Property TamanhoFonte() As Integer
        Get
            Return mTamFonte
        End Get
        Set(ByVal value As Integer)
            mTamFonte = value
            ' The value is a size in points, in bold Verdana.
            Label1.Font = New Drawing.Font("Verdana", mTamFonte, FontStyle.Bold, GraphicsUnit.Point, 0)
        End Set
    End Property

    Public Property Texto() As String
        Get
            Return Label1.Text
        End Get
        Set(ByVal value As String)
            Label1.Text = value
        End Set
    End Property

#End Region

#Region " Padrões "

    Private Sub secTECLADO_VIRTUAL_BOTAO_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Lightens both gradient stops. A held click wins over the latched state. For example,
        ' latched and not held gives 128+80 = 208 at the top and 65+80 = 145 at the bottom. The
        ' largest value, 208, stays within 255.
        Dim incremento As Byte = 0
        If mClicando Then
            incremento = 40
        ElseIf mPressionado Then
            incremento = 80
        End If

        Using brushGradient As LinearGradientBrush = New LinearGradientBrush(New Point(0, 0), _
                                New Point(0, Me.Height), _
                                Color.FromArgb(128 + incremento, 128 + incremento, 128 + incremento), _
                                Color.FromArgb(65 + incremento, 65 + incremento, 65 + incremento))
            e.Graphics.FillRectangle(brushGradient, e.ClipRectangle)
        End Using
    End Sub

    Private Sub secTECLADO_VIRTUAL_BOTAO_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' While a click is held the label keeps its size.
        If Not mClicando Then
            Label1.Size = Me.Size
        End If
    End Sub

    Private Sub secTECLADO_VIRTUAL_BOTAO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Label1.MouseDown
        mClicando = True

        Me.SuspendLayout()
        ' Raises the key above its neighbours, and Refresh shows the lighter shade at once.
        Me.BringToFront()
        Me.ResumeLayout()
        Me.Refresh()
    End Sub

    Private Sub secTECLADO_VIRTUAL_BOTAO_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        mClicando = False

        ' The toggle comes before the events are chosen. Latching raises ApertouAcento, and
        ' unlatching falls through to ApertouBotao. If SendKeysAutomatico is False there, no event
        ' is raised.
        If mEhPressionavel Then
            mPressionado = Not mPressionado
        End If

        Me.SuspendLayout()
        Me.ResumeLayout()
        Me.Refresh()

        If mBackspace Then
            RaiseEvent ApertouBackspace()
        ElseIf mPressionado Then
            RaiseEvent ApertouAcento(Me)
        ElseIf mSendKeysAutomatico Then
            RaiseEvent ApertouBotao(Label1.Text)
        End If
    End Sub

#End Region

#Region " Métodos Auxiliares "

    Private Sub AjustaImagemBackspace()
        If mBackspace Then
            ' Clears the text so only the image shows.
            Texto = ""
            Label1.Image = My.Resources.backspace
        Else
            Label1.Image = Nothing
        End If
    End Sub

    Private Sub AjustaBotaoPressionavel()
        Me.Refresh()
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        ' Label1 covers the key, so its mouse-up is passed on to the control's handler.
        ' InvokeOnClick then raises the control's Click for anyone handling it.
        secTECLADO_VIRTUAL_BOTAO_MouseUp(sender, e)

        Me.InvokeOnClick(Me, Nothing)
    End Sub

#End Region

    Private Sub secTECLADO_VIRTUAL_BOTAO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Applies the EhBackspace value that was set before the control loaded.
        AjustaImagemBackspace()
    End Sub
End Class
