Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Public NotInheritable Class SomenteNumerosHelper
    Private Sub New()
    End Sub
    ''' <summary>
    ''' Encapsulates the option to allow number only inputs
    ''' </summary>
    Public Shared VerificaNumericoProperty As DependencyProperty = DependencyProperty.RegisterAttached("VerificaNumerico", GetType(Boolean), GetType(SomenteNumerosHelper), New PropertyMetadata(False, AddressOf VerificaNumericoChanged))

    ''' <summary>
    ''' Gets the VerificaNumerico property. 
    ''' </summary>
    Public Shared Function GetVerificaNumerico(src As DependencyObject) As Boolean
        Return CBool(src.GetValue(VerificaNumericoProperty))
    End Function

    ''' <summary>
    ''' Sets the VerificaNumerico property. 
    ''' </summary>
    Public Shared Sub SetVerificaNumerico(src As DependencyObject, value As Boolean)
        src.SetValue(VerificaNumericoProperty, value)
    End Sub

    ''' <summary>
    ''' Subscribes or unsubscribes to key events that check for valid inputs and modifiers
    ''' </summary>
    Public Shared Sub VerificaNumericoChanged(src As DependencyObject, args As DependencyPropertyChangedEventArgs)
        ' Targets that are not UIElements are ignored silently.
        If src IsNot Nothing AndAlso TypeOf src Is UIElement Then
            Dim ctrl = TryCast(src, UIElement)
            ' The change callback runs only when the value differs, so handlers are attached only
            ' while it is True and toggling never stacks duplicates.
            If CBool(args.OldValue) Then
                RemoveHandler ctrl.KeyDown, AddressOf IgnoraValorNaoNumerico
                RemoveHandler ctrl.PreviewKeyDown, AddressOf IgnorarEspacoEColar
            End If
            If CBool(args.NewValue) Then
                AddHandler ctrl.KeyDown, AddressOf IgnoraValorNaoNumerico
                AddHandler ctrl.PreviewKeyDown, AddressOf IgnorarEspacoEColar
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters the keys being pressed and allows through only numerical inputs
    ''' </summary>
    Private Shared Sub IgnoraValorNaoNumerico(sender As Object, e As KeyEventArgs)
        'Make sure that we don't handle the tab key, that's the only way to focus away from a textbox (no click events emitted).
        If e.Key <> Key.Tab AndAlso Not EhNumerico(e.Key) Then
            ' Only Tab and digits pass, so Backspace, Delete and arrow keys are swallowed too.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Don't allow spaces or modified pastes (e.g. Ctrl+V, Shift+Ins) to be sent to the control.
    ''' Note: A regular ContextMenu right-click Paste will still work.
    ''' </summary>
    Private Shared Sub IgnorarEspacoEColar(sender As Object, e As KeyEventArgs)
        ' Space and the paste shortcuts are stopped in the preview phase, before the control acts
        ' on them.
        If e.Key = Key.Space Then
            e.Handled = True
            Return
        End If
        If (Keyboard.Modifiers And ModifierKeys.Control) <> 0 AndAlso e.Key = Key.V Then
            e.Handled = True
            Return
        End If
        If (Keyboard.Modifiers And ModifierKeys.Shift) <> 0 AndAlso e.Key = Key.Insert Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Determines if the pressed key is Numeric
    ''' </summary>
    Private Shared Function EhNumerico(valor As Key) As Boolean
        ' Shift or Alt with a top-row digit yields a symbol or shortcut, so those are rejected;
        ' keypad digits pass whatever modifiers are held.
        Dim TeclaShift As Boolean = (Keyboard.Modifiers And ModifierKeys.Shift) <> 0
        Dim TeclaAlt As Boolean = (Keyboard.Modifiers And ModifierKeys.Alt) <> 0
        ' Relies on D0 to D9 and NumPad0 to NumPad9 each being a contiguous range in the Key enum.
        Return (CType(valor, Integer) >= CType(Key.D0, Integer) AndAlso CType(valor, Integer) <= CType(Key.D9, Integer) AndAlso Not TeclaShift AndAlso Not TeclaAlt) OrElse (CType(valor, Integer) >= CType(Key.NumPad0, Integer) AndAlso CType(valor, Integer) <= CType(Key.NumPad9, Integer))
    End Function
End Class
