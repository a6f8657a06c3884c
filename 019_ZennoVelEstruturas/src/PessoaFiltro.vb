' Groups selection options for people: an optional TipoBiometria plus five boolean switches. The
' class does no filtering itself.
Imports Galnelia.Comunicacao

Public Class PessoaFiltro

    Public Property TipoBiometria As TipoBiometria?
    Public Property FiltrarPessoasSemPis As Boolean
    Public Property FiltrarPessoasSemCpf As Boolean
    Public Property SomentePessoasLiberadas As Boolean
    Public Property SomentePessoasBiometrias As Boolean
    Public Property PessoasDataAlteracaoSuperiorDataUltimoEnvio As Boolean

End Class
