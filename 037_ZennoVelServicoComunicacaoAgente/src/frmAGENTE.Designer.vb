<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAGENTE
    Inherits Global.System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlPRINCIPAL As ControlsNet.secPANEL
    Friend WithEvents lblSTATUS As System.Windows.Forms.Label
    Friend WithEvents btnCONFIG As ControlsNet.secBOTAO
    Friend WithEvents btnPARAR As ControlsNet.secBOTAO
    Friend WithEvents btnINICIAR As ControlsNet.secBOTAO
    Friend WithEvents imgSTATUS_SERVICO As System.Windows.Forms.PictureBox
    Friend WithEvents btnADICIONAREQUIPAMENTO As ControlsNet.secFLATBOTAO
    Friend WithEvents btnREMOVEREQUIPAMENTO As ControlsNet.secFLATBOTAO
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lnkEDITAR As System.Windows.Forms.LinkLabel
    Friend WithEvents txtUSUARIO As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlLOGIN As ControlsNet.secPANEL
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSENHA As ControlsNet.secTEXT
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtEMAIL As ControlsNet.secTEXT
    Friend WithEvents btnOKLOGIN As ControlsNet.secBOTAO
    Friend WithEvents btnCANCELARLOGIN As ControlsNet.secBOTAO
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents pnlEQUIPAMENTOS As ControlsNet.secPANEL
    Friend WithEvents btnOKEQUIP As ControlsNet.secBOTAO
    Friend WithEvents btnCANCELAREQUIP As ControlsNet.secBOTAO
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dgvEQUIPAMENTOS_SELECIONADOS As Windows.Forms.DataGridView
    Friend WithEvents pnlPROCESSANDO As ControlsNet.secPANEL
    Friend WithEvents prbCOMUNICANDO As Windows.Forms.ProgressBar
    Friend WithEvents lblPROCESSANDO As Windows.Forms.Label
    Friend WithEvents pnlCONFIG As ControlsNet.secPANEL
    Friend WithEvents lnkDESINSTALAR As Windows.Forms.LinkLabel
    Friend WithEvents lnkINSTALAR As Windows.Forms.LinkLabel
    Friend WithEvents btnCONFIG_FECHAR As ControlsNet.secBOTAO
    Friend WithEvents Label8 As Windows.Forms.Label
    Friend WithEvents cmbTIPOSERVICO As ControlsNet.secCOMBOBOX
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents lblSTATUS_SERVIDOR As Windows.Forms.Label
    Friend WithEvents mNotifyIcon As Windows.Forms.NotifyIcon
    Friend WithEvents ToolTip As Windows.Forms.ToolTip
    Friend WithEvents dgvEQUIPAMENTOS_CADASTRADOS As Windows.Forms.DataGridView
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents Label6 As Windows.Forms.Label
    Friend WithEvents Label15 As Windows.Forms.Label
    Friend WithEvents lblSERVICO_COMUNICACAO As Windows.Forms.Label
    Friend WithEvents lblNOME_COMPUTADOR As Windows.Forms.Label
    Friend WithEvents imgSTATUS_SERVIDOR As Windows.Forms.PictureBox
    Friend WithEvents lblESTADO_HAMSTER As Windows.Forms.Label
    Friend WithEvents lblHAMSTER As Windows.Forms.Label
    Friend WithEvents Label7 As Windows.Forms.Label
    Friend WithEvents lblVERSAO As Windows.Forms.Label
    Friend WithEvents cboBANCOS As ControlsNet.secCOMBOBOX
    Friend WithEvents btnATUALIZAR_BANCOS As ControlsNet.secFLATBOTAO
    Friend WithEvents cboLEITOR_BIOMETRICO As ControlsNet.secCOMBOBOX
    Friend WithEvents lblMODELOLEITORBIO As Windows.Forms.Label
    Friend WithEvents pnlDOWNLOAD As ControlsNet.secPANEL
    Friend WithEvents prbDOWNLOAD As Windows.Forms.ProgressBar
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents lblPORCENTAGEM_DOWNLOAD As Windows.Forms.Label

    Private m_dataTableEquipamentosSelecionados As DataTable
    Private m_dataTableEquipamentos As DataTable
    Private m_dicionarioBancos As Dictionary(Of String, String)
    Private m_traducao As Galnelia.Traducao.Traducao
    Private ReadOnly m_gerenciarServico As New ServicoComunicacaoDll.GerenciarServico()
    Private ReadOnly m_requisicao As New ServicoComunicacaoDll.RequisicaoHttp()
    Private ReadOnly m_servicoAgente As New ServicoComunicacaoDll.ServicoAgente()
    Private m_usuario As New ServicoComunicacaoDll.Usuario()
    Private m_listaEquipamentosId As List(Of Integer)
    Private m_toolTip As New System.Windows.Forms.ToolTip()
    Private m_tituloLogin As String
    Private m_mensagemLogin As String
    Private m_tituloAdicionar As String
    Private m_mensagemAdicionar As String
    Private m_tituloIniciar As String
    Private m_mensagemIniciar As String
    Private m_deveBloquearAgente As Boolean
    Private m_desconsiderarEventoChangeComboBancos As Boolean
    Private m_ultimoEstadoServico As ServicoComunicacaoDll.GerenciarServico.TipoStatusServico = CType(-1, ServicoComunicacaoDll.GerenciarServico.TipoStatusServico)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <Global.System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
