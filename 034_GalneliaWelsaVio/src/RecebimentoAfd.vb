Imports System.Globalization
Imports System.IO
Imports Galnelia.Com8x

''' <summary>
''' Receives a clock's punch records into an AFD text file, in the layout of the Portaria MTE 1510/2009: one type 3 record a
''' punch (NSR, "3", ddmmaaaa, hhmm, PIS), with the type 1 header (employer, REP serial, period) and the 9 trailer when
''' asked. The last NSR (or memory address) read goes back into the clock's configuration.
''' </summary>
Public Class RecebimentoAfd

    Public Class ReceberAfdException
        Inherits Exception
        Public Sub New(mensagem As String)
            MyBase.New(mensagem)
        End Sub
    End Class

    Public Class ReceberAfdProcessoCanceladoException
        Inherits ReceberAfdException
        Public Sub New()
            MyBase.New("Processo cancelado")
        End Sub
    End Class

    Public Class ReceberAfdSemRegistrosException
        Inherits ReceberAfdException
        Public Sub New()
            MyBase.New("Não há registros a receber")
        End Sub
    End Class

    Public Event AtualizouStatusComunicacao(status As String)

    Private _repositorio As New EquipamentosRepositorio()
    Private _equipamento As Equipamento
    Private _comunicacao As Comunicacao8x

    ''' <summary>
    ''' The clock's last NSR read (its stored one until a download); the memory address after a download by address.
    ''' </summary>
    Public ReadOnly Property UltimoValorLido As Integer

    Public Sub InformarIdEquipamento(equipamentoId As Integer)
        _equipamento = _repositorio.Carregar(equipamentoId)
        _comunicacao = _equipamento.CriarObjetoComunicacao()
        _UltimoValorLido = _equipamento.Configuracao.UltimoNsr
    End Sub

    Public Sub CancelarComunicacao()
        _comunicacao.CancelarComunicacao()
    End Sub

    Public Sub ReceberAfdCompleto(caminhoArquivo As String, incluirCabecalhoRodape As Boolean)
        Receber(caminhoArquivo, incluirCabecalhoRodape, 1, Nothing, False)
    End Sub

    Public Sub ReceberAfdPorUltimoNsr(caminhoArquivo As String, incluirCabecalhoRodape As Boolean, ultimoNsr As Integer)
        Receber(caminhoArquivo, incluirCabecalhoRodape, ultimoNsr + 1, Nothing, False)
    End Sub

    ''' <summary>
    ''' The punches from that moment on.
    ''' </summary>
    Public Sub ReceberAfdPorDataHora(caminhoArquivo As String, incluirCabecalhoRodape As Boolean, dataHora As Date)
        Receber(caminhoArquivo, incluirCabecalhoRodape, 1, dataHora, False)
    End Sub

    ''' <summary>
    ''' Hexa: the records after that memory address. The 8x protocol of this repository reads the memory by record, so a
    ''' record's address is its place in it, the NSR.
    ''' </summary>
    Public Sub ReceberAfdPorEnderecoMemoria(caminhoArquivo As String, incluirCabecalhoRodape As Boolean, ultimoEndereco As Integer)
        Receber(caminhoArquivo, incluirCabecalhoRodape, ultimoEndereco + 1, Nothing, True)
    End Sub

    Private Sub Receber(caminhoArquivo As String, incluirCabecalhoRodape As Boolean, nsrInicial As Integer, aPartirDe As Date?, porEndereco As Boolean)
        RaiseEvent AtualizouStatusComunicacao("Conectando ao equipamento")
        Dim conexao = _comunicacao.Conectar()
        Dim registros As List(Of Comunicacao8x.sDadosRegistro) = Nothing
        Try
            Select Case conexao
                Case Comunicacao8x.ResultadoConectar.Normal
                Case Comunicacao8x.ResultadoConectar.ComunicacaoCancelada : Throw New ReceberAfdProcessoCanceladoException()
                Case Comunicacao8x.ResultadoConectar.SemIP : Throw New ReceberAfdException("O IP do equipamento não foi informado")
                Case Comunicacao8x.ResultadoConectar.SemPorta : Throw New ReceberAfdException("A Porta TCP-IP de comunicação com o equipamento não foi informada")
                Case Else : Throw New ReceberAfdException("Falha ao conectar com o equipamento")
            End Select

            RaiseEvent AtualizouStatusComunicacao("Recebendo registros")
            Dim resultado = _comunicacao.RecebeRegistros(nsrInicial, registros)
            If resultado = Comunicacao8x.ResultadoComunicacao.ComunicacaoCancelada Then Throw New ReceberAfdProcessoCanceladoException()
            If resultado <> Comunicacao8x.ResultadoComunicacao.OK Then Throw New ReceberAfdException("Houve um erro na comunicação com o equipamento (" & resultado.ToString() & ")")
        Finally
            _comunicacao.Desconectar()
        End Try

        If aPartirDe.HasValue Then registros = registros.Where(Function(x) x.DataHora >= aPartirDe.Value).ToList()
        If registros.Count = 0 Then Throw New ReceberAfdSemRegistrosException()

        RaiseEvent AtualizouStatusComunicacao("Gravando o arquivo")
        Dim linhas = registros.Select(Function(x) Numero(x.Nsr, 9) & "3" & x.DataHora.ToString("ddMMyyyyHHmm", CultureInfo.InvariantCulture) & Numero(x.Pis, 12)).ToList()
        If incluirCabecalhoRodape Then
            linhas.Insert(0, Cabecalho(registros.Min(Function(x) x.DataHora), registros.Max(Function(x) x.DataHora)))
            linhas.Add("999999999" & Numero(0, 9) & Numero(registros.Count, 9) & Numero(0, 9) & Numero(0, 9) & "9")
        End If
        Try
            File.WriteAllText(caminhoArquivo, String.Join(vbCrLf, linhas) & vbCrLf, ENCODING_WINDOWS_1252)
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException OrElse TypeOf ex Is ArgumentException
            Throw New ReceberAfdException("Não foi possível gravar o arquivo: " & ex.Message)
        End Try

        _UltimoValorLido = registros.Max(Function(x) x.Nsr)
        If porEndereco Then
            _equipamento.Configuracao.UltimoEnderecoMemoria = UltimoValorLido
        Else
            _equipamento.Configuracao.UltimoNsr = UltimoValorLido
        End If
        _repositorio.Salvar(_equipamento)
    End Sub

    ''' <summary>
    ''' Type 1: employer (1 CNPJ / 2 CPF, document, CEI, company name), the REP's serial, first and last day, and when it was made.
    ''' </summary>
    Private Function Cabecalho(inicio As Date, fim As Date) As String
        Dim empregador = New EmpregadoresRepositorio().CarregarDados(_equipamento.Id)
        Return "000000000" & "1" & If(empregador.UsaCpf, "2", "1") & Numero(empregador.CnpjCpf, 14) & Numero(empregador.Cei, 12) &
            Texto(Tira_Acentos(If(empregador.RazaoSocial, "")), 150) & Numero(_equipamento.Configuracao.SerialREP, 17) &
            inicio.ToString("ddMMyyyy", CultureInfo.InvariantCulture) & fim.ToString("ddMMyyyy", CultureInfo.InvariantCulture) &
            Date.Now.ToString("ddMMyyyyHHmm", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The digits, zero-padded on the left to the field's size (those beyond it dropped from the left).
    ''' </summary>
    Private Shared Function Numero(valor As Object, tamanho As Integer) As String
        Dim digitos = New String(Convert.ToString(valor, CultureInfo.InvariantCulture).Where(Function(c) Char.IsDigit(c)).ToArray()).PadLeft(tamanho, "0"c)
        Return digitos.Substring(digitos.Length - tamanho)
    End Function

    Private Shared Function Texto(valor As String, tamanho As Integer) As String
        Return valor.PadRight(tamanho).Substring(0, tamanho)
    End Function

End Class
