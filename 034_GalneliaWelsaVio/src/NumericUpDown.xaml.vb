' Implements a numeric spinner whose value is kept as text in TextValue and bounded by MinValue
' and MaxValue. The buttons, the arrow keys and the mouse wheel all lead into the two click
' handlers. Those handlers parse the text, step it by one and write it back only while it stays
' within the bounds. Typed text is clamped to the bounds in TextChanged and pushed back into the
' box.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input

Partial Public Class NumericUpDownControl
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#Region " Dependency Properties "

    ''' <summary>
    ''' No default is given, so TextValue starts as Nothing and the integer properties start at 0;
    ''' until the bounds are set, both steps are blocked at 0.
    ''' </summary>
    Public Shared ReadOnly TextValueProperty As DependencyProperty = _
        DependencyProperty.Register("TextValue", _
        GetType(String), GetType(NumericUpDownControl), _
        New UIPropertyMetadata())

    Public Shared ReadOnly MinValueProperty As DependencyProperty = _
       DependencyProperty.Register("MinValue", _
       GetType(Integer), GetType(NumericUpDownControl), _
       New UIPropertyMetadata())

    Public Shared ReadOnly MaxValueProperty As DependencyProperty = _
      DependencyProperty.Register("MaxValue", _
      GetType(Integer), GetType(NumericUpDownControl), _
      New UIPropertyMetadata())

    Public Shared ReadOnly MaxLengthProperty As DependencyProperty = _
       DependencyProperty.Register("MaxLength", _
       GetType(Integer), GetType(NumericUpDownControl), _
       New UIPropertyMetadata())

#End Region

#Region " Dependency Property Wrappers "

    ' Just for convenience so that you don't always have to call SetValue("value") and GetValue()
    Public Property TextValue As String
        Get
            Return DirectCast(GetValue(TextValueProperty), String)
        End Get
        Set(value As String)
            ' Only writes through these wrappers raise PropertyChanged; setting the dependency
            ' property directly, as a binding does, bypasses the event.
            MyBase.SetValue(TextValueProperty, value)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("TextValue"))
        End Set
    End Property
    Public Property MinValue As Integer
        Get
            Return DirectCast(GetValue(MinValueProperty), Integer)
        End Get
        Set(value As Integer)
            SetValue(MinValueProperty, value)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MinValue"))
        End Set
    End Property
    Public Property MaxValue As Integer
        Get
            Return DirectCast(GetValue(MaxValueProperty), Integer)
        End Get
        Set(value As Integer)
            SetValue(MaxValueProperty, value)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MaxValue"))
        End Set
    End Property
    Public Property MaxLength As Integer
        Get
            Return DirectCast(GetValue(MaxLengthProperty), Integer)
        End Get
        Set(value As Integer)
            SetValue(MaxLengthProperty, value)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("MaxLength"))
        End Set
    End Property

#End Region

    Private Sub NUDButtonUP_Click(sender As Object, e As RoutedEventArgs)
        Dim intValue As Integer

        ' Nothing compares equal to "" in VB, so an unset value also counts as 0. Text that does not
        ' parse as an Integer also counts as 0.
        If TextValue <> "" Then
            Integer.TryParse(TextValue, intValue)
        Else
            intValue = 0
        End If

        ' With MaxValue 10, "7" becomes "8" and "10" stays, so the result never exceeds MaxValue
        ' and intValue + 1 cannot overflow.
        If intValue < MaxValue Then
            TextValue = Convert.ToString(intValue + 1)
        End If
    End Sub

    Private Sub NUDButtonDown_Click(sender As Object, e As RoutedEventArgs)
        Dim intValue As Integer

        If TextValue <> "" Then
            Integer.TryParse(TextValue, intValue)
        Else
            intValue = 0
        End If

        ' With MinValue 0, "3" becomes "2" and "0" stays, so the result never drops below
        ' MinValue.
        If intValue > MinValue Then
            TextValue = Convert.ToString(intValue - 1)
        End If
    End Sub

    Private Sub NUDTextBox_PreviewKeyDown(sender As Object, e As KeyEventArgs)
        ' Handling the Up and Down Arrow Keys
        If e.Key = Key.Up Then
            ' Raising Click runs the up button's click handlers as a mouse click would; the
            ' reflective call sets its non-public IsPressed, so the button looks pressed until
            ' PreviewKeyUp clears it.
            NUDButtonUP.RaiseEvent(New RoutedEventArgs(Button.ClickEvent))
            GetType(Button).GetMethod("set_IsPressed", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(NUDButtonUP, New Object() {True})
        End If
        If e.Key = Key.Down Then
            NUDButtonDown.RaiseEvent(New RoutedEventArgs(Button.ClickEvent))
            GetType(Button).GetMethod("set_IsPressed", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(NUDButtonDown, New Object() {True})
        End If
    End Sub

    Private Sub NUDTextBox_PreviewKeyUp(sender As Object, e As KeyEventArgs)
        If e.Key = Key.Up Then
            ' Undoes the pressed look set in PreviewKeyDown once the key is released.
            GetType(Button).GetMethod("set_IsPressed", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(NUDButtonUP, New Object() {False})
        End If
        If e.Key = Key.Down Then
            GetType(Button).GetMethod("set_IsPressed", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic).Invoke(NUDButtonDown, New Object() {False})
        End If
    End Sub

    Private Sub NUDTextBox_TextChanged(sender As Object, e As TextChangedEventArgs)
        Dim n As Integer = 0

        TextValue = NUDTextBox.Text
        ' Unparsable text leaves n at 0, so with MinValue 1 and MaxValue 100, "150" becomes "100"
        ' and "abc" becomes "1".
        Integer.TryParse(TextValue, n)
        If n > MaxValue Then
            TextValue = MaxValue.ToString()
        End If
        If n < MinValue Then
            TextValue = MinValue.ToString()
        End If

        ' The caret goes to the end and the clamped text is written back; if that changes the box,
        ' this handler runs again with the clamped value.
        NUDTextBox.SelectionStart = TextValue.Length
        NUDTextBox.Text = TextValue
    End Sub

    Private Sub NUDTextBox_PreviewMouseWheel(sender As Object, e As MouseWheelEventArgs) Handles NUDTextBox.PreviewMouseWheel
        ' Any positive Delta is one step up and any negative Delta is one step down, whatever its
        ' size; the handlers ignore their arguments, so Nothing is passed.
        If e.Delta > 0 Then
            NUDButtonUP_Click(Nothing, Nothing)
        End If
        If e.Delta < 0 Then
            NUDButtonDown_Click(Nothing, Nothing)
        End If
        ' Handling the preview also suppresses the bubbling MouseWheel event, so an enclosing
        ' scroller does not scroll as well.
        e.Handled = True
    End Sub

End Class
