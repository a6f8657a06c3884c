''' <summary>
''' Holds shared pieces for the connection classes: user-facing message texts kept as public,
''' assignable fields so callers can replace them at run time, a helper that lower-cases every
''' column name of a DataTable, and SelectPaginado, the paging request taken by
''' IDBConnection.RetornaTabela.
''' </summary>
Public Module modPUBLICO_DBA

    Public TEXTODBA_Falha_ao_conectar_com_o_banco_de_dados As String = "Falha ao conectar com o banco de dados"
    Public TEXTODBA_Banco_de_dados_ja_existente As String = "Banco de dados já existente"
    Public TEXTODBA_linhas_afetadas As String = "linha(s) afetadas"
    Public TEXTODBA_Comando_executado_com_exito As String = "Comando executado com êxito"
    Public TEXTODBA_Cancelado_pelo_usuario As String = "Cancelado pelo usuário"
    Public TEXTODBA_Falha_ao_inicializar_banco_de_dados As String = "Falha ao inicializar banco de dados"
    Public TEXTODBA_Faltaram_comandos As String = "Faltaram comandos"

    Public Sub TornarNomesColunasMinusculo(dataTable As DataTable)
        For Each coluna As DataColumn In dataTable.Columns
            ' Renames the columns in place, so the caller's own table changes and no copy is
            ' returned.
            coluna.ColumnName = coluna.ColumnName.ToLower
        Next
    End Sub

#Region "Select paginado"
    Public Class SelectPaginado
        Public Property ColunaOrdenacao As String
        Public Property DirecaoOrdenacao As String
        Public Property ComandoSql As String
        Public Property RowInicial As Integer
        Public Property RowFinal As Integer
    End Class
#End Region
End Module
