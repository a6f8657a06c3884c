Imports System.Threading

Public Class Service1
    Inherits System.ServiceProcess.ServiceBase
    Private oOnline As Ponto4Online.Online

#Region " Código gerado pelo Designer de Componentes "

    Public Sub New()
        MyBase.New()

        'Chamada exigida pelo Windows Form Designer.
        InitializeComponent()

        'Adicione qualquer inicialização depois de chamar InitializeComponent()

    End Sub

    'Substitui Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' O Gerenciador de Componentes de Serviço do Windows requer o ponto de entrada Main
    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Shared Sub Main()
        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ' Gerete uma única cópia do serviço atual
        ServicesToRun = New System.ServiceProcess.ServiceBase() {New Service1}

        System.ServiceProcess.ServiceBase.Run(ServicesToRun)
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Me.ServiceName = RetornarNomeServico()
    End Sub

#End Region

    ''' <summary>
    ''' Iniciar o serviço
    ''' </summary>
    ''' <param name="args"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub OnStart(ByVal args() As String)

        Try

            oOnline = New Ponto4Online.Online(My.Application.Info.DirectoryPath)
            oOnline.Iniciar()

        Catch ex As Exception

            ' The error is logged before stopping, so a failed start still leaves a record in
            ' Log-Erros.txt.
            GravaErro(ex)
            Me.Stop()

        End Try

    End Sub

    ''' <summary>
    ''' Parar o serviço
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub OnStop()

        Try

            ' Shutdown runs on its own thread so that OnStop can limit how long it waits instead
            ' of blocking inside Finalizar.
            Dim thFinalizar As New Thread(AddressOf FinalizarDLL)
            thFinalizar.Start()

            Dim intContador As Integer
            ' FinalizarDLL sets oOnline to Nothing when it finishes; this polls once a second and
            ' gives up after 15 tries, about 15 seconds.
            Do Until IsNothing(oOnline)
                Thread.Sleep(1000)
                intContador += 1
                If intContador >= 15 Then
                    thFinalizar.Abort()
                    thFinalizar = Nothing
                    Exit Do
                End If
            Loop

            GC.Collect()
            Thread.Sleep(500)

        Catch ex As Exception

            GravaErro(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Finaliza as tarefas da DLL
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FinalizarDLL()

        Try

            ' oOnline is still Nothing if OnStart failed before the constructor returned.
            If Not IsNothing(oOnline) Then
                oOnline.Finalizar()
                oOnline = Nothing
            End If

        Catch ex As Exception

            GravaErro(ex)

        End Try

    End Sub

    ''' <summary>
    ''' Grava um log de erro sempre que acontecer um erro
    ''' </summary>
    ''' <param name="ex"></param>
    ''' <remarks></remarks>
    Private Sub GravaErro(ByVal ex As Exception)

        Dim bld As New System.Text.StringBuilder

        bld.Append("-"c, 30)
        bld.AppendLine()
        bld.AppendLine(Now.ToString)
        bld.AppendLine(ex.Message)
        ' An empty line keeps each entry with the same number of lines whether or not there is an
        ' inner exception.
        If IsNothing(ex.InnerException) Then
            bld.AppendLine("")
        Else
            bld.AppendLine(ex.InnerException.ToString)
        End If
        bld.AppendLine(ex.Source)
        bld.AppendLine(ex.StackTrace)

        ' The file is opened in append mode with code page 1252, so entries accumulate beside the
        ' executable across runs.
        Dim stmArquivo As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\" & "Log-Erros.txt", True, System.Text.Encoding.GetEncoding(1252))
        stmArquivo.WriteLine(bld)
        stmArquivo.Close()
        stmArquivo.Dispose()

    End Sub

End Class
