Imports System.Linq
Imports org.cesar.dmplight.watchComm.impl
Imports org.cesar.dmplight.watchComm.api
Imports org.cesar.dmplight.watchComm.impl.printpoint
Imports Galnelia.DBA
Imports Galnelia.WatchComm.Utils
Imports org.cesar.dmplight.watchComm.business
Imports org.cesar.dmplight.watchComm

''' <summary>
''' One instance serves one device, and its operations share the cached client in m_watchComm and
''' the cancel flag. Two operations overlapping on the same instance would therefore open and close
''' the same client object.
''' </summary>
Public Class Comunicacao

    ''' <summary>
    ''' Raised only by EnviarDigitais, once before each template is sent, with text such as
    ''' "Enviando biometrias 3/10". It runs on the thread doing the upload, so a handler that
    ''' updates a UI is called from that thread.
    ''' </summary>
    Public Event AtualizarStatusComunicacao(ByVal status As String)

#Region "Classes"

    ''' <summary>
    ''' Display snapshot filled by the ObterStatus overload that takes it ByRef. Every property is a
    ''' String: booleans become "Sim"/"Não" and enums become Portuguese labels. Smart-card sector
    ''' data and personalization size and code are only assigned when they apply, and Select Case
    ''' blocks without Case Else skip unlisted values, so a reused instance can keep values from an
    ''' earlier read.
    ''' </summary>
    Public Class EstruturaStatus

        Public Property DataHora As String
        Public Property HorarioVeraoInicio As String
        Public Property HorarioVeraoFinal As String

        Public Property Utiliza2de5Intercalado As String
        Public Property Utiliza2de5Dimep As String
        Public Property Utiliza2de9 As String
        Public Property UtilizaMagneticoDimep As String
        Public Property UtilizaAba As String
        Public Property UtilizaWiegand26Bits As String
        Public Property UtilizaWiegand32Bits As String
        Public Property UtilizaWiegand35Bits As String
        Public Property SmartCard As String
        Public Property Setor As String
        Public Property Bloco As String
        Public Property OffSet As String
        Public Property QuantidadeDigitos As String

        Public Property Formato2de5Intercalado As String
        Public Property Formato2de5Dimep As String
        Public Property Formato3de9 As String
        Public Property FormatoMagneticoDimep As String

        Public Property FormatoAba As String
        Public Property FormatoWiegand26Bits As String
        Public Property FormatoWiegand35Bits As String
        Public Property FormatoWiegand37Bits As String
        Public Property FormatoSmartCard As String
        Public Property TipoCriptografia As String
        Public Property Vetor1 As String
        Public Property Vetor2 As String
        Public Property Verificador1 As String
        Public Property Verificador2 As String

        Public Property UtilizaFormatoEspecialMagnetico As String
        Public Property UtilizaFormatoEspecialAba As String
        Public Property TipoPersonalizacao As String
        Public Property TamanhoCartaoPersonalizado As String
        Public Property CodigoPersonalizacao As String

        Public Property CartaoHabilitado As String
        Public Property CartaoCredencialOuPis As String
        Public Property CartaoAutenticacao As String
        Public Property TecladoHabilitado As String
        Public Property TecladoCredencialOuPIs As String
        Public Property TecladoAutenticacao As String
        Public Property Identificacao1PraN As String
        Public Property IdentificacaoAutenticacao As String
        Public Property Autenticacao As String

        Public Property CapacidadeFuncionarios As String
        Public Property QuantidadeFuncionarios As String
        Public Property CapacidadeCredenciais As String
        Public Property QuantidadeCredenciais As String
        Public Property CapacidadeModuloBiometrico As String
        Public Property CapacidadeTemplates As String
        Public Property QuantidadeTemplates As String
        Public Property QuantidadeMrpPorcentagemCluster As String
        Public Property UltimoNsr As String
        Public Property QuantidadeRegistrosPonto As String
        Public Property QuantidadeRegistrosPontoNaoRecolhidos As String
        Public Property CapacidadeSupervisores As String
        Public Property QuantidadeSupervisores As String

        Public Property NumeroSerieRep As String
        Public Property NumeroSeriePlaca As String
        Public Property NumeroSerieMrp As String
        Public Property NumeroLacreMrp As String
        Public Property VersaoFirmware As String
        Public Property VersaoFirmwareMrp As String
        Public Property MacAddress As String
        Public Property TamanhoAvancoImpressao As String
        Public Property TipoCorte As String

        Public Property StatusBobina As String
        Public Property EstadoMrp As String
        Public Property EstadoRep As String

        Public Property TemMarcacoes As String
        Public Property TemNovosTemplates As String

        Public Property GerandoAfd As String
        Public Property GerandoRim As String

        Public Property TipoAlimentacao As String

    End Class

    ''' <summary>
    ''' Filled by the ObterStatus overload that reads GetPrintPointLiStatus. The counters are
    ''' converted with ToString, and the two version fields are copied exactly as the device returns
    ''' them.
    ''' </summary>
    Public Class EstruturaStatusLi

        Public Property CapacidadeRegistros As String
        Public Property QuantidadeRegistros As String
        Public Property CapacidadeDigitais As String
        Public Property QuantidadeDigitais As String
        Public Property CapacidadeUsuario As String
        Public Property QuantidadeUsuarios As String
        Public Property QuantidadeSupervisores As String
        Public Property QuantidadeSenhas As String

        Public Property VersaoFirmware As String
        Public Property VersaoMrp As String

    End Class

    ''' <summary>
    ''' One row of the device credential table as returned by ObterCredenciais. The same identifier
    ''' and PIS pair is what ApagarCadastroDeFuncionarios(credenciais) submits for deletion.
    ''' </summary>
    Public Class Credencial

        Public Property Identificador As String
        Public Property Pis As String

    End Class

    ''' <summary>
    ''' One punch record collected by ReceberRegistros. Nsr keeps the device's string form, so the
    ''' last one can be handed back unchanged to Geral.SalvarUltimoNsr.
    ''' </summary>
    Public Class Batida

        Public Property Nsr As String
        Public Property DataHora As DateTime
        Public Property Pis As String

    End Class

    ''' <summary>
    ''' Has two forms. In ListarBiometrias, Dedo1, Dedo2 and Sensor hold display names and
    ''' TemplateCodigo packs the numeric codes. RetornarDadosTemplate fills Dedo1, Dedo2 and Sensor
    ''' with the numeric codes parsed back from TemplateCodigo, and that is the form EnviarDigitais
    ''' sends.
    ''' </summary>
    Public Class Biometria

        Public Property Pis As String
        Public Property Dedo1 As String
        Public Property Dedo2 As String
        Public Property Sensor As String
        Public Property TemplateCodigo As String
        Public Property Template As String

    End Class

    ''' <summary>
    ''' Employee row loaded by Geral.BuscarFuncionariosArquivo. Situacao "E" marks the employee for
    ''' removal from the device. Any other value, including Nothing (which VB compares as ""), means
    ''' include or update. On REP_LI, NumeroIdentificador is converted to an Integer employee ID
    ''' when the device has no match, so there it must be numeric.
    ''' </summary>
    Public Class Funcionario

        Public Property Nome As String
        Public Property Pis As String
        Public Property NumeroIdentificador As String
        Public Property Senha As String
        Public Property Situacao As String
        Public Property Master As Boolean

    End Class

    ''' <summary>
    ''' Result of the device operations. Erro False with MensagemErro left at Nothing means success.
    ''' ObterStatusBobina is the exception: it reports its bobbin reading in MensagemErro even when
    ''' Erro is False.
    ''' </summary>
    Public Class RetornoComunicacao

        Public Property Erro As Boolean
        Public Property MensagemErro As String

    End Class

    ''' <summary>
    ''' Settings used by EnviarConfiguracoes, EnviarConfiguracoesParciais and ReceberConfiguracoes.
    ''' The access and authentication members only matter when their enabled flag is True. The send
    ''' path skips them otherwise, and the read path leaves them as they were. VersaoFirmware is
    ''' only written, by ReceberConfiguracoes.
    ''' </summary>
    Public Class Configuracoes

        Public Property VeraoInicio As DateTime
        Public Property VeraoFim As DateTime
        Public Property Avanco As EPrintPointAdvanceSizeType
        Public Property Corte As EPrintPointCutType
        Public Property TecladoHabilitado As Boolean
        Public Property TecladoCodUsado As EPrintPointAccessType
        Public Property TecladoAutenticacao As EPrintPointAuthenticationType
        Public Property CrachaHabilitado As Boolean
        Public Property CrachaCodUsado As EPrintPointAccessType
        Public Property CrachaAutenticacao As EPrintPointAuthenticationType
        Public Property BiometriaAutenticacao As EPrintPointBiometricAuthenticationType
        Public Property Habilitar1N As Boolean
        Public Property Autenticacao1N As EPrintPointAuthenticationTypeIdentification

        Public Property VersaoFirmware As String
        Public Property Porta As Integer

    End Class

#End Region

    ''' <summary>
    ''' May start empty. In that case ConsistirDados asks Geral.ObterIp before any connection is
    ''' built. The value is copied into TCPComm only when the client is first created, so later
    ''' changes do not reach a client that already exists.
    ''' </summary>
    Private m_ip As String
    ''' <summary>
    ''' Read once in the constructor from Geral. It is only used when InstanciarWatchComm builds the
    ''' TCPComm.
    ''' </summary>
    Private m_porta As Integer
    ''' <summary>
    ''' Loaded once from Geral.ObterVersaoFirmware(0) and passed to both WatchComm constructor
    ''' variants.
    ''' </summary>
    Private m_versaoFirmware As String
    ''' <summary>
    ''' Selects the protocol branch in almost every method: REP_LI, REP_3ID, Mini_64_REP or any
    ''' other model. It is loaded in the constructor and read again in InstanciarWatchComm, but only
    ''' when a new client is built, so after the first operation it stays fixed for this instance.
    ''' </summary>
    Private m_modelo As WatchProtocolType
    Private m_numeroEquipamento As Integer
    Private m_caminhoAplicacao As String
    ''' <summary>
    ''' Set by CancelarComunicacao. Loops poll it between items, so a device call already in
    ''' progress finishes before the loop reacts.
    ''' </summary>
    Private m_cancelarComunicacao As Boolean
    ''' <summary>
    ''' Built lazily by InstanciarWatchComm and reused afterwards. Each operation opens and closes
    ''' this same client object, and it is not replaced between operations.
    ''' </summary>
    Private m_watchComm As impl.WatchComm
    ''' <summary>
    ''' Built from the equipment number and application path. It provides the per-device
    ''' configuration lines (user, password, CPF, exponent, reserve key), the employee file, the
    ''' stored last NSR and the send confirmation used by EnviarFuncionarios.
    ''' </summary>
    Private m_geral As Geral

    ''' <summary>
    ''' Reads port, firmware version and model from Geral straight away, so a failure there surfaces
    ''' in the constructor rather than in an operation. The IP may be empty here and is resolved
    ''' later. No connection is opened.
    ''' </summary>
    Public Sub New(ByVal numeroEquipamento As Integer, caminhoAplicacao As String, ip As String)

        m_geral = New Geral(numeroEquipamento, caminhoAplicacao)
        m_numeroEquipamento = numeroEquipamento
        m_caminhoAplicacao = caminhoAplicacao
        m_ip = ip
        m_porta = m_geral.ObterPorta()
        m_versaoFirmware = m_geral.ObterVersaoFirmware(0)
        m_modelo = m_geral.ObterModeloEquipamento()

    End Sub

    ''' <summary>
    ''' Sends this computer's current local time (Now). REP_3ID also needs the operator CPF from the
    ''' configuration file, reduced to digits by SomenteNumeros, as a second argument. Every other
    ''' model takes the time alone.
    ''' </summary>
    Public Function EnviarDataHora() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        ' InstanciarWatchComm runs before the Try. An exception while building the client
        ' therefore reaches the caller directly, and this method does not turn it into a
        ' RetornoComunicacao.
        m_watchComm = InstanciarWatchComm()

        Try
            ' Opening inside the Try lets a DeviceConnectionException raised here reach the
            ' connection message. The Finally below calls CloseConnection whether or not the open
            ' succeeded.
            m_watchComm.OpenConnection()

            If m_modelo <> WatchProtocolType.REP_3ID Then

                m_watchComm.SetDateTime(Now)

            Else

                Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))

                m_watchComm.SetDateTime(Now, cpf)

            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao enviar data e hora" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Reads the employer from the first line of emp_sai.txt, a fixed-width record, and sends it
    ''' with ChangeEmployer. The path is built by plain concatenation, so m_caminhoAplicacao must
    ''' end with a directory separator: a value "dir" would give "diremp_sai.txt".
    ''' </summary>
    Public Function EnviarEmpresa() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Ler dados da Empresa
            Dim empregador As EmployeerType
            Dim linha As String
            Dim razao As String
            Dim nome As String
            Dim cnpj As String
            Dim cei As String

            ' Only the first line is read, using Encoding.Default. If the file is empty, linha
            ' stays Nothing and the Substring calls below throw, which ends in the generic handler
            ' with a logged error.
            Using sr = New IO.StreamReader(m_caminhoAplicacao + "emp_sai.txt", Text.Encoding.Default)
                linha = sr.ReadLine
                sr.Close()
            End Using

            ' The first character selects the employer type: "0" means CNPJ and anything else
            ' means CPF. In either case the 14 characters that follow are sent as the identifier.
            If linha.Substring(0, 1) = "0" Then
                empregador = EmployeerType.CNPJ
            Else
                empregador = EmployeerType.CPF
            End If

            ' Fixed zero-based offsets and lengths: corporate name 286/150, name 71/100,
            ' identifier 1/14, CEI 271/12. The line must be at least 436 characters long, or
            ' Substring(286, 150) throws ArgumentOutOfRangeException into the generic handler.
            razao = TirarAcentos(linha.Substring(286, 150).Trim)
            nome = TirarAcentos(linha.Substring(71, 100).Trim)
            cnpj = linha.Substring(1, 14).Trim
            cei = linha.Substring(271, 12).Trim

            ' A CEI must fill all 12 characters after trimming. For example, a field holding
            ' "12345" trims to length 5 and is sent as an empty string.
            If cei.Length < 12 Then
                cei = ""
            End If

            m_watchComm.OpenConnection()

            ' REP_3ID also sets the clock, without the CPF, before changing the employer, and
            ' passes the CPF to ChangeEmployer. Other models only change the employer.
            If m_modelo <> WatchProtocolType.REP_3ID Then
                m_watchComm.ChangeEmployer(empregador, cnpj, cei, razao, nome)
            Else
                Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))

                m_watchComm.SetDateTime(Now)
                m_watchComm.ChangeEmployer(empregador, cnpj, cei, razao, nome, cpf)
            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao enviar empresa" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Synchronises the employees from Geral's file with the device in three steps. Except on
    ''' REP_LI, it first deletes the device credentials of those employees. It then includes or
    ''' updates every employee whose Situacao is not "E", and finally deletes the "E" ones.
    ''' GravarEnvioOk is reached only when every step succeeded, so a failure leaves the whole batch
    ''' unmarked.
    ''' </summary>
    Public Function EnviarFuncionarios() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Buscando funcionários
            Dim funcionariosEnvio = m_geral.BuscarFuncionariosArquivo()

            m_watchComm.OpenConnection()

            'Apaga o cadastro de credenciais
            If m_modelo <> WatchProtocolType.REP_LI Then

                ' Employees are not sent while the device reports CL_MRP_NO_EMPLOYER. The method
                ' returns with an error before anything is deleted, and because the Return is
                ' inside the Try, Finally still closes the connection.
                Dim mrpState = m_watchComm.GetPrintPointStatus().MRPState

                If mrpState = MRPStateType.CL_MRP_NO_EMPLOYER Then
                    retorno.Erro = True
                    retorno.MensagemErro = "Não é possível enviar funcionários pois não há empregador cadastrado no equipamento."

                    Return retorno
                End If

                ' The old credentials of these employees are removed before the new credentials
                ' are staged and sent by the inclusion step.
                ApagarCredenciaisFuncionarios(funcionariosEnvio)
            End If

            ' Both are deferred LINQ queries over the same list. They are evaluated inside the two
            ' methods below, possibly more than once through Count and For Each. Inclusions are
            ' sent before exclusions.
            Dim funcionariosEnvioInclusaoAlteracao = (From funcionario As Funcionario In funcionariosEnvio Where funcionario.Situacao <> "E")
            Dim funcionariosEnvioExclusao = (From funcionario As Funcionario In funcionariosEnvio Where funcionario.Situacao = "E")

            EnviarFuncionariosInclusaoAlteracao(funcionariosEnvioInclusaoAlteracao)
            EnviarFuncionariosExclusao(funcionariosEnvioExclusao)

            m_geral.GravarEnvioOk(funcionariosEnvio)

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True
        Catch ex As Exception

            retorno.Erro = True

            ' A library error with Source "WatchComm" and Message "OutOfMemory" is reported as the
            ' device's employee limit being reached, and it is not logged. Any other error is
            ' shown with its message and passed to GravarErro.
            If ex.Source = "WatchComm" And ex.Message = "OutOfMemory" Then
                retorno.MensagemErro = "Houve um erro ao enviar funcionários" & vbNewLine & vbNewLine & "O limite máximo de funcionários foi atingido"
            Else
                retorno.MensagemErro = "Houve um erro ao enviar funcionários" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
                GravarErro(ex, m_caminhoAplicacao)
            End If

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Appends records to the caller's list, keeping any items already there, and then stores the
    ''' NSR of the list's last item through Geral. REP_LI asks for the records after the NSR stored
    ''' last time and reads one batch. Other models read batches from the device side, confirming
    ''' each batch to receive the next, until Nothing comes back.
    ''' </summary>
    Public Function ReceberRegistros(ByRef lista As List(Of Batida)) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Dim marcacoes As MRPRecord()

        Try

            m_watchComm.OpenConnection()

            If m_modelo = WatchProtocolType.REP_LI Then
                Dim ultimoNsr As String = m_geral.ObterUltimoNsr()

                marcacoes = m_watchComm.InquiryMRPRecords(ultimoNsr, False)

            Else
                marcacoes = m_watchComm.InquiryMRPRecords(False, False, True, False)
            End If

            ' For models other than REP_LI, a Nothing batch ends the loop. Each record is cast to
            ' MRPRecord_RegistrationMarkingPoint to read its time and PIS. A record of any other
            ' subtype makes CType throw, which sends control to the generic handler while the
            ' records added so far stay in lista.
            Do While True

                If m_modelo <> WatchProtocolType.REP_LI Then
                    If marcacoes Is Nothing Then
                        Exit Do
                    End If
                End If

                For Each marcacao In marcacoes
                    lista.Add(New Batida() With {.Nsr = marcacao.NSR,
                                                 .DataHora = CType(marcacao, MRPRecord_RegistrationMarkingPoint).DateTimeMarkingPoint,
                                                 .Pis = CType(marcacao, MRPRecord_RegistrationMarkingPoint).Pis})

                    ' Cancellation is checked after each record is added, so the record just read
                    ' is kept. Exit Do leaves both the For Each and the outer loop without
                    ' confirming the current batch.
                    If m_cancelarComunicacao Then
                        retorno.MensagemErro = "Processo cancelado"
                        retorno.Erro = True

                        Exit Do
                    End If
                Next

                ' This path has no confirmation step for REP_LI, so the single batch requested
                ' above is everything that is read.
                If m_modelo = WatchProtocolType.REP_LI Then
                    Exit Do
                End If

                ' Confirming receipt returns the next batch. Nothing ends the loop at the top of
                ' the next pass.
                marcacoes = m_watchComm.ConfirmationReceiptMRPRecords()

            Loop

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao receber registros" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        ' The last NSR is saved whenever the read was not cancelled, including after an exception,
        ' so records collected before a failure still move the stored position. For example, if
        ' lista started empty and records up to NSR "25" arrived before an exception, "25" is
        ' stored. If the caller passed a list that already held items, the NSR of the last item
        ' overall is stored.
        If Not m_cancelarComunicacao Then
            'Grava o último NSR
            If lista.Count > 0 Then
                m_geral.SalvarUltimoNsr(lista(lista.Count - 1).Nsr)
            End If
        End If

        Return retorno
    End Function

#Region "Empresa"

    ''' <summary>
    ''' Deletes from the device the credentials of the employees about to be sent. It calls
    ''' AddCredential once per entry and then issues a single ExcludeCredentialList call.
    ''' </summary>
    Private Sub ApagarCredenciaisFuncionarios(ByVal listaFuncionariosEnvio As List(Of Funcionario))

        If m_modelo = WatchProtocolType.REP_3ID Then

            ' REP_3ID works from the device's own list. Each credential whose PIS, after
            ' TirarZerosEsquerda, equals a PIS in the send list is submitted again with the
            ' device's credential value. For example, device PIS "00012345678" matches system PIS
            ' "12345678" if the zeros are stripped. The system PIS is compared as it stands,
            ' without stripping.
            Dim funcionariosEquipamentoRESTful = m_watchComm.InquiryCredentialsList(InquiryCredentialListSearchType.ReadAll)

            If funcionariosEquipamentoRESTful IsNot Nothing Then

                Dim funcionariosEquipamento = (From funcionarioEquipamento As PrintPointCredential In funcionariosEquipamentoRESTful
                                              Where (listaFuncionariosEnvio.Select(Function(funcionarioSistema As Funcionario) funcionarioSistema.Pis).Contains(TirarZerosEsquerda(funcionarioEquipamento.Pis))))

                ' When the device returns Nothing or no credential matches, nothing is excluded.
                ' Count enumerates the deferred query, and the For Each below enumerates it again.
                If funcionariosEquipamento.Count <> 0 Then

                    For Each funcionarioEquipamento As PrintPointCredential In funcionariosEquipamento
                        m_watchComm.AddCredential(funcionarioEquipamento.Credential, funcionarioEquipamento.Pis, 0)
                    Next

                    'Apaga o cadastro de credenciais
                    Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))

                    ' The REP_3ID variant of ExcludeCredentialList takes the digits-only CPF from
                    ' the configuration file.
                    m_watchComm.ExcludeCredentialList(cpf)

                    Return
                End If

            End If

        Else

            ' Other models use the identifiers from the system list itself. An employee is skipped
            ' when TirarZerosEsquerda of its identifier is empty. ExcludeCredentialList is called
            ' only if at least one credential was added, so an all-blank batch sends no exclusion.
            Dim funcionarioAdd As Boolean = False

            For Each funcionario As Funcionario In listaFuncionariosEnvio
                If TirarZerosEsquerda(funcionario.NumeroIdentificador) <> "" Then
                    m_watchComm.AddCredential(funcionario.NumeroIdentificador, funcionario.Pis, 0)
                    funcionarioAdd = True
                End If
            Next

            If funcionarioAdd Then
                'Apaga o cadastro de credenciais
                m_watchComm.ExcludeCredentialList()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds or updates employees on the device. REP_LI identifies employees by a numeric employee
    ''' ID, so an ID already on the device is reused for a matching PIS. Other models identify by
    ''' PIS and send employee, credential and supervisor entries through separate calls.
    ''' </summary>
    Private Sub EnviarFuncionariosInclusaoAlteracao(ByVal funcionariosEnvio As IEnumerable(Of Funcionario))

        If m_modelo = WatchProtocolType.REP_LI Then

            ' The device employee list is read once, before the loop, and every system employee is
            ' matched against that same snapshot.
            Dim funcionariosEquipamento = m_watchComm.InquiryEmployeeList

            For Each funcionario As Funcionario In funcionariosEnvio

                ' The default ID is the system identifier converted to Integer, so a non-numeric
                ' or empty identifier throws InvalidCastException. If the device already holds the
                ' PIS, its EmployeeID replaces the default. For example, device PIS "
                ' 00012345678", trimmed and stripped of leading zeros, matching system PIS
                ' "12345678" reuses that device entry's ID.
                Dim IDFuncionario As Integer = funcionario.NumeroIdentificador

                For Each funcionarioEquipamento As PrintPointLiEmployee In funcionariosEquipamento
                    If TirarZerosEsquerda(funcionarioEquipamento.Pis.Trim()).Equals(funcionario.Pis) Then
                        IDFuncionario = funcionarioEquipamento.EmployeeID
                        Exit For
                    End If
                Next

                'Adiciono o funcionário do sistema
                m_watchComm.AddEmployee(IDFuncionario, funcionario.Pis, "", funcionario.NumeroIdentificador, funcionario.Nome, funcionario.Senha, funcionario.Master)
            Next

        Else

            ' Each employee gets AddEmployee with PIS, name and password, followed by
            ' AddCredential with its identifier.
            For Each funcionario In funcionariosEnvio
                'Adiciono o funcionário do sistema
                m_watchComm.AddEmployee(funcionario.Pis, funcionario.Nome, funcionario.Senha)

                m_watchComm.AddCredential(funcionario.NumeroIdentificador, funcionario.Pis, 0)

                ' Supervisors are added with AddMaster, using the same PIS, identifier and
                ' password. REP_3ID appends the CPF.
                If funcionario.Master Then
                    If m_modelo <> WatchProtocolType.REP_3ID Then
                        m_watchComm.AddMaster(funcionario.Pis, funcionario.NumeroIdentificador, funcionario.Senha, True, True, True, True)
                    Else
                        Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))

                        m_watchComm.AddMaster(funcionario.Pis, funcionario.NumeroIdentificador, funcionario.Senha, True, True, True, True, cpf)
                    End If
                End If
            Next
        End If

        'Envio o cadastro de funcionários
        If funcionariosEnvio.Count > 0 Then
            ' Nothing is sent for an empty batch. REP_LI sends its employee list in one call.
            ' Other models send the employee list first and then the credential list, in that
            ' order.
            If m_modelo = WatchProtocolType.REP_LI Then
                'Envio o cadastro de funcionários
                m_watchComm.IncludeEmployeesList()
            Else
                m_watchComm.IncludeEmployeesList(True, False)
                m_watchComm.IncludeCredentialList(False)
            End If
        End If

        'utilizar funcionário.Master para decidir se envia ou não
        If funcionariosEnvio.Count(Function(f) f.Master) > 0 Then
            ' Runs only when at least one employee in the batch has Master set: ClearMasterList is
            ' called and then SendMasterList. On REP_LI the master flag is passed inside
            ' AddEmployee, and AddMaster is not called.
            m_watchComm.ClearMasterList()
            'Envio lista de supervisores
            m_watchComm.SendMasterList()
        End If
    End Sub

    Private Sub EnviarFuncionariosExclusao(ByVal funcionariosExclusao As IEnumerable(Of Funcionario))

        ' An empty batch returns at once, so the exclusion calls below always have at least one
        ' candidate.
        If funcionariosExclusao.Count = 0 Then Exit Sub

        If m_modelo = WatchProtocolType.REP_LI Then

            ' REP_LI deletes by device EmployeeID, so each system PIS is looked up in the device
            ' list. A PIS not on the device is ignored, and ExcludeEmployeesList runs only if at
            ' least one matched. For example, two "E" employees with only one present on the
            ' device stage a single ID.
            Dim funcionariosEquipamento = m_watchComm.InquiryEmployeeList

            Dim funcionarioExcluido As Boolean = False

            For Each funcionario In funcionariosExclusao
                For Each funcionarioEquipamento As PrintPointLiEmployee In funcionariosEquipamento
                    If TirarZerosEsquerda(funcionarioEquipamento.Pis.Trim()).Equals(funcionario.Pis) Then
                        m_watchComm.AddEmployee(funcionarioEquipamento.EmployeeID)
                        funcionarioExcluido = True
                        Exit For
                    End If
                Next
            Next

            If funcionarioExcluido Then
                m_watchComm.ExcludeEmployeesList()
            End If

        Else

            ' Other models delete by PIS directly, so every PIS in the batch is submitted whether
            ' or not the device holds it.
            For Each funcionario In funcionariosExclusao
                m_watchComm.AddEmployee(funcionario.Pis)
            Next

            'Apago funcionário
            m_watchComm.ExcludeEmployeesList()
        End If
    End Sub

#End Region

#Region "Configurações"

    ''' <summary>
    ''' Sends only the daylight-saving window, print advance and paper cut, as partial settings, and
    ''' leaves the access and biometric settings alone. REP_LI has no branch of its own here and
    ''' takes the non-REP_3ID calls.
    ''' </summary>
    Public Function EnviarConfiguracoesParciais(ByVal config As Configuracoes) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            m_watchComm.OpenConnection()

            If m_modelo <> WatchProtocolType.REP_3ID Then
                m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_TimeStartDate, config.VeraoInicio, config.VeraoFim)
                m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_AdvanceSize, config.Avanco)
                m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_PaperCut, config.Corte)
            Else
                Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))

                m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_TimeStartDate, config.VeraoInicio, config.VeraoFim, cpf)
                m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_AdvanceSize, config.Avanco, cpf)
                m_watchComm.AddParcialConfiguration(ParcialConfigurationType.ADV_PaperCut, config.Corte, cpf)
            End If

            ' One SendParcialSettings call follows the three AddParcialConfiguration calls in both
            ' branches.
            m_watchComm.SendParcialSettings()

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao enviar as configurações" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Sends the full set of settings. For REP_LI only the DST window is handled, through SetDST or
    ''' RemoveDST, and every other member of config is ignored. Other models stage each value with
    ''' AddConfiguration and send them all with one SendSettings.
    ''' </summary>
    Public Function EnviarConfiguracoes(ByVal config As Configuracoes) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            m_watchComm.OpenConnection()

            If m_modelo = WatchProtocolType.REP_LI Then

                ' DST is set only when both dates are strictly after 1/1/2000. An unset Date (year
                ' 1) in either field removes DST instead. For example, a valid start date with
                ' VeraoFim left at its default calls RemoveDST.
                If config.VeraoInicio > #1/1/2000# And config.VeraoFim > #1/1/2000# Then
                    m_watchComm.SetDST(config.VeraoInicio, config.VeraoFim)
                Else
                    m_watchComm.RemoveDST()
                End If

            Else

                If m_modelo <> WatchProtocolType.REP_3ID Then
                    m_watchComm.AddConfiguration(EConfigurationType.DST_TimeStartDate, config.VeraoInicio, config.VeraoFim)
                    m_watchComm.AddConfiguration(EConfigurationType.PRN_AdvanceSize, config.Avanco)
                    m_watchComm.AddConfiguration(EConfigurationType.PRN_PaperCut, config.Corte)

                    'Configurações de teclado
                    m_watchComm.AddConfiguration(EConfigurationType.AuthEnabled_Keyboard_Cracha_Biometria, config.TecladoHabilitado)
                    ' Access type and authentication are sent only when the keyboard is enabled,
                    ' so nothing is sent for them when it is disabled. The same rule applies to
                    ' the card settings and to the 1:N authentication type below.
                    If config.TecladoHabilitado Then
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Keyboard_Cracha_Biometria_Access, config.TecladoCodUsado)
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Keyboard_Cracha_Biometria_Authentication, config.TecladoAutenticacao)
                    End If

                    'Configurações de cartão
                    m_watchComm.AddConfiguration(EConfigurationType.AuthEnabled_Card_Cracha_Biometria, config.CrachaHabilitado)
                    If config.CrachaHabilitado Then
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Card_Cracha_Biometria_Access, config.CrachaCodUsado)
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Card_Cracha_Biometria_Authentication, config.CrachaAutenticacao)
                    End If

                    'Configurações de biometria
                    m_watchComm.AddConfiguration(EConfigurationType.AUTH_BiometricModule_Type, config.BiometriaAutenticacao)

                    'Configuração de identificação 1 para n
                    m_watchComm.AddConfiguration(EConfigurationType.AuthEnabled_Identification_Biometric, config.Habilitar1N)
                    If config.Habilitar1N Then
                        m_watchComm.AddConfiguration(EConfigurationType.AUTH_Identification_Biometric_Set_Authentication_Type, config.Autenticacao1N)
                    End If

                Else

                    Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))

                    ' Same sequence as the branch above, with the CPF appended to every call. Keep
                    ' the two branches in the same order when a setting is added.
                    m_watchComm.AddConfiguration(EConfigurationType.DST_TimeStartDate, config.VeraoInicio, config.VeraoFim, cpf)
                    m_watchComm.AddConfiguration(EConfigurationType.PRN_AdvanceSize, config.Avanco, cpf)
                    m_watchComm.AddConfiguration(EConfigurationType.PRN_PaperCut, config.Corte, cpf)

                    'Configurações de teclado
                    m_watchComm.AddConfiguration(EConfigurationType.AuthEnabled_Keyboard_Cracha_Biometria, config.TecladoHabilitado, cpf)
                    If config.TecladoHabilitado Then
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Keyboard_Cracha_Biometria_Access, config.TecladoCodUsado, cpf)
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Keyboard_Cracha_Biometria_Authentication, config.TecladoAutenticacao, cpf)
                    End If

                    'Configurações de cartão
                    m_watchComm.AddConfiguration(EConfigurationType.AuthEnabled_Card_Cracha_Biometria, config.CrachaHabilitado, cpf)
                    If config.CrachaHabilitado Then
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Card_Cracha_Biometria_Access, config.CrachaCodUsado, cpf)
                        m_watchComm.AddConfiguration(EConfigurationType.Auth_Card_Cracha_Biometria_Authentication, config.CrachaAutenticacao, cpf)
                    End If

                    'Configurações de biometria
                    m_watchComm.AddConfiguration(EConfigurationType.AUTH_BiometricModule_Type, config.BiometriaAutenticacao, cpf)

                    'Configuração de identificação 1 para n
                    m_watchComm.AddConfiguration(EConfigurationType.AuthEnabled_Identification_Biometric, config.Habilitar1N, cpf)
                    If config.Habilitar1N Then
                        m_watchComm.AddConfiguration(EConfigurationType.AUTH_Identification_Biometric_Set_Authentication_Type, config.Autenticacao1N, cpf)
                    End If

                End If

                ' A single SendSettings call sends everything staged in either non-REP_LI branch.
                m_watchComm.SendSettings()

            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao enviar as configurações" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Fills the caller's Configuracoes in place: it is a class, so passing it ByVal still shares
    ''' the same object. For REP_LI only the firmware version comes from GetPrintPointLiStatus, the
    ''' other members get fixed values, and VeraoInicio and VeraoFim are not touched.
    ''' </summary>
    Public Function ReceberConfiguracoes(ByVal config As Configuracoes) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            m_watchComm.OpenConnection()

            If m_modelo = WatchProtocolType.REP_LI Then

                Dim liStatus = m_watchComm.GetPrintPointLiStatus()

                If Not liStatus Is Nothing Then
                    config.Avanco = EPrintPointAdvanceSizeType.Average
                    config.Corte = EPrintPointCutType.PartialCut
                    config.TecladoHabilitado = True
                    config.TecladoCodUsado = EPrintPointAccessType.Credenciais
                    config.TecladoAutenticacao = EPrintPointAuthenticationType.NaoPossuiAutenticacao
                    config.CrachaHabilitado = True
                    config.CrachaCodUsado = EPrintPointAccessType.Credenciais
                    config.CrachaAutenticacao = EPrintPointAuthenticationType.NaoPossuiAutenticacao
                    config.BiometriaAutenticacao = EPrintPointBiometricAuthenticationType.AllTime
                    config.Habilitar1N = False
                    config.Autenticacao1N = EPrintPointAuthenticationTypeIdentification.NaoPedeAutenticacao
                    config.VersaoFirmware = liStatus.FirmwareVersion

                Else
                    retorno.MensagemErro = "Não foi possível obter as configurações do equipamento"
                    retorno.Erro = True
                End If

            Else

                ' Other models copy the values from GetPrintPointStatus. A Nothing status produces
                ' an error result rather than an exception.
                Dim equipamentoStatus = m_watchComm.GetPrintPointStatus()

                If Not equipamentoStatus Is Nothing Then
                    config.VeraoInicio = equipamentoStatus.DSTStart
                    config.VeraoFim = equipamentoStatus.DSTEnd
                    config.Avanco = equipamentoStatus.PrinterAdvanceSize
                    config.Corte = equipamentoStatus.PrinterCutType

                    'Configurações de teclado
                    config.TecladoHabilitado = equipamentoStatus.KeyBoard_Enabled

                    ' Keyboard access and authentication are copied only when the keyboard is
                    ' enabled, otherwise config keeps what it already held. Card settings and 1:N
                    ' authentication below follow the same rule.
                    If config.TecladoHabilitado Then
                        config.TecladoCodUsado = equipamentoStatus.KeyBoard_AccessType
                        config.TecladoAutenticacao = equipamentoStatus.KeyBoard_AuthenticationType
                    End If

                    'Configurações de cartão
                    config.CrachaHabilitado = equipamentoStatus.Card_Enabled

                    If config.CrachaHabilitado Then
                        config.CrachaCodUsado = equipamentoStatus.Card_AccessType
                        config.CrachaAutenticacao = equipamentoStatus.Card_AuthenticationType
                    End If

                    'Configurações de biometria
                    config.BiometriaAutenticacao = equipamentoStatus.Authentication

                    'Configuração de identificação 1 para n
                    config.Habilitar1N = equipamentoStatus.Identification_Enabled

                    If config.Habilitar1N Then
                        config.Autenticacao1N = equipamentoStatus.Identification_AuthenticationTypeIdentification
                    End If

                    'Versão Firmware
                    If Not String.IsNullOrEmpty(equipamentoStatus.FirmwareVersion) Then
                        ' Inserts dots after the second and fourth characters. "010203" becomes
                        ' "01.02.03", and "0123045" becomes "01.23.045". A non-empty version
                        ' shorter than four characters makes Substring throw, which lands in the
                        ' generic handler.
                        config.VersaoFirmware = equipamentoStatus.FirmwareVersion.Substring(0, 2) & "." & equipamentoStatus.FirmwareVersion.Substring(2, 2) & "." & equipamentoStatus.FirmwareVersion.Substring(4)
                    End If

                Else
                    retorno.MensagemErro = "Não foi possível obter as configurações do equipamento"
                    retorno.Erro = True
                End If

            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao receber as configurações" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

#End Region

    ''' <summary>
    ''' Fills an EstruturaStatusLi from GetPrintPointLiStatus without checking m_modelo. A Nothing
    ''' status becomes an error result rather than an exception.
    ''' </summary>
    Public Function ObterStatus(ByVal equipamentoStatus As EstruturaStatusLi) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            m_watchComm.OpenConnection()

            Dim liStatus = m_watchComm.GetPrintPointLiStatus()

            If Not liStatus Is Nothing Then

                equipamentoStatus.CapacidadeRegistros = liStatus.RecordsCapacity.ToString
                equipamentoStatus.QuantidadeRegistros = liStatus.RecordsTotal.ToString

                equipamentoStatus.CapacidadeDigitais = liStatus.FingerprintCapacity.ToString
                equipamentoStatus.QuantidadeDigitais = liStatus.FingerprintOccupation.ToString

                equipamentoStatus.CapacidadeUsuario = liStatus.UsersCapacity.ToString
                equipamentoStatus.QuantidadeUsuarios = liStatus.UserOccupation.ToString

                equipamentoStatus.QuantidadeSupervisores = liStatus.MasterOccupation.ToString
                equipamentoStatus.QuantidadeSenhas = liStatus.PasswordOccupation.ToString

                equipamentoStatus.VersaoFirmware = liStatus.FirmwareVersion
                equipamentoStatus.VersaoMrp = liStatus.MRPVersion

            Else
                retorno.MensagemErro = "Não foi possível obter o status do equipamento"
                retorno.Erro = True
            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao tentar obter o status do equipamento" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Reads GetPrintPointStatus and turns each value into display text in EstruturaStatus. Select
    ''' Case blocks without Case Else leave the property unchanged for unlisted enum values. The
    ''' bobbin, MRP and REP states fall back to "Desconhecido".
    ''' </summary>
    Public Function ObterStatus(ByRef equipamentoStatus As EstruturaStatus) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            'Lendo o status
            Dim equipamentoStatusRetorno = m_watchComm.GetPrintPointStatus()

            If Not equipamentoStatusRetorno Is Nothing Then

                'Carregando a estrutura
                With equipamentoStatus
                    ' Date and time use the current culture's short date and short time formats,
                    ' joined by a space. The DST values are converted to DateTime for the time
                    ' part.
                    .DataHora = equipamentoStatusRetorno.DataAndTime.ToShortDateString & " " & equipamentoStatusRetorno.DataAndTime.ToShortTimeString
                    .HorarioVeraoInicio = equipamentoStatusRetorno.DSTStart.ToShortDateString & " " & CType(equipamentoStatusRetorno.DSTStart, DateTime).ToShortTimeString
                    .HorarioVeraoFinal = equipamentoStatusRetorno.DSTEnd.ToShortDateString & " " & CType(equipamentoStatusRetorno.DSTEnd, DateTime).ToShortTimeString
                End With

                ' IIf returns Object, and it evaluates both branches, which is harmless here
                ' because they are constants. Assigning the Object result to a String property
                ' compiles only with Option Strict off.
                equipamentoStatus.Utiliza2de5Intercalado = IIf(equipamentoStatusRetorno.Enabled_2Of5Intercalary, "Sim", "Não")
                equipamentoStatus.Utiliza2de5Dimep = IIf(equipamentoStatusRetorno.Enabled_2of5Dimep, "Sim", "Não")
                equipamentoStatus.Utiliza2de9 = IIf(equipamentoStatusRetorno.Enabled_3Of9, "Sim", "Não")
                equipamentoStatus.UtilizaMagneticoDimep = IIf(equipamentoStatusRetorno.Enabled_MagneticDIMEP, "Sim", "Não")
                equipamentoStatus.UtilizaAba = IIf(equipamentoStatusRetorno.Enabled_ABA, "Sim", "Não")
                equipamentoStatus.UtilizaWiegand26Bits = IIf(equipamentoStatusRetorno.Enabled_Wiegand26Bits, "Sim", "Não")
                equipamentoStatus.UtilizaWiegand32Bits = IIf(equipamentoStatusRetorno.Enabled_SpecialWiegand32Bits, "Sim", "Não")
                equipamentoStatus.UtilizaWiegand35Bits = IIf(equipamentoStatusRetorno.Enabled_Wiegand35Bits, "Sim", "Não")

                Select Case equipamentoStatusRetorno.SmartCardUseType
                    Case EPrintPointSmartCardUseType.DoNotUse
                        equipamentoStatus.SmartCard = "Não Utiliza"
                    Case EPrintPointSmartCardUseType.UseForCardID
                        equipamentoStatus.SmartCard = "Utiliza - Leitura do ID"
                    Case EPrintPointSmartCardUseType.UseForRegistrationNumber
                        equipamentoStatus.SmartCard = "Utiliza - Leitura da Matrícula"
                End Select

                ' Sector, block, offset and digit count are assigned only when the smart card is
                ' read for the registration number. Otherwise the previous values remain.
                If equipamentoStatusRetorno.SmartCardUseType = EPrintPointSmartCardUseType.UseForRegistrationNumber Then

                    equipamentoStatus.Setor = equipamentoStatusRetorno.SmartCardSector
                    equipamentoStatus.Bloco = equipamentoStatusRetorno.SmartCardBlock
                    equipamentoStatus.OffSet = equipamentoStatusRetorno.SmartCardOffSet
                    equipamentoStatus.QuantidadeDigitos = equipamentoStatusRetorno.SmartCardDigitsNumber

                End If

                equipamentoStatus.Formato2de5Intercalado = equipamentoStatusRetorno.Format_2Of5Intercalary
                equipamentoStatus.Formato2de5Dimep = equipamentoStatusRetorno.Format_2of5Dimep
                equipamentoStatus.Formato3de9 = equipamentoStatusRetorno.Format_3Of9
                equipamentoStatus.FormatoMagneticoDimep = equipamentoStatusRetorno.Format_MagneticDIMEP

                equipamentoStatus.FormatoAba = equipamentoStatusRetorno.Format_ABA
                equipamentoStatus.FormatoWiegand26Bits = equipamentoStatusRetorno.Format_Wiegand26Bits
                equipamentoStatus.FormatoWiegand35Bits = equipamentoStatusRetorno.Format_Wiegand35Bits
                equipamentoStatus.FormatoWiegand37Bits = equipamentoStatusRetorno.Format_Wiegand37Bits
                equipamentoStatus.FormatoSmartCard = equipamentoStatusRetorno.Format_SmartCard

                Select Case equipamentoStatusRetorno.EncryptionType

                    Case EPrintPointEncryptionType.CriptographyWith8Digits
                        equipamentoStatus.TipoCriptografia = "Utiliza criptografia de 8 dígitos"
                    Case EPrintPointEncryptionType.NoCryptography
                        equipamentoStatus.TipoCriptografia = "Não utiliza criptografia"
                    Case EPrintPointEncryptionType.CriptographyWith12Digits
                        equipamentoStatus.TipoCriptografia = "Utiliza criptografia de 12 dígitos"
                End Select

                equipamentoStatus.Vetor1 = equipamentoStatusRetorno.Vector1
                equipamentoStatus.Vetor2 = equipamentoStatusRetorno.Vector2
                equipamentoStatus.Verificador1 = equipamentoStatusRetorno.Checker1
                equipamentoStatus.Verificador2 = equipamentoStatusRetorno.Checker2

                equipamentoStatus.UtilizaFormatoEspecialMagnetico = IIf(equipamentoStatusRetorno.SpecialFormatMagneticDimep1, "Sim", "Não")
                equipamentoStatus.UtilizaFormatoEspecialAba = IIf(equipamentoStatusRetorno.SpecialFormatABA1, "Sim", "Não")

                Select Case equipamentoStatusRetorno.PersonalizationType
                    Case EPrintPointPersonalizationType.Megapoint
                        equipamentoStatus.TipoPersonalizacao = "Megapoint"
                    Case EPrintPointPersonalizationType.Micropoint
                        equipamentoStatus.TipoPersonalizacao = "Micropoint"
                    Case EPrintPointPersonalizationType.DoNotUse
                        equipamentoStatus.TipoPersonalizacao = "Não utiliza"

                End Select

                ' Size and code are assigned only when personalization is in use. Both are
                ' converted with ToString.
                If equipamentoStatusRetorno.PersonalizationType <> EPrintPointPersonalizationType.DoNotUse Then
                    equipamentoStatus.TamanhoCartaoPersonalizado = equipamentoStatusRetorno.PersonalizationDigitsNumber.ToString()
                    equipamentoStatus.CodigoPersonalizacao = equipamentoStatusRetorno.PersonalizationCode.ToString()
                End If

                equipamentoStatus.CartaoHabilitado = IIf(equipamentoStatusRetorno.Card_Enabled, "Sim", "Não")
                ' Any access type other than Credenciais is shown as "PIS". The keyboard line
                ' below uses the same rule.
                equipamentoStatus.CartaoCredencialOuPis = IIf(equipamentoStatusRetorno.Card_AccessType = EPrintPointAccessType.Credenciais, "Credencial", "PIS")

                Select Case equipamentoStatusRetorno.Card_AuthenticationType

                    Case EPrintPointAuthenticationType.BiometriaeSenha
                        equipamentoStatus.CartaoAutenticacao = "Biometria e Senha"
                    Case EPrintPointAuthenticationType.BiometriaOuSenha
                        equipamentoStatus.CartaoAutenticacao = "Biometria ou Senha"
                    Case EPrintPointAuthenticationType.NaoPossuiAutenticacao
                        equipamentoStatus.CartaoAutenticacao = "Não possuí autenticação"
                    Case EPrintPointAuthenticationType.ApenasBiometria
                        equipamentoStatus.CartaoAutenticacao = "Apenas Biometria"
                    Case EPrintPointAuthenticationType.ApenasSenha
                        equipamentoStatus.CartaoAutenticacao = "Apenas Senha"
                End Select

                equipamentoStatus.TecladoHabilitado = IIf(equipamentoStatusRetorno.KeyBoard_Enabled, "Sim", "Não")
                equipamentoStatus.TecladoCredencialOuPIs = IIf(equipamentoStatusRetorno.KeyBoard_AccessType = EPrintPointAccessType.Credenciais, "Credencial", "PIS")

                Select Case equipamentoStatusRetorno.KeyBoard_AuthenticationType
                    Case EPrintPointAuthenticationType.BiometriaeSenha
                        equipamentoStatus.TecladoAutenticacao = "Biometria e Senha"
                    Case EPrintPointAuthenticationType.BiometriaOuSenha
                        equipamentoStatus.TecladoAutenticacao = "Biometria ou Senha"
                    Case EPrintPointAuthenticationType.NaoPossuiAutenticacao
                        equipamentoStatus.TecladoAutenticacao = "Não possuí autenticação"
                    Case EPrintPointAuthenticationType.ApenasBiometria
                        equipamentoStatus.TecladoAutenticacao = "Apenas Biometria"
                    Case EPrintPointAuthenticationType.ApenasSenha
                        equipamentoStatus.TecladoAutenticacao = "Apenas Senha"
                End Select

                equipamentoStatus.Identificacao1PraN = IIf(equipamentoStatusRetorno.Identification_Enabled, "Sim", "Não")

                Select Case equipamentoStatusRetorno.Identification_AuthenticationTypeIdentification
                    Case EPrintPointAuthenticationTypeIdentification.NaoPedeAutenticacao
                        equipamentoStatus.IdentificacaoAutenticacao = "Não pede autenticação"
                    Case EPrintPointAuthenticationTypeIdentification.ApenasSenha
                        equipamentoStatus.IdentificacaoAutenticacao = "Apenas senha"
                End Select

                Select Case equipamentoStatusRetorno.Authentication
                    Case EPrintPointBiometricAuthenticationType.AllTime
                        equipamentoStatus.Autenticacao = "Sempre"
                    Case EPrintPointBiometricAuthenticationType.PartialTime
                        equipamentoStatus.Autenticacao = "Parcial"
                End Select

                equipamentoStatus.CapacidadeFuncionarios = equipamentoStatusRetorno.EmployeesCapacity.ToString()
                equipamentoStatus.QuantidadeFuncionarios = equipamentoStatusRetorno.EmployeesOccupation.ToString()

                equipamentoStatus.CapacidadeCredenciais = equipamentoStatusRetorno.CredentialsCapacity.ToString()

                equipamentoStatus.CapacidadeModuloBiometrico = equipamentoStatusRetorno.BiometricModuleCapacity.ToString()
                equipamentoStatus.QuantidadeCredenciais = equipamentoStatusRetorno.CredentialsOccupation.ToString()
                equipamentoStatus.CapacidadeTemplates = equipamentoStatusRetorno.FingerPrintCapacity.ToString()
                equipamentoStatus.QuantidadeTemplates = equipamentoStatusRetorno.FingerPrintOccupation.ToString()
                equipamentoStatus.QuantidadeMrpPorcentagemCluster = equipamentoStatusRetorno.MRPOccupationInClustersPercentage.ToString()
                equipamentoStatus.UltimoNsr = equipamentoStatusRetorno.FinallyNSR
                equipamentoStatus.QuantidadeRegistrosPonto = equipamentoStatusRetorno.TotalRecordsPoint
                equipamentoStatus.QuantidadeRegistrosPontoNaoRecolhidos = equipamentoStatusRetorno.RecordsPointToCollect

                equipamentoStatus.CapacidadeSupervisores = equipamentoStatusRetorno.MasterCapacity.ToString()
                equipamentoStatus.QuantidadeSupervisores = equipamentoStatusRetorno.MasterOccupation.ToString()
                equipamentoStatus.NumeroSerieRep = equipamentoStatusRetorno.SerialNumber
                equipamentoStatus.NumeroSeriePlaca = equipamentoStatusRetorno.SerialNumberPlate
                equipamentoStatus.NumeroSerieMrp = equipamentoStatusRetorno.MRPSerialNumber
                equipamentoStatus.NumeroLacreMrp = equipamentoStatusRetorno.MRPSealNumber
                equipamentoStatus.VersaoFirmware = equipamentoStatusRetorno.FirmwareVersion
                equipamentoStatus.VersaoFirmwareMrp = equipamentoStatusRetorno.MRPFirmwareVersion
                equipamentoStatus.MacAddress = equipamentoStatusRetorno.MACAddress

                Select Case equipamentoStatusRetorno.PrinterAdvanceSize

                    Case EPrintPointAdvanceSizeType.Long
                        equipamentoStatus.TamanhoAvancoImpressao = "Longo"
                    Case EPrintPointAdvanceSizeType.Average
                        equipamentoStatus.TamanhoAvancoImpressao = "Médio"
                    Case EPrintPointAdvanceSizeType.Short
                        equipamentoStatus.TamanhoAvancoImpressao = "Pequeno"
                End Select

                Select Case equipamentoStatusRetorno.PrinterCutType
                    Case EPrintPointCutType.PartialCut
                        equipamentoStatus.TipoCorte = "Parcial"
                    Case EPrintPointCutType.TotalCut
                        equipamentoStatus.TipoCorte = "Total"
                End Select

                Select Case equipamentoStatusRetorno.BobbinState
                    Case BobbinStateType.BobbinLittlePaper
                        equipamentoStatus.StatusBobina = "Pouco Papel"
                    Case BobbinStateType.BobbinNoPaper
                        equipamentoStatus.StatusBobina = "Sem Papel"
                    Case BobbinStateType.BobbinOK
                        equipamentoStatus.StatusBobina = "OK"
                    Case Else
                        equipamentoStatus.StatusBobina = "Desconhecido"
                End Select

                Select Case equipamentoStatusRetorno.MRPState
                    Case MRPStateType.CL_MCS_MRPError
                        equipamentoStatus.EstadoMrp = "Erro"
                    Case MRPStateType.CL_MCS_MRPInitializing
                        equipamentoStatus.EstadoMrp = "Inicializando"
                    Case MRPStateType.CL_MCS_NORMAL
                        equipamentoStatus.EstadoMrp = "Operação normal"
                    Case MRPStateType.CL_MRP_NO_EMPLOYER
                        equipamentoStatus.EstadoMrp = "Sem empregador"
                    Case MRPStateType.CL_MRP_NO_ACTIVATION
                        equipamentoStatus.EstadoMrp = "Sem ativação inicial"
                    Case Else
                        equipamentoStatus.EstadoMrp = "Desconhecido"
                End Select

                Select Case equipamentoStatusRetorno.REPState
                    Case REPStateType.Normal
                        equipamentoStatus.EstadoRep = "Operação Normal"

                    Case REPStateType.Maintenance
                        equipamentoStatus.EstadoRep = "Em manutenção"

                    Case Else
                        equipamentoStatus.EstadoRep = "Desconhecido"
                End Select

                ' AFD and RIM generation show "Sim" only for the Enabled value. Any other value
                ' shows "Não".
                equipamentoStatus.TemMarcacoes = IIf(equipamentoStatusRetorno.HasMarkingPoints, "Sim", "Não")
                equipamentoStatus.TemNovosTemplates = IIf(equipamentoStatusRetorno.HasNewFingerprints, "Sim", "Não")
                equipamentoStatus.GerandoAfd = IIf(equipamentoStatusRetorno.AFDGeneration = AFDGenerationType.Enabled, "Sim", "Não")
                equipamentoStatus.GerandoRim = IIf(equipamentoStatusRetorno.RIMGeneration = RIMGenerationType.Enabled, "Sim", "Não")

                Select Case equipamentoStatusRetorno.AlimentationType
                    Case AlimentationType.AC
                        equipamentoStatus.TipoAlimentacao = "Alimentação AC"
                    Case AlimentationType.Bateria
                        equipamentoStatus.TipoAlimentacao = "Alimentação por Bateria"
                End Select

            Else
                retorno.MensagemErro = "Não foi possível obter o status do equipamento"
                retorno.Erro = True
            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao tentar obter o status do equipamento" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno

    End Function

    ''' <summary>
    ''' Returns the bobbin reading in MensagemErro with Erro False: "Normal", "Sem Papel", "Pouco
    ''' Papel" or "Desconhecido". Erro True means the reading itself failed. REP_LI always gets
    ''' "Desconhecido" without a status query, although the connection is still opened and closed.
    ''' </summary>
    Public Function ObterStatusBobina() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            If m_modelo = WatchProtocolType.REP_LI Then
                retorno.MensagemErro = "Desconhecido"
            Else
                'Lendo o status
                Dim equipamentoStatusRetorno = m_watchComm.GetPrintPointStatus()

                If Not equipamentoStatusRetorno Is Nothing Then

                    Select Case equipamentoStatusRetorno.BobbinState

                        Case BobbinStateType.BobbinOK
                            retorno.MensagemErro = "Normal"
                        Case BobbinStateType.BobbinNoPaper
                            retorno.MensagemErro = "Sem Papel"
                        Case BobbinStateType.BobbinLittlePaper
                            retorno.MensagemErro = "Pouco Papel"
                        Case Else
                            retorno.MensagemErro = "Desconhecido"
                    End Select
                Else
                    retorno.MensagemErro = "Houve um erro ao verificar o status da bobina"
                    retorno.Erro = True
                End If
            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao verificar o status da bobina" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' The three overloads pass an NSR, a date or no argument to RepositioningMRPRecordsPointer.
    ''' This class does not interpret the result: it only wraps the call in the usual open, error
    ''' mapping and close.
    ''' </summary>
    Public Function ReposicionarPonteiroMRP(ByVal nsr As String) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try

            m_watchComm.OpenConnection()

            m_watchComm.RepositioningMRPRecordsPointer(nsr)

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao reposicionar o ponteiro da MRP" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    Public Function ReposicionarPonteiroMRP(ByVal data As Date) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try

            m_watchComm.OpenConnection()

            m_watchComm.RepositioningMRPRecordsPointer(data)

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao reposicionar o ponteiro da MRP" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    Public Function ReposicionarPonteiroMRP() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try

            m_watchComm.OpenConnection()

            m_watchComm.RepositioningMRPRecordsPointer()

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao reposicionar o ponteiro da MRP" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

#Region "Credenciais"

    ''' <summary>
    ''' Appends the device credential table to the caller's list. A Nothing reply returns success
    ''' with the list unchanged, and the Return inside the Try still closes the connection through
    ''' Finally.
    ''' </summary>
    Public Function ObterCredenciais(ByRef lista As List(Of Credencial)) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            'Lendo o cadastro de credenciais
            Dim leitura As List(Of PrintPointCredential) = m_watchComm.InquiryCredentialsList(InquiryCredentialListSearchType.ReadAll)

            If leitura Is Nothing Then
                Return retorno
            End If

            For Each PrintPointCredential As PrintPointCredential In leitura
                lista.Add(New Credencial() With {.Identificador = PrintPointCredential.Credential, .Pis = PrintPointCredential.Pis})
            Next

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao tentar obter o status do equipamento" & vbNewLine & vbNewLine & "Mensagem: " & ex.Message
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

#End Region

    ''' <summary>
    ''' Removes every employee by walking the device employee list batch by batch. It then clears
    ''' the clock credential list whether or not any employee was found.
    ''' </summary>
    Public Function ApagarCadastroDeFuncionarios() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try

            m_watchComm.OpenConnection()

            Dim totalFuncionarios As Integer = 0

            'Pegando a lista de funcionários
            Dim funcionarios = m_watchComm.InquiryEmployeeList

            'Caso exista algum funcionário
            Do While Not funcionarios Is Nothing

                ' Each pass stages the PIS of the first entry in the batch just received, then
                ' confirms it to get the next batch. totalFuncionarios counts passes, and
                ' ExcludeEmployeesList runs only when that count is above zero.
                totalFuncionarios += 1

                m_watchComm.AddEmployee(funcionarios(0).Pis)

                funcionarios = m_watchComm.ConfirmationReceiptEmployeeList()
            Loop

            If totalFuncionarios > 0 Then
                'Apaga funcionários do equipamento
                m_watchComm.ExcludeEmployeesList()
            End If

            ' Runs after the employee step, even when the device had no employees, on every call
            ' that gets this far without an exception.
            m_watchComm.ClearClockCredentialsList()

        Catch ex As DeviceConnectionException
            retorno.Erro = True
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"

        Catch ex As Exception
            retorno.Erro = True
            retorno.MensagemErro = "Houve um erro ao apagar cadastros"

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Deletes the given credentials and their employees. Each entry submits a credential and an
    ''' employee by PIS, and credentials are excluded before employees. With an empty list both
    ''' exclude calls still run.
    ''' </summary>
    Public Function ApagarCadastroDeFuncionarios(ByVal credenciais As List(Of Credencial)) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            For Each credencial In credenciais
                m_watchComm.AddCredential(credencial.Identificador, credencial.Pis, 0)
                m_watchComm.AddEmployee(credencial.Pis)
            Next

            'Apaga o cadastro de credenciais
            m_watchComm.ExcludeCredentialList()


            m_watchComm.ExcludeEmployeesList()

        Catch ex As DeviceConnectionException
            retorno.Erro = True
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
        Catch ex As Exception
            retorno.Erro = True
            retorno.MensagemErro = "Houve um erro ao apagar credenciais"

            GravarErro(ex, m_caminhoAplicacao)
        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Builds the device client once and returns the cached one on every later call. IP, port,
    ''' model, firmware version and REP_3ID login data are therefore read only when the client is
    ''' first built for this instance.
    ''' </summary>
    Public Function InstanciarWatchComm() As impl.WatchComm

        'Caso já tenha instanciado nao cria outro
        If Not m_watchComm Is Nothing Then
            Return m_watchComm
        End If

        'Instanciando
        Dim tcpComm As New TCPComm(m_ip, m_porta)
        ' The 20000 time-out is set on the TCPComm shared by every operation that goes through
        ' this client.
        tcpComm.SetTimeOut(20000)

        'Definindo modelo
        m_modelo = m_geral.ObterModeloEquipamento()

        ' Every model except REP_3ID uses the shorter constructor. Both branches pass the same
        ' literal arguments after the TCPComm, followed by m_versaoFirmware.
        If m_modelo <> WatchProtocolType.REP_3ID Then
            Return New impl.WatchComm(m_modelo, tcpComm, 1, "FA260434-A8F7-4c22-885C-2CD8391D7AAD", WatchConnectionType.Cable, m_versaoFirmware)
        End If

        'Carregando dados para comunicação RESTful
        Dim usuario = m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Usuario, m_numeroEquipamento)
        ' REP_3ID also needs login data from the per-device configuration lines: user, password,
        ' exponent and reserve key are passed to its constructor.
        Dim senha = m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Senha, m_numeroEquipamento)
        Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))
        Dim exponente = m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Exponente, m_numeroEquipamento)
        Dim chaveReserva = m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.ChaveReserva, m_numeroEquipamento)

        Return New impl.WatchComm(WatchProtocolType.REP_3ID, tcpComm, 1, "FA260434-A8F7-4c22-885C-2CD8391D7AAD", WatchConnectionType.Cable, m_versaoFirmware, chaveReserva, exponente, usuario, senha)

    End Function

    ''' <summary>
    ''' This only sets a flag, which the record, fingerprint download, fingerprint delete and
    ''' fingerprint upload loops check. The flag is cleared by ConsistirDados when the next
    ''' operation starts on the same instance.
    ''' </summary>
    Public Sub CancelarComunicacao()
        m_cancelarComunicacao = True
    End Sub

    ''' <summary>
    ''' Unlike the other device operations it does not call ConsistirDados and has no Catch. An
    ''' empty IP is not resolved, the cancel flag is not reset, and any exception, including a
    ''' NullReferenceException from a Nothing status, reaches the caller after Finally closes the
    ''' connection.
    ''' </summary>
    Public Function VerificarEquipamentoEmModoManutencao() As Boolean
        m_watchComm = InstanciarWatchComm()
        Try
            m_watchComm.OpenConnection()

            Return m_watchComm.GetPrintPointStatus().InMaintenance
        Finally
            m_watchComm.CloseConnection()
        End Try
    End Function

    ''' <summary>
    ''' Builds an empty table with six String columns that mirror the Biometria properties in the
    ''' same order.
    ''' </summary>
    Private Function RetornarTabelaDigitaisVazia() As DataTable

        Dim DATBio As New DataTable

        With DATBio

            .Columns.Add("pis", GetType(String))
            .Columns.Add("nome_dedo1", GetType(String))
            .Columns.Add("nome_dedo2", GetType(String))
            .Columns.Add("sensor", GetType(String))
            .Columns.Add("template_codigo", GetType(String))
            .Columns.Add("template", GetType(String))

        End With

        Return DATBio
    End Function

    ''' <summary>
    ''' Builds the hyphen-joined code prefix-PIS-finger1-finger2-sensor that RetornarDadosTemplate
    ''' later splits. The prefix is "SG" or "SP" for the two named biometric types. For Indefinido
    ''' it depends on the model: REP_LI gives "PP", Mini_64_REP gives "MP", and other models give
    ''' "MD". Any other type leaves array(0) as Nothing, which String.Join writes as empty, giving
    ''' "-123-1-2-0".
    ''' </summary>
    Private Function RetornarTemplateCodigo(ByVal dadosTemplate As PrintPointFingerPrintMessage) As String

        Dim array(4) As String

        Select Case m_geral.ObterTipoBiometria()
            Case TipoBiometria.Sagem
                array(0) = "SG"
            Case TipoBiometria.Suprema
                array(0) = "SP"
            Case TipoBiometria.Indefinido
                Select Case m_modelo
                    Case WatchProtocolType.REP_LI
                        array(0) = "PP"

                    Case WatchProtocolType.Mini_64_REP
                        array(0) = "MP"

                    Case Else
                        array(0) = "MD"
                End Select
        End Select

        array(1) = dadosTemplate.PIS
        ' Fingers and sensor are stored as integer values so they can be parsed back later. The
        ' display names in Biometria come from RetornarNomeDedo instead.
        array(2) = CInt(dadosTemplate.FingerprintTypeOne).ToString
        array(3) = CInt(dadosTemplate.FingerprintTypeTwo).ToString
        array(4) = CInt(dadosTemplate.FingerPrintSensor).ToString

        ' For example, prefix "MD", PIS "123", finger codes 1 and 2 and sensor 0 give
        ' "MD-123-1-2-0".
        Return String.Join("-", array)

    End Function

    ''' <summary>
    ''' Maps the finger enum to its Portuguese display name. Unlisted values give String.Empty.
    ''' </summary>
    Private Function RetornarNomeDedo(ByVal tipo As EFingerPrintType) As String

        Select Case tipo
            Case EFingerPrintType.LeftIndicator
                Return "Indicador esquerdo"
            Case EFingerPrintType.LeftLittle
                Return "Mínimo esquerdo"
            Case EFingerPrintType.LeftRing
                Return "Anelar esquerdo"
            Case EFingerPrintType.LeftThumb
                Return "Polegar esquerdo"
            Case EFingerPrintType.LeftTop
                Return "Médio esquerdo"
            Case EFingerPrintType.RightTop
                Return "Médio direito"
            Case EFingerPrintType.RightIndicator
                Return "Indicador direito"
            Case EFingerPrintType.RightLittle
                Return "Mínimo direito"
            Case EFingerPrintType.RightRing
                Return "Anelar direito"
            Case EFingerPrintType.RightThumb
                Return "Polegar direito"
            Case Else
                Return String.Empty
        End Select

    End Function

    ''' <summary>
    ''' Uses the enum member's name. A value with no named member gives its number as text.
    ''' </summary>
    Private Function RetornarNomeSensor(ByVal tipo As EfingerPrintSensor) As String
        Return tipo.ToString
    End Function

    ''' <summary>
    ''' Reverse of RetornarTemplateCodigo: it splits on "-" and takes parts 1 to 4 as PIS, the two
    ''' finger codes and the sensor, ignoring the prefix. A code with fewer than five parts throws
    ''' IndexOutOfRangeException. Template and TemplateCodigo are left empty.
    ''' </summary>
    Private Function RetornarDadosTemplate(ByVal templateCodigo As String) As Biometria

        Dim Bio As New Biometria
        Dim array() As String

        array = templateCodigo.Split("-")

        Bio.Pis = array(1)
        Bio.Dedo1 = array(2)
        Bio.Dedo2 = array(3)
        Bio.Sensor = array(4)

        Return Bio

    End Function

    ''' <summary>
    ''' Downloads templates one at a time and appends them to the caller's list. InquiryFingerPrint
    ''' returns the first template, ConfirmationReceiptFingerPrint returns each next one, and
    ''' Nothing ends the loop.
    ''' </summary>
    Public Function ListarBiometrias(ByRef biometrias As List(Of Biometria)) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            Dim template = m_watchComm.InquiryFingerPrint(InquiryFingerPrintType.All)

            Do While Not template Is Nothing

                'Adicionando a biometria na lista
                biometrias.Add(New Biometria With {.Pis = template.PIS,
                                                   .Dedo1 = RetornarNomeDedo(template.FingerprintTypeOne),
                                                   .Dedo2 = RetornarNomeDedo(template.FingerprintTypeTwo),
                                                   .Sensor = RetornarNomeSensor(template.FingerPrintSensor),
                                                   .TemplateCodigo = RetornarTemplateCodigo(template),
                                                   .Template = template.FingerPrint})

                ' Cancellation is checked after the next template has already been requested, so
                ' that template is not added. Templates already in biometrias stay there, and
                ' Finally closes the connection.
                template = m_watchComm.ConfirmationReceiptFingerPrint

                'Para o download e retorna resultado do cancelamento 
                If m_cancelarComunicacao Then
                    retorno.Erro = True
                    retorno.MensagemErro = "Processo cancelado"
                    Return retorno

                End If

            Loop

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao listar digitais"
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Deletes every template on the device in one call. REP_3ID passes the CPF.
    ''' </summary>
    Public Function ApagarDigitais() As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            'Apago as digitais
            If m_modelo = WatchProtocolType.REP_3ID Then

                Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))
                m_watchComm.ExcludeFingerPrintList(cpf)

            Else

                m_watchComm.ExcludeFingerPrintList()

            End If

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao apagar digitais"
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Takes template codes in the RetornarTemplateCodigo form and deletes by PIS only; the finger
    ''' and sensor parts are parsed but not sent. Two codes with the same PIS cause two deletions
    ''' for that PIS. Cancellation stops before the next code, and deletions already made remain.
    ''' </summary>
    Public Function ApagarDigitais(ByVal lista As IEnumerable(Of String)) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            'Para cada digital que esta na lista
            For Each templateCodigo As String In lista

                Dim biometria As Biometria = RetornarDadosTemplate(templateCodigo)

                m_watchComm.ExcludeFingerPrint(biometria.Pis)

                'Para o download e retorna resultado do cancelamento 
                If m_cancelarComunicacao Then
                    retorno.Erro = True
                    retorno.MensagemErro = "Processo cancelado"
                    Return retorno

                End If

            Next

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao apagar digitais"
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Uploads each template using the PIS, finger codes and sensor parsed from its TemplateCodigo,
    ''' not from its Pis, Dedo1, Dedo2 or Sensor properties. Entries built by ListarBiometrias carry
    ''' such a code, so they can be passed here as they are.
    ''' </summary>
    Public Function EnviarDigitais(ByRef listaBiometrias As List(Of Biometria)) As RetornoComunicacao

        Dim retorno As New RetornoComunicacao

        'Consistência dos dados
        If Not ConsistirDados(retorno) Then
            Return retorno
        End If

        m_watchComm = InstanciarWatchComm()

        Try
            'Abrindo a conexão
            m_watchComm.OpenConnection()

            Dim totalBiometrias = listaBiometrias.Count
            Dim biometriaAtual As Integer = 0
            Dim dadosTemplate As Biometria

            'Para cada digital que esta na lista
            For Each biometria In listaBiometrias

                biometriaAtual += 1

                ' Progress is raised before the send, so "3/10" means the third of ten templates
                ' is being sent.
                RaiseEvent AtualizarStatusComunicacao("Enviando biometrias " & biometriaAtual.ToString & "/" & totalBiometrias.ToString)

                'Salvando a digital
                dadosTemplate = RetornarDadosTemplate(biometria.TemplateCodigo)

                ' For REP_3ID the CPF is read from the configuration file again for every
                ' template.
                If m_modelo <> WatchProtocolType.REP_3ID Then
                    m_watchComm.IncludeFingerPrint(dadosTemplate.Pis, biometria.Template,
                                                   dadosTemplate.Dedo1, dadosTemplate.Dedo2, dadosTemplate.Sensor)
                Else
                    Dim cpf = SomenteNumeros(m_geral.RetornarLinhaArquivoConfiguracoes(LinhaArquivoConfiguracao.Cpf, m_numeroEquipamento))
                    m_watchComm.IncludeFingerPrint(dadosTemplate.Pis, biometria.Template,
                                                   dadosTemplate.Dedo1, dadosTemplate.Dedo2, dadosTemplate.Sensor, cpf)
                End If


                'Para o download e retorna resultado do cancelamento 
                If m_cancelarComunicacao Then
                    retorno.Erro = True
                    retorno.MensagemErro = "Processo cancelado"
                    Return retorno

                End If
            Next

        Catch ex As DeviceConnectionException
            retorno.MensagemErro = "Não foi possível conectar ao equipamento"
            retorno.Erro = True

        Catch ex As Exception
            retorno.MensagemErro = "Houve um erro ao enviar digitais"
            retorno.Erro = True

            GravarErro(ex, m_caminhoAplicacao)

        Finally
            m_watchComm.CloseConnection()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Runs at the start of every device operation except VerificarEquipamentoEmModoManutencao. It
    ''' resets the cancel flag and then checks the IP. An error is written into the caller's retorno
    ''' object, which is shared even though it is passed ByVal, and False makes the caller return at
    ''' once.
    ''' </summary>
    Private Function ConsistirDados(ByVal retorno As RetornoComunicacao) As Boolean

        m_cancelarComunicacao = False

        ' AndAlso means Geral.ObterIp is consulted only while m_ip is empty. A non-empty m_ip is
        ' accepted here without further checks, and a False result from ObterIp fails the
        ' operation.
        If String.IsNullOrEmpty(m_ip) AndAlso m_geral.ObterIp(m_ip) = False Then
            retorno.MensagemErro = "Preencha o IP corretamente"
            retorno.Erro = True
            Return False
        End If

        Return True
    End Function

End Class
