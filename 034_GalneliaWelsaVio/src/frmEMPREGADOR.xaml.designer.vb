<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>  _
Partial Public Class EmployerWindow
    Inherits System.Windows.Window
    Implements System.Windows.Markup.IComponentConnector
    
    Friend WithEvents frmEMPREGADOR As EmployerWindow
    
    Friend WithEvents imgIcone As System.Windows.Controls.Image
    
    Friend WithEvents lblTitulo As System.Windows.Controls.Label
    
    Friend WithEvents btnEnviar As System.Windows.Controls.Button
    
    Friend WithEvents btnReceber As System.Windows.Controls.Button
    
    Friend WithEvents btnAjuda As System.Windows.Controls.Button
    
    Friend WithEvents txtRazaoSocial As System.Windows.Controls.TextBox
    
    Friend WithEvents txtLocal As System.Windows.Controls.TextBox
    
    Friend WithEvents cboTipoDocumento As System.Windows.Controls.ComboBox
    
    Friend WithEvents txtDocumento As System.Windows.Controls.TextBox
    
    Friend WithEvents txtCei As System.Windows.Controls.TextBox
    
    Friend WithEvents panelComunicando As System.Windows.Controls.Border
    
    Friend WithEvents pgbComunicando As System.Windows.Controls.ProgressBar
    
    Friend WithEvents btnCancelarComunicacao As System.Windows.Controls.Button
    
    Private _contentLoaded As Boolean
    
    '''<summary>
    '''InitializeComponent
    '''</summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0")>  _
    Public Sub InitializeComponent() Implements System.Windows.Markup.IComponentConnector.InitializeComponent
        If _contentLoaded Then
            Return
        End If
        _contentLoaded = true
        Dim resourceLocater As System.Uri = New System.Uri("/Galnelia.WelsaVio;component/forms/frmempregador.xaml", System.UriKind.Relative)
        
        #ExternalSource("..\..\..\..\Telas\Galnelia\Forms\frmEMPREGADOR.xaml",1)
        System.Windows.Application.LoadComponent(Me, resourceLocater)
        
        #End ExternalSource
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("PresentationBuildTasks", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Design", "CA1033:InterfaceMethodsShouldBeCallableByChildTypes"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Maintainability", "CA1502:AvoidExcessiveComplexity"),  _
     System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1800:DoNotCastUnnecessarily")>  _
    Public Sub Connect(ByVal connectionId As Integer, ByVal target As Object) Implements System.Windows.Markup.IComponentConnector.Connect
        If (connectionId = 1) Then
            Me.frmEMPREGADOR = CType(target,EmployerWindow)
            Return
        End If
        If (connectionId = 2) Then
            Me.imgIcone = CType(target,System.Windows.Controls.Image)
            Return
        End If
        If (connectionId = 3) Then
            Me.lblTitulo = CType(target,System.Windows.Controls.Label)
            Return
        End If
        If (connectionId = 4) Then
            Me.btnEnviar = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 5) Then
            Me.btnReceber = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 6) Then
            Me.btnAjuda = CType(target,System.Windows.Controls.Button)
            Return
        End If
        If (connectionId = 7) Then
            Me.txtRazaoSocial = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 8) Then
            Me.txtLocal = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 9) Then
            Me.cboTipoDocumento = CType(target,System.Windows.Controls.ComboBox)
            Return
        End If
        If (connectionId = 10) Then
            Me.txtDocumento = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 11) Then
            Me.txtCei = CType(target,System.Windows.Controls.TextBox)
            Return
        End If
        If (connectionId = 12) Then
            Me.panelComunicando = CType(target,System.Windows.Controls.Border)
            Return
        End If
        If (connectionId = 13) Then
            Me.pgbComunicando = CType(target,System.Windows.Controls.ProgressBar)
            Return
        End If
        If (connectionId = 14) Then
            Me.btnCancelarComunicacao = CType(target,System.Windows.Controls.Button)
            Return
        End If
        Me._contentLoaded = true
    End Sub
End Class
