Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports Galnelia.Com8x

''' <summary>
''' A clock's settings, kept as text in equipamentos.configs: one "Name=value" line a property. What the clock holds goes
''' to and comes from its sDadosConfigs; the rest (user, password, biometric module, last NSR and memory address read,
''' ICMP and log) is this computer's.
''' </summary>
Public Class EquipamentoConfiguracao
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _ipServidor As String

    Public Property SerialREP As String
    Public Property MensagemDisplay As String
    Public Property SenhaMenu As String
    Public Property Volume As Integer
    Public Property SomAoDigitar As Boolean
    Public Property LayoutTeclado As TipoLayoutTecladoUSB
    Public Property Leitora As TipoLeitora
    Public Property Ip As String
    Public Property Mascara As String
    Public Property Gateway As String
    Public Property DNS As String
    Public Property MAC As String
    Public Property Porta As Integer
    Public Property ModoTcp As Comunicacao8x.ModoTcp
    Public Property IpServidor As String
        Get
            Return _ipServidor
        End Get
        Set(value As String)
            _ipServidor = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("IpServidor"))
        End Set
    End Property
    Public Property ConexaoSegura As Boolean
    Public Property IpConexaoSegura As String
    Public Property Usuario As String
    Public Property SenhaUsuario As String
    Public Property LeitorBiometriaAtivado As Comunicacao8x.TipoBiometria = Comunicacao8x.TipoBiometria.Nenhuma
    Public Property UltimoNsr As Integer
    Public Property UltimoEnderecoMemoria As Integer
    Public Property DesativarICMP As Boolean
    Public Property GravarLogComunicacao As Boolean

    Private Shared ReadOnly Property Propriedades As IEnumerable(Of PropertyInfo)
        Get
            Return GetType(EquipamentoConfiguracao).GetProperties().Where(Function(p) p.CanWrite)
        End Get
    End Property

    ''' <summary>
    ''' Reads the stored text; names it does not know are skipped, and a property without a line keeps its default.
    ''' </summary>
    Public Sub New(configuracoes As String)
        For Each linha In If(configuracoes, "").Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim separador = linha.IndexOf("="c)
            If separador < 1 Then Continue For
            Dim propriedade = GetType(EquipamentoConfiguracao).GetProperty(linha.Substring(0, separador))
            If propriedade Is Nothing OrElse Not propriedade.CanWrite Then Continue For
            Dim valor = linha.Substring(separador + 1)
            If propriedade.PropertyType.IsEnum Then
                propriedade.SetValue(Me, [Enum].Parse(propriedade.PropertyType, valor))
            Else
                propriedade.SetValue(Me, Convert.ChangeType(valor, propriedade.PropertyType, CultureInfo.InvariantCulture))
            End If
        Next
    End Sub

    ''' <summary>
    ''' The text stored in equipamentos.configs; a property left Nothing has no line, so it reads back as Nothing.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Join(vbCrLf, Propriedades.Where(Function(p) p.GetValue(Me) IsNot Nothing).Select(Function(p) p.Name & "=" & Convert.ToString(p.GetValue(Me), CultureInfo.InvariantCulture)))
    End Function

    ''' <summary>
    ''' Takes what the clock answered; the bound screen then reads every property again.
    ''' </summary>
    Public Sub CarregarEstrutura(dados As Comunicacao8x.sDadosConfigs, modelo As Comunicacao8x.ModeloEquipamento)
        SerialREP = dados.SerialREP
        MensagemDisplay = dados.MensagemDisplay
        SenhaMenu = dados.SenhaMenu
        Volume = dados.Volume
        SomAoDigitar = dados.SomAoDigitar
        LayoutTeclado = dados.LayoutTeclado
        Leitora = dados.Leitora
        Ip = dados.Ip
        Mascara = dados.Mascara
        Gateway = dados.Gateway
        DNS = dados.DNS
        MAC = dados.MAC
        Porta = dados.Porta
        ModoTcp = dados.ModoTcp
        _ipServidor = dados.IpServidor
        ConexaoSegura = dados.ConexaoSegura
        IpConexaoSegura = dados.IpConexaoSegura
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(String.Empty))
    End Sub

    ''' <summary>
    ''' What is sent to the clock.
    ''' </summary>
    Public Function ToStructure() As Comunicacao8x.sDadosConfigs
        Return New Comunicacao8x.sDadosConfigs With {
            .SerialREP = SerialREP, .MensagemDisplay = MensagemDisplay, .SenhaMenu = SenhaMenu, .Volume = Volume, .SomAoDigitar = SomAoDigitar,
            .LayoutTeclado = LayoutTeclado, .Leitora = Leitora, .Ip = Ip, .Mascara = Mascara, .Gateway = Gateway, .DNS = DNS, .MAC = MAC,
            .Porta = Porta, .ModoTcp = ModoTcp, .IpServidor = IpServidor, .ConexaoSegura = ConexaoSegura, .IpConexaoSegura = IpConexaoSegura}
    End Function

End Class
