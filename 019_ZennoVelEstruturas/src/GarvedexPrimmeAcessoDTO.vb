Imports Galnelia.Comunicacao.GarvedexPrimmeAcessoConfiguracao
Imports ZennoVel.Traducao

''' <summary>
''' Holds the settings of one access device as plain properties, plus list methods that turn enums
''' into DadosCombo items of Id and Descricao for selection lists. Each Id is the enum's numeric
''' value, so a chosen Id can be cast back to the enum and stored in the matching property, such as
''' Leitor1, Rele2 or Sensor3. Each list method builds a new list on every call and translates the
''' descriptions at that moment, so the current language applies.
''' </summary>
Public Class GarvedexPrimmeAcessoDTO
    Inherits GarvedexBase8xDTO

    ''' <summary>
    ''' Every TipoModelo value that can be assigned to Modelo needs an entry here. Otherwise
    ''' ModeloVersao and ModeloNome throw KeyNotFoundException. These names are shown as they are
    ''' and are never translated.
    ''' </summary>
    Private ReadOnly m_dicionarioModelo As New Generic.Dictionary(Of TipoModelo, String)() From {
        {TipoModelo.PrimmeAcesso, "Primme Acesso"},
        {TipoModelo.Primme, "Primme"},
        {TipoModelo.Primme2, "Primme 2"},
        {TipoModelo.Argos, "Argos"},
        {TipoModelo.Prisma2, "Prisma 2"},
        {TipoModelo.PrimmeSF, "Primme SF"}
    }

    Public Property Id As Integer

    Public Property Modelo As TipoModelo

    ''' <summary>
    ''' Reads the name from m_dicionarioModelo and appends the version only when the version has
    ''' visible text.
    ''' </summary>
    Public ReadOnly Property ModeloVersao As String
        Get
            If Not String.IsNullOrWhiteSpace(Me.VersaoProduto) Then
                ' Example: Modelo Prisma2 with VersaoProduto "3.1" gives "Prisma 2 - 3.1", while
                ' VersaoProduto Nothing or "   " takes the Else branch and gives "Prisma 2".
                Return Me.m_dicionarioModelo(Me.Modelo) & " - " & Me.VersaoProduto
            Else
                Return Me.m_dicionarioModelo(Me.Modelo)
            End If
        End Get
    End Property

    Public ReadOnly Property ModeloNome As String
        Get
            ' This is the same lookup as ModeloVersao but without the version, so it throws in the
            ' same cases.
            Return Me.m_dicionarioModelo(Me.Modelo)
        End Get
    End Property

    ''' <summary>
    ''' This is recomputed from Modelo and VersaoProduto on every read, so changing either one
    ''' changes the answer at once.
    ''' </summary>
    Public ReadOnly Property InverterLeitoras As Boolean
        Get
            ' The Argos version check is the only input to this flag, and no other property is
            ' consulted.
            Return EhArgosVersao10026()
        End Get
    End Property

    Public Property UtilizandoDHCP As Boolean
    Public Property MensagemDisplay As String
    Public Property LeitorasVerificamDigital As Boolean
    Public Property HabilitarCadastroAutomatico As Boolean
    Public Property HabilitarSenhaAcesso As Boolean
    Public Property SenhaAcesso As String
    Public Property UltimoIndiceBatidas As Long
    Public Property VersaoProduto As String
    Public Property Leitor1 As TipoLeitora
    Public Property Direcao1 As TipoSentido
    Public Property Leitor2 As TipoLeitora
    Public Property Direcao2 As TipoSentido
    Public Property ModuloBiometrico As Byte
    Public Property TipoBiometria As Galnelia.Comunicacao.TipoBiometria
    Public Property DirecaoModuloBiometrico As TipoSentido
    Public Property LeitorExterno As TipoLeitora
    Public Property DirecaoLeitorExterno As TipoSentido
    Public Property Leitor5 As TipoLeitora
    Public Property Direcao5 As TipoSentido
    Public Property Teclado As Byte
    Public Property DirecaoTeclado As TipoSentido
    Public Property Rele1 As TipoRele
    Public Property Tempo1 As Byte
    Public Property Rele2 As TipoRele
    Public Property Tempo2 As Byte
    Public Property Rele3 As TipoRele
    Public Property Tempo3 As Byte
    Public Property Sensor1 As TipoSensor
    Public Property Sensor1Rele1 As Boolean
    Public Property Sensor1Rele2 As Boolean
    Public Property Sensor1Rele3 As Boolean
    Public Property Sensor2 As TipoSensor
    Public Property Sensor2Rele1 As Boolean
    Public Property Sensor2Rele2 As Boolean
    Public Property Sensor2Rele3 As Boolean
    Public Property Sensor3 As TipoSensor
    Public Property Sensor3Rele1 As Boolean
    Public Property Sensor3Rele2 As Boolean
    Public Property Sensor3Rele3 As Boolean
    Public Property Sensor4 As TipoSensor
    Public Property Sensor4Rele1 As Boolean
    Public Property Sensor4Rele2 As Boolean
    Public Property Sensor4Rele3 As Boolean
    Public Property Tamper As TipoTamper
    Public Property GerenciamentoAcesso As TipoGerenciamentoAcesso
    Public Property AtivarMaster As Boolean
    Public Property ControlarValidade As Boolean
    Public Property ControlarHorarios As Boolean
    Public Property ModoComunicacao As TipoModoComunicacao
    Public Property GravacaoRegistros As TipoGravacaoRegistros
    Public Property ValidacaoOff As Boolean
    Public Property TimeoutOnline As Integer
    Public Property LatenciaOffline As Integer
    Public Property HabilitarPassback As Boolean
    Public Property TempoPassback As UInteger
    Public Property DirecaoPassback As Boolean
    Public Property MensagemEntradaLinha1 As TipoMensagensPadrao
    Public Property MensagemEntradaLinha1Personalizada As String
    Public Property MensagemEntradaLinha2 As TipoMensagensPadrao
    Public Property MensagemEntradaLinha2Personalizada As String
    Public Property MensagemSaidaLinha1 As TipoMensagensPadrao
    Public Property MensagemSaidaLinha1Personalizada As String
    Public Property MensagemSaidaLinha2 As TipoMensagensPadrao
    Public Property MensagemSaidaLinha2Personalizada As String

    ''' <summary>
    ''' The labels come from TraduzirTipoLeitora, not from the enum descriptions that the other list
    ''' methods use.
    ''' </summary>
    Public Function ListarTiposLeitoras() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        ' The combo follows the order of Enum.GetValues, which sorts by the underlying value, not
        ' by the order of declaration.
        For Each item As TipoLeitora In [Enum].GetValues(GetType(TipoLeitora)).Cast(Of TipoLeitora).Distinct()
            ' Distinct in the loop above keeps one entry per numeric value, so two enum names that
            ' share a value give only one item.
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = TraduzirTipoLeitora(item)
            })
        Next

        ' A fresh List is made on each call, so callers may sort or change it without affecting
        ' later calls.
        Return combo
    End Function

    ''' <summary>
    ''' Each call translates the five labels again, so the texts follow the current language.
    ''' </summary>
    Public Function ListarComboBiometrias() As Generic.IEnumerable(Of DadosCombo)
        ' These Ids are fixed and have gaps, and they are not read from an enum. Any new option
        ' must be added here by hand. -1 stands for the disabled choice.
        Dim combo As New List(Of DadosCombo)() From {
            New DadosCombo() With {.Id = -1, .Descricao = Tradutor.Traduzir("Desativado")},
            New DadosCombo() With {.Id = 0, .Descricao = Tradutor.Traduzir("Suprema")},
            New DadosCombo() With {.Id = 4, .Descricao = Tradutor.Traduzir("Lumidigm")},
            New DadosCombo() With {.Id = 5, .Descricao = Tradutor.Traduzir("B1000")},
            New DadosCombo() With {.Id = 18, .Descricao = Tradutor.Traduzir("F1000")}
        }

        Return combo
    End Function

    ''' <summary>
    ''' The enum's own description from RetornarDescricaoValorEnum is the text handed to the
    ''' translator. ListarReles, ListarTamper, ListarSensores, ListarGravacaoRegistros,
    ''' ListarGerenciamentoAcessos and ListarMensagensPadrao repeat this same pattern for their
    ''' enums.
    ''' </summary>
    Public Function ListarSentidosLeitoras() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        ' There is no Distinct here, unlike ListarTiposLeitoras. If two TipoSentido names share a
        ' value, GetValues returns that value twice and the list gets two items with the same Id.
        For Each item As TipoSentido In [Enum].GetValues(GetType(TipoSentido))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    ''' <summary>
    ''' Returns True only for the Argos model. An empty or missing version also counts as new
    ''' enough, so the readers are swapped by default. A version that cannot be parsed returns
    ''' False.
    ''' </summary>
    Private Function EhArgosVersao10026() As Boolean
        ' Any other model returns False whatever VersaoProduto holds, so the version is parsed
        ' only for Argos.
        If Not Me.Modelo = TipoModelo.Argos Then Return False

        Dim versaoInverterLeitoras As New Version("1.0.0.26")

        ' A version made only of spaces is not empty here, so it goes to parsing and yields False.
        ' ModeloVersao treats the same value as blank.
        If Not String.IsNullOrEmpty(Me.VersaoProduto) Then
            Try
                ' Only ASCII letters are removed, so digits, dots and any other characters stay in
                ' the text.
                Dim regex As New System.Text.RegularExpressions.Regex("[A-Za-z]")
                Dim numeros As String = regex.Replace(Me.VersaoProduto, "")

                Return New Version(numeros) >= versaoInverterLeitoras
            Catch ex As Exception
                ' A version with a single part such as "5", or with a part that is not a number,
                ' makes the Version constructor throw. Every such failure ends as False.
                Return False
            End Try
        End If

        ' This line is reached only for Argos when VersaoProduto is Nothing or empty.
        Return True
    End Function

    Public Function ListarReles() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        For Each item As TipoRele In [Enum].GetValues(GetType(TipoRele))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    Public Function ListarTamper() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        For Each item As TipoTamper In [Enum].GetValues(GetType(TipoTamper))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    Public Function ListarSensores() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        For Each item As TipoSensor In [Enum].GetValues(GetType(TipoSensor))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    Public Function ListarModoComunicacao() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        ' Distinct keeps one item per numeric value, as in ListarTiposLeitoras.
        For Each item As TipoModoComunicacao In [Enum].GetValues(GetType(TipoModoComunicacao)).Cast(Of TipoModoComunicacao).Distinct()
            Dim texto = ModuloGeral.RetornarDescricaoValorEnum(item)

            ' Smartx1 gets its own label with the word for access translated. All other modes keep
            ' their untranslated enum description.
            If item = TipoModoComunicacao.Smartx1 Then
                ' The result is "Smart " followed by the translated word, and it replaces the enum
                ' description entirely.
                texto = String.Format("Smart {0}", Tradutor.Traduzir("Acesso"))
            End If

            combo.Add(New DadosCombo() With {
                                            .Id = Convert.ToInt32(item),
                                            .Descricao = texto
                                            })
        Next

        Return combo
    End Function

    Public Function ListarGravacaoRegistros() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        For Each item As TipoGravacaoRegistros In [Enum].GetValues(GetType(TipoGravacaoRegistros))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    Public Function ListarGerenciamentoAcessos() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        For Each item As TipoGerenciamentoAcesso In [Enum].GetValues(GetType(TipoGerenciamentoAcesso))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    Public Function ListarMensagensPadrao() As Generic.IEnumerable(Of DadosCombo)
        Dim combo As New List(Of DadosCombo)()

        For Each item As TipoMensagensPadrao In [Enum].GetValues(GetType(TipoMensagensPadrao))
            combo.Add(New DadosCombo() With {
                .Id = Convert.ToInt32(item),
                .Descricao = Tradutor.Traduzir(ModuloGeral.RetornarDescricaoValorEnum(item))
            })
        Next

        Return combo
    End Function

    ''' <summary>
    ''' Any reader type without its own case, including values added to TipoLeitora later, falls
    ''' through to the translated "Nenhum".
    ''' </summary>
    Private Function TraduzirTipoLeitora(tipo As TipoLeitora) As String
        ' Each case returns at once. The words Wiegand, Mifare and Abatrack II are never passed to
        ' the translator; only the descriptive and connecting words are.
        Select Case tipo

            Case TipoLeitora.Barras
                Return Tradutor.Traduzir("Código de Barras")
            Case TipoLeitora.BarrasProximidade
                ' The proximity part comes first in this label, even though the enum name starts
                ' with Barras.
                Return String.Format("{0} {1} {2}", Tradutor.Traduzir("Proximidade"), Tradutor.Traduzir("e"), Tradutor.Traduzir("Barras"))
            Case TipoLeitora.BarrasWiegandeMifare
                ' The comma and the word order are fixed in the format string, so a translation
                ' can change only the two translated words.
                Return String.Format("{0}, Wiegand {1} Mifare", Tradutor.Traduzir("Barras"), Tradutor.Traduzir("e"))
            Case TipoLeitora.BarrasMifare
                Return String.Format("{0} {1} Mifare", Tradutor.Traduzir("Barras"), Tradutor.Traduzir("e"))
            Case TipoLeitora.WiegandeMifare
                Return String.Format("Wiegand {0} Mifare", Tradutor.Traduzir("e"))
            Case TipoLeitora.Mifare
                Return "Mifare"
            Case TipoLeitora.Wiegand
                Return "Wiegand"
            Case TipoLeitora.Abatrack2
                Return "Abatrack II"
            Case Else
                Return Tradutor.Traduzir("Nenhum")
        End Select
    End Function

End Class
