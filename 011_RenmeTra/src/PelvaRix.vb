' Wraps a fingerprint reader library in one object that captures prints, enrolls them and
' identifies them against a table of stored templates. Reader events arrive through the WithEvents
' field objGRIAULE. Each ready capture goes to ProcessaDigital, which either feeds the enrollment
' steps or runs an identification and raises Identificado. Enrollment is a sequence:
' IniciaNovaDigital resets state, each capture raises PassoCadastro, and FinalizaCadastro stores
' the best capture and reloads the template table. The constructor builds the database connection
' from a config file above the executable's folder, and each write to templates_usuario is
' followed by a reload so the library searches current data; failures are mostly reported through
' Gera_Log rather than thrown.
Imports Galnelia.DBA

''' <summary>Classe que centraliza os acessos com as dlls dos fabricantes</summary>
Public Class PelvaRix
    ''' <summary>
    ''' Class-level error codes, all negative. GeraEventoErro checks them before passing any other
    ''' code to the reader library for a description.
    ''' </summary>
    Public Const ERRO_ABRIR_BANCO As Integer = -999
    Public Const ERRO_ID_INVALIDO As Integer = -998
    Public Const ERRO_TEMPLATE_INVALIDA As Integer = -997

    ''' <summary>Fabricante utilizado, isso vem armazenado do banco de dados</summary>
    Public Enum Fabricantes
        Griaule = 0
    End Enum

    ''' <summary>
    ''' Only stored and returned by DesativarImagens; nothing else in this class reads it.
    ''' </summary>
    Private mDESATIVAR_IMAGEM As Boolean
    ''' <summary>
    ''' Last capture, taken from objGRIAULE.DigitalCapturada each time DigitalPronta fires;
    ''' enrollment and identification both work from this value.
    ''' </summary>
    Private mDIGITAL As Digital
    Private mFabricante As Fabricantes 'Armazena o fabricante utlizado
    ''' <summary>
    ''' Switches ProcessaDigital between enrollment and identification; IniciaNovaDigital sets it
    ''' and CancelaCadastro clears it.
    ''' </summary>
    Private mCadastrando As Boolean
    ''' <summary>
    ''' Created once by Cria_Banco in the constructor. It stays Nothing if that fails, so later
    ''' database calls throw and are caught by their own handlers.
    ''' </summary>
    Private mCON_BANCO As IDBConnection

    'Variáveis comuns do escanerizador e idenficação
    Private WithEvents objGRIAULE As New Griaule

    ''' <summary>
    ''' Identification and verification each keep their own rotation and threshold. The properties
    ''' only store them; Seta_Paramentros must be called to push them into the library.
    ''' </summary>
    Private i_Rotacao As Byte 'variáveis que armazenamas configurações da identificação
    Private v_Rotacao As Byte 'variáveis que armazenamas configurações da verficação
    Private i_threshold As Integer
    Private v_threshold As Integer

    ''' <summary>
    ''' Snapshot of all templates_usuario rows handed to the library; each AtualizaTabelaDigitais
    ''' call replaces it rather than merging.
    ''' </summary>
    Private dtDIGITAIS As DataTable 'Tabela usada na criação do banco de dadosRealtime

    'EVENTOS

    'Criação de logs
    Public Event Gera_Log(ByVal Descricao As String, ByVal Erro As Boolean)

    ''' <summary>
    ''' Relayed unchanged from the library's StatusScanner event.
    ''' </summary>
    Public Event StatusScanner(ByVal IDScanner As String, ByVal Status As TipoStatusScanner)

#Region " Identificação leitor "

    ''' <summary>Algum digito foi capturado</summary>
    Public Event Identificado(ByVal IDScanner As String, ByVal Dados As RespostaIdentificacao)

#End Region


#Region " Cadastrand Digitais "
    ''' <summary>
    ''' Raised once per capture while enrolling, carrying the outcome of that capture.
    ''' </summary>
    Public Event PassoCadastro(ByVal Passo As TipoPassoCadastro)

    ''' <summary>
    ''' Enrollment state: the user code and finger written with the stored template, the
    ''' best-quality capture so far, every accepted capture, the current step, and the minimum
    ''' number of accepted captures FinalizaCadastro demands.
    ''' </summary>
    Private mNIDENTIFICADOR As String
    Private mDEDO As Integer
    Private mMELHOR_DIGITAL As Digital
    Private mLISTA_DIGITAIS As List(Of Digital)
    Private mPASSO_ATUAL As TipoPassoCadastro
    Private mMINIMO_N_DIGITAIS As Byte

#End Region


#Region " Configurações do Banco de Dados "
    Private Enum TiposBancoDeDados As Byte
        ADONet = 0
        SQLServer = 1
        Oracle_UsingMS = 2
        NativeOracle10 = 3
    End Enum
    ''' <summary>
    ''' Connection settings filled by CarregaArquivo; NomeBanco comes from detecting sibling
    ''' executables, the rest from bc_config.ini.
    ''' </summary>
    Private Structure stuCONFIG_BANCO
        Public TipoBancoDados As TiposBancoDeDados
        Public NomeServidor As String
        Public SQLServerAutenticacaoWindows As Boolean
        Public Usuario As String
        Public Senha As String
        Public NomeBanco As String
    End Structure

    Private mBancoExterno As TiposBancoDeDados
    Private mServidor As String
    Private mUsuario As String
    Private mSenha As String
    Private mNomeBanco As String
#End Region


    'PROPRIEDADES

    Public Property DesativarImagens() As Boolean
        Get
            Return mDESATIVAR_IMAGEM
        End Get
        Set(ByVal value As Boolean)
            mDESATIVAR_IMAGEM = value
        End Set
    End Property

    ''' <summary>
    ''' Stored only; it takes effect when Seta_Paramentros passes it to ParametrosIdentificacao.
    ''' </summary>
    Public Property IdentificacaoRotacao() As Byte
        Get
            Return i_Rotacao
        End Get
        Set(ByVal value As Byte)
            i_Rotacao = value
        End Set
    End Property

    Public Property VerificacaoRotacao() As Byte
        Get
            Return v_Rotacao
        End Get
        Set(ByVal value As Byte)
            v_Rotacao = value
        End Set
    End Property

    Public Property VerificacaoThreshold() As Integer
        Get
            Return v_threshold
        End Get
        Set(ByVal value As Integer)
            v_threshold = value
        End Set
    End Property

    Public Property IdentificacaoThreshold() As Integer
        Get
            Return i_threshold
        End Get
        Set(ByVal value As Integer)
            i_threshold = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to 3 in the constructor. FinalizaCadastro refuses to store a template until the
    ''' capture list reaches this count.
    ''' </summary>
    Public Property MinimoDigitaisCadastro() As Byte
        Get
            Return mMINIMO_N_DIGITAIS
        End Get
        Set(ByVal value As Byte)
            mMINIMO_N_DIGITAIS = value
        End Set
    End Property

    'PRIVADO

    Private Sub ProcessaDigital(ByVal IDScanner As String)
        ' Only the Griaule branch copies the capture; for any other value mDIGITAL keeps the
        ' previous capture.
        If mFabricante = Fabricantes.Griaule Then
            mDIGITAL = objGRIAULE.DigitalCapturada
        End If

        ' In enrollment mode the capture goes into the step logic, which raises PassoCadastro.
        ' Otherwise the capture is searched at once and the result is raised with the id of the
        ' scanner that produced it.
        If mCadastrando Then
            ProcessoCadastro()
        Else
            Dim oDados = Identificar(mDIGITAL)
            RaiseEvent Identificado(IDScanner, oDados)
        End If
    End Sub

    ''' <summary>
    ''' Decides one enrollment step. A zero-quality capture is rejected. The first usable capture
    ''' becomes the best one, and each later capture must match the best through ComparaDigitais or
    ''' it is rejected without being kept. An accepted capture replaces the best only when its
    ''' quality is strictly higher, so with qualities 40, 60, 60 the best is the second capture.
    ''' Every path ends at RaiseEventAndExit, so exactly one PassoCadastro fires per call.
    ''' </summary>
    Private Sub ProcessoCadastro()
        Dim result As TipoPassoCadastro

        If mPASSO_ATUAL = TipoPassoCadastro.CadastroOK Then
            result = TipoPassoCadastro.CadastroOK
            GoTo RaiseEventAndExit
        Else
            If mDIGITAL.Qualidade = 0 Then
                result = TipoPassoCadastro.ErroDigitalBaixaQualidade
                GoTo RaiseEventAndExit
            Else
                ' A best capture whose Template is Nothing means none has been accepted since
                ' IniciaNovaDigital or the last removal.
                If mMELHOR_DIGITAL.Template IsNot Nothing Then
                    If Not ComparaDigitais(mMELHOR_DIGITAL, mDIGITAL) Then
                        result = TipoPassoCadastro.ErroNaoConfere
                        GoTo RaiseEventAndExit
                    End If

                    If mDIGITAL.Qualidade > mMELHOR_DIGITAL.Qualidade Then
                        mMELHOR_DIGITAL = mDIGITAL
                    End If
                Else
                    mMELHOR_DIGITAL = mDIGITAL
                End If
            End If

            ' Rejected captures jump past this line, so the list holds only prints that matched
            ' the best one at the time they arrived.
            mLISTA_DIGITAIS.Add(mDIGITAL)
            result = TipoPassoCadastro.InsiraNovaDigital

        End If

RaiseEventAndExit:
        RaiseEvent PassoCadastro(result)
    End Sub

    ''' <summary>Atualiza a tabela de digitais</summary>
    Private Sub AtualizaTabelaDigitais()
        ' Retorna_Tabela already catches query errors and returns Nothing, so the library may
        ' receive Nothing when the connection is down. This handler covers anything else thrown on
        ' the way.
        Try
            dtDIGITAIS = Retorna_Tabela("select * from templates_usuario")
        Catch ex As Exception
            RaiseEvent Gera_Log("Erro ao abrir banco de dados", True)
        End Try

        'Atualiza tabela de digitais
        Select Case mFabricante
            Case Fabricantes.Griaule
                ' Hands the whole table to the library, which is what Identificar later searches.
                ' Any insert, delete or rename must call this to keep identification current.
                objGRIAULE.InformaTabelaDigitais(dtDIGITAIS)
        End Select
    End Sub

    'PUBLICO

    ''' <summary>Configura o fabricante da leitora utilizada</summary>
    ''' <param name="Fabricante">
    ''' Fabricante da leitora
    '''     0 - Fabricante Griaule
    ''' </param>
    Public Sub New(ByVal Fabricante As Fabricantes)
        ' Order matters: the library starts first, and the template table can only load after
        ' Cria_Banco has set mCON_BANCO. Events raised during construction have no subscribers
        ' yet, so failures here surface only through Grava_Log_Erro where it is called.
        mFabricante = Fabricante

        mMINIMO_N_DIGITAIS = 3

        InicializaDLL()
        Cria_Banco()
        AtualizaTabelaDigitais()
    End Sub

    ''' <summary>Lançado um evento com a versão da DLL</summary>
    Public Sub MensagemVersao()
        ' For a manufacturer without a branch the Select does nothing, and an empty version string
        ' is logged.
        Dim sVer As String = String.Empty

        Try
            Select Case mFabricante
                Case Fabricantes.Griaule
                    sVer = objGRIAULE.RetornaVersao
            End Select

            RaiseEvent Gera_Log(sVer, False)
        Catch ex As Exception
            RaiseEvent Gera_Log(ex.Message, True)
            My.Application.Grava_Log_Erro(ex)
        End Try
    End Sub

    ''' <summary>Gera um evento de log com a descrição do erro</summary>
    ''' <param name="NumeroErro">Número do erro</param>
    Public Sub GeraEventoErro(ByVal NumeroErro As Integer)
        Dim sMSG As String = ""

        ' The three class codes take precedence over the library's descriptions; any other number
        ' is described by RetornaDescricaoErro. The number is always appended, so -998 gives "ID
        ' inválido. NumErro = -998", and the message is always logged as an error.
        Select Case NumeroErro
            Case ERRO_TEMPLATE_INVALIDA
                sMSG = "Template inválida."
            Case ERRO_ID_INVALIDO
                sMSG = "ID inválido."
            Case ERRO_ABRIR_BANCO
                sMSG = "Falha ao conectar ao banco de dados."
            Case Else
                Select Case mFabricante
                    Case Fabricantes.Griaule
                        sMSG = objGRIAULE.RetornaDescricaoErro(NumeroErro)
                End Select
        End Select

        sMSG &= " NumErro = " & NumeroErro.ToString

        RaiseEvent Gera_Log(sMSG, True)
    End Sub

    ''' <summary>Inicializa a DLL do Fabricante Griaule</summary>
    Public Function InicializaDLL() As Integer
        ' A negative result from Inicializa is returned without starting capture; otherwise the
        ' result of starting capture is returned. When an exception is caught, or the manufacturer
        ' has no branch, nothing is assigned and the function returns 0.
        Try
            Select Case mFabricante
                Case Fabricantes.Griaule
                    Dim intRetorno As Integer = objGRIAULE.Inicializa

                    If intRetorno < 0 Then
                        Return intRetorno
                    End If

                    Return objGRIAULE.CapturaInicializar
            End Select
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
        End Try
    End Function

    ''' <summary>Finaliza a DLL do Fabricante Griaule</summary>
    Public Sub FinalizaDLL()
        Try
            Select Case mFabricante
                Case Fabricantes.Griaule
                    objGRIAULE.Finaliza()
            End Select
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
        End Try
    End Sub

#Region " Captura de digitais "

    ''' <summary>Retorna a digital pega no último evento</summary>
    Public Function DigitalCapturada() As Digital
        Return mDIGITAL
    End Function

    ''' <summary>Inicia captura de digital, chamar antes do Timer iniciar</summary>
    Public Function CapturaInicializar() As Integer
        ' Returns 0 when the manufacturer has no branch, since no value is assigned.
        Select Case mFabricante
            Case Fabricantes.Griaule
                Return objGRIAULE.CapturaInicializar
        End Select
    End Function

    ''' <summary>Para a captura de digital, chamar antes do Timer parar</summary>
    Public Function CapturaFinalizar() As Integer
        Select Case mFabricante
            Case Fabricantes.Griaule
                Return objGRIAULE.CapturaFinalizar
        End Select
    End Function

#End Region

#Region " Cadastros de Digital "

    Public Enum ResultadoCadastro
        CadastroOK
        ErroCadastrarMaisDigitais
        ErroDigitalJaExistente
    End Enum

    Public Enum TipoPassoCadastro
        InsiraNovaDigital
        CadastroOK
        ErroDigitalBaixaQualidade
        ErroNaoConfere
    End Enum

#End Region

    ''' <summary>Configura pârametros da DLL da Griaule</summary>
    Public Sub Seta_Paramentros()
        ' Must be called after changing any of the four rotation or threshold properties. For
        ' example, setting IdentificacaoThreshold alone has no effect on the library until this
        ' runs.
        If mFabricante = Fabricantes.Griaule Then
            objGRIAULE.ParametrosIdentificacao(i_threshold, i_Rotacao)
            objGRIAULE.ParametrosVerificacao(v_threshold, v_Rotacao)
        End If
    End Sub

    Public Sub IniciaNovaDigital(ByVal NIdentificador As String, ByVal Dedo As Integer)
        ' Starts a fresh enrollment: clears the captures and best print, records whose finger is
        ' being enrolled, and switches both this class and the library into enrollment mode. It
        ' must run before FinalizaCadastro or RemoveUltimaCaptura, which use the list.
        mLISTA_DIGITAIS = New List(Of Digital)
        mMELHOR_DIGITAL = Nothing

        'Informações da digital
        mNIDENTIFICADOR = NIdentificador
        mDEDO = Dedo

        'Inicia passo cadastral
        mPASSO_ATUAL = TipoPassoCadastro.InsiraNovaDigital
        mCadastrando = True

        Select Case mFabricante
            Case Fabricantes.Griaule
                objGRIAULE.Cadastro = True
        End Select
    End Sub

    Public Function FinalizaCadastro() As ResultadoCadastro
        ' With the default minimum of 3, two accepted captures return ErroCadastrarMaisDigitais
        ' and enrollment stays open for more prints.
        If mMINIMO_N_DIGITAIS > mLISTA_DIGITAIS.Count Then
            Return ResultadoCadastro.ErroCadastrarMaisDigitais
        End If

        ' Only the best capture is searched and stored; the other accepted captures serve just to
        ' check consistency and pick the best.
        Dim oDados = Identificar(mMELHOR_DIGITAL)

        If oDados.Localizado Then
            Return ResultadoCadastro.ErroDigitalJaExistente
        End If

        ' Adiciona_Digital returns 0 on any insert failure, which is reported with the same code
        ' as too few captures.
        If Adiciona_Digital(mMELHOR_DIGITAL) = 0 Then
            Return ResultadoCadastro.ErroCadastrarMaisDigitais
        End If

        ' Success leaves enrollment mode and reloads the table so the next identification finds
        ' the new template. The failure paths above leave enrollment state intact.
        CancelaCadastro()
        AtualizaTabelaDigitais()

        Return ResultadoCadastro.CadastroOK
    End Function

    Public Sub RemoveUltimaCaptura()
        If mLISTA_DIGITAIS.Count = 0 Then Exit Sub

        Dim ultima = mLISTA_DIGITAIS.Count - 1

        ' If the removed capture is the best one, the best is reset and recomputed below from the
        ' remaining captures.
        If mLISTA_DIGITAIS(ultima).Equals(mMELHOR_DIGITAL) Then
            mMELHOR_DIGITAL = Nothing
        End If

        mLISTA_DIGITAIS.RemoveAt(ultima)

        ' When the best was reset, the loop keeps the remaining capture of highest quality by
        ' comparing each against the current best; with remaining qualities 30 and 50 it ends on
        ' the 50. With an empty list the best stays reset, so the next capture sets a new
        ' baseline.
        If mMELHOR_DIGITAL.Template Is Nothing Then
            Dim i As Integer

            For i = 0 To mLISTA_DIGITAIS.Count - 1
                If mLISTA_DIGITAIS(i).Qualidade > mMELHOR_DIGITAL.Qualidade Then
                    mMELHOR_DIGITAL = mLISTA_DIGITAIS(i)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Unlike CancelaCadastro, this leaves enrollment mode on, so the next capture restarts the
    ''' sequence for the same user and finger.
    ''' </summary>
    Public Sub RemoveTodasCapturas()
        mMELHOR_DIGITAL = Nothing
        mLISTA_DIGITAIS = New List(Of Digital)
    End Sub

    ''' <summary>
    ''' Also called by FinalizaCadastro after a successful insert.
    ''' </summary>
    Public Sub CancelaCadastro()
        RemoveTodasCapturas()

        mCadastrando = False

        objGRIAULE.Cadastro = False
    End Sub

    ''' <summary>
    ''' Returns False when the manufacturer has no branch, because no value is assigned.
    ''' </summary>
    Public Function ComparaDigitais(ByVal d1 As Digital, ByVal d2 As Digital) As Boolean
        Select Case mFabricante
            Case Fabricantes.Griaule
                Return objGRIAULE.CompararDigitais(d1, d2)
        End Select
    End Function

    ''' <summary>Retorna a quantidade de digitais cadastradas</summary>
    Public Function QuantidadeDigitaisCadastradas() As Integer
        Try
            ' Reads the first row of a COUNT query and converts its single column. Any failure is
            ' logged as a non-error and yields 0, which callers cannot tell apart from an empty
            ' table.
            Return CInt(mCON_BANCO.RetornaTabela("SELECT COUNT(cod_template) AS c FROM templates_usuario", 0).Rows(0).Item(0))
        Catch ex As Exception
            RaiseEvent Gera_Log(ex.Message, False)
            My.Application.Grava_Log_Erro(ex)
            Return 0
        End Try
    End Function

    ''' <summary>Busca uma leitura dentro do banco digital</summary>
    ''' <param name="proc_template">Tamplate Proc da leitura</param>
    ''' <returns>Resposta da identificação</returns>
    Public Function Identificar(ByVal proc_template As Digital) As RespostaIdentificacao
        ' For a manufacturer without a branch, a new, unfilled RespostaIdentificacao is returned.
        Dim oResp As New RespostaIdentificacao

        Select Case mFabricante
            Case Fabricantes.Griaule
                oResp = objGRIAULE.Identificar(proc_template)
        End Select

        Return oResp
    End Function

    Public Function ExcluirDigitais(ByVal Numero As String) As Boolean
        ' The user code goes through TiraZerosEsquerda before being used as a where value;
        ' ExcluirDigital and AlterarNIdentificador apply the same step. Returns False when an
        ' exception is caught, since nothing is returned there.
        Numero = My.Application.TiraZerosEsquerda(Numero)

        Try
            ' Deletes every finger of that user, then reloads the table.
            mCON_BANCO.Inicia_Delete("templates_usuario")
            mCON_BANCO.Insere_Where("cod_usuario", Numero)
            mCON_BANCO.Atualiza()
            AtualizaTabelaDigitais()
            Return True
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
        End Try
    End Function

    Public Function ExcluirDigital(ByVal Numero As String, ByVal Dedo As Integer) As Boolean
        Numero = My.Application.TiraZerosEsquerda(Numero)

        Try
            ' Same as ExcluirDigitais but also filtered by finger, so only that finger's rows are
            ' removed.
            mCON_BANCO.Inicia_Delete("templates_usuario")
            mCON_BANCO.Insere_Where("cod_usuario", Numero)
            mCON_BANCO.Insere_Where("dedo", Dedo)
            mCON_BANCO.Atualiza()
            AtualizaTabelaDigitais()
            Return True
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
        End Try
    End Function

    ''' <summary>Substitui o NIdentificador utilizado junto com a DLL da Griaule</summary>
    ''' <param name="Antigo">NIdentificador antido</param>
    ''' <param name="Novo">NIdentificador Novo, máximo de 10 posições em branco</param>
    Public Function AlterarNIdentificador(ByVal Antigo As String, ByVal Novo As String) As Boolean
        Antigo = My.Application.TiraZerosEsquerda(Antigo)
        Novo = My.Application.TiraZerosEsquerda(Novo)

        ' Codes that are equal after normalization need no database work, so the method returns
        ' True at once.
        If Antigo = Novo Then Return True

        Try
            ' Moves all rows from the old code to the new one, then deletes any rows still under
            ' the old code before reloading the table.
            mCON_BANCO.Inicia_Update("templates_usuario")
            mCON_BANCO.Insere_Campo("cod_usuario", Novo)
            mCON_BANCO.Insere_Where("cod_usuario", Antigo)
            mCON_BANCO.Atualiza()

            mCON_BANCO.Inicia_Delete("templates_usuario")
            mCON_BANCO.Insere_Where("cod_usuario", Antigo)
            mCON_BANCO.Atualiza()
            AtualizaTabelaDigitais()
            Return True
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
        End Try
    End Function

    Public Function RetornaListaDigitais(ByVal Numero As String) As DataTable
        ' Single quotes are doubled so the value stays inside the SQL literal: O'Hara becomes
        ' 'O''Hara'. Returns Nothing when the query fails, because Retorna_Tabela catches the
        ' error.
        Return Retorna_Tabela("select cod_usuario as id, dedo from templates_usuario where cod_usuario = '" & Replace(Numero, "'", "''") & "'")
    End Function

    Public Sub AcionarEquipamento(ByVal comu As TipoComunicacao, ByVal Porta As Integer, ByVal acionamento As TipoAcionamento, ByVal complemento As String)
        ' Only the two listed actuator types do anything; any other value reaches only the
        ' collection call.
        If (acionamento = TipoAcionamento.GarvedexSemiEletronica Or acionamento = TipoAcionamento.TrixXPLite) Then
            If comu = TipoComunicacao.COMSerial Then
                ' The serial path acts only if the port opens. The direction in complemento is
                ' matched trimmed and case-insensitively: ENT raises DTR, SAI raises RTS and AMB
                ' raises both, then the turn is monitored. Any other text still monitors without
                ' raising a line.
                Dim oPorta As New ComSERIALGenerico(Porta, complemento.Trim)
                If oPorta.Abre_Porta Then
                    oPorta.Usa_Garvedex = (acionamento = TipoAcionamento.GarvedexSemiEletronica)
                    oPorta.Usa_Trix = (acionamento = TipoAcionamento.TrixXPLite)

                    Select Case complemento.Trim.ToUpper
                        Case "ENT"
                            oPorta.Liga_DTR()
                        Case "SAI"
                            oPorta.Liga_RTS()
                        Case "AMB"
                            oPorta.Liga_RTS()
                            oPorta.Liga_DTR()
                    End Select

                    oPorta.Monitora_Giro()
                End If
                oPorta = Nothing
            Else
                ' The parallel path maps the same directions to pins: ENT to pin 2, SAI to pin 3
                ' and AMB to both. It fires the selected pins and then monitors the arm.
                Dim oPorta As New ComLPTGenerico(Porta, complemento)
                oPorta.Usa_Garvedex = (acionamento = TipoAcionamento.GarvedexSemiEletronica)
                oPorta.Usa_Trix = (acionamento = TipoAcionamento.TrixXPLite)

                Select Case complemento.ToUpper.Trim
                    Case "ENT" : oPorta.Adiciona_Pino(ComLPTGenerico.PinoAcionar.PINO_2)
                    Case "SAI" : oPorta.Adiciona_Pino(ComLPTGenerico.PinoAcionar.PINO_3)
                    Case "AMB"
                        oPorta.Adiciona_Pino(ComLPTGenerico.PinoAcionar.PINO_2)
                        oPorta.Adiciona_Pino(ComLPTGenerico.PinoAcionar.PINO_3)
                End Select

                oPorta.Aciona_Pinos()
                oPorta.Monitora_Giro_Braco()
                oPorta = Nothing
            End If
        End If
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Wraps the connection query so callers get Nothing instead of an exception; the error goes to
    ''' the error log and is raised through Gera_Log.
    ''' </summary>
    Private Function Retorna_Tabela(ByVal strSQL As String, Optional ByVal TopRegs As Integer = 0) As DataTable
        Dim dtTabela As DataTable = Nothing

        Try
            dtTabela = mCON_BANCO.RetornaTabela(strSQL, TopRegs)
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
        End Try

        Return dtTabela
    End Function

    ''' <summary>
    ''' Used by Cria_Banco. SQL Server always gets user and password, ignoring
    ''' SQLServerAutenticacaoWindows. The Access branch picks psec.dat only when NomeBanco is
    ''' "Pontosec", so executable detection in CarregaArquivo decides the file, and the path is
    ''' relative to the current directory. Other database types append nothing.
    ''' </summary>
    Private Function RetornaConectionString(ByVal dados As stuCONFIG_BANCO) As String
        Dim sTexto As New Text.StringBuilder

        Select Case dados.TipoBancoDados
            Case TiposBancoDeDados.SQLServer
                sTexto.Append("Data Source=")
                sTexto.Append(dados.NomeServidor)
                sTexto.Append(";User ID=")
                sTexto.Append(dados.Usuario)
                sTexto.Append(";Password=")
                sTexto.Append(dados.Senha)
                sTexto.Append(";Initial Catalog=")
                sTexto.Append(dados.NomeBanco)
            Case TiposBancoDeDados.ADONet
                sTexto.Append("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=")
                If dados.NomeBanco = "Pontosec" Then
                    sTexto.Append("..\psec.dat")
                Else
                    sTexto.Append("..\conface.dat")
                End If
        End Select

        Return sTexto.ToString
    End Function

    ''' <summary>Cria o banco de dados internamente</summary>
    Private Sub Cria_Banco()
        ' Any type other than SQL Server, including Oracle read from the config, gets an Access
        ' connection. A failure leaves mCON_BANCO unset and is only logged.
        Try
            Dim dados As stuCONFIG_BANCO = CarregaArquivo()

            Select Case dados.TipoBancoDados
                Case TiposBancoDeDados.SQLServer
                    mCON_BANCO = New clsSQLSERVER(RetornaConectionString(dados))
                Case Else
                    mCON_BANCO = New clsACCESS(RetornaConectionString(dados))
            End Select
        Catch ex As Exception
            RaiseEvent Gera_Log("Não foi possível conectar com o banco de dados.", True)
            My.Application.Grava_Log_Erro(ex)
        End Try
    End Sub

    ''' <summary>Retorna a string de conexão do banco de dados</summary>
    ''' <param name="DadosConfig">Dados de configurações do banco de dados</param>
    ''' <returns>String de conexão do banco de dados</returns>
    Private Function RetornaStringConexao(ByVal DadosConfig As stuCONFIG_BANCO, Optional ByVal SemBancoDefinido As Boolean = False) As String
        ' Differs from RetornaConectionString: SQL Server honors Windows authentication and can
        ' omit the catalog, and the Access branch picks whichever of the two data files exists
        ' first. If neither exists, a message box is shown and End terminates the whole process.
        Dim objTEXTO As New Text.StringBuilder

        If DadosConfig.TipoBancoDados = TiposBancoDeDados.SQLServer Then
            objTEXTO.Append("Data Source=" & DadosConfig.NomeServidor)

            If DadosConfig.SQLServerAutenticacaoWindows Then
                objTEXTO.Append(";Integrated Security=True")
            Else
                objTEXTO.Append(";User ID=" & DadosConfig.Usuario)
                objTEXTO.Append(";Password=" & DadosConfig.Senha)
            End If

            If Not SemBancoDefinido Then
                objTEXTO.Append(";Initial Catalog=" & DadosConfig.NomeBanco)
            End If
        ElseIf DadosConfig.TipoBancoDados = TiposBancoDeDados.ADONet Then
            If System.IO.File.Exists("..\psec.dat") Then
                objTEXTO.Append("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=..\psec.dat;Persist Security Info=False")
            ElseIf System.IO.File.Exists("..\conface.dat") Then
                objTEXTO.Append("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=..\conface.dat;Persist Security Info=False")
            Else
                MessageBox.Show("Erro ao localizar banco de dados!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End
            End If
        End If

        Return objTEXTO.ToString
    End Function

    ''' <summary>
    ''' Starts from defaults, then takes the database name from the first sibling executable found
    ''' in the listed order, falling back to "Conface". It then reads bc_config.ini one level above
    ''' the startup folder, one key:value pair per line, skipping blank lines and lines starting
    ''' with #. Keys are trimmed and compared in lower case. Unknown keys and unknown tipo_banco
    ''' values are ignored, so the type stays at its default of 0, which is ADONet.
    ''' </summary>
    Private Function CarregaArquivo() As stuCONFIG_BANCO
        Dim strTextoGeral As String

        CarregaArquivo = New stuCONFIG_BANCO()

        Dim DIRETORIO As String = Application.StartupPath & "\"

        CarregaArquivo.NomeBanco = "Conface"

        If System.IO.File.Exists(DIRETORIO & "..\pontos.exe") Then
            CarregaArquivo.NomeBanco = "Pontosec"
        ElseIf System.IO.File.Exists(DIRETORIO & "..\acesso.exe") Then
            CarregaArquivo.NomeBanco = "Conface"
        ElseIf System.IO.File.Exists(DIRETORIO & "..\academia.exe") Then
            CarregaArquivo.NomeBanco = "ac_academia"
        ElseIf System.IO.File.Exists(DIRETORIO & "..\clube.exe") Then
            CarregaArquivo.NomeBanco = "ac_clube"
        ElseIf System.IO.File.Exists(DIRETORIO & "..\refeitorio.exe") Then
            CarregaArquivo.NomeBanco = "ac_refeitorio"
        ElseIf System.IO.File.Exists(DIRETORIO & "..\escola.exe") Then
            CarregaArquivo.NomeBanco = "ac_escola"
        End If

        Dim ler As System.IO.StreamReader = Nothing
        If System.IO.File.Exists(DIRETORIO & "..\bc_config.ini") Then
            Try
                ler = New System.IO.StreamReader(DIRETORIO & "..\bc_config.ini")
                Do While Not (ler.EndOfStream)
                    strTextoGeral = ler.ReadLine

                    ' AndAlso keeps Substring from running on an empty line.
                    If ((strTextoGeral.Length > 0) AndAlso (strTextoGeral.Substring(0, 1) <> "#")) Then
                        If LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 1, ":"))) = "tipo_banco" Then
                            If LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 2, ":"))) = "access" Then
                                CarregaArquivo.TipoBancoDados = TiposBancoDeDados.ADONet
                            ElseIf LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 2, ":"))) = "sql server" Then
                                CarregaArquivo.TipoBancoDados = TiposBancoDeDados.SQLServer
                            ElseIf LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 2, ":"))) = "oracle" Then
                                CarregaArquivo.TipoBancoDados = TiposBancoDeDados.Oracle_UsingMS
                            End If
                        ElseIf LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 1, ":"))) = "servidor" Then
                            ' The server name is lower-cased, while user and password below are
                            ' only trimmed.
                            CarregaArquivo.NomeServidor = LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 2, ":")))
                        ElseIf LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 1, ":"))) = "usuario" Then
                            CarregaArquivo.Usuario = Trim(My.Application.Obter_parametro(strTextoGeral, 2, ":"))
                        ElseIf LCase(Trim(My.Application.Obter_parametro(strTextoGeral, 1, ":"))) = "senha" Then
                            CarregaArquivo.Senha = Trim(My.Application.Obter_parametro(strTextoGeral, 2, ":"))
                        End If
                    End If
                Loop

                ler.Close()
                ler.Dispose()
                ler = Nothing
                GC.Collect()
            Catch ex As Exception
                ' Read errors go only to the error log, and settings parsed before the failure are
                ' kept. Finally disposes the reader if the normal path did not already clear it.
                My.Application.Grava_Log_Erro(ex)
            Finally
                If ler IsNot Nothing Then ler.Dispose()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Reads the input three characters at a time, converts each group to an integer, subtracts 43
    ''' and appends the character with that code. A trailing group shorter than three characters is
    ''' dropped, and a non-numeric group makes CInt throw.
    ''' </summary>
    Private Function Descodifica_BCConfig(ByVal xTEXTO As String) As String
        Dim xResposta As String = ""
        Dim xCaractere As String
        Dim xNovo_Caractere As String

        Do While Len(xTEXTO) >= 3
            xCaractere = Mid(xTEXTO, 1, 3)
            xCaractere = (CInt(xCaractere) - 43).ToString
            xNovo_Caractere = Chr(CInt(xCaractere))
            xResposta &= xNovo_Caractere
            xTEXTO = Mid(xTEXTO, 4)
        Loop

        Return xResposta
    End Function


    ''' <summary>
    ''' Inserts one row with the capture's template as binary, its quality, and the finger and user
    ''' code recorded by IniciaNovaDigital, then returns the newest cod_template. Returns 0 on
    ''' failure, which FinalizaCadastro treats as an unsuccessful insert.
    ''' </summary>
    Private Function Adiciona_Digital(ByVal nova_digital As Digital) As Integer
        Try
            With mCON_BANCO
                .Inicia_Insert("templates_usuario")
                .Insere_Campo("template", nova_digital.Template, TiposCampos.Binario)
                .Insere_Campo("qualidade", nova_digital.Qualidade, TiposCampos.Inteiro)
                .Insere_Campo("dedo", mDEDO)
                .Insere_Campo("cod_usuario", mNIDENTIFICADOR)
                .Atualiza()
            End With

            Return mCON_BANCO.RetornaUltimoID("templates_usuario", "cod_template")
        Catch ex As Exception
            My.Application.Grava_Log_Erro(ex)
            RaiseEvent Gera_Log(ex.Message, True)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Entry point for every capture; the whole enrollment or identification chain runs inside the
    ''' library's event call.
    ''' </summary>
    Private Sub objGRIAULE_DigitalPronta(ByVal IDScanner As String) Handles objGRIAULE.DigitalPronta
        ProcessaDigital(IDScanner)
    End Sub

    ''' <summary>
    ''' Library errors are relayed with Erro False, so they are logged as information, not as
    ''' errors.
    ''' </summary>
    Private Sub objGRIAULE_HouveErro(ByVal Descricao As String) Handles objGRIAULE.HouveErro
        RaiseEvent Gera_Log(Descricao, False)
    End Sub

    Private Sub objGRIAULE_StatusScanner(ByVal IDScanner As String, ByVal Status As TipoStatusScanner) Handles objGRIAULE.StatusScanner
        RaiseEvent StatusScanner(IDScanner, Status)
    End Sub


End Class
