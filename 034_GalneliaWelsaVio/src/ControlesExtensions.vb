' Extension helpers for WPF controls: one centres a Border on a Canvas inside a parent control,
' the other raises a Button's Click event from code.
Imports System.Windows.Controls

Module ControlesExtensions

    <System.Runtime.CompilerServices.Extension()> Public Sub Centraliza(ByVal stack As Border, ByVal pai As Control)
        'CENTRALIZA TELA 
        Dim left As Double = (pai.Width - stack.Width) / 2
        ' Offsets come from the declared Width and Height, so a parent 800 wide and a border 200
        ' wide give a left of 300.
        Canvas.SetLeft(stack, left)
        Dim top As Double = (pai.Height - stack.Height) / 2
        Canvas.SetTop(stack, top)
    End Sub

    <System.Runtime.CompilerServices.Extension()> Public Sub PerformClick(ByVal btn As Button)
        btn.RaiseEvent(New Windows.RoutedEventArgs(System.Windows.Controls.Primitives.ButtonBase.ClickEvent))
    End Sub

End Module
