''' <summary>
''' A touch-style list control that shows a window of up to four entries from a list of DadosLista
''' records, with top and bottom labels that scroll the window one row at a time. PreencherLista
''' stores the data and resets the window start. AtualizarLista then disposes the current item
''' labels and builds a secLISTAITEM label for each entry in the window. Items are added from the
''' highest index down because each label docks to the top, which puts the last-added label
''' uppermost. Pressing an item highlights it and re-raises its identifier through SelecionouItem.
''' </summary>
Public Class secTOUCH_LIST
    Private WithEvents listaItens As New List(Of secLISTAITEM)

    Public Event SelecionouItem(ByVal id As Integer)

    Private m_dadosLista As New List(Of DadosLista)
    ''' <summary>
    ''' Index in m_dadosLista of the entry shown at the top of the window.
    ''' </summary>
    Private m_indiceRenderLista As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub PreencherLista(ByVal dadosLista As List(Of DadosLista))
        m_dadosLista = dadosLista
        m_indiceRenderLista = 0
        AtualizarLista()
    End Sub

    Public Sub AtualizarLista()
        LimparLista()

        Dim qtdItensRenderizar As Integer
        ' An empty list still gets its old labels cleared, then renders nothing.
        If m_dadosLista.Count = 0 Then
            Return
        End If

        ' With more than three entries the window is start to start+3, e.g. start 2 of 10 renders
        ' 5, 4, 3, 2. Otherwise every entry from Count-1 down to start is rendered.
        If m_dadosLista.Count > 3 Then
            qtdItensRenderizar = m_indiceRenderLista + 3
        Else
            qtdItensRenderizar = m_dadosLista.Count - 1
        End If

        For i As Integer = qtdItensRenderizar To m_indiceRenderLista Step -1
            AdicionarItem(m_dadosLista(i))
        Next

    End Sub

    Public Sub LimparLista()
        ' Each label is removed from the panel before it is disposed. Its Font is captured first
        ' because the item created that Font itself.
        For Each item As secLISTAITEM In listaItens
            pnlLista.Controls.Remove(item)
            Dim fonteItem As Font = item.Font
            item.Dispose()
            fonteItem.Dispose()
        Next
        listaItens.Clear()
    End Sub

    Private Sub AdicionarItem(ByVal dadosItem As DadosLista)
        Dim novoItem As New secLISTAITEM(dadosItem.Texto, dadosItem.Idetificador, dadosItem.EstiloFonte)
        listaItens.Add(novoItem)
        pnlLista.Controls.Add(novoItem)
        AddHandler novoItem.SelecionouItem, AddressOf Clicou
    End Sub

    Private Sub Clicou(ByVal id As Integer)
        RaiseEvent SelecionouItem(id)
    End Sub

    Private Sub lblTOP_Click(sender As System.Object, e As System.EventArgs) Handles lblTOP.Click
        ' Stops at the first entry so the start index never goes negative.
        If m_indiceRenderLista <> 0 Then
            m_indiceRenderLista -= 1
            AtualizarLista()
        End If
    End Sub

    Private Sub lblBOT_Click(sender As System.Object, e As System.EventArgs) Handles lblBOT.Click
        ' Scrolls only while the four-row window still fits, e.g. with 6 entries start stops at 2,
        ' since 2+4 is not less than 6.
        If m_indiceRenderLista + 4 < m_dadosLista.Count Then
            m_indiceRenderLista += 1
            AtualizarLista()
        End If
    End Sub

    Private Sub lblTOP_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblTOP.Paint

        Using drawPen As New Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawLine(drawPen, 0, 0, 0, 51)
            e.Graphics.DrawLine(drawPen, 0, 51, 51, 51)
        End Using
    End Sub

    Private Sub lblBOT_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblBOT.Paint
        Using drawPen As New Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawLine(drawPen, 0, 0, 51, 0)
            e.Graphics.DrawLine(drawPen, 0, 0, 0, 51)
        End Using
    End Sub

    Private Sub lblSCROLL_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lblSCROLL.Paint
        Using drawPen As New Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawLine(drawPen, 0, 100, 0, 0)
        End Using
    End Sub

    Private Sub secTOUCH_LIST_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Using fillBrush As New SolidBrush(Color.White)
            ' Fill and border use a fixed rectangle that does not follow the control's size.
            e.Graphics.FillRectangle(fillBrush, New Rectangle(0, 0, 759, 203))
        End Using

        Using drawPen As New Pen(Color.FromArgb(140, 165, 195), 1)
            e.Graphics.DrawRectangle(drawPen, New Rectangle(0, 0, 759, 203))
        End Using
    End Sub
End Class

Public Class DadosLista
    Public Property Idetificador As Integer
    Public Property Texto As String
    Public Property EstiloFonte As FontStyle
End Class

Public Class secLISTAITEM
    Inherits Label

    Public Event SelecionouItem(ByVal id As Integer)

    Public Sub New(ByVal pessoa As String, ByVal id As Integer, ByVal estiloFonte As FontStyle)
        AutoSize = False
        ' Every item gets its own 30-point Font in the requested style, which LimparLista
        ' disposes.
        Font = New Font(Me.Font.FontFamily, 30, estiloFonte)
        BackColor = Color.White
        Height = 50
        Dock = DockStyle.Top
        Me.Text = pessoa

        ' The identifier is kept in Tag and read back with CInt when the item is pressed.
        Tag = id

        ' Selection fires on MouseDown, not on Click.
        AddHandler Me.MouseDown, AddressOf secBOTAOLISTA_Click
    End Sub

    Private Sub secBOTAOLISTA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Nothing resets this highlight; it lasts until the list is rebuilt and the label is
        ' disposed.
        Me.BackColor = Color.Blue
        Me.ForeColor = Color.White

        RaiseEvent SelecionouItem(CInt(Me.Tag))
    End Sub
End Class
