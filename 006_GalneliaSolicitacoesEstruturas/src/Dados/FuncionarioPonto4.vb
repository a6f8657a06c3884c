Imports System.Runtime.InteropServices

Namespace Dados
    ''' <summary>
    ''' Exposed to COM as a property bag. The three GUID literals repeat the constants below and
    ''' must stay identical to them. Changing any of them breaks COM clients registered against the
    ''' old class, interface or events ID.
    ''' </summary>
    <ComClass("472e7394-2eb6-4adf-8fc5-bfa44b8f10d3", "a7ec2149-158d-4b33-a0bc-c4534fcee16b", "f3d9f8b3-6788-4e5d-9391-74686d511803")> _
    Public Class FuncionarioPonto4

        ''' <summary>
        ''' The attributes above use their own literals, not these constants. Editing only a
        ''' constant leaves the registered CLSID and IIDs unchanged, so both places must be edited
        ''' together.
        ''' </summary>
        Public Const ClassId As String = "472e7394-2eb6-4adf-8fc5-bfa44b8f10d3"
        ''' <summary>
        ''' Interface ID for the COM dispatch interface that ComClass builds from the public
        ''' members. As a Public Const, its value is compiled into any assembly that reads it, so
        ''' such callers keep the old text until they are rebuilt.
        ''' </summary>
        Public Const InterfaceId As String = "a7ec2149-158d-4b33-a0bc-c4534fcee16b"
        ''' <summary>
        ''' Events interface ID, the third ComClass argument. COM clients that connect to this class
        ''' for events bind to it, so it must stay stable together with the class and interface IDs.
        ''' </summary>
        Public Const EventsId As String = "f3d9f8b3-6788-4e5d-9391-74686d511803"


#Region "Propriedades"

        ''' <summary>
        ''' No setter validates input. Each field keeps its type default until assigned: strings
        ''' start as Nothing rather than "", Booleans as False, and Dates as Date.MinValue (1
        ''' January 0001, 00:00).
        ''' </summary>
        Private _NPis As String
        ''' <summary>
        ''' Every String field here stores whatever reference the setter receives, so Nothing and ""
        ''' stay distinct states, and code that only checks for Nothing treats "" as filled.
        ''' </summary>
        Private _NFolha As String
        Private _Nome As String
        Private _NIdentificador As String
        Private _Carteira As String
        Private _Empresa As String
        Private _Horario As String
        Private _Estado As String
        Private _Funcao As String
        Private _Departamento As String
        ''' <summary>
        ''' Admissao and Demissao are independent. Nothing keeps Demissao after Admissao, and a
        ''' Demissao left at Date.MinValue sorts before any real Admissao.
        ''' </summary>
        Private _Admissao As Date
        Private _Demissao As Date
        Private _MotivoDemissao As String
        Private _NaoUsarDigital As Boolean
        Private _AfastamentoDataInicial As Date
        Private _AfastamentoDataFinal As Date
        Private _AfastamentoMotivo As String
        Private _AfastamentoJustificativa As String
        Private _Escala As String
        Private _EscalaMensal As Boolean
        Private _Filtro1 As String
        Private _Filtro2 As String
        Private _Observacao As String
        Private _HorarioNumAlt2 As String
        Private _HorarioNumAlt3 As String
        Private _HorarioNumAlt4 As String
        Private _Endereco As String
        Private _Bairro As String
        Private _Cidade As String
        Private _UF As String
        Private _CEP As String
        Private _Telefone As String
        Private _Celular As String
        Private _Email As String
        Private _RG As String
        Private _RGExpedicao As Date
        Private _RGOrgao As String
        Private _CPF As String
        Private _Mae As String
        Private _Pai As String
        Private _DataNascimento As Date
        Private _SexoMasculino As Boolean
        Private _EstadoCivil As String
        Private _Nacionalidade As String
        Private _Naturalidade As String
        Private _Master As Boolean
        Private _NProvisorio As String
        Private _ProvisorioDataInicio As Date
        Private _ProvisorioDataFim As Date
        Private _CidadeEmpresa As String
        Private _Estrutura As String
        Private _CentroCustos As String
        Private _Nivel As String
        ''' <summary>
        ''' Holds raw bytes with no format, size or length limit. An empty array is a different
        ''' state from Nothing, so callers that test only for Nothing may still get zero bytes.
        ''' </summary>
        Private _Foto As Byte()

        ''' <summary>
        ''' Takes Object so a late-bound or Variant caller can pass the photo. The implicit Object
        ''' to Byte() conversion compiles only while Option Strict is Off for this file. At run
        ''' time, a value that is not a byte array throws InvalidCastException, and Nothing clears
        ''' Foto.
        ''' </summary>
        Public Sub InformarFoto(dadosFoto As Object)
            ' Assigns through the Foto property rather than _Foto, so any logic later added to
            ' that setter also runs for photos passed here. The Object to Byte() conversion
            ' happens before the setter runs. If it throws, the previous photo is left in place.
            Foto = dadosFoto
        End Sub
#End Region

        ''' <summary>
        ''' Public members make up the COM interface in declaration order. Inserting or reordering
        ''' properties shifts the slots that early-bound clients call, so new members belong after
        ''' the existing ones.
        ''' </summary>
        Public Property NPis As String
            Get
                Return _NPis
            End Get
            Set(value As String)
                _NPis = value
            End Set
        End Property

        Public Property NFolha As String
            Get
                Return _NFolha
            End Get
            Set(value As String)
                _NFolha = value
            End Set
        End Property

        Public Property Nome As String
            Get
                Return _Nome
            End Get
            Set(value As String)
                _Nome = value
            End Set
        End Property

        Public Property NIdentificador As String
            Get
                Return _NIdentificador
            End Get
            Set(value As String)
                _NIdentificador = value
            End Set
        End Property

        Public Property Carteira As String
            Get
                Return _Carteira
            End Get
            Set(value As String)
                _Carteira = value
            End Set
        End Property

        Public Property Empresa As String
            Get
                Return _Empresa
            End Get
            Set(value As String)
                _Empresa = value
            End Set
        End Property

        Public Property Horario As String
            Get
                Return _Horario
            End Get
            Set(value As String)
                _Horario = value
            End Set
        End Property

        Public Property Estado As String
            Get
                Return _Estado
            End Get
            Set(value As String)
                _Estado = value
            End Set
        End Property

        Public Property Funcao As String
            Get
                Return _Funcao
            End Get
            Set(value As String)
                _Funcao = value
            End Set
        End Property

        Public Property Departamento As String
            Get
                Return _Departamento
            End Get
            Set(value As String)
                _Departamento = value
            End Set
        End Property

        ''' <summary>
        ''' Over COM, a Date property travels as an OLE Automation date. Date.MinValue converts to
        ''' 0, which a COM client reads as its base date rather than as empty. Passing 0 back stores
        ''' that base date, which is not Date.MinValue, so an unset date does not round-trip as
        ''' unset.
        ''' </summary>
        Public Property Admissao As Date
            Get
                Return _Admissao
            End Get
            Set(value As Date)
                _Admissao = value
            End Set
        End Property

        ''' <summary>
        ''' A Date cannot hold a separate empty value. Assigning Nothing stores Date.MinValue, so an
        ''' unset date and one set to MinValue read the same.
        ''' </summary>
        Public Property Demissao As Date
            Get
                Return _Demissao
            End Get
            Set(value As Date)
                _Demissao = value
            End Set
        End Property

        Public Property MotivoDemissao As String
            Get
                Return _MotivoDemissao
            End Get
            Set(value As String)
                _MotivoDemissao = value
            End Set
        End Property

        ''' <summary>
        ''' COM clients see Boolean properties as VARIANT_BOOL, where True is -1 and False is 0. A
        ''' client that tests for 1 will not recognise True.
        ''' </summary>
        Public Property NaoUsarDigital As Boolean
            Get
                Return _NaoUsarDigital
            End Get
            Set(value As Boolean)
                _NaoUsarDigital = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing keeps AfastamentoDataInicial on or before AfastamentoDataFinal. Either date may
        ''' be set alone or in reverse order.
        ''' </summary>
        Public Property AfastamentoDataInicial As Date
            Get
                Return _AfastamentoDataInicial
            End Get
            Set(value As Date)
                _AfastamentoDataInicial = value
            End Set
        End Property

        Public Property AfastamentoDataFinal As Date
            Get
                Return _AfastamentoDataFinal
            End Get
            Set(value As Date)
                _AfastamentoDataFinal = value
            End Set
        End Property

        ''' <summary>
        ''' AfastamentoMotivo and AfastamentoJustificativa are not tied to the absence dates. Either
        ''' can be filled while both dates are still Date.MinValue.
        ''' </summary>
        Public Property AfastamentoMotivo As String
            Get
                Return _AfastamentoMotivo
            End Get
            Set(value As String)
                _AfastamentoMotivo = value
            End Set
        End Property

        Public Property AfastamentoJustificativa As String
            Get
                Return _AfastamentoJustificativa
            End Get
            Set(value As String)
                _AfastamentoJustificativa = value
            End Set
        End Property

        Public Property Escala As String
            Get
                Return _Escala
            End Get
            Set(value As String)
                _Escala = value
            End Set
        End Property

        ''' <summary>
        ''' EscalaMensal is a separate flag from Escala. Setting one neither changes nor checks the
        ''' other.
        ''' </summary>
        Public Property EscalaMensal As Boolean
            Get
                Return _EscalaMensal
            End Get
            Set(value As Boolean)
                _EscalaMensal = value
            End Set
        End Property

        Public Property Filtro1 As String
            Get
                Return _Filtro1
            End Get
            Set(value As String)
                _Filtro1 = value
            End Set
        End Property

        Public Property Filtro2 As String
            Get
                Return _Filtro2
            End Get
            Set(value As String)
                _Filtro2 = value
            End Set
        End Property

        Public Property Observacao As String
            Get
                Return _Observacao
            End Get
            Set(value As String)
                _Observacao = value
            End Set
        End Property

        ''' <summary>
        ''' HorarioNumAlt2, HorarioNumAlt3 and HorarioNumAlt4 are independent strings. Nothing
        ''' requires them to be filled in order, or to differ from Horario or from each other.
        ''' </summary>
        Public Property HorarioNumAlt2 As String
            Get
                Return _HorarioNumAlt2
            End Get
            Set(value As String)
                _HorarioNumAlt2 = value
            End Set
        End Property

        Public Property HorarioNumAlt3 As String
            Get
                Return _HorarioNumAlt3
            End Get
            Set(value As String)
                _HorarioNumAlt3 = value
            End Set
        End Property

        Public Property HorarioNumAlt4 As String
            Get
                Return _HorarioNumAlt4
            End Get
            Set(value As String)
                _HorarioNumAlt4 = value
            End Set
        End Property

        Public Property Endereco As String
            Get
                Return _Endereco
            End Get
            Set(value As String)
                _Endereco = value
            End Set
        End Property

        Public Property Bairro As String
            Get
                Return _Bairro
            End Get
            Set(value As String)
                _Bairro = value
            End Set
        End Property

        Public Property Cidade As String
            Get
                Return _Cidade
            End Get
            Set(value As String)
                _Cidade = value
            End Set
        End Property

        ''' <summary>
        ''' UF accepts a string of any length or case, and stores it unchanged.
        ''' </summary>
        Public Property UF As String
            Get
                Return _UF
            End Get
            Set(value As String)
                _UF = value
            End Set
        End Property

        ''' <summary>
        ''' CEP is kept as text, so leading zeros and any separators the caller includes are stored
        ''' exactly as given, with no numeric conversion.
        ''' </summary>
        Public Property CEP As String
            Get
                Return _CEP
            End Get
            Set(value As String)
                _CEP = value
            End Set
        End Property

        Public Property Telefone As String
            Get
                Return _Telefone
            End Get
            Set(value As String)
                _Telefone = value
            End Set
        End Property

        Public Property Celular As String
            Get
                Return _Celular
            End Get
            Set(value As String)
                _Celular = value
            End Set
        End Property

        Public Property Email As String
            Get
                Return _Email
            End Get
            Set(value As String)
                _Email = value
            End Set
        End Property

        Public Property RG As String
            Get
                Return _RG
            End Get
            Set(value As String)
                _RG = value
            End Set
        End Property

        ''' <summary>
        ''' RGExpedicao stays at Date.MinValue when RG is set without it. Both it and RGOrgao are
        ''' set separately from RG.
        ''' </summary>
        Public Property RGExpedicao As Date
            Get
                Return _RGExpedicao
            End Get
            Set(value As Date)
                _RGExpedicao = value
            End Set
        End Property

        Public Property RGOrgao As String
            Get
                Return _RGOrgao
            End Get
            Set(value As String)
                _RGOrgao = value
            End Set
        End Property

        ''' <summary>
        ''' CPF is stored as given, with no format or length check. Duplicates across instances are
        ''' not detected here.
        ''' </summary>
        Public Property CPF As String
            Get
                Return _CPF
            End Get
            Set(value As String)
                _CPF = value
            End Set
        End Property

        Public Property Mae As String
            Get
                Return _Mae
            End Get
            Set(value As String)
                _Mae = value
            End Set
        End Property

        Public Property Pai As String
            Get
                Return _Pai
            End Get
            Set(value As String)
                _Pai = value
            End Set
        End Property

        Public Property DataNascimento As Date
            Get
                Return _DataNascimento
            End Get
            Set(value As Date)
                _DataNascimento = value
            End Set
        End Property

        ''' <summary>
        ''' A Boolean cannot be left unknown. An instance that was never assigned reads False, the
        ''' same as an explicit False.
        ''' </summary>
        Public Property SexoMasculino As Boolean
            Get
                Return _SexoMasculino
            End Get
            Set(value As Boolean)
                _SexoMasculino = value
            End Set
        End Property

        Public Property EstadoCivil As String
            Get
                Return _EstadoCivil
            End Get
            Set(value As String)
                _EstadoCivil = value
            End Set
        End Property

        Public Property Nacionalidade As String
            Get
                Return _Nacionalidade
            End Get
            Set(value As String)
                _Nacionalidade = value
            End Set
        End Property

        Public Property Naturalidade As String
            Get
                Return _Naturalidade
            End Get
            Set(value As String)
                _Naturalidade = value
            End Set
        End Property

        ''' <summary>
        ''' Master starts as False like the other Boolean fields, so a new instance reads as not
        ''' Master until it is set.
        ''' </summary>
        Public Property Master As Boolean
            Get
                Return _Master
            End Get
            Set(value As Boolean)
                _Master = value
            End Set
        End Property

        ''' <summary>
        ''' NProvisorio is a separate string from NIdentificador. Setting it changes no other field,
        ''' including the two provisional dates.
        ''' </summary>
        Public Property NProvisorio As String
            Get
                Return _NProvisorio
            End Get
            Set(value As String)
                _NProvisorio = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing checks that ProvisorioDataInicio is on or before ProvisorioDataFim. Both also
        ''' default to Date.MinValue independently of NProvisorio.
        ''' </summary>
        Public Property ProvisorioDataInicio As Date
            Get
                Return _ProvisorioDataInicio
            End Get
            Set(value As Date)
                _ProvisorioDataInicio = value
            End Set
        End Property

        Public Property ProvisorioDataFim As Date
            Get
                Return _ProvisorioDataFim
            End Get
            Set(value As Date)
                _ProvisorioDataFim = value
            End Set
        End Property

        Public Property CidadeEmpresa As String
            Get
                Return _CidadeEmpresa
            End Get
            Set(value As String)
                _CidadeEmpresa = value
            End Set
        End Property

        Public Property Estrutura As String
            Get
                Return _Estrutura
            End Get
            Set(value As String)
                _Estrutura = value
            End Set
        End Property

        Public Property CentroCustos As String
            Get
                Return _CentroCustos
            End Get
            Set(value As String)
                _CentroCustos = value
            End Set
        End Property

        Public Property Nivel As String
            Get
                Return _Nivel
            End Get
            Set(value As String)
                _Nivel = value
            End Set
        End Property

        ''' <summary>
        ''' The getter and setter pass the same array reference without copying. Changing the
        ''' array's bytes after setting it, or after reading it, changes the stored photo.
        ''' </summary>
        Public Property Foto As Byte()
            Get
                ' Returns Nothing until a photo is assigned, or after Nothing is passed to
                ' InformarFoto or to this setter.
                Return _Foto
            End Get
            Set(value As Byte())
                ' Stores the caller's reference directly. A later assignment replaces only the
                ' stored reference, so arrays already handed out by the getter keep the old bytes.
                _Foto = value
            End Set
        End Property

    End Class
End Namespace
