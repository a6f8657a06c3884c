Imports Galnelia.DBA

Module Banco
    Private Const NomeArquivoDados As String = "GalneliaWelsaVio.sdf"
    ''' <summary>
    ''' Built once when the module starts, so the database file must sit beside the executable.
    ''' </summary>
    Private _stringConexao As String = "Data Source=" & AppDomain.CurrentDomain.BaseDirectory & NomeArquivoDados

    Public Function CriarDatabase() As IDBConnection
        Return New clsSQLCE(_stringConexao)
    End Function

    Public Function TestarSqlInjection(ByVal texto As String) As Boolean
        ' Creates a new database object on every call just to run the check.
        Return CriarDatabase.AntiSQLIn(texto)
    End Function

    Public Function CorrigirAspasSql(ByVal texto As String) As String
        Return CriarDatabase.CorrigeAspasSQL(texto)
    End Function

    ''' <summary>
    ''' The same database, not yet opened: its file may still have to be created (BancoDeDados).
    ''' </summary>
    Public Function CriarArquivoDatabase() As IDBConnection
        Return New clsSQLCE(_stringConexao, False)
    End Function
End Module
