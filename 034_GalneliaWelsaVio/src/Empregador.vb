Imports System.ComponentModel

''' <summary>
''' The employer one clock prints on its tickets and AFD (empregadores, one row a clock). Id Integer.MinValue marks one never
''' saved. Each change is raised, as the screen fills it from the clock after binding.
''' </summary>
Public Class Empregador
    Implements INotifyPropertyChanged

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private _razaoSocial, _local, _cnpjCpf, _cei As String
    Private _usaCpf As Boolean

    Public Property Id As Integer = Integer.MinValue
    Public Property EquipamentoId As Integer

    Public Property RazaoSocial As String
        Get
            Return _razaoSocial
        End Get
        Set(value As String)
            _razaoSocial = value
            Alterou("RazaoSocial")
        End Set
    End Property

    Public Property Local As String
        Get
            Return _local
        End Get
        Set(value As String)
            _local = value
            Alterou("Local")
        End Set
    End Property

    ''' <summary>
    ''' False: CnpjCpf is a CNPJ; True: a CPF.
    ''' </summary>
    Public Property UsaCpf As Boolean
        Get
            Return _usaCpf
        End Get
        Set(value As Boolean)
            _usaCpf = value
            Alterou("UsaCpf")
        End Set
    End Property

    Public Property CnpjCpf As String
        Get
            Return _cnpjCpf
        End Get
        Set(value As String)
            _cnpjCpf = value
            Alterou("CnpjCpf")
        End Set
    End Property

    Public Property Cei As String
        Get
            Return _cei
        End Get
        Set(value As String)
            _cei = value
            Alterou("Cei")
        End Set
    End Property

    Private Sub Alterou(propriedade As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propriedade))
    End Sub

End Class
