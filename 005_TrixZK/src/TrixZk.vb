' Drives a biometric time clock through the zkemkeeper COM SDK, or through USB files handled by
' TrixZKUsb. It sends settings, clock, employees and templates, and reads status, settings,
' templates and punch logs. Each public device operation follows the same pattern: Conectar opens
' a session and disables the device, the SDK calls run, and Desconectar re-enables the device and
' closes the session. Failures come back in a RespostaOffline rather than as exceptions. Settings
' live in the public properties, which a key=value file can load and save. Loops check a shared
' cancel flag that CancelarComunicacao sets and the first loop to see it clears.
Imports System.IO
Imports System.Text

Public Class TrixZK

  ''' <summary>
  ''' Chooses which number EnviarFuncionario sends as the card number, and is passed on to the USB
  ''' writer.
  ''' </summary>
  Public Enum TiposNumero As Byte
    NIdentificador
    NProvisorio
  End Enum

  ''' <summary>
  ''' Codes passed to GetDeviceStatus and GetDeviceStrInfo; each member only names the code it is
  ''' sent with.
  ''' </summary>
  Private Enum TipoStatus As Integer
    NumeroUsuarios = 2
    NumeroDigitais = 3
    NumeroFaces = 21
    DataFabricacao = 1
    CapacidadeUsuarios = 8
    CapacidadeRegistros = 9
    CapacidadeDigitais = 7
    CapacidadeFaces = 22
  End Enum

  Public Property CodigoEquipamento As Integer
  Public Property TipoDeComunicacao As TipoComunicacao
  Public Property VelocidadePortaCom As Integer
  Public Property Porta As Integer
  Public Property EnderecoIp As String
  Public Property ChaveDeComunicacao As String
  Public Property NovaChaveDeComunicacao As String
  Public Property ModoSensor As Byte
  Public Property AtrasoSensor As Integer
  Public Property AlarmeSensor As Integer
  Public Property NumeroErrosAlarme As Integer
  Public Property Rele As Integer
  Public Property EhLinhaZk As Boolean
  Public Property EhBioFace As Boolean
  Public Property CaminhoArquivoConfiguracao As String
  ''' <summary>
  ''' Upper limit on identifier length checked by EnviarFuncionarios; the default 9 is replaced by
  ''' the config file or by the device's PINWidth in ReceberConfiguracoes.
  ''' </summary>
  Public Property TamanhoNumeroId As Byte = 9
  Public Property TipoNumeroUtilizado As TiposNumero
  ''' <summary>
  ''' Raised synchronously on the calling thread with translated progress text such as "Enviando 3
  ''' de 10".
  ''' </summary>
  Public Event AtualizarStatusComunicacao(ByVal status As String)

  ''' <summary>
  ''' One SDK object is shared by every method, and each public operation opens and closes its own
  ''' session on it.
  ''' </summary>
  Private _dllTrixZk As zkemkeeper.CZKEM = New zkemkeeper.CZKEMClass
  Private _trixZkUsb As New TrixZKUsb
  ''' <summary>
  ''' Set by CancelarComunicacao and read by the transfer loops; the loop that sees it resets it to
  ''' False before returning, so one request cancels one loop.
  ''' </summary>
  Private _cancelarComunicacao As Boolean

  ''' <summary>
  ''' ChaveDeComunicacao must stay numeric, because Conectar converts it with CInt.
  ''' </summary>
  Public Sub New()
    TipoDeComunicacao = TipoComunicacao.TcpIP
    Porta = 4370
    EnderecoIp = String.Empty
    ChaveDeComunicacao = "0"
    NovaChaveDeComunicacao = "0"
    ModoSensor = 2
    AtrasoSensor = 0
    AlarmeSensor = 0
    NumeroErrosAlarme = 0
    Rele = 0
  End Sub

  ''' <summary>
  ''' Reads the SDK library's version without connecting to a device; versaoSdk is filled through
  ''' ByRef.
  ''' </summary>
  Public Function ReceberVersaoSdk(ByRef versaoSdk As String) As RespostaOffline
    Dim retorno As New RespostaOffline

    Try
      If Not _dllTrixZk.GetSDKVersion(versaoSdk) Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao receber versão do SDK")
        Return retorno
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Return retorno
  End Function

  ''' <summary>
  ''' Columns.Add throws on duplicate names, so the table passed in must not already have these two
  ''' columns; this runs before any connection is made.
  ''' </summary>
  Public Function ReceberStatusDoEquipamento(ByRef statusEquipamento As DataTable) As RespostaOffline
    statusEquipamento.Columns.Add("Informação", GetType(String))
    statusEquipamento.Columns.Add("Valor", GetType(String))

    Dim retorno = Conectar()
    If retorno.ErroComunicacao Then Return retorno

    Try
      ' On failure the table keeps whatever rows were added before the failing read.
      If Not CarregarStatusDoEquipamento(statusEquipamento) Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao receber status do equipamento")
        Desconectar()
        Return retorno
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Desconectar()
    Return retorno
  End Function

  ''' <summary>
  ''' A missing file leaves every property as it is. Unknown keys are ignored and key names are
  ''' case-insensitive.
  ''' </summary>
  Public Sub LerConfiguracoesDoArquivo()
    If Not File.Exists(CaminhoArquivoConfiguracao) Then Return

    Try
      ' Carrega as configurações salvas no arquivo para as propriedades
      Using leitor As New StreamReader(CaminhoArquivoConfiguracao)

        While Not leitor.EndOfStream
          Dim linha = leitor.ReadLine

          ' Only the first '=' splits the line, so a value may itself contain '='; a line starting
          ' with '=' gives an empty key that matches no case.
          Dim indiceIgual = linha.IndexOf("="c)
          If Not String.IsNullOrEmpty(linha) AndAlso indiceIgual <> -1 Then
            Dim chave = linha.Substring(0, indiceIgual).ToLower
            Dim valor = linha.Substring(indiceIgual + 1)

            ' A value that cannot be converted throws, and the Catch ends the whole read: keys
            ' from earlier lines stay applied, later lines are skipped.
            Select Case chave
              Case "tipo_comunicacao"
                TipoDeComunicacao = CByte(valor)
              Case "velocidade_porta_com"
                VelocidadePortaCom = CInt(valor)
              Case "porta"
                Porta = CInt(valor)
              Case "endereco_ip"
                EnderecoIp = CStr(valor)
              Case "chave_comunicacao"
                ChaveDeComunicacao = CStr(valor)
              Case "modo_sensor"
                ModoSensor = CByte(valor)
              Case "atraso_sensor"
                AtrasoSensor = CInt(valor)
              Case "alarme_sensor"
                AlarmeSensor = CInt(valor)
              Case "numero_erros_alarme"
                NumeroErrosAlarme = CInt(valor)
              Case "rele"
                Rele = CInt(valor)
              Case "eh_bio_face"
                ' CBool accepts the "True"/"False" text that SalvarConfiguracoesNoArquivo writes.
                EhBioFace = CBool(valor)
              Case "tamanho_numero"
                TamanhoNumeroId = CByte(valor)
              Case "tipo_numero"
                TipoNumeroUtilizado = CByte(valor)
            End Select
          End If

        End While

      End Using

    Catch ex As Exception
      Aplicacao.GravarErro(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Overwrites the whole file. NovaChaveDeComunicacao, CodigoEquipamento and EhLinhaZk are not
  ''' written, so they do not survive a save and load.
  ''' </summary>
  Public Sub SalvarConfiguracoesNoArquivo()
    Try
      Using escritor As New StreamWriter(CaminhoArquivoConfiguracao, False)
        escritor.WriteLine("tipo_comunicacao={0}", CByte(TipoDeComunicacao))
        escritor.WriteLine("velocidade_porta_com={0}", VelocidadePortaCom)
        escritor.WriteLine("porta={0}", Porta)
        escritor.WriteLine("endereco_ip={0}", EnderecoIp)
        escritor.WriteLine("chave_comunicacao={0}", ChaveDeComunicacao)
        escritor.WriteLine("modo_sensor={0}", ModoSensor)
        escritor.WriteLine("atraso_sensor={0}", AtrasoSensor)
        escritor.WriteLine("alarme_sensor={0}", AlarmeSensor)
        escritor.WriteLine("numero_erros_alarme={0}", NumeroErrosAlarme)
        escritor.WriteLine("rele={0}", Rele)
        escritor.WriteLine("eh_bio_face={0}", EhBioFace)
        escritor.WriteLine("tamanho_numero={0}", TamanhoNumeroId)
        escritor.WriteLine("tipo_numero={0}", CByte(TipoNumeroUtilizado))
      End Using
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Options are sent in a fixed order, and the first one the device rejects jumps to falha.
  ''' Options already sent stay on the device and the rest are skipped.
  ''' </summary>
  Public Function EnviarConfiguracoes() As RespostaOffline
    Dim retorno = Conectar()
    If retorno.ErroComunicacao Then Return retorno

    Try
      If Not _dllTrixZk.SetSysOption(CodigoEquipamento, "DSM", ModoSensor) Then GoTo falha
      If Not _dllTrixZk.SetSysOption(CodigoEquipamento, "ODD", AtrasoSensor) Then GoTo falha
      If Not _dllTrixZk.SetSysOption(CodigoEquipamento, "DoorSensorTimeout", AlarmeSensor) Then GoTo falha
      If Not _dllTrixZk.SetSysOption(CodigoEquipamento, "ERRTimes", NumeroErrosAlarme) Then GoTo falha
      If Not _dllTrixZk.SetSysOption(CodigoEquipamento, "LockOn", Rele) Then GoTo falha
      If Not _dllTrixZk.SetSysOption(CodigoEquipamento, "WorkCode", ChaveDeComunicacao) Then GoTo falha
      ' ChaveDeComunicacao takes the new key only after the device accepts it, so later Conectar
      ' calls authenticate with the key the device now holds.
      If _dllTrixZk.SetDeviceCommPwd(CodigoEquipamento, NovaChaveDeComunicacao) Then
        ChaveDeComunicacao = NovaChaveDeComunicacao
      Else
        GoTo falha
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    ' Reached after full success and also after an exception in the Try, because the Catch falls
    ' through; the falha path skips the restart.
    _dllTrixZk.RestartDevice(CodigoEquipamento)
    Desconectar()
    Return retorno

falha:
    retorno.ErroComunicacao = True
    retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao enviar configuração")
    Desconectar()
    Return retorno
  End Function

  ''' <summary>
  ''' Everything is read into locals first, and properties change only in the second Try, after the
  ''' session reads have all succeeded.
  ''' </summary>
  Public Function ReceberConfiguracoes() As RespostaOffline
    Dim ehFl As Integer
    Dim textoModoSensor As String = String.Empty
    Dim textoAtrasoSensor As String = String.Empty
    Dim textoAlarmeSensor As String = String.Empty
    Dim numeroErros As String = String.Empty
    Dim textoRele As String = String.Empty
    Dim larguraNumeroId As Byte
    Dim retorno = Conectar()
    If retorno.ErroComunicacao Then Return retorno

    Try
      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.CapacidadeFaces, ehFl) Then GoTo falha
      ' A face capacity above 1,000,000 counts as 0, so for example 4294967295 leaves EhBioFace
      ' False.
      If ehFl > 1000000 Then ehFl = 0

      If Not _dllTrixZk.GetSysOption(CodigoEquipamento, "DSM", textoModoSensor) Then GoTo falha
      If Not _dllTrixZk.GetSysOption(CodigoEquipamento, "ODD", textoAtrasoSensor) Then GoTo falha
      If Not _dllTrixZk.GetSysOption(CodigoEquipamento, "DoorSensorTimeout", textoAlarmeSensor) Then GoTo falha
      If Not _dllTrixZk.GetSysOption(CodigoEquipamento, "ERRTimes", numeroErros) Then GoTo falha
      If Not _dllTrixZk.GetSysOption(CodigoEquipamento, "LockOn", textoRele) Then GoTo falha
      larguraNumeroId = CByte(_dllTrixZk.PINWidth)
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
      Desconectar()
      Return retorno
    End Try

    Try
      EhBioFace = ehFl > 0
      ' These conversions run after all reads succeeded. A GoTo falha above
      ' leaves every property unchanged.
      ModoSensor = CByte(textoModoSensor)
      ' If a conversion throws here, properties assigned before it keep their new values and later
      ' ones keep their old values.
      AtrasoSensor = CInt(textoAtrasoSensor)
      AlarmeSensor = CInt(textoAlarmeSensor)
      NumeroErrosAlarme = CInt(numeroErros)
      Rele = CInt(textoRele)
      ' This becomes the identifier length limit that EnviarFuncionarios enforces on the next
      ' send.
      TamanhoNumeroId = larguraNumeroId
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Desconectar()
    Return retorno

falha:
    retorno.ErroComunicacao = True
    retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao receber configuração")
    Desconectar()

    Return retorno
  End Function

  Public Function EnviarDataHora() As RespostaOffline
    Dim retorno = Conectar()
    If retorno.ErroComunicacao Then Return retorno

    RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Enviando data e hora"))

    Try
      If Not _dllTrixZk.SetDeviceTime(CodigoEquipamento) Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao enviar data e hora")
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Desconectar()
    Return retorno
  End Function

  ''' <summary>
  ''' Rows with an empty or non-Int32 identifier are rejected one by one and sent back in
  ''' ListaFuncionariosRejeitados. The length checks after the loop reject the whole batch instead.
  ''' </summary>
  Public Function EnviarFuncionarios() As RespostaOffline
    RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Enviando funcionários"))

    Dim listaTodosFuncionarios As New List(Of Funcionario)
    Dim listaFuncionariosRejeitados As New List(Of Funcionario)
    Dim retorno As New RespostaOffline

    ' LerFuncionariosDoArquivo runs outside any Try here, so a file or parsing exception reaches
    ' this method's caller.
    For Each f In LerFuncionariosDoArquivo()

      If String.IsNullOrEmpty(f.NumeroIdentificador) Then
        f.MotivoRejeicao = Traducao._traducao.TraduzPalavra("Nº Identificador vazio")
        listaFuncionariosRejeitados.Add(f)
        Continue For
      End If

      Dim identificaoConvertido As Integer
      ' Int32 limits the identifier: "2147483647" passes, but "9999999999" is rejected with a
      ' message that always quotes 9 digits.
      If Not Integer.TryParse(f.NumeroIdentificador, identificaoConvertido) Then
        f.MotivoRejeicao = Traducao._traducao.TraduzPalavra("O campo") & " " & Traducao._traducao.TraduzPalavra("N° Identificador") & " " & Traducao._traducao.TraduzPalavra("deve possuir no máximo") & " 9 " & Traducao._traducao.TraduzPalavra("dígitos").ToLower()
        listaFuncionariosRejeitados.Add(f)
        Continue For
      End If

      listaTodosFuncionarios.Add(f)
    Next

    ' A single identifier longer than TamanhoNumeroId stops the whole send. With the default 9,
    ' "1234567890" (10 characters) fails before any connection is made.
    If listaTodosFuncionarios.Find(Function(x) x.NumeroIdentificador IsNot Nothing AndAlso x.NumeroIdentificador.Length > TamanhoNumeroId) IsNot Nothing Then
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("O campo") & " " & Traducao._traducao.TraduzPalavra("N° Identificador") & " " & Traducao._traducao.TraduzPalavra("deve possuir no máximo") & " " & TamanhoNumeroId.ToString() & " " & Traducao._traducao.TraduzPalavra("dígitos").ToLower()
      Return retorno
    End If

    If TipoNumeroUtilizado = TiposNumero.NProvisorio Then
      ' The provisional number is limited to 10 characters, and only when it is the number that
      ' will be sent.
      If listaTodosFuncionarios.Find(Function(x) x.NumeroProvisorio IsNot Nothing AndAlso x.NumeroProvisorio.Length > 10) IsNot Nothing Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("O campo") & " " & Traducao._traducao.TraduzPalavra("N° Provisório") & " " & Traducao._traducao.TraduzPalavra("deve possuir no máximo") & " 10 " & Traducao._traducao.TraduzPalavra("dígitos").ToLower()
        Return retorno
      End If
    End If

    ' The limit depends on the SDK path: 6 characters on BioFace, 5 otherwise. A 6-character
    ' password is accepted only when EhBioFace is True.
    Dim tamanhoSenha As Integer = BuscarTamanhoSenha()
    If listaTodosFuncionarios.Find(Function(x) x.Senha IsNot Nothing AndAlso x.Senha.Length > tamanhoSenha) IsNot Nothing Then
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("O campo") & " " & Traducao._traducao.TraduzPalavra("Senha") & " " & Traducao._traducao.TraduzPalavra("deve possuir no máximo") & " " & tamanhoSenha.ToString() & " " & Traducao._traducao.TraduzPalavra("dígitos").ToLower()
      Return retorno
    End If

    ' The USB path writes files and never opens an SDK session; Conectar would fail for it anyway,
    ' since it has no branch for ArquivosUsb.
    If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
      retorno = Conectar()
      If retorno.ErroComunicacao Then Return retorno
    End If


    Try
      If TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
        retorno = _trixZkUsb.GravarFuncionarios(listaTodosFuncionarios, Aplicacao.RetornarSessao.CaminhoArquivoUsb, TipoNumeroUtilizado)
        ' This early return leaves from inside the Try, and the rejected list is not attached to
        ' the result.
        If retorno.ErroComunicacao OrElse retorno.ComunicacaoCancelada Then Return retorno
      Else
        Dim capacidadeUsuarios As Integer
        If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.CapacidadeUsuarios, capacidadeUsuarios) Then
          retorno.ErroComunicacao = True
          retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Não foi possível verificar Status do Equipamento")
          Desconectar()
          Return retorno
        End If

        ' Compared against the device's user capacity before anything is written, so a send that
        ' would overflow writes nothing.
        If listaTodosFuncionarios.Count > capacidadeUsuarios Then
          retorno.ErroComunicacao = True
          retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Não é possível enviar lista de funcionários pois supera o limite máximo do equipamento")
          Desconectar()
          Return retorno
        End If

        For i = 0 To listaTodosFuncionarios.Count - 1
          If _cancelarComunicacao Then
            _cancelarComunicacao = False
            retorno.ComunicacaoCancelada = True
            Desconectar()
            Return retorno
          End If

          RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Enviando") & " " & CStr(i + 1) & " " & Traducao._traducao.TraduzPalavra("de") & " " & CStr(listaTodosFuncionarios.Count))

          ' retorno is replaced on every pass, so after the loop it holds the last employee's
          ' result.
          retorno = EnviarFuncionario(listaTodosFuncionarios(i))
          If retorno.ErroComunicacao Then
            Desconectar()
            Return retorno
          End If
        Next
      End If

      ' Runs only when every employee was written, because each failure or cancel returns earlier.
      SalvarEnvioOk(listaTodosFuncionarios)
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
      Desconectar()
    End If

    retorno.ListaFuncionariosRejeitados = listaFuncionariosRejeitados
    Return retorno
  End Function

  ''' <summary>
  ''' On the SDK path, ReadAllGLogData loads the device log, and ReceberMarcacao then reads it one
  ''' record at a time until it returns False.
  ''' </summary>
  Public Function ReceberMarcacoes() As RespostaOffline
    Dim listaMarcacoes As New List(Of Marcacao)
    Dim retorno As New RespostaOffline

    If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
      retorno = Conectar()
      If retorno.ErroComunicacao Then Return retorno
    End If

    RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Recebendo registros"))

    Try
      If TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
        retorno = _trixZkUsb.LerMarcacoes(Aplicacao.RetornarSessao.CaminhoArquivoUsb, CodigoEquipamento, listaMarcacoes)
        If retorno.ErroComunicacao OrElse retorno.ComunicacaoCancelada Then Return retorno
      Else
        _dllTrixZk.ReadAllGLogData(CodigoEquipamento)

        Dim marcacao As New Marcacao
        While ReceberMarcacao(marcacao)
          If _cancelarComunicacao Then
            _cancelarComunicacao = False
            retorno.ComunicacaoCancelada = True
            Desconectar()
            Return retorno
          End If

          listaMarcacoes.Add(marcacao)
          ' A new object is needed for each record, because ReceberMarcacao fills the instance it
          ' is given and the list keeps that reference.
          marcacao = New Marcacao
        End While
      End If

      ' When nothing was received, the file is not written and the device log is not cleared.
      If listaMarcacoes.Count = 0 Then
        RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Não há registros a receber"))
        Desconectar()
        Return retorno
      End If

      RaiseEvent AtualizarStatusComunicacao(CStr(listaMarcacoes.Count) & " " & Traducao._traducao.TraduzPalavra("registros recebidos"))

      ' registros.txt is opened for append, so each download adds to what is already there. A
      ' failed write throws, so the device log is not cleared.
      SalvarMarcacoesNoArquivo(listaMarcacoes)

      ' Only the device log is cleared; USB files stay untouched. The log is cleared only after
      ' it was read in full and saved. If clearing fails, the punches are already saved, so the
      ' next download can return them again.
      If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb AndAlso Not _dllTrixZk.ClearGLog(CodigoEquipamento) Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao apagar registros")
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
      Desconectar()
    End If

    Return retorno
  End Function

  ''' <summary>
  ''' The SDK path connects, lists the users, loads all templates, and then asks for finger indexes
  ''' 0 to 9 of each user. An index with no template returns False and is skipped.
  ''' </summary>
  Public Function ReceberDigitais(ByRef listaDigitais As DataTableListaDigitais) As RespostaOffline
    Dim retorno As New RespostaOffline

    Try
      If TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
        RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Listando biometrias"))
        retorno = _trixZkUsb.LerDigitais(Aplicacao.RetornarSessao().CaminhoArquivoUsb, listaDigitais)
      Else
        Dim listaFuncionarios As New List(Of Funcionario)
        Dim templateCodigo As String = String.Empty
        Dim valido As Integer
        Dim tamanhoTemplate As Integer

        retorno = Conectar()
        If retorno.ErroComunicacao Then Return retorno

        RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Listando biometrias"))

        ' A cancel inside the user listing returns here with a partial list and
        ' ComunicacaoCancelada set; Desconectar is called because this method owns the session.
        retorno = ReceberListaFuncionariosCadastrados(listaFuncionarios)
        If retorno.ErroComunicacao OrElse retorno.ComunicacaoCancelada Then
          Desconectar()
          Return retorno
        End If

        _dllTrixZk.ReadAllTemplate(CodigoEquipamento)
        For Each funcionario In listaFuncionarios
          For i = 0 To 9
            If _cancelarComunicacao Then
              _cancelarComunicacao = False
              retorno.ComunicacaoCancelada = True
              Desconectar()
              Return retorno
            End If

            If _dllTrixZk.GetUserTmpExStr(CodigoEquipamento, funcionario.NumeroIdentificador, i, valido, templateCodigo, tamanhoTemplate) Then
              ' The template code packs prefix, identifier, finger index and flag separated by
              ' '-'. For user "123", finger 3, flag 1 this gives column letter "D" (Chr(65+3)) and
              ' "TrixZK-123-3-1". The string template becomes bytes through code page 1252.
              listaDigitais.IncluirLinha(funcionario.NumeroIdentificador, Chr(65 + i), "TrixZK-" & funcionario.NumeroIdentificador & "-" & i & "-" & valido, System.Text.Encoding.GetEncoding(1252).GetBytes(templateCodigo))
            End If
          Next
        Next
      End If

    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
      Desconectar()
    End If

    Return retorno
  End Function

  ''' <summary>
  ''' Each code is parsed as ReceberDigitais builds it: "TrixZK-123-3-1" gives identifier "123" and
  ''' finger 3. The first failed deletion stops the loop, and deletions already done stay on the
  ''' device.
  ''' </summary>
  Public Function ApagarDigitais(ByVal listaTemplateCodigo As List(Of String)) As RespostaOffline

    Dim retorno = Conectar()
    If retorno.ErroComunicacao Then Return retorno

    RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Apagando biometrias"))

    Try

      For Each templateCodigo In listaTemplateCodigo
        If _cancelarComunicacao Then
          _cancelarComunicacao = False
          retorno.ComunicacaoCancelada = True
          Desconectar()
          Return retorno
        End If

        Dim codigos = templateCodigo.Split("-"c)
        Dim numeroId As String = codigos(1)
        Dim dedo As Integer = CInt(codigos(2))
        Dim removeuDigital As Boolean

        If EhBioFace Then
          removeuDigital = _dllTrixZk.SSR_DelUserTmp(CodigoEquipamento, numeroId, dedo)
        Else
          ' The non-BioFace call takes an Int32 identifier, so a non-numeric identifier throws
          ' here and is reported through the Catch.
          removeuDigital = _dllTrixZk.DelUserTmp(CodigoEquipamento, CInt(numeroId), dedo)
        End If
        If Not removeuDigital Then
          retorno.ErroComunicacao = True
          retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao apagar biometrias")
          Desconectar()
          Return retorno
        End If
      Next

    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Desconectar()
    Return retorno
  End Function

  Public Function ApagarTodasAsDigitais() As RespostaOffline
    Dim retorno = Conectar()
    If retorno.ErroComunicacao Then Return retorno

    RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Apagando biometrias"))

    Try
      If Not _dllTrixZk.ClearData(CodigoEquipamento, 2) Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao apagar biometrias")
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Desconectar()
    Return retorno
  End Function

  ''' <summary>
  ''' The USB path only forwards to TrixZKUsb. The SDK path writes each employee record and then
  ''' that employee's templates, and calls RefreshData once at the end.
  ''' </summary>
  Public Function EnviarDigitais(ByVal listaFuncionarios As List(Of Funcionario)) As RespostaOffline
    Dim retorno As New RespostaOffline

    Try
      If TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
        RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Enviando biometrias"))

        retorno = _trixZkUsb.GravarDigitais(Aplicacao.RetornarSessao().CaminhoArquivoUsb, listaFuncionarios)
      Else
        Dim dedo As Integer
        Dim template As String

        retorno = Conectar()
        If retorno.ErroComunicacao Then Return retorno

        RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Enviando biometrias"))

        ' The total template count across all employees is the N in the "Enviando k de N" progress
        ' text.
        Dim numeroVezes As Integer
        For Each f In listaFuncionarios
          numeroVezes += f.ListaDigitais.Count()
        Next

        Dim contador As Integer
        For Each funcionario In listaFuncionarios
          ' Cancellation is checked once per employee, so templates of the current employee are
          ' all sent before a cancel is seen.
          If _cancelarComunicacao Then
            _cancelarComunicacao = False
            retorno.ComunicacaoCancelada = True
            Desconectar()
            Return retorno
          End If

          ' The user record is written before its templates.
          retorno = EnviarFuncionario(funcionario)
          If retorno.ErroComunicacao Then
            Desconectar()
            Return retorno
          End If

          For Each digital In funcionario.ListaDigitais
            RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Enviando") & " " & CStr(contador + 1) & " " & Traducao._traducao.TraduzPalavra("de") & " " & CStr(numeroVezes))
            ' The fourth '-' field of the template code, the flag recorded by ReceberDigitais, is
            ' passed after digital.Dedo; "TrixZK-123-3-1" gives 1.
            dedo = CInt(digital.TemplateCodigo.Split("-"c)(3))
            ' Decoding with the same code page 1252 that ReceberDigitais used to encode turns the
            ' stored bytes back into the SDK's string form.
            template = System.Text.Encoding.GetEncoding(1252).GetString(digital.Template)
            If Not _dllTrixZk.SetUserTmpExStr(CodigoEquipamento, funcionario.NumeroIdentificador, digital.Dedo, dedo, template) Then
              retorno.ErroComunicacao = True
              retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao enviar biometrias")
              Desconectar()
              Return retorno
            End If
            contador += 1
          Next
        Next

        ' Runs only when every template was accepted, since each failure returns earlier.
        If Not _dllTrixZk.RefreshData(CodigoEquipamento) Then
          retorno.ErroComunicacao = True
          retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao enviar biometrias")
        End If
      End If

    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    If TipoDeComunicacao <> TipoComunicacao.ArquivosUsb Then
      Desconectar()
    End If

    Return retorno
  End Function

  ''' <summary>
  ''' In USB mode the USB handler gets the request too. The flag is also set, and if no loop is
  ''' running the next loop to start reads it and cancels at once.
  ''' </summary>
  Public Sub CancelarComunicacao()
    If TipoDeComunicacao = TipoComunicacao.ArquivosUsb Then
      _trixZkUsb.CancelarComunicacao()
    End If
    _cancelarComunicacao = True
  End Sub

  ''' <summary>
  ''' Sets the password before connecting; CInt throws on a non-numeric ChaveDeComunicacao, and
  ''' Conectar has no Try of its own.
  ''' </summary>
  Private Function Conectar() As RespostaOffline
    Dim retorno As New RespostaOffline
    Dim conectou As Boolean

    RaiseEvent AtualizarStatusComunicacao(Traducao._traducao.TraduzPalavra("Conectando"))

    _dllTrixZk.SetCommPassword(CInt(ChaveDeComunicacao))

    ' Only PortaCom and TcpIP connect; any other type leaves conectou False and yields the
    ' connection-failure result.
    Select Case TipoDeComunicacao
      Case TipoComunicacao.PortaCom
        conectou = _dllTrixZk.Connect_Com(Porta, CodigoEquipamento, VelocidadePortaCom)
      Case TipoComunicacao.TcpIP
        conectou = _dllTrixZk.Connect_Net(EnderecoIp, Porta)
    End Select

    If Not conectou Then
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao conectar com o equipamento")
    Else
      ' The device is disabled only after a successful connect, and Desconectar enables it again,
      ' so each successful Conectar needs a matching Desconectar.
      _dllTrixZk.EnableDevice(CodigoEquipamento, False)
    End If

    Return retorno
  End Function

  ''' <summary>
  ''' The device is re-enabled before disconnecting, since the enable call needs the open session.
  ''' </summary>
  Private Sub Desconectar()
    _dllTrixZk.EnableDevice(CodigoEquipamento, True)
    _dllTrixZk.Disconnect()
  End Sub

  ''' <summary>
  ''' Fills rows in a fixed order and returns False at the first failed read, leaving the rows
  ''' already added in the table. Exceptions, including those from FormatarDataHoraFabricacao, are
  ''' logged and also return False.
  ''' </summary>
  Private Function CarregarStatusDoEquipamento(ByRef statusEquipamento As DataTable) As Boolean
    Dim serial As String = String.Empty
    Dim valor As Integer

    Try
      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.NumeroUsuarios, valor) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("No. de Usuários cadastrados"), valor.ToString(), statusEquipamento)

      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.NumeroDigitais, valor) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("No. de Digitais cadastradas"), valor.ToString(), statusEquipamento)

      Dim quantidadeFaces As Integer
      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.NumeroFaces, quantidadeFaces) Then Return False
      ' Same 1,000,000 cut-off as ReceberConfiguracoes: larger face counts are shown as 0.
      If quantidadeFaces > 1000000 Then quantidadeFaces = 0
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("No. de Faces cadastradas"), quantidadeFaces.ToString(), statusEquipamento)

      ' serial is a single buffer reused for the manufacture date, serial number and firmware
      ' string; each value is added to the table before the next read overwrites it.
      If Not _dllTrixZk.GetDeviceStrInfo(CodigoEquipamento, TipoStatus.DataFabricacao, serial) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("Data de fabricação"), FormatarDataHoraFabricacao(serial), statusEquipamento)

      If Not _dllTrixZk.GetSerialNumber(CodigoEquipamento, serial) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("No. serial"), serial, statusEquipamento)

      If Not _dllTrixZk.GetFirmwareVersion(CodigoEquipamento, serial) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("Versão do Firmware"), serial, statusEquipamento)

      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.CapacidadeUsuarios, valor) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("Capacidade de Usuários"), valor.ToString(), statusEquipamento)

      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.CapacidadeRegistros, valor) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("Capacidade de Registros"), valor.ToString(), statusEquipamento)

      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.CapacidadeDigitais, valor) Then Return False
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("Capacidade de Digitais"), valor.ToString(), statusEquipamento)

      If Not _dllTrixZk.GetDeviceStatus(CodigoEquipamento, TipoStatus.CapacidadeFaces, quantidadeFaces) Then Return False
      If quantidadeFaces > 1000000 Then quantidadeFaces = 0
      AdicionarLinhaDataTableStatus(Traducao._traducao.TraduzPalavra("Capacidade de Faces"), quantidadeFaces.ToString(), statusEquipamento)
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      Return False
    End Try

    Return True
  End Function

  ''' <summary>
  ''' Reorders "D-M-Y T" into "Y/M/D T". For example "aa-bb-cccc X" becomes "cccc/bb/aa X". Text
  ''' after a second space is dropped, and input without a space or without two dashes throws
  ''' IndexOutOfRangeException.
  ''' </summary>
  Private Function FormatarDataHoraFabricacao(ByVal dataHora As String) As String
    Dim formatado As String
    Dim dataHoraSeparada = dataHora.Split(" "c)
    Dim ano = dataHoraSeparada(0).Split("-"c)(2)
    Dim mes = dataHoraSeparada(0).Split("-"c)(1)
    Dim dia = dataHoraSeparada(0).Split("-"c)(0)

    With New StringBuilder
      .Append(ano)
      .Append("/")
      .Append(mes)
      .Append("/")
      .Append(dia)
      .Append(" ")
      .Append(dataHoraSeparada(1))

      formatado = .ToString
    End With

    Return formatado
  End Function

  ''' <summary>
  ''' Depends on the "Informação" and "Valor" columns that ReceberStatusDoEquipamento adds.
  ''' </summary>
  Private Sub AdicionarLinhaDataTableStatus(ByVal descricao As String, ByVal valor As String, ByRef statusEquipamento As DataTable)
    Dim linha As DataRow = statusEquipamento.NewRow()
    linha.Item("Informação") = descricao
    linha.Item("Valor") = valor
    statusEquipamento.Rows.Add(linha)
  End Sub

  ''' <summary>
  ''' Fixed-width parse: identifier in columns 0-19, name 24-73, PIS 74-84, password 96-101, and the
  ''' provisional number from 105 only when the line is longer than 105.
  ''' </summary>
  Private Function LerFuncionariosDoArquivo() As List(Of Funcionario)
    ' numidentif            -inteiro-20
    ' nome                  -char-50
    ' pis                   -char-11
    ' senha                 -char-6
    ' numprov               -inteiro-20
    Dim listaFuncionarios As New List(Of Funcionario)
    Dim funcionario As Funcionario

    ' Faz a leitura de todos os funcionários no arquivo fun_sai.txt
    Using leitor As New StreamReader(Aplicacao.RetornarSessao().CaminhoAplicacao & "fun_sai.txt")
      While Not leitor.EndOfStream
        Dim linha = leitor.ReadLine

        ' Lines shorter than 10 are skipped. Any other line must reach column 102, or the password
        ' Substring throws and ends the read.
        If String.IsNullOrEmpty(linha) OrElse linha.Length < 10 Then Continue While

        funcionario = New Funcionario
        funcionario.NumeroIdentificador = FuncoesString.TirarZerosEsquerda(linha.Substring(0, 20))
        funcionario.Nome = linha.Substring(24, 50).Trim
        ' The PIS is trimmed and left-padded with zeros to 11, so "12345" becomes "00000012345".
        funcionario.Pis = linha.Substring(74, 11).Trim.PadLeft(11, "0"c)
        funcionario.Senha = FuncoesString.TirarZerosEsquerda(linha.Substring(96, 6))
        If linha.Length > 105 Then funcionario.NumeroProvisorio = FuncoesString.TirarZerosEsquerda(linha.Substring(105, 20))
        listaFuncionarios.Add(funcionario)
      End While
    End Using

    Return listaFuncionarios
  End Function

  ''' <summary>
  ''' Sends a single employee in the current session and leaves connecting and disconnecting to the
  ''' caller.
  ''' </summary>
  Private Function EnviarFuncionario(ByVal funcionario As Funcionario) As RespostaOffline
    Dim retorno As New RespostaOffline

    Try
      Dim numeroUtilizado As String
      ' NIdentificador sends the identifier as the card number; NProvisorio sends the provisional
      ' number, or an empty string when it is Nothing.
      If TipoNumeroUtilizado = TiposNumero.NIdentificador Then
        numeroUtilizado = funcionario.NumeroIdentificador
      ElseIf funcionario.NumeroProvisorio Is Nothing Then
        numeroUtilizado = String.Empty
      Else
        numeroUtilizado = funcionario.NumeroProvisorio
      End If
      ' The card number is set before the user record is written; this order lets the write that
      ' follows carry it.
      If Not _dllTrixZk.SetStrCardNumber(numeroUtilizado) Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao enviar o número do cartão de proximidade do funcionário")
        Return retorno
      End If

      ' Only Ativo and Livre employees are enabled on the device; every other state is written as
      ' disabled.
      Dim habilitado As Boolean = (funcionario.Estado = TipoEstadoFuncionario.Ativo OrElse funcionario.Estado = TipoEstadoFuncionario.Livre)
      Dim funcionarioEnviado As Boolean
      If EhBioFace Then
        funcionarioEnviado = _dllTrixZk.SSR_SetUserInfo(CodigoEquipamento, funcionario.NumeroIdentificador, funcionario.Nome, funcionario.Senha, funcionario.Privilegio, habilitado)
      Else
        funcionarioEnviado = _dllTrixZk.SetUserInfo(CodigoEquipamento, CInt(funcionario.NumeroIdentificador), funcionario.Nome, funcionario.Senha, funcionario.Privilegio, habilitado)
      End If
      If Not funcionarioEnviado Then
        retorno.ErroComunicacao = True
        retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Falha ao enviar funcionário")
      End If
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Return retorno
  End Function

  ''' <summary>
  ''' Replaces envio_ok.txt with one PIS per line for the batch just sent. Write errors are only
  ''' logged and do not change the result.
  ''' </summary>
  Private Sub SalvarEnvioOk(ByVal listaFuncionariosEnviados As List(Of Funcionario))
    Try
      Using escritor As New StreamWriter(Aplicacao.RetornarSessao.CaminhoAplicacao & "envio_ok.txt", False)
        For Each funcionario In listaFuncionariosEnviados
          escritor.WriteLine(funcionario.Pis)
        Next
      End Using
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Returns False when the SDK has no more records, which ends ReceberMarcacoes' loop. Otherwise
  ''' it fills the given Marcacao.
  ''' </summary>
  Private Function ReceberMarcacao(ByVal marcacao As Marcacao) As Boolean
    Dim pinStr As String = String.Empty
    Dim pinInt As Integer
    Dim inout As Integer
    Dim privilegio As Integer
    Dim dataHora As String = String.Empty
    Dim ano As Integer
    Dim mes As Integer
    Dim dia As Integer
    Dim hora As Integer
    Dim minuto As Integer
    Dim segundo As Integer
    Dim eventoBioFace As Integer

    If EhBioFace Then
      If Not _dllTrixZk.SSR_GetGeneralLogData(CodigoEquipamento, pinStr, eventoBioFace, inout, ano, mes, dia, hora, minuto, segundo, privilegio) Then Return False

      marcacao.Matricula = pinStr
      marcacao.Data = New DateTime(ano, mes, dia)
      marcacao.Hora = hora.ToString("00") & ":" & minuto.ToString("00") & ":" & segundo.ToString("00")
    Else
      ' The classic path returns date and time as one string. Date and time are cut by position:
      ' year 0-3, month 5-6, day 8-9, time 11-18.
      If Not _dllTrixZk.GetGeneralLogDataStr(CodigoEquipamento, pinInt, eventoBioFace, inout, dataHora) Then Return False

      marcacao.Matricula = pinInt.ToString()
      ' The date is rebuilt as "dd/MM/yyyy" and read with DateTime.Parse, which uses the current
      ' culture to order day and month.
      marcacao.Data = DateTime.Parse(dataHora.Substring(8, 2) & "/" & dataHora.Substring(5, 2) & "/" & dataHora.Substring(0, 4))
      marcacao.Hora = dataHora.Substring(11, 8)
    End If

    ' Any non-zero in/out code counts as an exit, and punches read from the device are never
    ' marked denied.
    marcacao.Saida = inout <> 0
    marcacao.Negado = False

    Return True
  End Function

  ''' <summary>
  ''' Line layout: "dd/MM/yyyy HH:mm:ss E|S", then the badge right-aligned in 20 characters, the
  ''' two-digit device code, and L or N. Example: badge "123" on device 5 gives "... E
  ''' 00000000000000000123 05 L ". A badge longer than 20 makes StrDup throw, which is logged,
  ''' stops the write and is rethrown to the caller.
  ''' </summary>
  Private Sub SalvarMarcacoesNoArquivo(ByVal listaMarcacoes As List(Of Marcacao))
    Try
      Dim linha As New StringBuilder
      ' The StringBuilder is shared by all lines and cleared through Length = 0 instead of being
      ' reallocated.
      Using escritor As New StreamWriter(Aplicacao.RetornarSessao().CaminhoAplicacao & "registros.txt", True)
        For Each marcacao In listaMarcacoes
          linha.Length = 0

          linha.Append(marcacao.Data.ToString("dd/MM/yyyy"))
          linha.Append(" "c)
          linha.Append(marcacao.Hora)
          linha.Append(" "c)
          If marcacao.Saida Then
            linha.Append("S ")
          Else
            linha.Append("E ")
          End If
          If IsNumeric(marcacao.Matricula) Then
            ' A numeric badge is zero-padded to 20 characters and any other badge is space-padded
            ' to 20, so the badge column keeps a fixed width.
            linha.Append(StrDup(20 - marcacao.Matricula.Length, "0"c))
          Else
            linha.Append(StrDup(20 - marcacao.Matricula.Length, " "c))
          End If
          linha.Append(marcacao.Matricula)
          linha.Append(" "c)
          ' Format "00" gives device 5 as "05", while 123 stays "123" and widens the column.
          linha.Append(CodigoEquipamento.ToString("00"))
          linha.Append(" "c)
          If marcacao.Negado Then
            linha.Append("N ")
          Else
            linha.Append("L ")
          End If
          escritor.WriteLine(linha.ToString())
        Next
      End Using
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      ' Rethrowing after logging lets ReceberMarcacoes report the error and skip clearing the
      ' device log.
      Throw
    End Try
  End Sub

  ''' <summary>
  ''' ReadAllUserID loads the user list, and the loop then asks the SDK for the next user until it
  ''' returns False. The If chooses the string-identifier BioFace call or the Int32 call on each
  ''' pass.
  ''' </summary>
  Private Function ReceberListaFuncionariosCadastrados(ByRef listaFuncionarios As List(Of Funcionario)) As RespostaOffline
    Dim numeroIdentificado As Integer
    Dim numeroTexto As String = String.Empty
    Dim nome As String = String.Empty
    Dim senha As String = String.Empty
    Dim privilegio As Integer
    Dim habilitado As Boolean
    Dim funcionario As Funcionario
    Dim retorno = New RespostaOffline

    Try
      _dllTrixZk.ReadAllUserID(CodigoEquipamento)
      While If(EhBioFace,
        _dllTrixZk.SSR_GetAllUserInfo(CodigoEquipamento, numeroTexto, nome, senha, privilegio, habilitado),
        _dllTrixZk.GetAllUserInfo(CodigoEquipamento, numeroIdentificado, nome, senha, privilegio, habilitado)
      )
        ' On cancel the partial list is kept and no disconnect happens here; the caller owns the
        ' session.
        If _cancelarComunicacao Then
          _cancelarComunicacao = False
          retorno.ComunicacaoCancelada = True
          Return retorno
        End If

        funcionario = New Funcionario
        If EhBioFace Then
          funcionario.NumeroIdentificador = numeroTexto
        Else
          funcionario.NumeroIdentificador = numeroIdentificado.ToString()
        End If
        funcionario.Nome = nome
        funcionario.Senha = senha
        funcionario.Privilegio = privilegio
        ' Enabled users come back as Ativo and disabled ones as Desligado, so an employee sent as
        ' Livre reads back as Ativo.
        funcionario.Estado = If(habilitado, TipoEstadoFuncionario.Ativo, TipoEstadoFuncionario.Desligado)
        listaFuncionarios.Add(funcionario)
      End While
    Catch ex As Exception
      Aplicacao.GravarErro(ex)
      retorno.ErroComunicacao = True
      retorno.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação") & ": " & ex.Message
    End Try

    Return retorno
  End Function

  ''' <summary>
  ''' Password length limit used by EnviarFuncionarios: 6 characters on the BioFace path, 5
  ''' otherwise.
  ''' </summary>
  Private Function BuscarTamanhoSenha() As Integer
    If EhBioFace Then
      Return 6
    End If
    Return 5
  End Function

End Class
