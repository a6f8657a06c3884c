' Carries one employee's registration data between COM and .NET callers: identification,
' employment details, web-module permission flags, contact and personal details, and a photo. Each
' value is written by a Definir method and read through a read-only property, and only
' HorarioNumero is hidden from COM. The setters treat input differently. Several string setters
' pass the value through Strings.NuloSeVazio, while ChaveAnterior and the address, contact,
' document and parent fields store it raw. DefinirHorarioNumero turns non-positive numbers into
' Nothing, and DefinirFoto reads an image file and keeps it as JPEG bytes.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Runtime.InteropServices
Imports Galnelia.Ponto4Web.Util

<ComClass(FuncionarioDTO.ClassId, FuncionarioDTO.InterfaceId, FuncionarioDTO.EventsId)>
Public Class FuncionarioDTO

    ''' <summary>
    ''' ComClass uses these three GUIDs as the COM identity of the class, its interface and its
    ''' events interface; changing one breaks clients registered against the old value.
    ''' </summary>
    Public Const ClassId As String = "0c1c49da-4c2c-4aa1-bdb8-c8618268c676"
    Public Const InterfaceId As String = "d643e2dd-5673-4586-b63c-5dcedcf641ed"
    Public Const EventsId As String = "697021e4-983a-4068-a62f-151d0ef7ee8b"

    Private _chaveAnterior As String
    Private _numeroFolha As String
    Private _senha As String
    Private _nome As String
    Private _numeroPis As String
    Private _ctps As String
    ''' <summary>
    ''' The date fields (_admissao, _periodoEncerradoModuloWeb, _expedicaoRg and _dataNascimento)
    ''' start at Date.MinValue. Nothing in this class marks them as unset, so a date that was never
    ''' set cannot be told apart from a real Date.MinValue.
    ''' </summary>
    Private _admissao As Date
    Private _empresaCnpj As String
    Private _departamento As String
    Private _funcao As String
    ''' <summary>
    ''' The field is nullable so that an absent number stays distinct from any stored one. It
    ''' remains Nothing until DefinirHorarioNumero receives a positive value.
    ''' </summary>
    Private _horarioNumero As Integer?
    Private _usaEscala As Boolean
    Private _observacao As String
    ''' <summary>
    ''' Holds the JPEG-encoded bytes produced by DefinirFoto, or Nothing if no path was given or the
    ''' setter was never called.
    ''' </summary>
    Private _foto As Byte()
    Private _periodoEncerradoModuloWeb As Date
    Private _naoPermitirAlterarModuloWeb As Boolean
    Private _bloquearFuncionarioModuloWeb As Boolean
    Private _permitirControlarSolicitacoesModuloWeb As Boolean
    Private _somenteMarcarVistosModuloWeb As Boolean
    Private _numeroIdentificador As String
    Private _estruturaCodigo As String
    Private _naoPermitirIncluirRegistroManual As Boolean
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _cep As String
    Private _telefone As String
    Private _celular As String
    Private _email As String
    Private _rg As String
    Private _expedicaoRg As Date
    Private _ssp As String
    Private _cpf As String
    Private _pai As String
    Private _mae As String
    Private _dataNascimento As DateTime
    Private _nacionalidade As String
    Private _naturalidade As String

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The value is stored exactly as passed, so an empty string stays empty here.
    ''' FuncaoDTO.DefinirChaveAnterior differs: it passes the same kind of value through
    ''' Strings.NuloSeVazio.
    ''' </summary>
    Public Sub DefinirChaveAnterior(chaveAnterior As String)
        _chaveAnterior = chaveAnterior
    End Sub

    Public ReadOnly Property ChaveAnterior As String
        Get
            Return _chaveAnterior
        End Get
    End Property

    ''' <summary>
    ''' String setters from here through DefinirEstruturaCodigo pass their input through
    ''' Strings.NuloSeVazio before storing it. Their properties return Nothing when the setter was
    ''' never called.
    ''' </summary>
    Public Sub DefinirNumeroFolha(numeroFolha As String)
        _numeroFolha = Strings.NuloSeVazio(numeroFolha)
    End Sub

    Public ReadOnly Property NumeroFolha As String
        Get
            Return _numeroFolha
        End Get
    End Property

    Public Sub DefinirSenha(senha As String)
        _senha = Strings.NuloSeVazio(senha)
    End Sub

    Public ReadOnly Property Senha As String
        Get
            Return _senha
        End Get
    End Property

    Public Sub DefinirNome(nome As String)
        _nome = Strings.NuloSeVazio(nome)
    End Sub

    Public ReadOnly Property Nome As String
        Get
            Return _nome
        End Get
    End Property

    Public Sub DefinirNumeroPis(numeroPis As String)
        _numeroPis = Strings.NuloSeVazio(numeroPis)
    End Sub

    Public ReadOnly Property NumeroPis As String
        Get
            Return _numeroPis
        End Get
    End Property

    Public Sub DefinirCtps(ctps As String)
        _ctps = Strings.NuloSeVazio(ctps)
    End Sub

    Public ReadOnly Property Ctps As String
        Get
            Return _ctps
        End Get
    End Property

    Public Sub DefinirAdmissao(admissao As Date)
        _admissao = admissao
    End Sub

    Public ReadOnly Property Admissao As Date
        Get
            Return _admissao
        End Get
    End Property

    Public Sub DefinirEmpresaCnpj(empresaCnpj As String)
        _empresaCnpj = Strings.NuloSeVazio(empresaCnpj)
    End Sub

    Public ReadOnly Property EmpresaCnpj As String
        Get
            Return _empresaCnpj
        End Get
    End Property

    Public Sub DefinirDepartamento(departamento As String)
        _departamento = Strings.NuloSeVazio(departamento)
    End Sub

    Public ReadOnly Property Departamento As String
        Get
            Return _departamento
        End Get
    End Property

    Public Sub DefinirFuncao(funcao As String)
        _funcao = Strings.NuloSeVazio(funcao)
    End Sub

    Public ReadOnly Property Funcao As String
        Get
            Return _funcao
        End Get
    End Property

    ''' <summary>
    ''' Keeps only positive numbers. DefinirHorarioNumero(5) stores 5, while 0 or -3 store Nothing,
    ''' which leaves HorarioNumero.HasValue False. The parameter is a plain Integer, which COM
    ''' callers can pass.
    ''' </summary>
    Public Sub DefinirHorarioNumero(horarioNumero As Integer)
        If horarioNumero > 0 Then
            _horarioNumero = horarioNumero
        Else
            _horarioNumero = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Nullable(Of Integer) is a generic type, which COM interop does not expose. This is the only
    ''' getter in the class marked hidden from COM.
    ''' </summary>
    <ComVisible(False)>
    Public ReadOnly Property HorarioNumero As Integer?
        Get
            Return _horarioNumero
        End Get
    End Property

    Public Sub DefinirUsaEscala(usaEscala As Boolean)
        _usaEscala = usaEscala
    End Sub

    Public ReadOnly Property UsaEscala As Boolean
        Get
            Return _usaEscala
        End Get
    End Property

    Public Sub DefinirObservacao(observacao As String)
        _observacao = Strings.NuloSeVazio(observacao)
    End Sub

    Public ReadOnly Property Observacao As String
        Get
            Return _observacao
        End Get
    End Property

    ''' <summary>
    ''' Loads the image at caminhoFoto and re-encodes it as JPEG, whatever its original format; a
    ''' null or empty path clears the photo instead. If the file is missing or is not a readable
    ''' image, Image.FromFile throws and _foto keeps its previous value, because the new array is
    ''' assigned only after the image has been saved to the stream.
    ''' </summary>
    Public Sub DefinirFoto(caminhoFoto As String)
        If String.IsNullOrEmpty(caminhoFoto) Then
            _foto = Nothing
            Exit Sub
        End If

        ' Image.FromFile keeps the file locked until its Image is disposed. Leaving these Using
        ' blocks disposes both the image and the stream and frees the file.
        Using image As Image = System.Drawing.Image.FromFile(caminhoFoto)
            Using m As New MemoryStream()
                image.Save(m, ImageFormat.Jpeg)
                ' Visual Basic array bounds give the upper index, so Length - 1 yields exactly
                ' Length elements: a 10,000-byte stream produces New Byte(9999), which holds
                ' 10,000 bytes.
                _foto = New Byte(CInt(m.Length - 1)) {}

                ' Save leaves the stream position at the end. Without rewinding, Read would copy
                ' nothing and _foto would stay all zeros.
                m.Position = 0
                m.Read(_foto, 0, CInt(m.Length))
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' .NET callers receive the stored array itself, not a copy, so changing its bytes changes this
    ''' object's photo.
    ''' </summary>
    Public ReadOnly Property Foto As Byte()
        Get
            Return _foto
        End Get
    End Property

    ''' <summary>
    ''' The matching getter is named PeriodoEncerramentoModuloWeb, not PeriodoEncerradoModuloWeb, so
    ''' a search for one name misses the other.
    ''' </summary>
    Public Sub DefinirPeriodoEncerradoModuloWeb(periodoEncerradoModuloWeb As Date)
        _periodoEncerradoModuloWeb = periodoEncerradoModuloWeb
    End Sub

    Public ReadOnly Property PeriodoEncerramentoModuloWeb As Date
        Get
            Return _periodoEncerradoModuloWeb
        End Get
    End Property

    ''' <summary>
    ''' The web-module flags and NaoPermitirIncluirRegistroManual below are stored as given and are
    ''' False until set.
    ''' </summary>
    Public Sub DefinirNaoPermitirAlterarModuloWeb(naoPermitirAlterarModuloWeb As Boolean)
        _naoPermitirAlterarModuloWeb = naoPermitirAlterarModuloWeb
    End Sub

    Public ReadOnly Property NaoPermitirAlterarModuloWeb As Boolean
        Get
            Return _naoPermitirAlterarModuloWeb
        End Get
    End Property

    Public Sub DefinirNaoPermitirIncluirRegistroManual(naoPermitirIncluirRegistroManual As Boolean)
        _naoPermitirIncluirRegistroManual = naoPermitirIncluirRegistroManual
    End Sub

    Public ReadOnly Property NaoPermitirIncluirRegistroManual As Boolean
        Get
            Return _naoPermitirIncluirRegistroManual
        End Get
    End Property

    Public Sub DefinirBloquearFuncionarioModuloWeb(bloquearFuncionarioModuloWeb As Boolean)
        _bloquearFuncionarioModuloWeb = bloquearFuncionarioModuloWeb
    End Sub

    Public ReadOnly Property BloquearFuncionarioModuloWeb As Boolean
        Get
            Return _bloquearFuncionarioModuloWeb
        End Get
    End Property

    Public Sub DefinirPermitirControlarSolicitacoesModuloWeb(permitirControlarSolicitacoesModuloWeb As Boolean)
        _permitirControlarSolicitacoesModuloWeb = permitirControlarSolicitacoesModuloWeb
    End Sub

    Public ReadOnly Property PermitirControlarSolicitacoesModuloWeb As Boolean
        Get
            Return _permitirControlarSolicitacoesModuloWeb
        End Get
    End Property

    Public Sub DefinirSomenteMarcarVistosModuloWeb(somenteMarcarVistosModuloWeb As Boolean)
        _somenteMarcarVistosModuloWeb = somenteMarcarVistosModuloWeb
    End Sub

    Public ReadOnly Property SomenteMarcarVistosModuloWeb As Boolean
        Get
            Return _somenteMarcarVistosModuloWeb
        End Get
    End Property

    Public Sub DefinirNumeroIdentificador(numeroIdentificador As String)
        _numeroIdentificador = Strings.NuloSeVazio(numeroIdentificador)
    End Sub

    Public ReadOnly Property NumeroIdentificador As String
        Get
            Return _numeroIdentificador
        End Get
    End Property

    Public Sub DefinirEstruturaCodigo(estruturaCodigo As String)
        _estruturaCodigo = Strings.NuloSeVazio(estruturaCodigo)
    End Sub

    Public ReadOnly Property EstruturaCodigo As String
        Get
            Return _estruturaCodigo
        End Get
    End Property

    ''' <summary>
    ''' From here on, the address, contact, document, parent and origin strings skip
    ''' Strings.NuloSeVazio and keep exactly what the caller passed, empty strings included.
    ''' </summary>
    Public Sub DefinirEndereco(endereco As String)
        _endereco = endereco
    End Sub

    Public ReadOnly Property Endereco As String
        Get
            Return _endereco
        End Get
    End Property

    Public Sub DefinirBairro(bairro As String)
        _bairro = bairro
    End Sub

    Public ReadOnly Property Bairro As String
        Get
            Return _bairro
        End Get
    End Property

    Public Sub DefinirCidade(cidade As String)
        _cidade = cidade
    End Sub

    Public ReadOnly Property Cidade As String
        Get
            Return _cidade
        End Get
    End Property

    Public Sub DefinirEstado(estado As String)
        _estado = estado
    End Sub

    Public ReadOnly Property Estado As String
        Get
            Return _estado
        End Get
    End Property

    Public Sub DefinirCep(cep As String)
        _cep = cep
    End Sub

    Public ReadOnly Property Cep As String
        Get
            Return _cep
        End Get
    End Property

    Public Sub DefinirTelefone(telefone As String)
        _telefone = telefone
    End Sub

    Public ReadOnly Property Telefone As String
        Get
            Return _telefone
        End Get
    End Property

    Public Sub DefinirCelular(celular As String)
        _celular = celular
    End Sub

    Public ReadOnly Property Celular As String
        Get
            Return _celular
        End Get
    End Property

    Public Sub DefinirEmail(email As String)
        _email = email
    End Sub

    Public ReadOnly Property Email As String
        Get
            Return _email
        End Get
    End Property

    Public Sub DefinirRg(rg As String)
        _rg = rg
    End Sub

    Public ReadOnly Property Rg As String
        Get
            Return _rg
        End Get
    End Property

    Public Sub DefinirExpedicaoRg(expedicaoRg As Date)
        _expedicaoRg = expedicaoRg
    End Sub

    Public ReadOnly Property ExpedicaoRg As Date
        Get
            Return _expedicaoRg
        End Get
    End Property

    Public Sub DefinirSsp(ssp As String)
        _ssp = ssp
    End Sub

    Public ReadOnly Property Ssp As String
        Get
            Return _ssp
        End Get
    End Property

    Public Sub DefinirCpf(cpf As String)
        _cpf = cpf
    End Sub

    Public ReadOnly Property Cpf As String
        Get
            Return _cpf
        End Get
    End Property

    Public Sub DefinirPai(pai As String)
        _pai = pai
    End Sub

    Public ReadOnly Property Pai As String
        Get
            Return _pai
        End Get
    End Property

    Public Sub DefinirMae(mae As String)
        _mae = mae
    End Sub

    Public ReadOnly Property Mae As String
        Get
            Return _mae
        End Get
    End Property

    ''' <summary>
    ''' _dataNascimento is declared as DateTime while this setter and its getter use Date. In Visual
    ''' Basic these are the same type, so no conversion takes place.
    ''' </summary>
    Public Sub DefinirDataNascimento(dataNascimento As Date)
        _dataNascimento = dataNascimento
    End Sub

    Public ReadOnly Property DataNascimento As Date
        Get
            Return _dataNascimento
        End Get
    End Property

    Public Sub DefinirNacionalidade(nacionalidade As String)
        _nacionalidade = nacionalidade
    End Sub

    Public ReadOnly Property Nacionalidade As String
        Get
            Return _nacionalidade
        End Get
    End Property

    Public Sub DefinirNaturalidade(naturalidade As String)
        _naturalidade = naturalidade
    End Sub

    Public ReadOnly Property Naturalidade As String
        Get
            Return _naturalidade
        End Get
    End Property
End Class
