Imports System.IO
Imports Galnelia.Com8x
Imports Galnelia.Comunicacao

''' <summary>
''' The jobs of ColaboradoresManutencaoWindow: the system's employees on one side; on the other a clock's (InformarEquipamento)
''' or those of a file (CriarObjetoComunicacaoArquivoTexto), kept in memory between opening and saving it. Failures end a
''' job with ManutencaoColaboradoresException; what the clock or the system refused is left in RejeicoesColaboradores.
''' </summary>
Public Class ManutencaoColaboradores

    ''' <summary>
    ''' Raised with a step text and a position out of a total: Comunicar reports 0 of 1 before
    ''' connecting and 1 of 1 on success, and ReceberColaboradoresEquipamento reports i + 1 of the
    ''' list's count for each employee.
    ''' </summary>
    Public Event AtualizouStatusComunicacao(sender As Object, e As StatusComunicacaoEventArgs)

    Private _repositorio As New ColaboradoresRepositorio()
    ''' <summary>
    ''' Set only by InformarEquipamento. The clock paths of EnviarColaboradoresEquipamento and
    ''' ApagarColaboradoresEquipamento read its Id, so a clock must be informed before those jobs
    ''' run outside file mode.
    ''' </summary>
    Private _equipamento As Equipamento
    ''' <summary>
    ''' Must be set by InformarEquipamento or CriarObjetoComunicacaoArquivoTexto before any exchange
    ''' or file call. Cancelar is the only member that checks it for Nothing.
    ''' </summary>
    Private _comunicacao As Comunicacao8x
    ''' <summary>
    ''' Nothing when working on a clock.
    ''' </summary>
    Private _colaboradoresArquivo As List(Of Colaborador)
    ''' <summary>
    ''' Set by Cancelar and reset by Iniciar when each job starts, so a cancel affects only the job
    ''' running. Only the receiving loop reads it; clock exchanges are stopped through
    ''' CancelarComunicacao instead.
    ''' </summary>
    Private _cancelado As Boolean

    ''' <summary>
    ''' The model whose file is opened or saved.
    ''' </summary>
    Public Property ModeloEquipamento As Comunicacao8x.ModeloEquipamento
    ''' <summary>
    ''' Cleared by Iniciar, so it holds only the refusals of the last job that started; the file
    ''' jobs never add to it.
    ''' </summary>
    Public ReadOnly Property RejeicoesColaboradores As List(Of RejeicaoEnvioColaborador) = New List(Of RejeicaoEnvioColaborador)

    Public Sub InformarEquipamento(equipamentoId As Integer)
        _equipamento = New EquipamentosRepositorio().Carregar(equipamentoId)
        _comunicacao = _equipamento.CriarObjetoComunicacao()
        ModeloEquipamento = _equipamento.Modelo
        ' Putting Nothing here switches every job back to the clock path.
        _colaboradoresArquivo = Nothing
    End Sub

    ''' <summary>
    ''' Works on files: the connection object only writes and reads the clock's records.
    ''' </summary>
    Public Sub CriarObjetoComunicacaoArquivoTexto()
        ' In file mode every job branches on _colaboradoresArquivo before reaching Comunicar, so
        ' this object only formats and parses the file's lines and is never connected here.
        _comunicacao = New Comunicacao8x()
        ' A list that is not Nothing is what puts every job in file mode.
        _colaboradoresArquivo = New List(Of Colaborador)
    End Sub

    Public Sub Cancelar()
        ' The flag is set before the connection is cancelled, so the receiving loop stops at its
        ' next employee even when no exchange is running.
        _cancelado = True
        If _comunicacao IsNot Nothing Then _comunicacao.CancelarComunicacao()
    End Sub

    Public Function ListarColaboradoresSistema() As DataTable
        Return _repositorio.LocalizarColaboradores()
    End Function

    Public Function ListarColaboradoresEquipamento() As List(Of Colaborador)
        ' Returns a copy, so a caller changing the result does not change the file's list.
        If _colaboradoresArquivo IsNot Nothing Then Return New List(Of Colaborador)(_colaboradoresArquivo)

        Dim lidos As List(Of Comunicacao8x.sDadosColaborador) = Nothing
        ' Comunicar throws on any result other than OK, so the Select below only runs after a
        ' successful read has filled lidos.
        Comunicar(Function() _comunicacao.RecebeColaboradores(lidos))
        Return lidos.Select(Function(x) New Colaborador With {.Pis = x.Pis, .Nome = x.Nome, .NIdentificador = x.NIdentificador, .VerificarDigital = x.VerificarDigital}).ToList()
    End Function

    ''' <summary>
    ''' To the clock (each one sent is noted in equips_colaboradores_envios) or into the file's list.
    ''' </summary>
    Public Sub EnviarColaboradoresEquipamento(colaboradores As List(Of Colaborador))
        Iniciar()
        If _colaboradoresArquivo IsNot Nothing Then
            For Each colaborador In colaboradores
                ' Removing by PIS first makes a resend replace the entry, keeping one entry per
                ' PIS; the replaced one moves to the end. Example: [A, B] with A' sent gives [B,
                ' A'].
                _colaboradoresArquivo.RemoveAll(Function(x) x.Pis = colaborador.Pis)
                _colaboradoresArquivo.Add(colaborador)
            Next
            Return
        End If

        Dim status As List(Of String) = Nothing
        ' One exchange sends the whole list; status is expected to hold one code per employee, in
        ' the same order.
        Comunicar(Function() _comunicacao.EnviaColaboradores(colaboradores.Select(Function(x) New Comunicacao8x.sDadosColaborador With {
            .Pis = x.Pis, .Nome = x.Nome, .NIdentificador = x.NIdentificador, .VerificarDigital = x.VerificarDigital}).ToList(), status))
        ' Index i pairs each employee with its own code; "0" means the clock accepted it.
        For i = 0 To colaboradores.Count - 1
            If status(i) = "0" Then
                _repositorio.RegistrarEnvio(_equipamento.Id, colaboradores(i).Pis)
            Else
                ' Any other code becomes a refusal, described by MotivoEquipamento.
                Rejeitar(colaboradores(i), MotivoEquipamento(status(i)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' From the clock (and from equips_colaboradores_envios) or from the file's list.
    ''' </summary>
    Public Sub ApagarColaboradoresEquipamento(colaboradores As List(Of Colaborador))
        Iniciar()
        If _colaboradoresArquivo IsNot Nothing Then
            ' Drops every entry whose PIS matches any given one; a PIS that is not in the file is
            ' ignored without a refusal.
            _colaboradoresArquivo.RemoveAll(Function(x) colaboradores.Any(Function(y) y.Pis = x.Pis))
            Return
        End If

        Dim status As List(Of String) = Nothing
        ' Only the PIS list goes to the clock; the status codes are paired by index as in the
        ' send.
        Comunicar(Function() _comunicacao.ApagaColaboradores(colaboradores.Select(Function(x) x.Pis).ToList(), status))
        For i = 0 To colaboradores.Count - 1
            If status(i) = "0" Then
                _repositorio.ExcluirEnvio(_equipamento.Id, colaboradores(i).Pis)
            Else
                Rejeitar(colaboradores(i), MotivoEquipamento(status(i)))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Into the system: new ones included, those it has changed (an excluded one comes back); those its checks refuse are
    ''' rejected.
    ''' </summary>
    Public Sub ReceberColaboradoresEquipamento(colaboradores As List(Of Colaborador))
        Iniciar()
        For i = 0 To colaboradores.Count - 1
            ' Checked before each employee, so those already saved stay saved when the job is
            ' cancelled.
            If _cancelado Then Throw New ManutencaoColaboradoresProcessoCanceladoException()
            RaiseEvent AtualizouStatusComunicacao(Me, New StatusComunicacaoEventArgs("Recebendo colaboradores", i + 1, colaboradores.Count))

            ' A fresh copy goes to the repository, while the refusal below still reports the
            ' caller's entry.
            Dim colaborador = New Colaborador With {.Pis = colaboradores(i).Pis, .Nome = colaboradores(i).Nome,
                                                    .NIdentificador = colaboradores(i).NIdentificador, .VerificarDigital = colaboradores(i).VerificarDigital}
            ' The second argument tells Salvar whether the PIS, reduced to digits (Nothing read as
            ' ""), already has data in the system. Example: "123.45678.90-1" is looked up as
            ' "12345678901".
            Dim resultado = _repositorio.Salvar(colaborador, _repositorio.CarregarDados(Somente_Numeros(If(colaborador.Pis, ""))) IsNot Nothing)
            ' A refusal does not stop the loop; the next employee is still saved.
            If resultado <> ColaboradoresRepositorio.ResultadoGravacaoColaborador.OK Then Rejeitar(colaboradores(i), MotivoSistema(resultado))
        Next
    End Sub

    Public Sub ApagarColaboradoresSistema(colaboradores As List(Of Colaborador))
        Iniciar()
        ' The whole list goes in one call, and any result other than OK fails the job with one
        ' message instead of a refusal per employee.
        If _repositorio.TornarExcluido(colaboradores.Select(Function(x) x.Pis).ToList()) <> ColaboradoresRepositorio.ResultadoExclusaoColaborador.OK Then
            Throw New ManutencaoColaboradoresException("Os colaboradores não foram encontrados no sistema")
        End If
    End Sub

    ''' <summary>
    ''' The file of the model (colaboradores_N.txt, N its number) in the folder, one clock record a line.
    ''' </summary>
    Private Function ArquivoExportacao(pasta As String) As String
        ' CByte gives the model's numeric value: a model of value 3 names colaboradores_3.txt. A
        ' value outside 0 to 255 throws OverflowException.
        Return Path.Combine(pasta, "colaboradores_" & CByte(ModeloEquipamento) & ".txt")
    End Function

    Public Sub CriarArquivoExportacao(colaboradores As List(Of Colaborador), pasta As String)
        ' Each employee becomes one line formatted by the communication object. The file is
        ' overwritten, using the same encoding AbrirArquivoExportacao reads with.
        File.WriteAllLines(ArquivoExportacao(pasta), colaboradores.Select(Function(x) _comunicacao.FormatarColaborador(New Comunicacao8x.sDadosColaborador With {
            .Pis = x.Pis, .Nome = x.Nome, .NIdentificador = x.NIdentificador, .VerificarDigital = x.VerificarDigital})), ENCODING_WINDOWS_1252)
    End Sub

    ''' <summary>
    ''' Replaces the file's list with the folder's file of the model (none there: an empty list).
    ''' </summary>
    Public Sub AbrirArquivoExportacao(pasta As String)
        ' The list is replaced first, so opening always enters file mode, and a missing file
        ' leaves an empty list.
        _colaboradoresArquivo = New List(Of Colaborador)
        If Not File.Exists(ArquivoExportacao(pasta)) Then Return
        For Each linha In File.ReadAllLines(ArquivoExportacao(pasta), ENCODING_WINDOWS_1252)
            Dim dados As Comunicacao8x.sDadosColaborador
            ' Lines that LerColaborador refuses are skipped silently; repeated PIS values are kept
            ' as they are read.
            If _comunicacao.LerColaborador(linha, dados) Then
                _colaboradoresArquivo.Add(New Colaborador With {.Pis = dados.Pis, .Nome = dados.Nome, .NIdentificador = dados.NIdentificador, .VerificarDigital = dados.VerificarDigital})
            End If
        Next
    End Sub

    Private Sub Iniciar()
        _cancelado = False
        RejeicoesColaboradores.Clear()
    End Sub

    Private Sub Rejeitar(colaborador As Colaborador, motivo As String)
        RejeicoesColaboradores.Add(New RejeicaoEnvioColaborador With {.Pis = colaborador.Pis, .Nome = colaborador.Nome, .NIdentificador = colaborador.NIdentificador, .Motivo = motivo})
    End Sub

    ''' <summary>
    ''' Connects, runs one exchange with the clock and disconnects; a failure or a cancel ends the job.
    ''' </summary>
    Private Sub Comunicar(troca As Func(Of Comunicacao8x.ResultadoComunicacao))
        RaiseEvent AtualizouStatusComunicacao(Me, New StatusComunicacaoEventArgs("Conectando ao equipamento", 0, 1))
        ' Conectar runs before the Try, but its result is checked inside it, so Desconectar runs
        ' for every result it returns, failures included.
        Dim conexao = _comunicacao.Conectar()
        Try
            Select Case conexao
                Case Comunicacao8x.ResultadoConectar.Normal
                Case Comunicacao8x.ResultadoConectar.ComunicacaoCancelada : Throw New ManutencaoColaboradoresProcessoCanceladoException()
                Case Comunicacao8x.ResultadoConectar.SemIP : Throw New ManutencaoColaboradoresException("O IP do equipamento não foi informado")
                Case Comunicacao8x.ResultadoConectar.SemPorta : Throw New ManutencaoColaboradoresException("A Porta TCP-IP de comunicação com o equipamento não foi informada")
                Case Else : Throw New ManutencaoColaboradoresException("Falha ao conectar com o equipamento")
            End Select

            ' Reached only after a Normal connection.
            Dim resultado = troca()
            Select Case resultado
                Case Comunicacao8x.ResultadoComunicacao.OK
                Case Comunicacao8x.ResultadoComunicacao.ComunicacaoCancelada : Throw New ManutencaoColaboradoresProcessoCanceladoException()
                ' For an invalid answer, the clock's last error code becomes the message.
                Case Comunicacao8x.ResultadoComunicacao.RespostaInvalida : Throw New ManutencaoColaboradoresException(MotivoEquipamento(_comunicacao.UltimoErroEquipamento))
                Case Else : Throw New ManutencaoColaboradoresException("Houve um erro na comunicação com o equipamento (" & resultado.ToString() & ")")
            End Select
            ' Reached only when the exchange returned OK.
            RaiseEvent AtualizouStatusComunicacao(Me, New StatusComunicacaoEventArgs("Comunicação concluída", 1, 1))
        Finally
            _comunicacao.Desconectar()
        End Try
    End Sub

    ''' <summary>
    ''' The clock's error code as the 8x drivers name it (GarvedexPrimmeAcessoComunicacao.EventoCodigoErro).
    ''' </summary>
    Private Shared Function MotivoEquipamento(codigo As String) As String
        Dim numero As Integer
        ' Both checks must pass: "abc" or a number that is not an EventoCodigoErro value falls
        ' through to the generic message with the raw code.
        If Integer.TryParse(codigo, numero) AndAlso [Enum].IsDefined(GetType(GarvedexPrimmeAcessoComunicacao.EventoCodigoErro), numero) Then
            Return CType(numero, GarvedexPrimmeAcessoComunicacao.EventoCodigoErro).RetornarDescricao()
        End If
        Return "O equipamento respondeu com o erro " & codigo
    End Function

    Private Shared Function MotivoSistema(resultado As ColaboradoresRepositorio.ResultadoGravacaoColaborador) As String
        Select Case resultado
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisVazio : Return "PIS não informado"
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.PisInvalido : Return "PIS inválido"
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.NomeVazio : Return "Nome não informado"
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.NomeCaracteresInvalidos : Return "O nome contém caracteres inválidos"
            Case ColaboradoresRepositorio.ResultadoGravacaoColaborador.NIdentificadorCaracteresInvalidos : Return "O Nº identificador contém caracteres inválidos"
            ' Any other result is reported by its enum name.
            Case Else : Return resultado.ToString()
        End Select
    End Function

End Class
