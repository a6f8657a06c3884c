' Provides a search box that shows the italic placeholder "Pesquisa rápida" while it is empty and
' unfocused. It raises Pesquisou when the button is clicked or Enter is pressed. The constructor
' sets the placeholder, focus removes it, and losing focus with empty text restores it. Tag holds
' 0 for the placeholder and 1 for user text.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input

Public Class SearchBoxControl
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

#Region " Dependency Properties "

    Shared Public ReadOnly TextValueProperty As DependencyProperty = _
        DependencyProperty.Register("TextValue", _
        GetType(String), GetType(SearchBoxControl), _
        New UIPropertyMetadata())

#End Region

#Region " Dependency Property Wrappers "

    ' Just for convenience so that you don't always have to call SetValue("value") and GetValue()
    Public Property TextValue As String
        Get
            Return DirectCast(GetValue(TextValueProperty), String)
        End Get
        Set(value As String)
            MyBase.SetValue(TextValueProperty, value)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TextValue"))
        End Set
    End Property


#End Region

    Public Event Pesquisou()

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InserirTextoPadrao()

    End Sub

    Private Sub txtPesquisa_LostFocus(sender As Object, e As RoutedEventArgs)
        ' Only an empty box gets the placeholder back, so typed text survives leaving the box.
        If txtPesquisa.Text.Length = 0 Then
            txtPesquisa.Text = "Pesquisa rápida"
            txtPesquisa.FontStyle = FontStyles.Italic
            txtPesquisa.Tag = 0
        End If
    End Sub

    Private Sub txtPesquisa_GotFocus(sender As Object, e As RoutedEventArgs)
        ' The italic style, not Tag, marks the placeholder, so text the user typed is kept when
        ' focus returns.
        If txtPesquisa.Text.Length > 0 And txtPesquisa.FontStyle <> FontStyles.Normal Then
            txtPesquisa.Text = ""
            txtPesquisa.FontStyle = FontStyles.Normal
            txtPesquisa.Tag = 1
        End If
    End Sub

    Private Sub InserirTextoPadrao()
        txtPesquisa.Text = "Pesquisa rápida"
        txtPesquisa.FontStyle = FontStyles.Italic
        txtPesquisa.Tag = 0
    End Sub

    Private Sub btnLUPA_Click(sender As Object, e As RoutedEventArgs)
        RaiseEvent Pesquisou()
    End Sub

    Private Sub txtPesquisa_PreviewKeyDown(sender As Object, e As KeyEventArgs) Handles txtPesquisa.PreviewKeyDown
        If e.Key = Key.Enter Then
            ' Handling Enter keeps the text box from processing the key; Pesquisou carries no
            ' arguments.
            e.Handled = True
            RaiseEvent Pesquisou()
        End If
    End Sub
End Class
