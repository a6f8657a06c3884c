' Designer-side part of a UserControl that declares four WithEvents button fields and private
' state for an accent button, a target control, a keyboard type, a string-pair lookup and a text
' selection.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class secTECLADO_VIRTUAL
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these buttons, so assigning a new instance to a
    ''' field moves the handlers onto it.
    ''' </summary>
    Friend WithEvents cmdTEC_EMAIL_B As Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
    Friend WithEvents cmdTEC_EMAIL_G As Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
    Friend WithEvents cmdTEC_EMAIL_Z As Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO
    Friend WithEvents cmdTEC_EMAIL_A As Galnelia.ControlsNet.secTECLADO_VIRTUAL_BOTAO

    Private mAcento As secTECLADO_VIRTUAL_BOTAO
    Private mComponente As Control
    Private mTipoTeclado As TiposTeclado

    ''' <summary>
    ''' Keys are string pairs, so Dictionary.Add throws if the same pair is added twice.
    ''' </summary>
    Private mListaAcentos As Dictionary(Of Tuple(Of String, String), String)
    Private mTemSelecao As Boolean
    Private mIndiceSelecao As Integer
    Private mTextoAntesSelecao As String
    Private mTextoDepoisSelecao As String

End Class
