''' <summary>
''' Declares the contract a database connection class fulfils: reading rows into a DataTable,
''' building insert, update, delete and stored-procedure commands field by field, formatting
''' literals for SQL text, running scripts and clearing the connection pool. The builder members
''' carry no command object, since an Inicia_ method names the target, Insere_Campo, Insere_Where
''' and Insere_Parametro add to it, and Atualiza takes no arguments, so an implementer must keep the
''' pending command between those calls. Script runs report back through the Mensagem and
''' RecebeTabela events and can be stopped with CancelaExecucaoScript.
''' </summary>
Public Interface IDBConnection

    Property TimeOutResposta As Integer

    Function RetornaTabela(xSQL As String, Optional TopRegs As Integer = 0) As DataTable
    Function RetornaTabela(xSQL As String, SinalMaisNumero As Boolean, Optional TopRegs As Integer = 0) As DataTable
    ''' <summary>
    ''' Ordering column, direction and row bounds all come from the SelectPaginado object, which is
    ''' why this overload takes no TopRegs.
    ''' </summary>
    Function RetornaTabela(dadosSelectPaginado As modPUBLICO_DBA.SelectPaginado) As DataTable

    Sub PreparaSelectComando(xSQL As String, Optional TopRegs As Integer = 0)
    Function RetornaSelectComando() As DataTable

    Sub Inicia_Insert(xNOME_TABELA As String)
    Sub Inicia_Update(xNOME_TABELA As String)
    Sub Inicia_Delete(xNOME_TABELA As String)
    Sub Limpa_Tabelas()
    Sub Insere_Campo(xNOME_CAMPO As String, xVALOR As Object, Optional xTipoCampo As TiposCampos = TiposCampos.Texto)
    Sub Insere_Where(xNOME_CAMPO As String, xVALOR As Object, Optional xTipoCampo As TiposCampos = TiposCampos.Texto, Optional Operador As String = "=")
    Function Atualiza() As Integer
    Function DataSQL(xDATA As Date) As String
    Function ValorSQL(xDUPLO As String) As String
    Function BooleanSQL(xBOOL As Boolean) As String
    Function AntiSQLIn(xTEXTO As String) As Boolean
    Function TemRegistros(xSQL As String, Optional TopRegs As Integer = 0) As Boolean
    Function CorrigeAspasSQL(xSQL As String) As String

    Sub Insere_Parametro(xNOME_CAMPO As String, xVALOR As Object, xTipoCampo As TiposCampos)
    Sub Inicia_StoredProcedure(xNOME_TABELA As String)
    Function RetornaUltimoID(xNOME_TABELA As String, Optional ByVal xNOME_CAMPO As String = "") As Integer

    Sub ExecutaScript(ByVal Comandos As String, ByVal NomeBancoCriacao As String)
    Event Mensagem(Comando As String, Descricao As String, Erro As Boolean)
    Event RecebeTabela(xDT As DataTable)
    Sub CancelaExecucaoScript()

    Sub ExecutarComando(comandos As String)

    Sub LimparPoolDeConexoes()
End Interface

#Region "Nested type: TipoComando"
Public Enum TipoComando As Byte
    TipoInsert
    TipoUpdate
    TipoDelete
    TipoStoredProcedure
End Enum

#End Region
#Region "Nested type: TiposCampos"
''' <summary>
''' Stored as a Byte, the six base members take values 0 to 5 and each alias shares one of them, so
''' an alias compares equal to its base member and Enum.ToString on such a value may return either
''' name.
''' </summary>
Public Enum TiposCampos As Byte
    Texto
    Inteiro
    Valor
    Data
    Sim_Nao
    Binario
    ' Names that callers of other versions of this library use, each the member of the same meaning.
    Logico = Sim_Nao
    Blob = Binario
    Numero = Inteiro
    DataSmall = Data
    Campo_Texto = Texto
    Campo_Numerico_Inteiro = Inteiro
End Enum
#End Region

' Callers of a later version of this library import Galnelia.DBA.Conexao; here the connection classes stay in
' Galnelia.DBA, and this type only makes that namespace exist.
Namespace Conexao
    Friend Module ConexaoNamespace
    End Module
End Namespace
