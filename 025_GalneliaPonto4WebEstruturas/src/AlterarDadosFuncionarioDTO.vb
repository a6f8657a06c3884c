''' <summary>
''' Holds the changed personal data for one employee: address, contacts, identity documents,
''' parents, birth, nationality and password, keyed by a payroll number and a previous key. Callers
''' fill it through the Definir methods and read it back through read-only properties. Property
''' assignment therefore cannot change a value once the object is handed on. The ComClass attribute,
''' with the three GUID constants, makes the class available to COM clients. Only the payroll number
''' is transformed on the way in; every other value is stored exactly as passed.
''' </summary>
<ComClass(AlterarDadosFuncionarioDTO.ClassId, AlterarDadosFuncionarioDTO.InterfaceId, AlterarDadosFuncionarioDTO.EventsId)>
Public Class AlterarDadosFuncionarioDTO
    ''' <summary>
    ''' These three GUIDs are what COM clients and registrations use to find the class, its
    ''' interface and its event interface. Editing any of them means existing COM callers no longer
    ''' match this class.
    ''' </summary>
    Public Const ClassId As String = "0065dff4-99dd-4a3e-9c1b-601ce9ef9262"
    Public Const InterfaceId As String = "b884579c-bf3f-4dc0-a4c8-e86feb53e9bd"
    Public Const EventsId As String = "04724b42-42ec-43dd-88cb-3414545cf854"

    ''' <summary>
    ''' Each field is written only by its Definir method and returned unchanged by the property of
    ''' the same name. Any field whose setter is never called stays Nothing.
    ''' </summary>
    Private _numeroFolha As String
    Private _chaveAnterior As String
    Private _endereco As String
    Private _bairro As String
    Private _cidade As String
    Private _estado As String
    Private _cep As String
    Private _telefone As String
    Private _celular As String
    Private _email As String
    Private _rg As String
    ''' <summary>
    ''' Date is a value type, so an expedition date that was never set reads back as the Date
    ''' default rather than Nothing. A caller cannot tell "not provided" apart from that default.
    ''' </summary>
    Private _expedicaoRg As Date
    Private _ssp As String
    Private _cpf As String
    Private _pai As String
    Private _mae As String
    ''' <summary>
    ''' Like _expedicaoRg, this has no empty state: the Date default stands in when
    ''' DefinirDataNascimento is not called.
    ''' </summary>
    Private _dataNascimento As Date
    Private _nacionalidade As String
    Private _naturalidade As String
    Private _senha As String

    ''' <summary>
    ''' This is the only setter that passes its argument through Strings.NuloSeVazio before storing
    ''' it. NumeroFolha can therefore return something different from what was passed, unlike every
    ''' other property here.
    ''' </summary>
    Public Sub DefinirNumeroFolha(numeroFolha As String)
        Me._numeroFolha = Strings.NuloSeVazio(numeroFolha)
    End Sub
    Public ReadOnly Property NumeroFolha() As String
        Get
            Return Me._numeroFolha
        End Get
    End Property

    ''' <summary>
    ''' Kept separate from NumeroFolha and stored without the NuloSeVazio step. An empty string
    ''' stays empty here, while the same value given to DefinirNumeroFolha goes through that call.
    ''' </summary>
    Public Sub DefinirChaveAnterior(chaveAnterior As String)
        _chaveAnterior = chaveAnterior
    End Sub
    Public ReadOnly Property ChaveAnterior() As String
        Get
            Return _chaveAnterior
        End Get
    End Property

    Public Sub DefinirEndereco(endereco As String)
        Me._endereco = endereco
    End Sub
    Public ReadOnly Property Endereco() As String
        Get
            Return Me._endereco
        End Get
    End Property

    Public Sub DefinirBairro(bairro As String)
        Me._bairro = bairro
    End Sub
    Public ReadOnly Property Bairro() As String
        Get
            Return Me._bairro
        End Get
    End Property

    Public Sub DefinirCidade(cidade As String)
        Me._cidade = cidade
    End Sub
    Public ReadOnly Property Cidade() As String
        Get
            Return Me._cidade
        End Get
    End Property

    Public Sub DefinirEstado(estado As String)
        Me._estado = estado
    End Sub
    Public ReadOnly Property Estado() As String
        Get
            Return Me._estado
        End Get
    End Property

    Public Sub DefinirCep(cep As String)
        Me._cep = cep
    End Sub
    Public ReadOnly Property Cep() As String
        Get
            Return Me._cep
        End Get
    End Property

    Public Sub DefinirTelefone(telefone As String)
        Me._telefone = telefone
    End Sub
    Public ReadOnly Property Telefone() As String
        Get
            Return Me._telefone
        End Get
    End Property

    Public Sub DefinirCelular(celular As String)
        Me._celular = celular
    End Sub
    Public ReadOnly Property Celular() As String
        Get
            Return Me._celular
        End Get
    End Property

    Public Sub DefinirEmail(email As String)
        Me._email = email
    End Sub
    Public ReadOnly Property Email() As String
        Get
            Return Me._email
        End Get
    End Property

    Public Sub DefinirRg(rg As String)
        Me._rg = rg
    End Sub
    Public ReadOnly Property Rg() As String
        Get
            Return Me._rg
        End Get
    End Property

    ''' <summary>
    ''' Any Date is accepted, with no range check against the birth date or the current day.
    ''' </summary>
    Public Sub DefinirExpedicaoRg(expedicaoRg As Date)
        Me._expedicaoRg = expedicaoRg
    End Sub
    Public ReadOnly Property ExpedicaoRg() As Date
        Get
            Return Me._expedicaoRg
        End Get
    End Property

    Public Sub DefinirSsp(ssp As String)
        Me._ssp = ssp
    End Sub
    Public ReadOnly Property Ssp() As String
        Get
            Return Me._ssp
        End Get
    End Property

    Public Sub DefinirCpf(cpf As String)
        Me._cpf = cpf
    End Sub
    Public ReadOnly Property Cpf() As String
        Get
            Return Me._cpf
        End Get
    End Property

    Public Sub DefinirPai(pai As String)
        Me._pai = pai
    End Sub
    Public ReadOnly Property Pai() As String
        Get
            Return Me._pai
        End Get
    End Property

    Public Sub DefinirMae(mae As String)
        Me._mae = mae
    End Sub
    Public ReadOnly Property Mae() As String
        Get
            Return Me._mae
        End Get
    End Property

    Public Sub DefinirDataNascimento(dataNascimento As Date)
        Me._dataNascimento = dataNascimento
    End Sub
    Public ReadOnly Property DataNascimento() As Date
        Get
            Return Me._dataNascimento
        End Get
    End Property

    Public Sub DefinirNacionalidade(nacionalidade As String)
        Me._nacionalidade = nacionalidade
    End Sub
    Public ReadOnly Property Nacionalidade() As String
        Get
            Return Me._nacionalidade
        End Get
    End Property

    Public Sub DefinirNaturalidade(naturalidade As String)
        Me._naturalidade = naturalidade
    End Sub
    Public ReadOnly Property Naturalidade() As String
        Get
            Return Me._naturalidade
        End Get
    End Property

    ''' <summary>
    ''' The password is kept and returned exactly as given. This class does not hash, trim or check
    ''' it.
    ''' </summary>
    Public Sub DefinirSenha(senha As String)
        Me._senha = senha
    End Sub
    Public ReadOnly Property Senha() As String
        Get
            Return Me._senha
        End Get
    End Property
End Class
