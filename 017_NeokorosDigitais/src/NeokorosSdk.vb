''' <summary>
''' Utilitários para a comunicação com os equipamentos da NeoKoros
''' </summary>
Public Class NeokorosSdk

#Region "Variáveis internas"

    ''' <summary>
    ''' Holds the capture control that Inicializar receives on each public call. WithEvents lets the
    ''' OnCaptured, OnEndCapture and OnExistingFingerprint handlers below fire. Finalizar disposes
    ''' it and sets it to Nothing, so every public method has to start with Inicializar again.
    ''' </summary>
    Private WithEvents m_neoMultiCapture As AxNkBioSolution.AxNeokorosFPMultiCapture
    ''' <summary>
    ''' Inicializar creates a new terminal collection on each call and attaches it to the capture
    ''' control. ObterSerialTerminal fills it by discovery, and ConectarLeitor activates
    ''' Terminal(0).
    ''' </summary>
    Private m_neoMultiTerminal As NkHwSdk.NeokorosFPMultiTerminal
    ''' <summary>
    ''' The private CapturarDigital only starts sampling, so the person and finger are kept here.
    ''' OnEndCapture runs later and enrolls the template under these values.
    ''' </summary>
    Private m_pessoaNumeroIdentificador As String
    Private m_pessoaDedo As Galnelia.Comum.TiposDeDedos
    ''' <summary>
    ''' OnExistingFingerprint sets this to True when a match belongs to another code or finger. The
    ''' constructor and each new capture reset it, and OnEndCapture reads it to refuse enrollment.
    ''' </summary>
    Private m_digitalJaExiste As Boolean
    Private m_sessao As Galnelia.Comum.Sessao

    ''' <summary>
    ''' ConectarLeitor passes one of these to Add. 500 is used when an IP is given (network
    ''' terminal) and 505 when the IP is empty (local reader).
    ''' </summary>
    Private Const RESOLUCAO_CATRACA As Integer = 500
    Private Const RESOLUCAO_HAMSTER As Integer = 505

#End Region

#Region "Classes"

    ''' <summary>
    ''' Every public method returns this result. Erro starts False and MensagemErro starts Nothing.
    ''' On failure it carries a translated message, which has also been written to erro.txt.
    ''' </summary>
    Public Class RespostaComunicacao

        Public Property Erro As Boolean
        Public Property MensagemErro As String

    End Class

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Mensagem carries status text. DigitalCapturada carries a sensor image with its sample
    ''' number: OnCaptured passes captureIndex and OnEndCapture always passes 3. FinalizouCaptura is
    ''' raised last in OnEndCapture, after the SDK has been finalized.
    ''' </summary>
    Public Event Mensagem(ByVal mensagem As String)
    Public Event DigitalCapturada(ByVal imagem As System.Drawing.Image, ByVal dedo As Integer)
    Public Event LimparDigitais()
    Public Event FinalizouCaptura()

#End Region

#Region "Construtores"

    ''' <summary>
    ''' Construtor padrão
    ''' </summary>
    Public Sub New(ByVal sessao As Galnelia.Comum.Sessao)
        ' The session supplies translations, the application path and database access for every
        ' method below.
        m_sessao = sessao
        m_digitalJaExiste = False
    End Sub

#End Region

#Region "Métodos de uso 'público'"

    ''' <summary>
    ''' Captura um template para uma pessoa
    ''' </summary>
    ''' <param name="equipamentoIp">Ip do equipamento</param>
    ''' <param name="pessoaNumeroIdentificador">Número identifico da pessoa</param>
    ''' <param name="pessoaDedo">Dedo onde o template foi capturado</param>
    Public Function CapturarDigital(ByVal equipamentoIp As String, ByVal pessoaNumeroIdentificador As String, ByVal pessoaDedo As Galnelia.Comum.TiposDeDedos, ByVal multiCapture As AxNkBioSolution.AxNeokorosFPMultiCapture) As RespostaComunicacao
        ' Inicializar checks that the interop DLLs exist and wires up the control. On error the
        ' method returns here, before the person and finger fields are touched.
        Dim retorno As RespostaComunicacao = Inicializar(multiCapture)
        If retorno.Erro Then Return retorno
        m_pessoaNumeroIdentificador = pessoaNumeroIdentificador
        m_pessoaDedo = pessoaDedo
        Try
            ' Clears the Neokoros folder so that digital.bin and digital.jpg from an earlier
            ' capture are not read as this one's result. GetFiles throws if the folder is missing,
            ' which lands in the Catch below.
            ApagarArquivos()

            Dim terminalSerial As String

            'Identifica se o processo é para hamster ou catraca
            If String.IsNullOrEmpty(equipamentoIp) Then
                terminalSerial = ObterSerialHamster()
            Else
                terminalSerial = ObterSerialTerminal(equipamentoIp)
            End If

            ' A bare exception sends the "no device found" case into the same Catch, so it gets
            ' the same translated message as a connection failure.
            If String.IsNullOrEmpty(terminalSerial) Then Throw New Exception

            'Conecta o equipamento, se já estiver conectado, será usado a conexão prévia
            ConectarLeitor(equipamentoIp, terminalSerial)

            ' This private overload only switches the sensor to Capture mode and returns. The
            ' template arrives later through OnCaptured and OnEndCapture, so Erro False here means
            ' capture started, not that a digital was saved.
            CapturarDigital(terminalSerial)

        Catch ex As Exception
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Não foi possível inicializar comunicação com o scanner", False, False)
            GravarErro(retorno.MensagemErro)
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Atualizar todos os templates da pessoa informada
    ''' </summary>
    ''' <param name="pessoaNumeroIdentificador">Número identificador da pessoa</param>
    Public Function AtualizarDigitais(ByVal pessoaNumeroIdentificador As String, ByVal multiCapture As AxNkBioSolution.AxNeokorosFPMultiCapture) As RespostaComunicacao
        ' Makes the capture control's template base mirror the database. All templates for the
        ' identifier are deleted first, then every stored row is enrolled again.
        Dim retorno As RespostaComunicacao = Inicializar(multiCapture)
        If retorno.Erro Then Return retorno
        Try
            ApagarArquivos()

            'Remove todas as digitais do leitor para a pessoa informada
            m_neoMultiCapture.Base.DeleteByCode(pessoaNumeroIdentificador)

            'Cria string com SQL para seleciona digitais da pessoa informada
            Dim sql As Text.StringBuilder = New Text.StringBuilder
            ' Only rows with the same tipo_biometria that SalvarDigital writes are selected. Each
            ' row supplies the template bytes and the finger index.
            sql.Append("SELECT ")
            sql.Append("    pd.template, pd.dedo ")
            sql.Append("FROM ")
            sql.Append("    pessoas_digitais pd ")
            sql.Append("WHERE ")
            sql.Append("    pd.matricula_digital ='")
            ' Single quotes are doubled so the value stays inside the SQL literal. For example,
            ' 12'3 becomes 12''3.
            sql.Append(Replace(pessoaNumeroIdentificador, "'", "''"))
            sql.Append("' AND pd.tipo_biometria = ")
            ' CShort turns the enum into its number, so the value is appended unquoted as a
            ' numeric comparison.
            sql.Append(CShort(Galnelia.Comum.ScannersDigitais.TiposBiometrias.Topdata_Bio1000))

            'Envia biometria para o leitor
            Using tabela As DataTable = New Galnelia.Comum.Consultas(m_sessao).RetornaTabela(sql.ToString, 0, False)
                ' Each row becomes one HWT-format template with Code set to the identifier. That
                ' is the same format ReceberDigitais reads, so the bytes go back unchanged. If the
                ' table is empty, nothing is enrolled and the person is left with no templates in
                ' the base.
                For Each linha As DataRow In tabela.Rows
                    Dim digital As NkBioSolution.NeokorosFPTemplate = New NkBioSolution.NeokorosFPTemplateClass
                    Dim binario As Byte() = CType(linha("template"), Byte())
                    digital.Code = pessoaNumeroIdentificador
                    digital.Data = binario
                    digital.FingerIndex = CInt(linha("dedo"))
                    digital.Format = NkBioSolution.NkFPTemplateFormat.HWT
                    m_neoMultiCapture.Base.EnrollTemplate(digital)
                Next
            End Using
        Catch ex1 As Runtime.InteropServices.COMException
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Licença de biometria não encontrada", False, False)
            GravarErro(retorno.MensagemErro)
        Catch ex As Exception
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Falha ao enviar biometrias", False, False)
            GravarErro(retorno.MensagemErro)
        Finally
            'Finaliza sdk
            Finalizar()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Remove todos os templates relativos a pessoa informada
    ''' </summary>
    ''' <param name="numeroIdentificador">Número identificado da pessoa</param>
    Public Function ApagarDigitais(ByVal numeroIdentificador As String, ByVal multiCapture As AxNkBioSolution.AxNeokorosFPMultiCapture) As RespostaComunicacao
        ' Removes the person's templates only from the capture control's base. Rows in
        ' pessoas_digitais are not touched.
        Dim retorno As RespostaComunicacao = Inicializar(multiCapture)
        If retorno.Erro Then Return retorno
        Try
            ApagarArquivos()
            m_neoMultiCapture.Base.DeleteByCode(numeroIdentificador)
        Catch ex1 As Runtime.InteropServices.COMException
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Licença de biometria não encontrada", False, False)
            GravarErro(retorno.MensagemErro)
        Catch ex As Exception
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Falha ao apagar biometrias", False, False)
            GravarErro(retorno.MensagemErro)
        Finally
            'Finaliza sdk
            Finalizar()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Recebe digitais de um equipamento e salva na base do sistema
    ''' </summary>
    ''' <param name="numeroIdentificador">Número iventificador do ususário</param>
    Public Function ReceberDigitais(ByVal numeroIdentificador As String, ByVal multiCapture As AxNkBioSolution.AxNeokorosFPMultiCapture) As RespostaComunicacao
        ' Does the reverse of AtualizarDigitais. It reads the person's templates from the capture
        ' control's base and replaces the database rows with them.
        Dim retorno As RespostaComunicacao = Inicializar(multiCapture)
        If retorno.Erro Then Return retorno
        Try
            ApagarArquivos()

            Dim FazerDB As Galnelia.DBA.IDBConnection = Galnelia.Comum.modPUBLICO.Cria_Database(m_sessao)

            'Apagar as digitais da base para recadastramento 
            FazerDB.Inicia_Delete("pessoas_digitais")
            ' The existing rows are deleted before anything is read from the device. If a later
            ' step throws, the database is left without this person's digitals of this type.
            FazerDB.Insere_Where("matricula_digital", numeroIdentificador, Galnelia.DBA.TiposCampos.Campo_Texto, "=")
            FazerDB.Insere_Where("tipo_biometria", CShort(Galnelia.Comum.ScannersDigitais.TiposBiometrias.Topdata_Bio1000), Galnelia.DBA.TiposCampos.Campo_Numerico_Inteiro, "=")
            FazerDB.Atualiza()

            'Obter os códigos cadastrados para o usuário
            Dim idsPessoaDigital() As Integer = CType(m_neoMultiCapture.Base.GetIdsForCode(numeroIdentificador), Integer())
            ' This throws when the identifier has no row in pessoas. The Catch below then reports
            ' the generic receive failure.
            Dim pessoaId As Integer = ObterIdPessoa(numeroIdentificador)

            ' Each id returned for the code is fetched in HWT format. Ids that yield Nothing are
            ' skipped, and each of the others becomes one inserted row.
            For Each idPessoaDigital As Integer In idsPessoaDigital
                'Criar uma instancia para o template
                Dim templateNeokoros As NkBioSolution.NeokorosFPTemplate = m_neoMultiCapture.Base.GetTemplate(idPessoaDigital, NkBioSolution.NkFPTemplateFormat.HWT)
                If templateNeokoros Is Nothing Then Continue For

                SalvarDigital(pessoaId, numeroIdentificador, templateNeokoros)
            Next
        Catch ex1 As Runtime.InteropServices.COMException
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Licença de biometria não encontrada", False, False)
            GravarErro(retorno.MensagemErro)
        Catch ex As Exception
            retorno.Erro = True
            retorno.MensagemErro = m_sessao.TraduzPalavra("Falha ao receber digital do equipamento", False, False)
            GravarErro(retorno.MensagemErro)
        Finally
            'Finaliza sdk
            Finalizar()
        End Try

        Return retorno
    End Function

    ''' <summary>
    ''' Tears down whatever Inicializar set up: sensors go to Ready, the base is deactivated, the
    ''' caller's control is disposed and the terminals are cleared. Both fields end as Nothing, so a
    ''' second call does nothing. Only a COMException is swallowed; other exceptions reach the
    ''' caller.
    ''' </summary>
    Public Sub Finalizar()
        Try
            If (Not m_neoMultiCapture Is Nothing) Then
                ' Sensors are put back in Ready mode while the base is still active, before the
                ' control is disposed.
                m_neoMultiCapture.SetModeAll(NkBioSolution.NkFPOperationMode.Ready)
                m_neoMultiCapture.Base.Active = False

                m_neoMultiCapture.Dispose()
                m_neoMultiCapture = Nothing
            End If

            If (Not m_neoMultiTerminal Is Nothing) Then
                ' Terminals are deactivated before the collection is cleared and dropped.
                m_neoMultiTerminal.DeactivateAll()
                m_neoMultiTerminal.Clear()
                m_neoMultiTerminal = Nothing
            End If
        Catch ex1 As Runtime.InteropServices.COMException
        End Try
    End Sub

#End Region

#Region "Eventos do leitor"

    ''' <summary>
    ''' Evento de uma digital capturada
    ''' </summary>
    Private Sub m_neoMultiCapture_OnCaptured(ByVal sender As Object, ByVal e As AxNkBioSolution.INeokorosFPMultiCaptureEvents_OnCapturedEvent) Handles m_neoMultiCapture.OnCaptured
        'Enviar imagem
        RaiseEvent DigitalCapturada(Microsoft.VisualBasic.Compatibility.VB6.IPictureDispToImage(e.sensor.Picture), e.captureIndex)

        'Exibir mensagem
        RaiseEvent Mensagem(m_sessao.TraduzPalavra("Amostra", False, False) & " " & e.captureIndex & " " & m_sessao.TraduzPalavra("de", False, False) & " 3")
    End Sub

    ''' <summary>
    ''' Evento de captura completada
    ''' </summary>
    Private Sub m_neoMultiCapture_OnEndCapture(ByVal sender As Object, ByVal e As AxNkBioSolution.INeokorosFPMultiCaptureEvents_OnEndCaptureEvent) Handles m_neoMultiCapture.OnEndCapture
        'Enviar imagem
        Dim imagem As Image = Microsoft.VisualBasic.Compatibility.VB6.IPictureDispToImage(e.sensor.Picture)
        ' The final image is always reported as sample 3.
        RaiseEvent DigitalCapturada(imagem, 3)

        ' The checks run in order: samples that don't agree, then a duplicate found by
        ' OnExistingFingerprint, and only then enrollment.
        If Not e.captureOk Then
            'Mostrar status
            Dim mensagem As String = m_sessao.TraduzPalavra("As digitais não conferem", False, False)
            GravarErro(mensagem)
            RaiseEvent Mensagem(mensagem)
        ElseIf (m_digitalJaExiste) Then
            'Mostrar status
            Dim mensagem As String = m_sessao.TraduzPalavra("Digital já está cadastrada", False, False)
            GravarErro(mensagem)
            RaiseEvent Mensagem(mensagem)
        Else
            ' Enroll stores the captured template in the base under the identifier and finger. It
            ' returns the id that GetTemplate needs to fetch it back.
            Dim fp_result As Integer = e.sensor.Enroll(m_pessoaNumeroIdentificador, CInt(m_pessoaDedo))

            Dim finger_template As NkBioSolution.NeokorosFPTemplate = Nothing
            Dim templateObtido As Boolean = False
            Try
                ' If GetTemplate raises a COMException, it is reported as a missing license.
                ' templateObtido stays False, so no output files are written.
                finger_template = m_neoMultiCapture.Base.GetTemplate(fp_result, NkBioSolution.NkFPTemplateFormat.HWT)
                templateObtido = True
            Catch ex1 As Runtime.InteropServices.COMException
                Dim mensagem As String = m_sessao.TraduzPalavra("Licença de biometria não encontrada", False, False)
                GravarErro(mensagem)
                RaiseEvent Mensagem(mensagem)
            End Try

            If templateObtido Then
                'Grava arquivos temporários para leitura
                IO.File.WriteAllBytes("Neokoros\digital.bin", CType(finger_template.Data, Byte()))

                ' Through a managed stream: under Mono, Image.Save(path) hands the path to libgdiplus, which MONO_IOMAP does not map.
                Using arquivo As IO.FileStream = IO.File.Create("Neokoros\digital.jpg")
                    imagem.Save(arquivo, Imaging.ImageFormat.Jpeg)
                End Using

                'Mostrar status
                RaiseEvent Mensagem(m_sessao.TraduzPalavra("Digital capturada com êxito", False, False))
            End If
        End If

        'Desconectar o equipamento
        DesconectarLeitor(e.sensor.SensorSerialNumber)

        'Finaliza sdk
        Finalizar()

        'Captura finalizada
        RaiseEvent FinalizouCaptura()
    End Sub

    ''' <summary>
    ''' Evento disparando quando foi detectada uma digital já cadastrada,
    ''' </summary>
    Private Sub m_neoMultiCapture_OnExistingFingerprint(ByVal sender As Object, ByVal e As AxNkBioSolution.INeokorosFPMultiCaptureEvents_OnExistingFingerprintEvent) Handles m_neoMultiCapture.OnExistingFingerprint
        ' A match for the same identifier and the finger returned by Aplicacao.ObterDedo is an old
        ' template being recaptured, so it is deleted and the new one can replace it. For example,
        ' recapturing code 77 deletes a match with sCode 77 on that finger, while a match with
        ' sCode 88 sets the duplicate flag.
        If e.sCode = m_pessoaNumeroIdentificador AndAlso e.iFingerIndex = CInt(Aplicacao.ObterDedo) Then
            m_neoMultiCapture.Base.Delete(e.id)
        Else
            m_digitalJaExiste = True
        End If
    End Sub

#End Region

#Region "Métodos internos"

    ''' <summary>
    ''' Faz a primeira configuração para comunicação com o scanner
    ''' </summary>
    Private Function Inicializar(ByVal multiCapture As AxNkBioSolution.AxNeokorosFPMultiCapture) As RespostaComunicacao
        ' Checks that both interop assemblies exist, then configures the caller's control and a
        ' new terminal collection. Every failure is returned in the response rather than thrown.
        Dim resposta As RespostaComunicacao = New RespostaComunicacao

        'Verifica se as Interop's estão na pasta do sistema
        If Not IO.File.Exists(m_sessao.CaminhoApp & "Interop.NkHwSdk.dll") Then
            resposta.Erro = True
            resposta.MensagemErro = "Interop.NkHwSdk.dll " & m_sessao.TraduzPalavra("não encontrada", False, False)
            GravarErro(resposta.MensagemErro)
            Return resposta
        End If

        If Not IO.File.Exists(m_sessao.CaminhoApp & "Interop.NkBioSolution.dll") Then
            resposta.Erro = True
            resposta.MensagemErro = "Interop.NkBioSolution.dll " & m_sessao.TraduzPalavra("não encontrada", False, False)
            GravarErro(resposta.MensagemErro)
            Return resposta
        End If

        'Roda configuração
        Try
            ' Fields are assigned one by one. If a COMException stops this part way,
            ' m_neoMultiCapture may already be set, and Finalizar checks each field separately.
            Me.m_neoMultiCapture = multiCapture
            Me.m_neoMultiCapture.Base.Active = True
            Me.m_neoMultiCapture.ServerAddress = "localhost"
            Me.m_neoMultiCapture.LocalExtraction = True
            Me.m_neoMultiCapture.ContinueOnError = True

            ' Attaching the collection through MultiTerminal lets the capture control reach
            ' network terminals found later by DiscoverAll.
            Me.m_neoMultiTerminal = New NkHwSdk.NeokorosFPMultiTerminal
            Me.m_neoMultiTerminal.ContinueOnError = True
            Me.m_neoMultiCapture.MultiTerminal = m_neoMultiTerminal
        Catch ex As Runtime.InteropServices.COMException
            resposta.Erro = True
            resposta.MensagemErro = m_sessao.TraduzPalavra("Houve um erro ao inicializar a captura", False, False)
            GravarErro(resposta.MensagemErro)
        End Try

        Return resposta
    End Function

    ''' <summary>
    ''' Realiza a conexão do leitor, a partir do serial do equipamento
    ''' </summary>
    ''' <param name="serial">Serial No cadastrado no equipamento</param>
    Private Sub ConectarLeitor(ByVal equipamentoIp As String, ByVal serial As String)
        ' An already registered entry for the serial is reused. A COMException from Get is treated
        ' the same as "not registered", so a new entry is added.
        Dim scannerSerial As NkBioSolution.NeokorosFPCapture = Nothing
        Try
            scannerSerial = m_neoMultiCapture.Get(serial)
        Catch ex As Runtime.InteropServices.COMException
        End Try

        If (scannerSerial Is Nothing) Then
            'Seleciona resolução conforme o equipamento 500 para catraca e 505 para hamster
            scannerSerial = m_neoMultiCapture.Add(serial, "localhost", If(String.IsNullOrEmpty(equipamentoIp), RESOLUCAO_HAMSTER, RESOLUCAO_CATRACA))
        End If

        If Not String.IsNullOrEmpty(equipamentoIp) Then
            ' For network terminals, the first terminal in the discovered collection is activated
            ' and AutoConfigureServer is called on it.
            Me.m_neoMultiTerminal.Terminal(0).Active = True
            Me.m_neoMultiTerminal.Terminal(0).AutoConfigureServer()
        End If

        ' Sharing the control's base means that enrollment, existence checks and GetTemplate all
        ' work on one template store.
        scannerSerial.Base = m_neoMultiCapture.Base
    End Sub

    ''' <summary>
    ''' Realiza a desconexão do leitor
    ''' </summary>
    Private Sub DesconectarLeitor(ByVal serial As String)
        ' The first sensor is returned to Ready before its serial entry is removed, so that it
        ' stops capturing first.
        m_neoMultiCapture.Sensor(0).OperationMode = NkBioSolution.NkFPOperationMode.Ready
        m_neoMultiCapture.Remove(serial)
    End Sub

    ''' <summary>
    ''' Inicia a captura da digital
    ''' </summary>
    Private Sub CapturarDigital(ByVal serial As String)
        RaiseEvent Mensagem(m_sessao.TraduzPalavra("Posicione o dedo", False, False) & " 3 " & m_sessao.TraduzPalavra("vêzes", False, False) & " " & m_sessao.TraduzPalavra("para a captura", False, False))

        ' The flag is reset for each capture so that a duplicate found in an earlier attempt does
        ' not block this one.
        m_digitalJaExiste = False

        'Inicia captura
        Me.m_neoMultiCapture.ExistenceVerification = True
        ' With ExistenceVerification on, the control checks samples against the base and raises
        ' OnExistingFingerprint on a match. Switching to Capture mode starts sampling.
        m_neoMultiCapture.Sensor(0).OperationMode = NkBioSolution.NkFPOperationMode.Capture
    End Sub

#End Region

#Region "Métodos Gerenciamento Do Scanner"

    ''' <summary>
    ''' Obter serial do hamster
    ''' </summary>
    ''' <returns>Caso o terminal não seja econtrado, um string vazio</returns>
    Private Function ObterSerialHamster() As String
        ' Uses the first available sensor. With none available it returns empty, and the public
        ' CapturarDigital turns that into an error.
        If (m_neoMultiCapture.AvailableSensorCount = 0) Then Return String.Empty

        Return m_neoMultiCapture.AvailableSensorNumber(0)
    End Function

    ''' <summary>
    ''' Obter serial terminal
    ''' </summary>
    ''' <param name="equipamentoIp">Ip do equipamneto</param>
    ''' <returns>Caso o terminal não seja econtrado, um string vazio</returns>
    Private Function ObterSerialTerminal(ByVal equipamentoIp As String) As String
        ' Discovery fills the collection before searching. The serial returned has the NK: prefix,
        ' which is the form ConectarLeitor passes to Get and Add.
        m_neoMultiTerminal.DiscoverAll()

        If (m_neoMultiTerminal.Count = 0) Then Return String.Empty

        'Obtém o terminal com o ip informado
        For i As Integer = 0 To m_neoMultiTerminal.Count - 1
            ' Only the terminal's address is normalized, so the given IP must already be in plain
            ' form. An octet reported as 001 becomes 1 before the comparison.
            If FormatarEnderecoIp(m_neoMultiTerminal.Terminal(i).IPAddress) = equipamentoIp Then Return "NK:" & m_neoMultiTerminal.Terminal(i).SerialNumber
        Next

        Return String.Empty
    End Function

#End Region

#Region "Métodos de banco de dados e arquivos"

    ''' <summary>
    ''' Salva digital no banco de dados
    ''' </summary>
    ''' <param name="pessoaId">Identificador da pessoa</param>
    ''' <param name="pessoaNumeroIdentificador">Número identificador da pessoa</param>
    ''' <param name="templateNeokoros">Instancia da template Neokoros</param>
    Private Sub SalvarDigital(ByVal pessoaId As Integer, ByVal pessoaNumeroIdentificador As String, ByVal templateNeokoros As NkBioSolution.NeokorosFPTemplate)
        ' TemplateCodigo joins identifier and finger, so identifier 77 on finger 3 gives 77-3.
        ' Master and Panico are always False, and quality is fixed at 100.
        Dim digital As Galnelia.Comum.PessoasDigitais.stuDIGITAL = New Galnelia.Comum.PessoasDigitais.stuDIGITAL
        digital.PessoaID = pessoaId
        digital.Dedo = CType(templateNeokoros.FingerIndex, Galnelia.Comum.TiposDeDedos)
        digital.MatriculaDigital = pessoaNumeroIdentificador
        digital.TemplateCodigo = pessoaNumeroIdentificador & "-" & templateNeokoros.FingerIndex
        digital.Master = False
        digital.Panico = False
        digital.Template = CType(templateNeokoros.Data, Byte())
        digital.TipoBiometria = Galnelia.Comum.ScannersDigitais.TiposBiometrias.Topdata_Bio1000
        digital.TemplateQualidade = 100

        Dim pessoasDigitais = New Galnelia.Comum.PessoasDigitais(m_sessao)
        pessoasDigitais.IncluirDigital(digital)
    End Sub

    ''' <summary>
    ''' Obter ID da pessoa a partir do número idenfiticador
    ''' </summary>
    ''' <param name="pessoaNumeroIdentificador">Número idenfiticador da pessoa</param>
    ''' <returns>Identificador da pessoa</returns>
    Private Function ObterIdPessoa(ByVal pessoaNumeroIdentificador As String) As Integer
        ' Looks up pessoas.id by n_identificador, with quotes doubled as in AtualizarDigitais. If
        ' several rows match, the first is used.
        Dim sql As Text.StringBuilder = New Text.StringBuilder
        sql.Append("SELECT ")
        sql.Append("    id ")
        sql.Append("FROM ")
        sql.Append("    pessoas ")
        sql.Append("WHERE ")
        sql.Append("    n_identificador = '")
        sql.Append(Replace(pessoaNumeroIdentificador, "'", "''"))
        sql.Append("'")
        Dim resultado As DataTable = New Galnelia.Comum.Consultas(m_sessao).RetornaTabela(sql.ToString, 0, False)

        ' An empty result makes Rows(0) throw, and the exception goes to the caller's Catch.
        Return CInt(resultado.Rows(0)("id"))
    End Function

    ''' <summary>
    ''' Deletes every file in the Neokoros folder relative to the current directory, including
    ''' erro.txt. It throws if the folder does not exist.
    ''' </summary>
    Private Sub ApagarArquivos()
        Dim dirInfo As New IO.DirectoryInfo("Neokoros")
        For Each arquivo As IO.FileInfo In dirInfo.GetFiles
            arquivo.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Requires exactly four dot-separated parts, each parsing as an Integer, and otherwise returns
    ''' empty. Each part is rewritten from its parsed value, so 010 becomes 10, and a part with
    ''' letters returns empty.
    ''' </summary>
    Public Function FormatarEnderecoIp(ByVal enderecoIp As String) As String
        Dim partes() As String = enderecoIp.Split(CChar("."))
        If partes.Count <> 4 Then Return String.Empty

        Dim formatado As Text.StringBuilder = New Text.StringBuilder


        For Each parte As String In partes
            Dim valor As Integer = 0
            If Not Integer.TryParse(parte, valor) Then Return String.Empty

            If formatado.Length > 0 Then formatado.Append(".")
            formatado.Append(valor.ToString)
        Next

        Return formatado.ToString
    End Function

    ''' <summary>
    ''' The folder is created if needed, and the file is opened with append False. So erro.txt only
    ''' ever holds the latest message.
    ''' </summary>
    Private Sub GravarErro(ByVal mensagem As String)
        If Not IO.Directory.Exists("Neokoros") Then IO.Directory.CreateDirectory("Neokoros")

        Using sw As IO.StreamWriter = New IO.StreamWriter("Neokoros\erro.txt", False)
            sw.WriteLine(mensagem)
            sw.Close()
        End Using
    End Sub

#End Region

End Class
