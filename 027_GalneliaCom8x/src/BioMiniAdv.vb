' Drives a fingerprint scanner through the native BioMiniAdv.dll, which is loaded at run time and
' bound to typed Cdecl delegates. CapturarPrimeiraBiometria loads the library, opens the device,
' clears its buffer, sets the LED, captures, downloads a 256x288 image and extracts a template. On
' success the device is left open, so CapturarSegundaBiometria must come next. It captures again,
' extracts a template, stores it at index 1, returns its first 384 bytes and then closes the
' device. All steps share m_dadosBiometria, the template buffers and the module handle, and the
' first failing step records its message there.
Imports System.Runtime.InteropServices
Imports System.IO

Public Class BioMiniAdv
  
  Private Const IMAGEM_X As Integer = 256
  Private Const IMAGEM_Y As Integer = 288
  ''' <summary>
  ''' Equals IMAGEM_X * IMAGEM_Y, one byte per pixel (256 * 288 = 73728).
  ''' </summary>
  Private Const TAMANHO_IMAGEM As Integer = 73728
  ''' <summary>
  ''' 1078 header bytes plus 73728 pixel bytes, minus one; VB arrays declared with this bound hold
  ''' 74806 elements.
  ''' </summary>
  Private Const TAMANHO_IMGBMP As Integer = 74805

  Private Const TAMANHO_TEMPLATE As UInteger = 768
  Private Const TAMANHO_TEMPLATE_VALIDO As UInteger = 384
  ''' <summary>
  ''' Declared with an upper bound, so it holds 769 bytes. ExtrairTemplate writes into it, and
  ''' ArmazenarTemplate writes into it again and reads it back.
  ''' </summary>
  Private m_bufferTemplate(TAMANHO_TEMPLATE) As Byte
  ''' <summary>
  ''' Passed ByRef to the DLL, so each extract or store call can overwrite it with the length the
  ''' DLL reports.
  ''' </summary>
  Private m_bufferTemplateTamanho As UInteger = TAMANHO_TEMPLATE
  Private m_bufferImagem(TAMANHO_IMGBMP) As Byte
  Private m_bufferImagemTamanho As UInteger

  ''' <summary>
  ''' Result object for the current capture; CapturarPrimeiraBiometria replaces it and
  ''' CapturarSegundaBiometria keeps filling the same instance.
  ''' </summary>
  Private m_dadosBiometria As Comunicacao8x.TemplateScanner

  ''' <summary>
  ''' DLL calls are compared to these values. Most steps treat anything other than 0 as success, but
  ''' ObterImagemBiometria and ArmazenarTemplate accept only exactly 1.
  ''' </summary>
  Private Enum ResultadoComunicacao As Integer
    Ok = 1
    Erro = 0
  End Enum

  ''' <summary>
  ''' Module handle from LoadLibrary; IntPtr.Zero means loading failed. FinalizarHamster frees it,
  ''' and the delegates below then point into an unloaded module until CapturarPrimeiraBiometria
  ''' loads it again.
  ''' </summary>
  Private m_ponteiroDll As IntPtr
  Private m_bioMini_init As bioMini_init
  Private m_bioMini_uninit As bioMini_uninit
  Private m_bioMini_clearCaptureImageBuffer As bioMini_clearCaptureImageBuffer
  Private m_bioMini_captureImage As bioMini_captureImage
  Private m_bioMini_downloadImage As bioMini_downloadImage
  Private m_bioMini_extractTemplate As bioMini_extractTemplate
  Private m_bioMini_storeTemplate As bioMini_storeTemplate
  Private m_bioMini_getLastError As bioMini_getLastError
  Private m_bioMini_setLedLight As bioMini_setLedLight

  Private ReadOnly Property DllCarregada As Boolean
    Get
      Return m_ponteiroDll <> IntPtr.Zero
    End Get
  End Property

  <DllImport("kernel32.dll")>
  Private Shared Function LoadLibrary(nomeDllParaCarregar As String) As IntPtr
  End Function

  <DllImport("kernel32.dll")>
  Private Shared Function GetProcAddress(hModule As IntPtr, nomeFuncao As String) As IntPtr
  End Function

  <DllImport("kernel32.dll")>
  Private Shared Function FreeLibrary(hModule As IntPtr) As Boolean
  End Function

  Private Sub CarregarDll()

    m_ponteiroDll = LoadLibrary("BioMiniAdv.dll")

  End Sub

  Private Sub CarregarFuncoes()

    ' Each export is looked up by its exact name and wrapped in the matching delegate type
    ' declared at the end of the class, so the signatures there must match the native functions.
    m_bioMini_init = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_init"), GetType(bioMini_init)), bioMini_init)
    m_bioMini_uninit = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_uninit"), GetType(bioMini_uninit)), bioMini_uninit)
    m_bioMini_clearCaptureImageBuffer = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_clearCaptureImageBuffer"), GetType(bioMini_clearCaptureImageBuffer)), bioMini_clearCaptureImageBuffer)
    m_bioMini_captureImage = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_captureImage"), GetType(bioMini_captureImage)), bioMini_captureImage)
    m_bioMini_downloadImage = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_downloadImage"), GetType(bioMini_downloadImage)), bioMini_downloadImage)
    m_bioMini_extractTemplate = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_extractTemplate"), GetType(bioMini_extractTemplate)), bioMini_extractTemplate)
    m_bioMini_storeTemplate = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_storeTemplate"), GetType(bioMini_storeTemplate)), bioMini_storeTemplate)
    m_bioMini_getLastError = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_getLastError"), GetType(bioMini_getLastError)), bioMini_getLastError)
    m_bioMini_setLedLight = DirectCast(Marshal.GetDelegateForFunctionPointer(GetProcAddress(m_ponteiroDll, "bioMini_setLedLight"), GetType(bioMini_setLedLight)), bioMini_setLedLight)

  End Sub

  Private Sub ObterUltimoErro()

    ' The 256-character capacity is also passed to the DLL as the maximum message length.
    Dim ultimoErroDll As New Text.StringBuilder With {.Capacity = IMAGEM_X}
    m_bioMini_getLastError.Invoke(ultimoErroDll, CUInt(ultimoErroDll.Capacity)).ToString()

    ' Converting the message and setting Falha here is how every failing step reports its error to
    ' the caller.
    m_dadosBiometria.MensagemFalha = RetornarMensagemErro(ultimoErroDll.ToString())
    m_dadosBiometria.Falha = True

  End Sub

  Private Function RetornarMensagemErro(erro As String) As String

    ' The DLL text is treated as "|"-separated fields, and the second field holds the numeric code
    ' matched below. Codes not listed keep the whole raw text in the message.
    Dim erroSplit As String() = erro.Split("|"c)
    Dim mensagemErro As String = Nothing

    Select Case erroSplit(1)
      Case "262"
        mensagemErro = "Não foi possível inicializar comunicação com o scanner"
      Case "519"
        'Erro no módulo de segurança, entrar em contato com o fabricante
        mensagemErro = "Não foi possível inicializar comunicação com o scanner"
      Case "575"
        'Não foi feito o USBBRIDGE
        mensagemErro = "Não foi possível inicializar comunicação com o scanner"
      Case "619"
        'Erro de GetTemplate
        mensagemErro = "Houve um erro ao capturar a digital"
      Case "668"
        'Erro de comparacao de template
        mensagemErro = "As digitais informadas são diferentes"
      Case "788"
        'Nao foi finalizado o comando anterior
        '488 - 276e = 2, CAPTURE
        '488 - 2622 = 1, CHECKCLOSE
        mensagemErro = "Houve um erro ao capturar a digital"
      Case Else
        mensagemErro = String.Format("Erro não previsto: {0}", erro)
    End Select

    Return mensagemErro

  End Function

  Private Function IniciarHamster() As Integer

    Dim resultado As Integer = m_bioMini_init.Invoke()

    If resultado = ResultadoComunicacao.Erro Then

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    Else

      Return ResultadoComunicacao.Ok

    End If

  End Function

  Private Function FinalizarHamster() As Integer

    ' Both branches free the library after uninit, so any later call needs a fresh
    ' CapturarPrimeiraBiometria.
    Dim resultado As Integer = m_bioMini_uninit.Invoke()

    If resultado = ResultadoComunicacao.Erro Then

      ObterUltimoErro()

      FreeLibrary(m_ponteiroDll)

      Return ResultadoComunicacao.Erro

    Else

      FreeLibrary(m_ponteiroDll)

      Return ResultadoComunicacao.Ok

    End If

  End Function

  Private Function LigarLed() As Integer

    Dim resultado As Integer = m_bioMini_setLedLight.Invoke("1", 0)

    If resultado = ResultadoComunicacao.Erro Then

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    Else

      Return ResultadoComunicacao.Ok

    End If

  End Function

  Private Function ClearCaptureImageBuffer() As Integer

    Dim resultado As Integer = m_bioMini_clearCaptureImageBuffer.Invoke()

    If resultado = ResultadoComunicacao.Erro Then

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    Else

      Return ResultadoComunicacao.Ok

    End If

  End Function

  ''' <summary>
  ''' Builds an 8-bit indexed BMP in memory from raw top-down pixel rows. The 1078-byte header holds
  ''' a 54-byte file/info header and a 256-entry palette.
  ''' </summary>
  Private Function WriteBmpIntoBuffer(imageX As UInteger, imageY As UInteger, input As Byte(), ByRef outputLen As UInteger) As Byte()

    Dim bmpHeader(1077) As Byte    '1078
    Dim output(TAMANHO_IMGBMP) As Byte    ' 74806
    bmpHeader(0) = &H42
    bmpHeader(1) = &H4D
    bmpHeader(2) = &H0
    bmpHeader(3) = &H0
    bmpHeader(4) = &H0
    bmpHeader(5) = &H0
    bmpHeader(6) = &H0
    bmpHeader(7) = &H0
    bmpHeader(8) = &H0
    bmpHeader(9) = &H0
    bmpHeader(10) = &H36
    bmpHeader(11) = &H4
    bmpHeader(12) = &H0
    bmpHeader(13) = &H0
    bmpHeader(14) = &H28
    bmpHeader(15) = &H0
    bmpHeader(16) = &H0
    bmpHeader(17) = &H0
    bmpHeader(18) = &H0
    bmpHeader(19) = &H0
    bmpHeader(20) = &H0
    bmpHeader(21) = &H0
    bmpHeader(22) = &H0
    bmpHeader(23) = &H0
    bmpHeader(24) = &H0
    bmpHeader(25) = &H0
    bmpHeader(26) = &H1
    bmpHeader(27) = &H0
    bmpHeader(28) = &H8
    bmpHeader(29) = &H0
    bmpHeader(30) = &H0
    bmpHeader(31) = &H0
    bmpHeader(32) = &H0
    bmpHeader(33) = &H0
    bmpHeader(34) = &H0
    bmpHeader(35) = &H0
    bmpHeader(36) = &H0
    bmpHeader(37) = &H0
    bmpHeader(38) = &H0
    bmpHeader(39) = &H0
    bmpHeader(40) = &H0
    bmpHeader(41) = &H0
    bmpHeader(42) = &H0
    bmpHeader(43) = &H0
    bmpHeader(44) = &H0
    bmpHeader(45) = &H0
    bmpHeader(46) = &H0
    bmpHeader(47) = &H0
    bmpHeader(48) = &H0
    bmpHeader(49) = &H0
    bmpHeader(50) = &H0
    bmpHeader(51) = &H0
    bmpHeader(52) = &H0
    bmpHeader(53) = &H0


    ' Width and height go in little-endian at offsets 18-21 and 22-25. For example, 256 becomes 00
    ' 01 00 00 and 288 (0x120) becomes 20 01 00 00.
    Dim temp As Long = imageX
    bmpHeader(18) = CByte(temp And &HFF)
    temp = temp >> 8
    bmpHeader(19) = CByte(temp And &HFF)
    temp = temp >> 8
    bmpHeader(20) = CByte(temp And &HFF)
    temp = temp >> 8
    bmpHeader(21) = CByte(temp And &HFF)
    temp = temp >> 8
    temp = imageY
    bmpHeader(22) = CByte(temp And &HFF)
    temp = temp >> 8
    bmpHeader(23) = CByte(temp And &HFF)
    temp = temp >> 8
    bmpHeader(24) = CByte(temp And &HFF)
    temp = temp >> 8
    bmpHeader(25) = CByte(temp And &HFF)
    temp = temp >> 8
    Dim cor As Integer = 0

    ' The loop runs (1077 - 54) / 4 + 1 = 256 times and writes blue, green and red as cor plus a
    ' zero byte, so entry n is the gray level n from 0 to 255.
    For i As Integer = 54 To 1077 Step 4
      bmpHeader(i) = CByte(cor)
      bmpHeader(i + 1) = CByte(cor)
      bmpHeader(i + 2) = CByte(cor)
      bmpHeader(i + 3) = 0
      cor += 1
    Next
    outputLen = 1077
    Array.Copy(bmpHeader, output, bmpHeader.Length)
    ' BMP rows are stored bottom-up, so input row i goes to row imageY-1-i. With 256x288, row 0
    ' lands at 1078 + 287 * 256 = 74550 and row 287 at 1078. outputLen ends at 1077 + 73728 =
    ' 74805.
    For i As Long = 0 To imageY - 1
      Dim offset As Long = (1078 + (imageY - 1 - i) * imageX)
      Array.Copy(input, i * imageX, output, offset, imageX)
      outputLen += imageX
    Next
    Return output

  End Function

  Private Function ObterImagemBiometria() As Integer

    Dim bufferImagem(TAMANHO_IMGBMP) As Byte
    Dim tamanho, tamanhoConvertido As UInteger
    ' The length the DLL returns in tamanho is not used. The buffer is always converted as a fixed
    ' 256x288 image.
    Dim resultado As Integer = m_bioMini_downloadImage.Invoke(bufferImagem, tamanho)
    If resultado = ResultadoComunicacao.Ok Then

      Dim bmpTamanhoConvertido As Byte() = WriteBmpIntoBuffer(IMAGEM_X, IMAGEM_Y, bufferImagem, tamanhoConvertido)
      ' The stream is not disposed, because a GDI+ Image created from a stream needs that stream
      ' for as long as the image is used.
      Dim stream As New MemoryStream(bmpTamanhoConvertido) With {.Position = 0}

      ' Image data validation is on and embedded color management is off.
      m_dadosBiometria.Imagem = Drawing.Image.FromStream(stream, False, True)

      Return ResultadoComunicacao.Ok

    Else

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    End If

  End Function

  Private Function ExtrairTemplate(bufferCaptura As Byte(), ByRef bufferCapturaTamanho As UInteger) As Integer

    ' Writes into the caller's buffer and length by reference. Both callers pass the shared
    ' template fields, so the second extraction overwrites the first.
    Dim resultado As Integer = m_bioMini_extractTemplate.Invoke(bufferCaptura, bufferCapturaTamanho)

    If resultado = ResultadoComunicacao.Erro Then

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    Else

      Return ResultadoComunicacao.Ok

    End If

  End Function

  Private Function ArmazenarTemplate() As Integer

    ' The template is always stored at index 1.
    Dim indice As UShort = 1
    Dim resultado As Integer = m_bioMini_storeTemplate.Invoke(indice, m_bufferTemplate, m_bufferTemplateTamanho)

    If resultado = ResultadoComunicacao.Ok Then

      ' Only the first 384 bytes (TAMANHO_TEMPLATE_VALIDO) reach the caller, whatever length the
      ' DLL reported.
      Dim template As Byte() = m_bufferTemplate.Take(TAMANHO_TEMPLATE_VALIDO).ToArray()

      m_dadosBiometria.Template = template

      Return ResultadoComunicacao.Ok

    Else

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    End If

  End Function

  Private Function CapturarBiometria() As Integer

    ' Polls the device until it reports status 1. With i running 0 to 5, there are at most 6
    ' attempts, each followed by a 500 ms pause, so about 3 seconds in all.
    Dim objStatus As Byte = 0
    Dim i As Integer = 0
    Do While objStatus <> 1 AndAlso i <= 5
      m_bioMini_captureImage.Invoke(objStatus)
      Threading.Thread.Sleep(500)
      i += 1
    Loop

    ' Only a final status of 0 counts as failure; any other nonzero value is accepted.
    If objStatus = 0 Then

      ObterUltimoErro()

      Return ResultadoComunicacao.Erro

    Else

      Return ResultadoComunicacao.Ok

    End If

  End Function

  Public Function CapturarPrimeiraBiometria() As Comunicacao8x.TemplateScanner

    m_dadosBiometria = New Comunicacao8x.TemplateScanner()

    CarregarDll()

    ' If loading failed, the delegates stay Nothing, so the result is returned with Falha set.
    If DllCarregada Then

      CarregarFuncoes()

    Else

      m_dadosBiometria.MensagemFalha = "Não foi possível inicializar comunicação com o scanner"
      m_dadosBiometria.Falha = True

      Return m_dadosBiometria

    End If

    ' The steps short-circuit in this order, and the first failure closes the device and returns
    ' the error already recorded in m_dadosBiometria.
    If IniciarHamster() = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    ElseIf ClearCaptureImageBuffer() = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    ElseIf LigarLed() = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    ElseIf CapturarBiometria() = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    ElseIf ObterImagemBiometria() = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    ElseIf ExtrairTemplate(m_bufferTemplate, m_bufferTemplateTamanho) = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    Else

      ' On success the library and device stay open on purpose, and CapturarSegundaBiometria
      ' depends on that state.
      Return m_dadosBiometria

    End If

  End Function

  ''' <summary>
  ''' Assumes CapturarPrimeiraBiometria succeeded, because it reuses the loaded delegates, the open
  ''' device and the same result object.
  ''' </summary>
  Public Function CapturarSegundaBiometria() As Comunicacao8x.TemplateScanner

    If CapturarBiometria() = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    ElseIf ExtrairTemplate(m_bufferTemplate, m_bufferTemplateTamanho) = ResultadoComunicacao.Erro Then

      FinalizarHamster()

      Return m_dadosBiometria

    Else

      ' The device is closed after storing whether or not the store succeeded. A store failure
      ' still shows in Falha and MensagemFalha.
      ArmazenarTemplate()

      FinalizarHamster()

      Return m_dadosBiometria

    End If

  End Function

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_init() As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_uninit() As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_clearCaptureImageBuffer() As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_captureImage(ByRef capturedOut As Byte) As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_downloadImage(bufOut As Byte(), ByRef bufLenOut As UInteger) As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_extractTemplate(bufOut As Byte(), ByRef bufLenOut As UInteger) As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_storeTemplate(index As UShort, bufOut As Byte(), ByRef bufLenOut As UInteger) As Integer

  <UnmanagedFunctionPointer(CallingConvention.Cdecl)>
  Private Delegate Function bioMini_getLastError(messageOut As Text.StringBuilder, maxMessageLen As UInteger) As Integer

  ''' <summary>
  ''' Ansi marshalling sends the program string to the DLL as single-byte characters.
  ''' </summary>
  <UnmanagedFunctionPointer(CallingConvention.Cdecl, CharSet:=CharSet.Ansi)>
  Private Delegate Function bioMini_setLedLight(program As String, msInterval As UInteger) As Integer

End Class
