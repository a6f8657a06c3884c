' Wraps the native grfinger.dll fingerprint library: it declares the library's exported functions
' and constants, copies managed byte arrays into temporary native buffers around each call, and
' turns sensor callbacks into .NET events. Control starts with Inicializa and then
' CapturaInicializar, which registers the status callback. A plug event then starts capture on
' that sensor, and each delivered image is processed on a new thread that fills the shared
' mDIGITAL with an optional bitmap, a template and a quality before raising DigitalPronta.
' CompararDigitais and Identificar match templates in the default context, Identificar against the
' table supplied by InformaTabelaDigitais. Finaliza shuts down the capture layer and then the core
' library.
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Text
Imports Galnelia.DBA
Imports System.Threading


Public Class Griaule

#Region "Constantes"
    ''' <summary>
    ''' GR_OK and GR_BAD_QUALITY share the value 0 because a non-negative extraction result is
    ''' itself the quality: 0, 1 or 2 for bad, medium and high, while negative results are errors.
    ''' </summary>
    Public Const GR_OK As Integer = 0
    Public Const GR_BAD_QUALITY As Integer = 0
    Public Const GR_MEDIUM_QUALITY As Integer = 1
    Public Const GR_HIGH_QUALITY As Integer = 2
    ''' <summary>
    ''' Verification and identification return GR_MATCH or GR_NOT_MATCH on success and a negative
    ''' GR_ERROR_ code otherwise, which is how CompararDigitais and Identificar tell the three
    ''' outcomes apart.
    ''' </summary>
    Public Const GR_MATCH As Integer = 1
    Public Const GR_NOT_MATCH As Integer = 0
    Public Const GR_DEFAULT_USED As Integer = 3
    Public Const GR_ERROR_INITIALIZE_FAIL As Integer = -1
    Public Const GR_ERROR_NOT_INITIALIZED As Integer = -2
    Public Const GR_ERROR_FAIL_LICENSE_READ As Integer = -3
    Public Const GR_ERROR_NO_VALID_LICENSE As Integer = -4
    Public Const GR_ERROR_NULL_ARGUMENT As Integer = -5
    Public Const GR_ERROR_FAIL As Integer = -6
    Public Const GR_ERROR_ALLOC As Integer = -7
    Public Const GR_ERROR_PARAMETERS As Integer = -8
    Public Const GR_ERROR_WRONG_USE As Integer = -107
    Public Const GR_ERROR_EXTRACT As Integer = -108
    Public Const GR_ERROR_SIZE_OFF_RANGE As Integer = -109
    Public Const GR_ERROR_RES_OFF_RANGE As Integer = -110
    Public Const GR_ERROR_CONTEXT_NOT_CREATED As Integer = -111
    Public Const GR_ERROR_INVALID_CONTEXT As Integer = -112
    Public Const GR_ERROR_ERROR As Integer = -113
    Public Const GR_ERROR_NOT_ENOUGH_SPACE As Integer = -114
    Public Const GR_ERROR_CONNECT_SENSOR As Integer = -201
    Public Const GR_ERROR_CAPTURING As Integer = -202
    Public Const GR_ERROR_CANCEL_CAPTURING As Integer = -203
    Public Const GR_ERROR_INVALID_ID_SENSOR As Integer = -204
    Public Const GR_ERROR_SENSOR_NOT_CAPTURING As Integer = -205
    Public Const GR_ERROR_INVALID_EXT As Integer = -206
    Public Const GR_ERROR_INVALID_FILENAME As Integer = -207
    Public Const GR_ERROR_INVALID_FILETYPE As Integer = -208
    Public Const GR_ERROR_SENSOR As Integer = -209
    Public Const GRCAP_IMAGE_FORMAT_BMP As Integer = 501
    ''' <summary>
    ''' Event codes delivered to the status and finger callbacks; EventoScanner maps them to
    ''' TipoStatusScanner values, and plug or unplug also starts or stops capture.
    ''' </summary>
    Public Const GR_PLUG As Integer = 21
    Public Const GR_UNPLUG As Integer = 20
    Public Const GR_FINGER_DOWN As Integer = 11
    Public Const GR_FINGER_UP As Integer = 10
    Public Const GR_IMAGE As Integer = 30
    Public Const GR_DEFAULT_RES As Integer = 500
    Public Const GR_DEFAULT_DIM As Integer = 500
    ''' <summary>
    ''' Capacity, in bytes, of the buffer ProcessaImagem hands to Extract; the native side reports
    ''' the real template length back through tptSize.
    ''' </summary>
    Public Const GR_MAX_SIZE_TEMPLATE As Integer = 10000
    Public Const GR_MAX_IMAGE_WIDTH As Integer = 1280
    Public Const GR_MAX_IMAGE_HEIGHT As Integer = 1280
    Public Const GR_MAX_RESOLUTION As Integer = 1000
    Public Const GR_MIN_IMAGE_WIDTH As Integer = 50
    Public Const GR_MIN_IMAGE_HEIGHT As Integer = 50
    Public Const GR_MIN_RESOLUTION As Integer = 125
    Public Const GR_MAX_THRESHOLD As Integer = 200
    Public Const GR_MIN_THRESHOLD As Integer = 10
    Public Const GR_VERYLOW_FRR As Integer = 30
    Public Const GR_LOW_FRR As Integer = 45
    Public Const GR_LOW_FAR As Integer = 60
    Public Const GR_VERYLOW_FAR As Integer = 80
    Public Const GR_ROT_MIN As Integer = 0
    Public Const GR_ROT_MAX As Integer = 180
    ''' <summary>
    ''' Context 0 is the one every match and parameter call in this class uses, so settings made
    ''' through ParametrosIdentificacao and ParametrosVerificacao govern Identificar and
    ''' CompararDigitais.
    ''' </summary>
    Public Const GR_DEFAULT_CONTEXT As Integer = 0
    Public Const GR_NO_CONTEXT As Integer = -1
    Public Const GR_IMAGE_NO_COLOR As Integer = &H1FFFFFFF
    ''' <summary>
    ''' License kinds returned by GetGrFingerVersion; RetornaVersao names only FULL and LIGHT.
    ''' </summary>
    Public Const GRFINGER_FULL As Integer = 1
    Public Const GRFINGER_LIGHT As Integer = 2
    Public Const GRFINGER_FREE As Integer = 3
#End Region

#Region "Declarações de API"

    ''' <summary>
    ''' StdCall matches the decorated export names below, where the number after @ is the byte size
    ''' of the arguments, e.g. _GrCapStartCapture@12 for three 4-byte arguments.
    ''' </summary>
    <UnmanagedFunctionPointer(CallingConvention.StdCall)> _
    Public Delegate Sub GRCAP_STATUS_EVENT_PROC(ByVal idSensor As String, ByVal evt As Integer)

    <UnmanagedFunctionPointer(CallingConvention.StdCall)> _
    Public Delegate Sub GRCAP_FINGER_EVENT_PROC(ByVal idSensor As String, ByVal evt As Integer)

    <UnmanagedFunctionPointer(CallingConvention.StdCall)> _
    Public Delegate Sub GRCAP_IMAGE_EVENT_PROC(ByVal idSensor As String, ByVal width As Integer, ByVal height As Integer, ByVal rawImage As IntPtr, ByVal res As Integer)

    ''' <summary>
    ''' These fields hold the delegates handed to native code; the runtime may collect a delegate
    ''' that nothing managed references while the library can still call it, so they live as long as
    ''' this object.
    ''' </summary>
    Private dlgSTATUS As GRCAP_STATUS_EVENT_PROC
    Private dlgFINGER As GRCAP_FINGER_EVENT_PROC
    Private dlgIMAGE As GRCAP_IMAGE_EVENT_PROC

    ''' <summary>
    ''' Declarations with a leading underscore take raw pointers; the private functions of the same
    ''' name below wrap them with byte-array marshalling.
    ''' </summary>
    Private Declare Function _CapInitialize Lib "grfinger.dll" Alias "_GrCapInitialize@4" (ByVal StatusEventHandler As GRCAP_STATUS_EVENT_PROC) As Integer
    Private Declare Function CapStartCapture Lib "grfinger.dll" Alias "_GrCapStartCapture@12" (ByVal idSensor As String, ByVal FingerEventHandler As GRCAP_FINGER_EVENT_PROC, ByVal ImageEventHandler As GRCAP_IMAGE_EVENT_PROC) As Integer
    Private Declare Function _BiometricDisplay Lib "grfinger.dll" Alias "_GrBiometricDisplay@32" (ByVal tptQuery As Integer, ByVal rawImage As Integer, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByVal hdc As Integer, ByRef handle As Integer, ByVal matchContext As Integer) As Integer
    Private Declare Function _Extract Lib "grfinger.dll" Alias "_GrExtract@28" (ByVal rawimage As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByVal tpt As IntPtr, ByRef tptSize As Integer, ByVal context As Integer) As Integer
    Private Declare Function _Verify Lib "grfinger.dll" Alias "_GrVerify@16" (ByVal queryTemplate As IntPtr, ByVal referenceTemplate As IntPtr, ByRef verifyScore As Integer, ByVal context As Integer) As Integer
    Private Declare Function _IdentifyPrepare Lib "grfinger.dll" Alias "_GrIdentifyPrepare@8" (ByVal templateQuery As IntPtr, ByVal context As Integer) As Integer
    Private Declare Function _Identify Lib "grfinger.dll" Alias "_GrIdentify@12" (ByVal templateReference As IntPtr, ByRef identifyScore As Integer, ByVal context As Integer) As Integer

    Private Declare Function CapFinalize Lib "grfinger.dll" Alias "_GrCapFinalize@0" () As Integer
    Private Declare Function CapStopCapture Lib "grfinger.dll" Alias "_GrCapStopCapture@4" (ByVal idSensor As String) As Integer
    Private Declare Function CapSaveRawImageToFile Lib "grfinger.dll" Alias "_GrCapSaveRawImageToFile@20" (ByVal rawImage As Integer, ByVal width As Integer, ByVal height As Integer, ByRef fileName As String, ByVal imageFormat As Integer) As Integer
    Private Declare Function CapLoadImageFromFile Lib "grfinger.dll" Alias "_GrCapLoadImageFromFile@8" (ByRef fileName As String, ByVal res As Integer) As Integer
    Private Declare Function CapRawImageToHandle Lib "grfinger.dll" Alias "_GrCapRawImageToHandle@20" (ByVal rawImage As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal hdc As Integer, ByRef handle As IntPtr) As Integer
    Private Declare Function GrInitialize Lib "grfinger.dll" Alias "_GrInitialize@0" () As Integer
    Private Declare Function GrFinalize Lib "grfinger.dll" Alias "_GrFinalize@0" () As Integer
    Private Declare Function CreateContext Lib "grfinger.dll" Alias "_GrCreateContext@4" (ByRef contextId As Integer) As Integer
    Private Declare Function DestroyContext Lib "grfinger.dll" Alias "_GrDestroyContext@4" (ByVal contextId As Integer) As Integer
    Private Declare Function SetIdentifyParameters Lib "grfinger.dll" Alias "_GrSetIdentifyParameters@12" (ByVal identifyThreshold As Integer, ByVal identifyRotationTolerance As Integer, ByVal context As Integer) As Integer
    Private Declare Function SetVerifyParameters Lib "grfinger.dll" Alias "_GrSetVerifyParameters@12" (ByVal verifyThreshold As Integer, ByVal verifyRotationTolerance As Integer, ByVal context As Integer) As Integer
    Private Declare Function GetIdentifyParameters Lib "grfinger.dll" Alias "_GrGetIdentifyParameters@12" (ByRef identifyThreshold As Integer, ByRef identifyRotationTolerance As Integer, ByVal context As Integer) As Integer
    Private Declare Function GetVerifyParameters Lib "grfinger.dll" Alias "_GrGetVerifyParameters@12" (ByRef verifyThreshold As Integer, ByRef verifyRotationTolerance As Integer, ByVal context As Integer) As Integer
    Private Declare Function SetBiometricDisplayColors Lib "grfinger.dll" Alias "_GrSetBiometricDisplayColors@24" (ByVal minutiaeColor As Integer, ByVal minutiaeMatchedColor As Integer, ByVal segmentColor As Integer, ByVal segmentMatchedColor As Integer, ByVal directionColor As Integer, ByVal directionMatchedColor As Integer) As Integer
    Private Declare Function GetGrFingerVersion Lib "grfinger.dll" Alias "_GrGetGrFingerVersion@8" (ByRef majorRelease As Byte, ByRef minorRelease As Byte) As Integer

    ''' <summary>
    ''' GetDC(0) gives the screen's device context, which ProcessaImagem lends to the bitmap
    ''' conversion and then hands back with ReleaseDC.
    ''' </summary>
    Private Declare Function GetDC Lib "user32" (ByVal hwnd As Integer) As Integer
    Private Declare Function ReleaseDC Lib "user32" (ByVal hwnd As Integer, ByVal hdc As Integer) As Integer

    ''' <summary>
    ''' Copies size bytes starting at a native address into a new managed array; a size of 0 yields
    ''' an empty array and copies nothing.
    ''' </summary>
    Private Function PointerToByteArray(ByVal pointer As Integer, ByVal size As Integer) As Byte()
        Dim p As IntPtr = New IntPtr(pointer)
        Dim ByteArray(size - 1) As Byte

        Marshal.Copy(p, ByteArray, 0, size)

        Return ByteArray
    End Function

    Private Function ByteArrayToPointer(ByRef array As Byte()) As IntPtr
        ' The buffer comes from StringToHGlobalAuto(Space(n)), which gives at least n bytes (2n+2
        ' when Auto means Unicode, e.g. 16 template bytes get 34). Callers must free it with
        ' Marshal.FreeHGlobal. Pointers are carried as IntPtr, so a 64-bit process keeps them whole.
        Dim p As IntPtr = Marshal.StringToHGlobalAuto(Space(array.Length))

        Marshal.Copy(array, 0, p, array.Length)

        Return p
    End Function

    ''' <summary>
    ''' Wrappers of this shape copy the managed bytes into a temporary native buffer, make the
    ''' native call, then free the buffer, so the buffer exists only for the duration of the call.
    ''' </summary>
    Private Function CapSaveRawImageToFile(ByVal rawImage() As Byte, ByVal width As Integer, ByVal height As Integer, ByVal fileName As String, ByVal imageFormat As Integer) As Integer
        Dim pRawImage As Integer = ByteArrayToPointer(rawImage)
        Dim ret As Integer = CapSaveRawImageToFile(pRawImage, width, height, fileName, imageFormat)
        Dim p As IntPtr = New IntPtr(pRawImage)

        Marshal.FreeHGlobal(p)

        Return ret
    End Function

    ''' <summary>
    ''' Same copy, call and free pattern; handle receives the bitmap handle that the native call
    ''' creates.
    ''' </summary>
    Private Function CapRawImageToHandle(ByVal rawImage() As Byte, ByVal width As Integer, ByVal height As Integer, ByVal hdc As Integer, ByRef handle As Integer) As Integer
        Dim pRawImage As Integer = ByteArrayToPointer(rawImage)
        Dim ret As Integer = CapRawImageToHandle(pRawImage, width, height, hdc, handle)
        Dim p As IntPtr = New IntPtr(pRawImage)

        Marshal.FreeHGlobal(p)

        Return ret
    End Function

    ''' <summary>
    ''' Byte-array form of Extract: copies the raw image to native memory, delegates to the IntPtr
    ''' overload and frees the copy afterwards.
    ''' </summary>
    Private Overloads Function Extract(ByRef rawimage() As Byte, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByRef tpt() As Byte, ByRef tptSize As Integer, ByVal context As Integer) As Integer
        Dim pRawImage As Integer = ByteArrayToPointer(rawimage)
        Dim ret As Integer = Extract(pRawImage, width, height, res, tpt, tptSize, context)
        Dim p As IntPtr = New IntPtr(pRawImage)

        Marshal.FreeHGlobal(p)

        Return ret
    End Function

    ''' <summary>
    ''' tptSize is in/out: the caller passes the capacity of tpt and the native call overwrites it
    ''' with the template's real length. The scratch buffer is sized from tpt.Length, so a
    ''' 10000-byte tpt gets at least 10000 native bytes.
    ''' </summary>
    Private Overloads Function Extract(ByRef rawimage As IntPtr, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByRef tpt() As Byte, ByRef tptSize As Integer, ByVal context As Integer) As Integer
        Dim pTpt As IntPtr = Marshal.StringToHGlobalAuto(Space(tpt.Length))
        Dim ret As Integer = _Extract(rawimage, width, height, res, pTpt, tptSize, context)

        ' Only a non-negative result means a template was written; with tptSize 1200 the first
        ' 1200 bytes of tpt are overwritten and the rest keep their old contents, while on error
        ' tpt is left untouched.
        If (ret >= 0) Then
            Marshal.Copy(pTpt, tpt, 0, tptSize)
        End If

        Marshal.FreeHGlobal(pTpt)

        Return ret
    End Function

    ''' <summary>
    ''' queryTemplate is the fresh sample and referenceTemplate the stored one; both are copied to
    ''' native buffers that are freed after the call, and the similarity lands in verifyScore.
    ''' </summary>
    Private Function Verify(ByRef queryTemplate() As Byte, ByRef referenceTemplate() As Byte, ByRef verifyScore As Integer, ByVal context As Integer) As Integer
        Dim pQueryTemplate As IntPtr = ByteArrayToPointer(queryTemplate)
        Dim pReferenceTemplate As IntPtr = ByteArrayToPointer(referenceTemplate)
        Dim ret As Integer = _Verify(pQueryTemplate, pReferenceTemplate, verifyScore, context)

        Marshal.FreeHGlobal(pQueryTemplate)
        Marshal.FreeHGlobal(pReferenceTemplate)

        Return ret
    End Function

    ''' <summary>
    ''' Loads the query template into the given context; Identify calls on the same context then
    ''' compare references against it, so this must run first.
    ''' </summary>
    Private Function IdentifyPrepare(ByRef templateQuery() As Byte, ByVal context As Integer) As Integer
        Dim pTemplateQuery As IntPtr = ByteArrayToPointer(templateQuery)
        Dim ret As Integer = _IdentifyPrepare(pTemplateQuery, context)

        Marshal.FreeHGlobal(pTemplateQuery)

        Return ret
    End Function

    ''' <summary>
    ''' Compares one stored template with the query prepared by IdentifyPrepare in the same context,
    ''' returning GR_MATCH, GR_NOT_MATCH or an error, with the similarity in identifyScore.
    ''' </summary>
    Private Function Identify(ByRef templateReference() As Byte, ByRef identifyScore As Integer, ByVal context As Integer) As Integer
        Dim pTemplateReference As IntPtr = ByteArrayToPointer(templateReference)
        Dim ret As Integer = _Identify(pTemplateReference, identifyScore, context)

        Marshal.FreeHGlobal(pTemplateReference)

        Return ret
    End Function

    ''' <summary>
    ''' Draws the template's features over an image that is already in native memory; rawImage here
    ''' is an address.
    ''' </summary>
    Private Overloads Function BiometricDisplay(ByRef tptQuery() As Byte, ByVal rawImage As Integer, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByVal hdc As Integer, ByRef handle As Integer, ByVal matchContext As Integer) As Integer
        Dim pTptQuery As Integer = ByteArrayToPointer(tptQuery)
        Dim ret As Integer = _BiometricDisplay(pTptQuery, rawImage, width, height, res, hdc, handle, matchContext)
        Dim p As IntPtr = New IntPtr(pTptQuery)

        Marshal.FreeHGlobal(p)

        Return ret
    End Function

    ''' <summary>
    ''' Copies the managed raw image out first and then uses the address overload, so both the image
    ''' buffer and the template buffer exist only for the native call.
    ''' </summary>
    Private Overloads Function BiometricDisplay(ByRef tptQuery() As Byte, ByRef rawImage() As Byte, ByVal width As Integer, ByVal height As Integer, ByVal res As Integer, ByVal hdc As Integer, ByRef handle As Integer, ByVal matchContext As Integer) As Integer
        Dim pRawImage As Integer = ByteArrayToPointer(rawImage)
        Dim ret As Integer = BiometricDisplay(tptQuery, pRawImage, width, height, res, hdc, handle, matchContext)
        Dim p As IntPtr = New IntPtr(pRawImage)

        Marshal.FreeHGlobal(p)

        Return ret
    End Function
#End Region

#Region "Eventos"
    ''' <summary>
    ''' These events are raised from native callbacks or from the image worker thread, and
    ''' RaiseEvent runs handlers synchronously on that thread, so handlers that touch UI have to
    ''' marshal their work themselves.
    ''' </summary>
    Public Event StatusScanner(ByVal IDScanner As String, ByVal Status As TipoStatusScanner)
    Public Event HouveErro(ByVal Descricao As String)
    Public Event DigitalPronta(ByVal IDScanner As String)
#End Region

#Region "Variáveis privadas"
    Private meus_leitores(0) As String
    ''' <summary>
    ''' Written by ProcessaImagem and returned as-is by DigitalCapturada.
    ''' </summary>
    Private mDIGITAL As Digital
    ''' <summary>
    ''' When True, ProcessaImagem builds the bitmap even if DesativarImagens is set.
    ''' </summary>
    Private mCadastrando As Boolean
    Private mDESATIVAR_IMAGEM As Boolean
    ''' <summary>
    ''' Candidate templates scanned by Identificar; Nothing until InformaTabelaDigitais runs.
    ''' </summary>
    Private dtDIGITAIS As DataTable
#End Region

#Region "Classe interna privada"
    ''' <summary>
    ''' Bundles the image callback's arguments because Thread.Start passes a single Object to
    ''' ProcessaImagem.
    ''' </summary>
    Private Class ParamProcessaImagem
        Public idSensor As String
        Public width As Integer
        Public height As Integer
        Public rawImage As IntPtr
        Public res As Integer
    End Class
#End Region

#Region "Propriedades"
    Public Property Cadastro() As Boolean
        Get
            Return mCadastrando
        End Get
        Set(ByVal value As Boolean)
            mCadastrando = value
        End Set
    End Property

    ''' <summary>
    ''' True se a imagem da digital não deve ser carregada ao pegar uma digital. False se deve carregar
    ''' a imagem.
    ''' </summary>
    Public Property DesativarImagens() As Boolean
        Get
            Return mDESATIVAR_IMAGEM
        End Get
        Set(ByVal value As Boolean)
            mDESATIVAR_IMAGEM = value
        End Set
    End Property

#End Region

    Public Sub New()
        ' The status and finger callbacks share EventoScanner because both deliver an integer
        ' event code for a sensor; their codes do not overlap (20/21 versus 10/11).
        dlgSTATUS = New GRCAP_STATUS_EVENT_PROC(AddressOf EventoScanner)
        dlgFINGER = New GRCAP_FINGER_EVENT_PROC(AddressOf EventoScanner)
        dlgIMAGE = New GRCAP_IMAGE_EVENT_PROC(AddressOf EventoImagemRecebida)
    End Sub

    ''' <summary>
    ''' Returns the field itself, so its contents reflect whatever the latest image worker wrote.
    ''' </summary>
    Public Function DigitalCapturada() As Digital
        Return mDIGITAL
    End Function

    Public Function Inicializa() As Integer
        Return GrInitialize()
    End Function

    Public Function Finaliza() As Integer
        ' The capture layer is shut down before the core library it relies on.
        CapturaFinalizar()

        Return GrFinalize()
    End Function

    Public Function CapturaFinalizar() As Integer
        Return CapFinalize()
    End Function

    Public Function CapturaParar(ByVal IDSensor As String) As Integer
        Return CapStopCapture(IDSensor)
    End Function

    Public Function CapturaInicializar() As Integer
        Dim ret As Integer

        ' Only the status handler is registered here; capture itself starts per sensor when
        ' EventoScanner sees GR_PLUG.
        ret = _CapInitialize(dlgSTATUS)

        Return ret
    End Function

    ''' <summary>
    ''' Paramètros possíveis para o Threshold:
    ''' GR_MIN_THRESHOLD se o erro mais importante for o FAR
    ''' GR_MAX_THRESHOLD se o erro mais importante for o FRR
    ''' 80 é o threshold padrão
    ''' </summary>
    ''' <param name="Threshold">Pode variar de 0 a GR_MAX_THRESHOLD</param>
    ''' <param name="Rotacao">Na maioria dos casos deve ficar entre 60 e 100; pode variar de 0 a 180; Default: 60</param>
    Public Function ParametrosIdentificacao(ByVal Threshold As Integer, ByVal Rotacao As Integer) As Integer
        ' Applies to context 0, the one Identificar passes.
        Return SetIdentifyParameters(Threshold, Rotacao, GR_DEFAULT_CONTEXT)
    End Function

    ''' <summary>
    ''' Paramètros possíveis para o Threshold:
    ''' GR_MIN_THRESHOLD se o erro mais importante for o FAR
    ''' GR_MAX_THRESHOLD se o erro mais importante for o FRR
    ''' 80 é o threshold padrão
    ''' </summary>
    ''' <param name="Threshold">Pode variar de 0 a GR_MAX_THRESHOLD e não pode ser maior que o threshold da Identificação.</param>
    ''' <param name="Rotacao">Na maioria dos casos deve ficar entre 60 e 100; pode variar de 0 a 180; Default: 60</param>
    Public Function ParametrosVerificacao(ByVal Threshold As Integer, ByVal Rotacao As Integer) As Integer
        ' Applies to context 0, the one CompararDigitais passes.
        Return SetVerifyParameters(Threshold, Rotacao, GR_DEFAULT_CONTEXT)
    End Function

    Public Function RetornaVersao() As String
        Dim majorDLLVersion As Byte = 0
        Dim minorDLLVersion As Byte = 0
        Dim licenseType As Integer
        Dim strLicenseType As String = ""
        Dim builder As New StringBuilder

        ' The return value is the license type, not a status, while the two version bytes come
        ' back by reference; with major 4, minor 2 and a return of 1 the text reads "Versão da
        ' DLL: 4.2 - Tipo da Licença: 'FULL'.".
        licenseType = GetGrFingerVersion(majorDLLVersion, minorDLLVersion)

        If (licenseType = GRFINGER_FULL) Then
            strLicenseType = "FULL"
        End If
        ' GRFINGER_FREE or any other value leaves the license name empty, which gives '' in the
        ' text.
        If (licenseType = GRFINGER_LIGHT) Then
            strLicenseType = "LIGHT"
        End If

        With builder
            .Append("Versão da DLL: ")
            .Append(majorDLLVersion)
            .Append(".")
            .Append(minorDLLVersion)
            .Append(" - ")
            .Append("Tipo da Licença: '")
            .Append(strLicenseType)
            .Append("'.")
        End With

        Return builder.ToString()
    End Function

    Public Function RetornaDescricaoErro(ByVal NumeroErro As Integer) As String
        Dim msgERRO As String = ""
        ' Codes without a case, such as GR_ERROR_ERROR, GR_ERROR_NOT_ENOUGH_SPACE or any
        ' non-negative value, fall through to the generic text.
        Select Case NumeroErro
            Case GR_ERROR_INITIALIZE_FAIL
                msgERRO = "Falha ao inicializar Leitor."
            Case GR_ERROR_NOT_INITIALIZED
                msgERRO = "A biblioteca GrFingerX não foi inicializada. "
            Case GR_ERROR_FAIL_LICENSE_READ
                msgERRO = "Licença não encontrada. Consulte suporte para solução de problemas."
            Case GR_ERROR_NO_VALID_LICENSE
                msgERRO = "Número da licença não é válida. Consulte suporte para solução de problemas."
            Case GR_ERROR_NULL_ARGUMENT
                msgERRO = "O parametro obteve um valor nulo."
            Case GR_ERROR_FAIL
                msgERRO = "Falha ao criar o objeto GDI."
            Case GR_ERROR_ALLOC
                msgERRO = "Falha ao criar um contexto. Não pode alocar na memória."
            Case GR_ERROR_PARAMETERS
                msgERRO = "Um ou mais parâmetros foram excedidos."
            Case GR_ERROR_WRONG_USE
                msgERRO = "Esta função não pode ser realizada agora."
            Case GR_ERROR_EXTRACT
                msgERRO = "Falha ao extrair Digital."
            Case GR_ERROR_SIZE_OFF_RANGE
                msgERRO = "Imagem muito grande ou muito pequena."
            Case GR_ERROR_RES_OFF_RANGE
                msgERRO = "Imagem contém uma resolução muito grande ou pequena."
            Case GR_ERROR_CONTEXT_NOT_CREATED
                msgERRO = "O Contexto não pode ser criado."
            Case GR_ERROR_INVALID_CONTEXT
                msgERRO = "O Contexto não existe."
            Case GR_ERROR_CONNECT_SENSOR
                msgERRO = "Erro ao estabelecar conexão com o sensor."
            Case GR_ERROR_CAPTURING
                msgERRO = "Erro durante captura do sensor."
            Case GR_ERROR_CANCEL_CAPTURING
                msgERRO = "Erro ao parar a captura do sensor."
            Case GR_ERROR_INVALID_ID_SENSOR
                msgERRO = "O idSensor é inválido."
            Case GR_ERROR_SENSOR_NOT_CAPTURING
                msgERRO = "O sensor não está capturando."
            Case GR_ERROR_INVALID_EXT
                msgERRO = "O arquivo tem uma extensão inválida."
            Case GR_ERROR_INVALID_FILENAME
                msgERRO = "O nome do arquivo é inválido."
            Case GR_ERROR_INVALID_FILETYPE
                msgERRO = "O tipo de arquivo é inválido."
            Case GR_ERROR_SENSOR
                msgERRO = "Sensor gerou erros."
            Case Else
                msgERRO = "Sem descrição definida."
        End Select

        Return msgERRO
    End Function

#Region "Métodos para criação de template"

    Public Function CompararDigitais(ByVal d1 As Digital, ByVal d2 As Digital) As Boolean
        Dim ret As Integer
        Dim score As Integer

        ' d1 is the query and d2 the reference; the score is computed but not returned.
        ret = Verify(d1.Template, d2.Template, score, GR_DEFAULT_CONTEXT)

        If (ret = GR_MATCH) Then
            Return True
        End If

        If (ret = GR_NOT_MATCH) Then
            Return False
        End If

        ' Any other result is a negative error code; it is reported through HouveErro and the
        ' caller still gets False, so a failure looks like a non-match unless the event is
        ' handled.
        RaiseEvent HouveErro(RetornaDescricaoErro(ret))

        Return False
    End Function

    'Evento
    Private Sub EventoScanner(ByVal idScanner As String, ByVal evt As Integer)
        ' tipo_evento starts at the enum's default value, so GR_IMAGE or an unknown code still
        ' raises StatusScanner with that default.
        Dim tipo_evento As TipoStatusScanner
        If (evt = GR_PLUG) Then
            ' Starting capture here is what connects the finger and image delegates to this
            ' sensor; without a plug event no images arrive.
            CapStartCapture(idScanner, dlgFINGER, dlgIMAGE)

            tipo_evento = TipoStatusScanner.Plugado
        ElseIf (evt = GR_UNPLUG) Then
            ' Unplug stops capture for that sensor ID only, before the status is reported.
            CapturaParar(idScanner)

            tipo_evento = TipoStatusScanner.Desplugado
        ElseIf (evt = GR_FINGER_DOWN) Then
            tipo_evento = TipoStatusScanner.DedoColocado
        ElseIf (evt = GR_FINGER_UP) Then
            tipo_evento = TipoStatusScanner.DedoRemovido
        ElseIf (evt = GR_IMAGE) Then
            'Não faz nada.
        End If


        RaiseEvent StatusScanner(idScanner, tipo_evento)
    End Sub

    'Evento
    Private Sub EventoCaptura(ByVal idScanner As String, ByVal evt As Integer)
        ' Forwards to EventoScanner, so an event received here is handled exactly like one from
        ' the status callback.
        EventoScanner(idScanner, evt)
    End Sub

    ''' <summary>
    ''' Runs inside the native callback and returns as soon as a worker thread starts, so extraction
    ''' happens on that worker; the rawImage address is passed along as-is and read later by the
    ''' worker.
    ''' </summary>
    Private Sub EventoImagemRecebida(ByVal idSensor As String, ByVal width As Integer, ByVal height As Integer, ByVal rawImage As IntPtr, ByVal res As Integer)
        Dim params As ParamProcessaImagem = New ParamProcessaImagem()

        params.idSensor = idSensor
        params.width = width
        params.height = height
        params.rawImage = rawImage
        params.res = res

        With New Threading.Thread(AddressOf ProcessaImagem)
            .Start(params)
        End With
    End Sub

    Private Sub ProcessaImagem(ByVal obj As Object)
        Dim params As ParamProcessaImagem = DirectCast(obj, ParamProcessaImagem)

        mDIGITAL.Altura = params.height
        mDIGITAL.Largura = params.width

        'Se não mandou desativar digitais ou está cadastrando usuário converte digital em imagem
        If (Not mDESATIVAR_IMAGEM Or mCadastrando) Then
            Dim handle As IntPtr

            'Armazena a imagem na digital
            Dim hdc As Integer = GetDC(0)
            ' The native call creates a GDI bitmap from the raw pixels using the screen DC;
            ' Image.FromHbitmap then makes a managed bitmap from that handle, and a zero handle
            ' leaves Imagem as Nothing.
            CapRawImageToHandle(params.rawImage, params.width, params.height, hdc, handle)

            If (handle <> IntPtr.Zero) Then
                mDIGITAL.Imagem = Image.FromHbitmap(handle)
            Else
                mDIGITAL.Imagem = Nothing
            End If
            ' The screen DC is handed back on every path through this block, including a failed
            ' conversion.
            ReleaseDC(0, hdc)
        End If

        ' tptSize starts at the buffer's capacity because Extract treats it as in/out, and it
        ' comes back as the template's real length.
        Dim tptSize As Integer = GR_MAX_SIZE_TEMPLATE
        Dim tpt(GR_MAX_SIZE_TEMPLATE - 1) As Byte
        'Extrai template
        Dim ret As Integer = Extract(params.rawImage, params.width, params.height, params.res, tpt, tptSize, GR_DEFAULT_CONTEXT)

        ' On failure the template is cleared, quality is set to bad and DigitalPronta is not
        ' raised, so listeners see only HouveErro.
        If (ret < GR_OK) Then
            RaiseEvent HouveErro(RetornaDescricaoErro(ret))

            tptSize = 0
            mDIGITAL.Qualidade = GR_BAD_QUALITY
            mDIGITAL.Template = Nothing
        Else
            ' The template array is cut to the reported length, e.g. a 10000-byte scratch buffer
            ' and a tptSize of 1200 give a 1200-byte Template.
            ReDim mDIGITAL.Template(tptSize - 1)
            Array.Copy(tpt, mDIGITAL.Template, tptSize)

            ' A non-negative Extract result is the quality itself, so a ret of 1 becomes
            ' GR_MEDIUM_QUALITY; a 0 still counts as success and raises DigitalPronta with bad
            ' quality.
            If (ret = GR_BAD_QUALITY) Then  'Qualidade ruim, não chama Tela de Processo OK
                mDIGITAL.Qualidade = GR_BAD_QUALITY
            ElseIf (ret = GR_MEDIUM_QUALITY) Then  'Qualidade média
                mDIGITAL.Qualidade = GR_MEDIUM_QUALITY
            ElseIf (ret = GR_HIGH_QUALITY) Then  'Qualidade boa
                mDIGITAL.Qualidade = GR_HIGH_QUALITY
            End If

            RaiseEvent DigitalPronta(params.idSensor)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Deve ser chamado antes de começar a identificar digitais.
    ''' </summary>
    ''' <param name="dt">dt tem de conter campos: template, dedo, cod_template, cod_usuario e qualidade</param>
    Public Sub InformaTabelaDigitais(ByRef dt As DataTable)
        ' The table is kept by reference, so any rows added or removed later are what Identificar
        ' scans.
        dtDIGITAIS = dt
    End Sub

    Public Function Identificar(ByVal proc_template As Digital) As RespostaIdentificacao
        Dim res As RespostaIdentificacao = New RespostaIdentificacao()

        ' A sample with no template, a missing table or a failed prepare returns the result object
        ' as it was constructed.
        If (proc_template.Template Is Nothing) Then
            Return res
        End If

        If (dtDIGITAIS Is Nothing) Then
            Return res
        End If

        ' The query is prepared once in context 0, and each stored row is then compared against it
        ' in the loop.
        Dim ret As Integer = IdentifyPrepare(proc_template.Template, GR_DEFAULT_CONTEXT)
        Dim score As Integer
        Dim template() As Byte
        If (ret < GR_OK) Then
            RaiseEvent HouveErro(RetornaDescricaoErro(ret))

            Return res
        End If

        ' Rows are checked in table order and the loop stops at the first GR_MATCH, so the result
        ' is the first row over the threshold, not the highest score; negative Identify results
        ' are skipped without any event.
        For i As Integer = 0 To dtDIGITAIS.Rows.Count - 1
            ' The template column must hold a Byte array; CType throws on DBNull or any other
            ' type, and the exception leaves this method.
            template = CType(dtDIGITAIS.Rows(i)("template"), Byte())
            ret = Identify(template, score, GR_DEFAULT_CONTEXT)

            If (ret = GR_MATCH) Then
                res.Localizado = True
                res.Semelhanca = score
                res.Dedo = CInt(dtDIGITAIS.Rows(i)("dedo"))
                res.IDRegistro = CInt(dtDIGITAIS.Rows(i)("cod_template"))
                ' These fields come from the matched row, and score is that row's similarity.
                res.NIdentificador = CStr(dtDIGITAIS.Rows(i)("cod_usuario"))
                res.QualidadeRegistro = CInt(dtDIGITAIS.Rows(i)("qualidade"))
                Exit For
            End If
        Next

        Return res
    End Function
End Class
