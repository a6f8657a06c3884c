Imports System.Data.OracleClient
Imports System.Text.RegularExpressions
Imports System.Text

''' <summary>
''' Implements IDBConnection against an Oracle database through System.Data.OracleClient. Queries
''' open a fresh connection per call and retry on failure. Writes are assembled from parallel
''' field/value lists filled by the Inicia_*, Insere_* calls and then executed by Atualiza.
''' </summary>
Public Class clsMS_ORACLE
    Implements IDBConnection

    Public Event RecebeTabela As IDBConnection.RecebeTabelaEventHandler Implements IDBConnection.RecebeTabela
    Public Event Mensagem As IDBConnection.MensagemEventHandler Implements IDBConnection.Mensagem
    ''' <summary>
    ''' Set by CancelaExecucaoScript, reset at the start of ExecutaScript and checked there before
    ''' each statement.
    ''' </summary>
    Private Cancelou As Boolean = False

    Private xSTR_CON As String
    Private xTABELA As String
    ''' <summary>
    ''' Chosen by the Inicia_* methods; PreparaSelectComando also sets it to TipoInsert so that
    ''' Insere_Parametro turns "@" names into ":" bind names.
    ''' </summary>
    Private xMODE As TipoComando
    ''' <summary>
    ''' xCAMPOS and xVALORES are parallel: entry i of one belongs to entry i of the other. Values
    ''' are ready SQL text: a literal, "null", "#name" for a large text or ":name" for a binary.
    ''' </summary>
    Private xCAMPOS As New List(Of String)
    Private xVALORES As New List(Of String)
    ''' <summary>
    ''' Holds the bytes for each ":name" entry of xVALORES, in the same order. Atualiza pairs them
    ''' up by counting placeholders, so the two lists must be appended together.
    ''' </summary>
    Private xBINARIOS As New List(Of Byte())
    ''' <summary>
    ''' Holds the text for each "#name" entry of xVALORES, in the same order, and is paired by
    ''' counting in the same way as xBINARIOS.
    ''' </summary>
    Private xTEXTOS_GRANDES As New List(Of String)
    ''' <summary>
    ''' Parallel lists for the WHERE clause; each field entry already ends with its operator and a
    ''' space, for example "ID = ".
    ''' </summary>
    Private xCAMPOS_WHERE As New List(Of String)
    Private xVALORES_WHERE As New List(Of String)
    ''' <summary>
    ''' Used only for stored procedures and for the prepared select; Atualiza ignores it in the
    ''' other modes.
    ''' </summary>
    Private xPARAMETROS As New List(Of OracleParameter)
    ''' <summary>
    ''' Seconds, copied into CommandTimeout of every command this class creates.
    ''' </summary>
    Private xTIMEOUT_RESPOSTA As Integer = 20

    ''' <summary>
    ''' Every database call is tried at most TENTATIVAS times, sleeping SLEEP_TENTATIVAS
    ''' milliseconds between attempts; the last failure is rethrown unchanged.
    ''' </summary>
    Private Const TENTATIVAS As Integer = 3
    Private Const SLEEP_TENTATIVAS As Integer = 1000

    Public Property TimeOutResposta() As Integer Implements IDBConnection.TimeOutResposta
        Get
            Return xTIMEOUT_RESPOSTA
        End Get
        Set(ByVal Value As Integer)
            xTIMEOUT_RESPOSTA = Value
            ' The timeout reaches the server through CommandTimeout on each command, not through
            ' the connection string kept in xSTR_CON.
            Call AtualizaStrConexao()
        End Set
    End Property

    Public Sub New(ByVal xCONEXAO As String)
        xSTR_CON = xCONEXAO
        AtualizaStrConexao()
    End Sub

    Private Sub AtualizaStrConexao()
    End Sub

    ''' <summary>
    ''' Wraps the query in a ROWNUM filter when TopRegs is non-zero, so TopRegs = 1 yields "SELECT *
    ''' FROM (q) WHERE ROWNUM &lt;= 1". It then translates the dialect through TraduzSQL and loads
    ''' the reader into a new DataTable. When SinalMaisNumero is False, " + " is rewritten as string
    ''' concatenation.
    ''' </summary>
    Public Function RetornaTabela(ByVal xSQL As String, ByVal SinalMaisNumero As Boolean, Optional ByVal TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela
        Dim Tbl As New DataTable

        Dim Conex As New OracleConnection(xSTR_CON)
        Dim Adapt As OracleDataReader
        Dim Comando As OracleCommand

        If TopRegs <> 0 Then
            xSQL = "SELECT * FROM (" & xSQL & ") WHERE ROWNUM <= " & TopRegs
        End If

        TraduzSQL(xSQL, SinalMaisNumero)

        ' The same connection object is reopened on each attempt. The catch closes it first, so
        ' Open does not fail on an already open connection.
        For i As Int32 = 1 To TENTATIVAS
            Try
                Conex.Open()

                Comando = New OracleCommand(xSQL, Conex)
                Comando.CommandTimeout = xTIMEOUT_RESPOSTA
                Adapt = Comando.ExecuteReader()

                Tbl.Load(Adapt)
                Adapt.Close()

                Conex.Close()
                Conex.Dispose()
                Exit For
            Catch ex As Exception
                If Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If

                If i = TENTATIVAS Then
                    Throw
                End If

                Threading.Thread.Sleep(SLEEP_TENTATIVAS)
            End Try
        Next

        ' Column names are passed through TornarNomesColunasMinusculo after the retry loop, so
        ' callers see the names after that normalisation.
        TornarNomesColunasMinusculo(Tbl)

        Return Tbl
    End Function

    ''' <summary>
    ''' Builds server-side paging. ROW_NUMBER numbers the inner query by ColunaOrdenacao and
    ''' DirecaoOrdenacao, and BETWEEN keeps both ends, so RowInicial 11 and RowFinal 20 return ten
    ''' rows.
    ''' </summary>
    Public Function RetornaTabela(ByVal dadosSelectPaginado As SelectPaginado) As DataTable Implements IDBConnection.RetornaTabela
        Dim sql As New StringBuilder()
        With sql
            .Append("select * from (")
            .Append("select ROW_NUMBER() OVER (ORDER BY ")
            .Append(dadosSelectPaginado.ColunaOrdenacao)
            .Append(" ")
            .Append(dadosSelectPaginado.DirecaoOrdenacao)
            .Append(") as rn, t.* from (")
            .Append(dadosSelectPaginado.ComandoSql)
            .Append(") t ")
            .Append(") t where t.rn between ")
            .Append(dadosSelectPaginado.RowInicial)
            .Append(" and ")
            .Append(dadosSelectPaginado.RowFinal)
        End With

        ' Goes through the overload with SinalMaisNumero False, so " + " in ComandoSql becomes
        ' "||".
        Dim result As Object = Me.RetornaTabela(sql.ToString(), False)
        ' Column 0 is the rn counter added by the wrapper, because it is listed before t.*;
        ' removing it leaves only the caller's columns.
        result.Columns.RemoveAt(0)
        Return result
    End Function

    ''' <summary>
    ''' Convenience overload: same as the main one with SinalMaisNumero False.
    ''' </summary>
    Public Function RetornaTabela(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela
        Return RetornaTabela(xSQL, False, TopRegs)
    End Function

    ''' <summary>
    ''' Each Inicia_* sets the target and the mode and clears every accumulated list. Call one
    ''' before any Insere_* call, or the values of a previous statement are discarded.
    ''' </summary>
    Public Sub Inicia_Insert(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Insert
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoInsert
        Limpa_Tabelas()
    End Sub

    Public Sub Inicia_Update(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Update
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoUpdate
        Limpa_Tabelas()
    End Sub

    Public Sub Inicia_Delete(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Delete
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoDelete
        Limpa_Tabelas()
    End Sub

    ''' <summary>
    ''' In this mode xTABELA holds the procedure name, which Atualiza uses as CommandText.
    ''' </summary>
    Public Sub Inicia_StoredProcedure(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_StoredProcedure
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoStoredProcedure
        Limpa_Tabelas()
    End Sub

    ''' <summary>
    ''' Turns a value into SQL text according to xTipoCampo and appends it next to the field name. A
    ''' type not handled by any branch adds the field name but no value, which leaves the two lists
    ''' unequal in length.
    ''' </summary>
    Public Sub Insere_Campo(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto) Implements IDBConnection.Insere_Campo
        Try
            xCAMPOS.Add(xNOME_CAMPO)

            ' Nothing and DBNull become the literal null for every type.
            If IsDBNull(xVALOR) Or IsNothing(xVALOR) Then
                xVALORES.Add("null")
            ElseIf xTipoCampo = TiposCampos.Texto Then
                ' An empty string is stored as null, not as ''.
                If xVALOR.ToString = "" Then
                    xVALORES.Add("null")
                ElseIf xVALOR.ToString.Length > 4000 Then
                    xVALORES.Add("#" & xNOME_CAMPO)
                    xTEXTOS_GRANDES.Add(xVALOR)
                Else
                    ' Single quotes are doubled, so d'agua becomes 'd''agua'.
                    xVALORES.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
                End If
            ElseIf xTipoCampo = TiposCampos.Inteiro Then
                ' MinValue of the runtime type is the null sentinel: Integer.MinValue for Integer,
                ' Long.MinValue for Long, and -32768 for any other numeric type.
                If TypeOf xVALOR Is Integer Then
                    If xVALOR = Integer.MinValue Then 'representa um inteiro nulo
                        xVALORES.Add("null")
                    Else

                        xVALORES.Add(xVALOR.ToString)
                    End If
                ElseIf TypeOf xVALOR Is Long Then
                    If xVALOR = Long.MinValue Then 'representa um inteiro nulo
                        xVALORES.Add("null")
                    Else
                        xVALORES.Add(xVALOR.ToString)
                    End If
                Else
                    If xVALOR = Int16.MinValue Then 'representa um inteiro nulo
                        xVALORES.Add("null")
                    Else
                        xVALORES.Add(xVALOR.ToString)
                    End If
                End If
            ElseIf xTipoCampo = TiposCampos.Data Then
                ' #12:00:00 AM# is the default DateTime value (year 1, midnight), used here as the
                ' null sentinel.
                If xVALOR = #12:00:00 AM# Then
                    xVALORES.Add("null")
                Else
                    xVALORES.Add(DataSQL(xVALOR))
                End If
            ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                xVALORES.Add(BooleanSQL(xVALOR))
            ElseIf xTipoCampo = TiposCampos.Valor Then
                ' The decimal comma of the value's text form becomes a dot, so "12,5" is written
                ' as 12.5.
                xVALORES.Add(ValorSQL(xVALOR.ToString))
            ElseIf xTipoCampo = TiposCampos.Binario Then
                ' The marker ":name" is also the bind variable name that ends up in the SQL text,
                ' and the bytes wait in xBINARIOS.
                xVALORES.Add(":" & xNOME_CAMPO)
                xBINARIOS.Add(xVALOR)
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub Insere_Parametro(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, ByVal xTipoCampo As TiposCampos) Implements IDBConnection.Insere_Parametro
        Dim Parametro As New OracleParameter
        Try
            If xMODE = TipoComando.TipoStoredProcedure Then
                If xNOME_CAMPO.StartsWith("@") Then
                    Parametro.ParameterName = xNOME_CAMPO.Substring(1, xNOME_CAMPO.Length - 1)
                Else
                    Parametro.ParameterName = xNOME_CAMPO
                End If
            Else
                Parametro.ParameterName = xNOME_CAMPO.Replace("@", ":")
            End If

            If IsDBNull(xVALOR) Or IsNothing(xVALOR) Then
                Parametro.Value = DBNull.Value

                ' A DBNull value carries no type, so an OracleType is set explicitly for numbers,
                ' decimals and dates; other types keep the provider default.
                Select Case CType(xTipoCampo, TiposCampos)
                    Case TiposCampos.Inteiro
                        Parametro.OracleType = OracleType.Number
                    Case TiposCampos.Valor
                        Parametro.OracleType = OracleType.Float
                    Case TiposCampos.Data
                        Parametro.OracleType = OracleType.DateTime
                End Select

            ElseIf xTipoCampo = TiposCampos.Texto Then
                If xVALOR.ToString = "" Then
                    Parametro.Value = DBNull.Value
                Else
                    Parametro.Value = xVALOR.ToString
                End If
            ElseIf xTipoCampo = TiposCampos.Inteiro Then

                Parametro.Value = xVALOR

                ' Same MinValue sentinels as Insere_Campo, but the parameter receives DBNull
                ' instead of the literal null.
                If TypeOf xVALOR Is Integer Then
                    If CInt(xVALOR) = Integer.MinValue Then
                        'retorna um inteiro nulo
                        Parametro.Value = DBNull.Value
                    End If
                ElseIf TypeOf xVALOR Is Long Then
                    If CLng(xVALOR) = Long.MinValue Then
                        'retorna um inteiro nulo
                        Parametro.Value = DBNull.Value
                    End If
                Else
                    ' CDec lets any other numeric type be compared with -32768 (Int16.MinValue).
                    If CDec(xVALOR) = Int16.MinValue Then
                        'retorna um inteiro nulo
                        Parametro.Value = DBNull.Value
                    End If
                End If

            ElseIf xTipoCampo = TiposCampos.Data Then
                If CDate(xVALOR) = #12:00:00 AM# Then
                    Parametro.Value = DBNull.Value
                Else
                    Parametro.Value = CDate(xVALOR)
                End If
            ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                Parametro.Value = CBool(xVALOR)
            ElseIf xTipoCampo = TiposCampos.Valor Then
                Parametro.Value = xVALOR
            ElseIf xTipoCampo = TiposCampos.Binario Then
                ' A value whose text form is empty is bound as DBNull; anything else is bound as a
                ' Blob.
                If xVALOR.ToString = "" Then
                    Parametro.Value = DBNull.Value
                Else
                    Parametro.OracleType = OracleType.Blob
                    Parametro.Value = xVALOR
                End If
            End If

            xPARAMETROS.Add(Parametro)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' When the value is DBNull and the operator is "=", the operator becomes "IS", producing
    ''' "campo IS null". Other operators are kept as given. Only DBNull is tested for null here, not
    ''' Nothing.
    ''' </summary>
    Public Sub Insere_Where(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto, Optional ByVal Operador As String = "=") Implements IDBConnection.Insere_Where
        Try
            xCAMPOS_WHERE.Add(xNOME_CAMPO & " " & If(IsDBNull(xVALOR) AndAlso Operador = "=", "IS", Operador) & " ")
            If IsDBNull(xVALOR) Then
                xVALORES_WHERE.Add("null")
            ElseIf xTipoCampo = TiposCampos.Texto Then
                xVALORES_WHERE.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
            ElseIf xTipoCampo = TiposCampos.Inteiro Then
                xVALORES_WHERE.Add(xVALOR.ToString)
            ElseIf xTipoCampo = TiposCampos.Data Then
                xVALORES_WHERE.Add(DataSQL(xVALOR))
            ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                xVALORES_WHERE.Add(BooleanSQL(xVALOR))
            ElseIf xTipoCampo = TiposCampos.Valor Then
                xVALORES_WHERE.Add(ValorSQL(xVALOR.ToString))
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Assembles the INSERT, UPDATE or DELETE text from the accumulated lists, runs it with retries
    ''' and returns the affected row count from ExecuteNonQuery.
    ''' </summary>
    Public Function Atualiza() As Integer Implements IDBConnection.Atualiza
        Dim xQUERY As New StringBuilder
        Dim xVALORES_CAMPOS As New StringBuilder
        Dim Conex As New OracleConnection(xSTR_CON)
        Dim Comando As New OracleCommand


        If xMODE = TipoComando.TipoInsert Then
            xQUERY.Append("INSERT INTO " & xTABELA & " (")
            xVALORES_CAMPOS.Append(" VALUES (")
            For i As Integer = 0 To xCAMPOS.Count - 1
                xQUERY.Append(xCAMPOS(i))
                ' "#name" markers become ":name" bind variables in the text, while ":name" binary
                ' markers are already in bind form. A 5000-character DESCR field therefore appears
                ' as ":DESCR" in VALUES.
                xVALORES_CAMPOS.Append(If(xVALORES(i).StartsWith("#"), ":" & xVALORES(i).Substring(1), xVALORES(i)))
                If i <> xCAMPOS.Count - 1 Then
                    xQUERY.Append(", ")
                    xVALORES_CAMPOS.Append(", ")
                End If
            Next
            xQUERY.Append(")")
            xVALORES_CAMPOS.Append(")")
        ElseIf xMODE = TipoComando.TipoUpdate Then
            xQUERY.Append("UPDATE " & xTABELA & " SET ")
            For i As Integer = 0 To xCAMPOS.Count - 1
                xQUERY.Append(xCAMPOS(i))
                xQUERY.Append(" = ")
                xQUERY.Append(If(xVALORES(i).StartsWith("#"), ":" & xVALORES(i).Substring(1), xVALORES(i)))
                If i <> xCAMPOS.Count - 1 Then
                    xQUERY.Append(",")
                End If
            Next
        ElseIf xMODE = TipoComando.TipoDelete Then
            ' DELETE ignores any fields added with Insere_Campo; only the WHERE lists matter.
            xQUERY.Append("DELETE FROM " & xTABELA)
        End If

        ' xVALORES_CAMPOS is filled only for INSERT, so for the other modes this appends nothing.
        xQUERY.Append(xVALORES_CAMPOS.ToString)

        ' WHERE conditions are joined with AND. Insere_Where("ID", 5, Inteiro) plus
        ' Insere_Where("ATIVO", True, Sim_Nao) gives " WHERE ID = 5 AND ATIVO = 1". Without
        ' conditions, UPDATE and DELETE affect every row.
        If xMODE = TipoComando.TipoDelete Or xMODE = TipoComando.TipoUpdate Then
            If xCAMPOS_WHERE.Count <> 0 Then
                xQUERY.Append(" WHERE ")
                For i As Integer = 0 To xCAMPOS_WHERE.Count - 1
                    xQUERY.Append(xCAMPOS_WHERE(i))
                    xQUERY.Append(xVALORES_WHERE(i))
                    If i <> xCAMPOS_WHERE.Count - 1 Then
                        xQUERY.Append(" AND ")
                    End If
                Next
            End If
        End If

        Dim Tentativa As Int32
        Dim FOI As Integer

        For Tentativa = 1 To TENTATIVAS

            Try
                Conex.Open()

                ' A new command is created on every attempt, because the failure path disposes the
                ' previous one.
                Comando = New OracleCommand()
                Comando.Connection = Conex
                Comando.CommandTimeout = xTIMEOUT_RESPOSTA
                Comando.Parameters.Clear()

                ' For a stored procedure the assembled text is not used: the procedure name and
                ' xPARAMETROS form the whole call.
                If xMODE = TipoComando.TipoStoredProcedure Then
                    Comando.CommandText = xTABELA
                    Comando.CommandType = CommandType.StoredProcedure
                    Comando.Parameters.AddRange(xPARAMETROS.ToArray)
                Else
                    Comando.CommandText = xQUERY.ToString
                End If

                Dim nBin As Integer = 0
                Dim nTxt As Integer = 0
                ' Walks xVALORES in order and binds one parameter per marker. nBin and nTxt index
                ' the side lists, so the k-th ":" marker takes the k-th byte array and the k-th
                ' "#" marker the k-th large text.
                For n As Integer = 0 To xVALORES.Count - 1
                    If xVALORES(n).StartsWith(":") Then

                        Dim BINARIO As New OracleParameter

                        BINARIO.Direction = Data.ParameterDirection.Input
                        BINARIO.OracleType = OracleType.Blob
                        ' The stored marker already starts with ":", so it is used as the
                        ' parameter name as is.
                        BINARIO.ParameterName = xVALORES(n)
                        BINARIO.Size = xBINARIOS(nBin).Length
                        BINARIO.Value = xBINARIOS(nBin)

                        Comando.Parameters.Add(BINARIO)
                        nBin += 1
                    ElseIf xVALORES(n).StartsWith("#") Then
                        Dim Cliob As New OracleParameter

                        Cliob.Direction = Data.ParameterDirection.Input
                        Cliob.OracleType = OracleType.Clob
                        ' The "#" of the marker is swapped for ":" to match the name written into
                        ' the SQL text above.
                        Cliob.ParameterName = ":" & xVALORES(n).Substring(1)
                        Cliob.Size = xTEXTOS_GRANDES(nTxt).Length
                        Cliob.Value = xTEXTOS_GRANDES(nTxt)

                        Comando.Parameters.Add(Cliob)

                        nTxt += 1
                    End If
                Next

                FOI = Comando.ExecuteNonQuery()

                Comando.Dispose()
                Conex.Close()
                Exit For
            Catch ex As Exception
                If Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If

                ' Clearing the parameters detaches the OracleParameter objects from the failed
                ' command before the next attempt builds a new one.
                If Comando IsNot Nothing Then
                    Comando.Parameters.Clear()
                    Comando.Dispose()
                    Comando = Nothing
                End If

                If Tentativa = TENTATIVAS Then
                    Throw
                End If

                GC.Collect()

                Threading.Thread.Sleep(SLEEP_TENTATIVAS)
            End Try
        Next

        Conex.Dispose()
        Return FOI
    End Function

    ''' <summary>
    ''' Empties all field, value, WHERE and parameter lists; the table name and mode stay as they
    ''' were.
    ''' </summary>
    Private Sub Limpa_Tabelas() Implements IDBConnection.Limpa_Tabelas
        xCAMPOS.Clear()
        xVALORES.Clear()
        xBINARIOS.Clear()
        xTEXTOS_GRANDES.Clear()
        xCAMPOS_WHERE.Clear()
        xVALORES_WHERE.Clear()
        xPARAMETROS.Clear()
    End Sub

    ''' <summary>
    ''' Builds a TO_DATE call with unpadded numbers. Month 3, day 5 and time 14:07:09 give the text
    ''' "3-5-" plus the year, then " 14:7:9", with the mask 'MM-DD-YYYY HH24:MI:SS'.
    ''' </summary>
    Private Function DataSQL(ByVal xDATA As DateTime) As String Implements IDBConnection.DataSQL
        Dim Sb As New StringBuilder
        Sb.Append("TO_DATE('")
        Sb.Append(xDATA.Month)
        Sb.Append("-")
        Sb.Append(xDATA.Day)
        Sb.Append("-")
        Sb.Append(xDATA.Year)

        ' The time part and its mask are added together, and only when the time is not exactly
        ' midnight; a midnight value uses the date-only mask.
        If xDATA.TimeOfDay.Ticks <> 0 Then
            Sb.Append(" ")
            Sb.Append(xDATA.Hour)
            Sb.Append(":")
            Sb.Append(xDATA.Minute)
            Sb.Append(":")
            Sb.Append(xDATA.Second)
        End If

        Sb.Append("', 'MM-DD-YYYY")
        If xDATA.TimeOfDay.Ticks <> 0 Then
            Sb.Append(" HH24:MI:SS")
        End If

        Sb.Append("')")

        Return Sb.ToString
    End Function

    ''' <summary>
    ''' Only commas are changed, so "1234,56" becomes "1234.56".
    ''' </summary>
    Private Function ValorSQL(ByVal xDUPLO As String) As String Implements IDBConnection.ValorSQL
        Return xDUPLO.Replace(",", ".")
    End Function

    ''' <summary>
    ''' Booleans are stored as the numbers 1 and 0.
    ''' </summary>
    Public Function BooleanSQL(ByVal xBOOL As Boolean) As String Implements IDBConnection.BooleanSQL
        If xBOOL Then
            Return "1"
        Else
            Return "0"
        End If
    End Function

    ''' <summary>
    ''' Reports whether the text contains a single quote; Nothing counts as no quote. The text
    ''' itself is not changed.
    ''' </summary>
    Public Function AntiSQLIn(ByVal xTEXTO As String) As Boolean Implements IDBConnection.AntiSQLIn
        If IsNothing(xTEXTO) Then
            Return False
        Else
            If xTEXTO.IndexOf("'", StringComparison.CurrentCultureIgnoreCase) <> -1 Then
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Replaces each apostrophe with the acute accent character, so the result can be placed
    ''' between quotes without doubling.
    ''' </summary>
    Public Function CorrigeAspasSQL(campo As String) As String Implements IDBConnection.CorrigeAspasSQL
        Dim CorrigeAspas As String = campo.Replace("'", "´")
        Return CorrigeAspas
    End Function

    ''' <summary>
    ''' Uses the same ROWNUM wrapping, translation and retry pattern as RetornaTabela, but returns
    ''' only HasRows. Like the main query path, it rewrites " + " as "||".
    ''' </summary>
    Public Function TemRegistros(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As Boolean Implements IDBConnection.TemRegistros
        Dim dr As OracleDataReader
        Dim Conex As New OracleConnection(xSTR_CON)
        Dim Comando As OracleCommand

        If TopRegs <> 0 Then
            xSQL = "SELECT * FROM (" & xSQL & ") WHERE ROWNUM <= " & TopRegs
        End If

        TraduzSQL(xSQL)

        Dim TEM As Boolean

        For i As Int32 = 1 To TENTATIVAS
            Try
                Conex.Open()
                Comando = New OracleCommand(xSQL, Conex)
                Comando.CommandTimeout = xTIMEOUT_RESPOSTA

                dr = Comando.ExecuteReader
                TEM = dr.HasRows()

                dr.Close()
                Conex.Close()
                Conex.Dispose()

                Exit For
            Catch ex As Exception
                If Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If

                If i = TENTATIVAS Then
                    Throw
                End If

                Threading.Thread.Sleep(SLEEP_TENTATIVAS)
            End Try
        Next

        Return TEM
    End Function

    Public Function RetornaUltimoID(ByVal xNOME_TABELA As String, Optional ByVal xNOME_CAMPO As String = "") As Integer Implements IDBConnection.RetornaUltimoID
        ' An empty field name defaults to ID.
        If xNOME_CAMPO.Length = 0 Then xNOME_CAMPO = "ID"

        ' The Integer argument selects the overload with TopRegs, so only the row with the largest
        ' value of the column is fetched.
        Dim Tbl As DataTable = RetornaTabela("select " & xNOME_CAMPO & " FROM " & xNOME_TABELA & " ORDER BY " & xNOME_CAMPO & " DESC", 1)
        Dim xID As Integer

        ' An empty table leaves xID at its default, so the result is 0.
        If Tbl.Rows.Count <> 0 Then
            xID = Tbl.Rows(0)(0)
        End If
        Tbl.Dispose()

        Return xID
    End Function

    ''' <summary>
    ''' Rewrites other-dialect functions into Oracle forms: ucase to upper, len to length, bigint to
    ''' number, nvarchar to nvarchar2(2000), year/month/day to to_char, and optionally " + " to
    ''' "||". No replacement text contains its own search pattern, so each loop ends once the
    ''' pattern is gone.
    ''' </summary>
    Private Sub TraduzSQL(ByRef cmdsql As String, Optional ByVal SinalMaisNumero As Boolean = False)
        Dim i As Integer
        Dim NomeFuncao As String

        Do
            ' IndexOf ignores case but Replace does not. Taking the matched substring captures the
            ' exact spelling, for example "UCase", so Replace hits it, and the loop repeats for
            ' any other spelling.
            i = cmdsql.IndexOf("ucase(", StringComparison.CurrentCultureIgnoreCase)
            If i <> -1 Then
                NomeFuncao = cmdsql.Substring(i, 5)
                cmdsql = cmdsql.Replace(NomeFuncao, "upper")
            Else
                Exit Do
            End If
        Loop

        ' Passing True keeps "+" as numeric addition; otherwise every " + " becomes concatenation.
        If SinalMaisNumero = False Then
            i = cmdsql.IndexOf(" + ")
            If i <> -1 Then
                cmdsql = cmdsql.Replace(" + ", " || ")
            End If
        End If

        Do
            i = cmdsql.IndexOf(" as bigint)", StringComparison.CurrentCultureIgnoreCase)
            If i <> -1 Then
                NomeFuncao = cmdsql.Substring(i, 11)
                cmdsql = cmdsql.Replace(NomeFuncao, " as number)")
            Else
                Exit Do
            End If
        Loop

        Do
            i = cmdsql.IndexOf(" as nvarchar)", StringComparison.CurrentCultureIgnoreCase)
            If i <> -1 Then
                NomeFuncao = cmdsql.Substring(i, 13)
                cmdsql = cmdsql.Replace(NomeFuncao, " as nvarchar2(2000))")
            Else
                Exit Do
            End If
        Loop

        ' Each call turns year(x) into to_char(x, 'YYYY'), and likewise MM for month and DD for
        ' day.
        TraduzFuncaoOracle(cmdsql, "year", "to_char", "YYYY")
        TraduzFuncaoOracle(cmdsql, "month", "to_char", "MM")
        TraduzFuncaoOracle(cmdsql, "day", "to_char", "DD")

        ' "length(" does not contain "len(", so this loop stops once every spelling is replaced.
        Do
            i = cmdsql.IndexOf("len(", StringComparison.CurrentCultureIgnoreCase)
            If i <> -1 Then
                NomeFuncao = cmdsql.Substring(i, 4)
                cmdsql = cmdsql.Replace(NomeFuncao, "length(")
            Else
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Replaces the function name and inserts ", 'format'" before the next ")" after the match. The
    ''' argument is therefore expected to hold no parentheses of its own.
    ''' </summary>
    Private Sub TraduzFuncaoOracle(ByRef cmdsql As String, ByVal funcao_antes As String, ByVal funcao_oracle As String, ByVal formato As String)
        Do
            Dim i As Integer = cmdsql.IndexOf(funcao_antes + "(", StringComparison.CurrentCultureIgnoreCase)
            If i <> -1 Then
                cmdsql = cmdsql.Remove(i, funcao_antes.Length)
                cmdsql = cmdsql.Insert(i, funcao_oracle)

                i = cmdsql.IndexOf(")", i)
                cmdsql = cmdsql.Insert(i, ", '" + formato + "'")
            Else
                Exit Do
            End If
        Loop
    End Sub


    Private xSELECT_COMANDO As String
    Public Sub PreparaSelectComando(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) Implements IDBConnection.PreparaSelectComando

        Limpa_Tabelas()
        ' TipoInsert makes Insere_Parametro produce ":" names that match the rewritten bind
        ' variables.
        xMODE = TipoComando.TipoInsert

        If TopRegs <> 0 Then
            xSQL = "SELECT * FROM (" & xSQL & ") WHERE ROWNUM <= " & TopRegs
        End If

        TraduzSQL(xSQL)
        xSELECT_COMANDO = xSQL.Replace("@", ":")
    End Sub

    ''' <summary>
    ''' Runs the prepared text with the accumulated parameters, using the same retry pattern and
    ''' column-name handling as RetornaTabela.
    ''' </summary>
    Public Function RetornaSelectComando() As DataTable Implements IDBConnection.RetornaSelectComando
        Dim Tbl As New DataTable
        Dim Conex As New OracleConnection(xSTR_CON)
        Dim Comando As OracleCommand
        Dim Adapt As OracleDataReader

        For i As Int32 = 1 To TENTATIVAS
            Try

                Conex.Open()

                Comando = New OracleCommand(xSELECT_COMANDO, Conex)
                Comando.CommandTimeout = xTIMEOUT_RESPOSTA
                Comando.Parameters.AddRange(xPARAMETROS.ToArray)

                Adapt = Comando.ExecuteReader()
                Tbl.Load(Adapt)

                Adapt.Close()
                Conex.Close()
                Conex.Dispose()
                Exit For

            Catch ex As Exception
                If Conex.State <> ConnectionState.Closed Then
                    Conex.Close()
                End If

                ' The parameters are detached from the failed command so the same objects can be
                ' added to the next attempt's command.
                If Comando IsNot Nothing Then
                    Comando.Parameters.Clear()
                End If

                If i = TENTATIVAS Then
                    Throw
                End If

                Threading.Thread.Sleep(SLEEP_TENTATIVAS)
            End Try
        Next

        TornarNomesColunasMinusculo(Tbl)

        Return Tbl
    End Function

    ''' <summary>
    ''' Runs a multi-statement script. Statements are separated by lines starting with "/", and each
    ''' result is reported through events instead of being thrown: selects through RecebeTabela,
    ''' everything else through Mensagem.
    ''' </summary>
    Public Sub ExecutaScript(ByVal Comandos As String, ByVal NomeBancoCriacao As String) Implements IDBConnection.ExecutaScript
        Cancelou = False
        Dim Conex As New OracleConnection(xSTR_CON)
        Dim Split As New Regex("^/", RegexOptions.IgnoreCase Or RegexOptions.Multiline)
        Dim Comandos_Array() As String

        ' Line endings are normalised to LF first, so the "^/" split and the blank-piece check
        ' only need to handle LF.
        Comandos = Comandos.Replace(vbCrLf, vbLf)

        'troca o nome padrão do banco para o nome escolhido pelo usuário
        Comandos = Comandos.Replace("GalneliaAcessoNet", NomeBancoCriacao)
        ' Six fixed database names in the script are replaced with the chosen NomeBancoCriacao.
        Comandos = Comandos.Replace("GalneliaClubeNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaAcademiaNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaMiniFolhaNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaEstacionamentoNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaEscolaNet", NomeBancoCriacao)

        ' Multiline makes "^" match at each line start, so every "/" at the start of a line ends a
        ' statement and is itself dropped.
        Comandos_Array = Split.Split(Comandos)

        Try
            ' A failed connection is reported as an error message and nothing in the script runs.
            Conex.Open()
        Catch ex As Exception
            RaiseEvent Mensagem("", TEXTODBA_Falha_ao_conectar_com_o_banco_de_dados, True)
            Exit Sub
        End Try

        'primeiro tenta puxar um select para verificar se o banco de dados já existe
        Try
            ' If configs already has rows and the script starts by creating estado_civil, the
            ' database counts as already existing and the script stops. Any error here, such as
            ' configs not existing yet, is ignored and the script runs.
            Dim tbl As DataTable = RetornaTabela("select * from configs", 1)
            If tbl.Rows.Count > 0 And Comandos.ToLower.StartsWith("create table ""estado_civil") Then
                RaiseEvent Mensagem("", TEXTODBA_Banco_de_dados_ja_existente, True)
                Conex.Close()
                Conex.Dispose()
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        Dim Comando As OracleCommand = Conex.CreateCommand

        Try
            Comando.Connection = Conex

            For Each Comando_Atual As String In Comandos_Array
                ' Cancellation is seen only between statements; a statement already running
                ' finishes first.
                If Cancelou Then
                    Exit For
                End If

                ' Pieces holding only whitespace and line breaks are skipped.
                If Comando_Atual.Trim.Replace(vbLf, "").Replace(vbCr, "").Length = 0 Then
                    'esse comando só quebra linha. Não faz nada
                Else
                    If Comando_Atual.Length > 0 Then
                        Comando.CommandText = Comando_Atual.Trim
                        Comando.CommandType = CommandType.Text

                        Try

                            If Comando_Atual.Trim.ToLower.StartsWith("select") Then
                                ' Selects go through RetornaTabela on a connection of their own,
                                ' gaining retries and dialect translation. Other statements run as
                                ' written on the shared connection.
                                RaiseEvent RecebeTabela(RetornaTabela(Comando_Atual.Trim))
                            Else
                                Dim FOI As Integer
                                Comando.CommandText = Comando_Atual.Trim
                                Comando.CommandType = CommandType.Text

                                FOI = Comando.ExecuteNonQuery()
                                ' Only INSERT, UPDATE and DELETE report an affected-row count;
                                ' other statements report plain success.
                                If Comando_Atual.Trim.ToLower.StartsWith("insert") Or Comando_Atual.Trim.ToLower.StartsWith("update") Or Comando_Atual.Trim.ToLower.StartsWith("delete") Then
                                    RaiseEvent Mensagem(Comando_Atual, FOI & " " & TEXTODBA_linhas_afetadas, False)
                                Else
                                    'entra aqui qnd é um comando de create table ou create index
                                    RaiseEvent Mensagem(Comando_Atual, TEXTODBA_Comando_executado_com_exito, False)
                                End If
                            End If
                        Catch ex As Exception
                            ' A failing statement is reported with the error flag set and the loop
                            ' moves on to the next one.
                            RaiseEvent Mensagem(Comando_Atual, ex.Message, True)
                        End Try


                    End If
                End If
            Next

            If Cancelou Then
                RaiseEvent Mensagem("", TEXTODBA_Cancelado_pelo_usuario, True)
            End If

            If Conex.State = ConnectionState.Open Then
                Conex.Close()
            End If

        Finally
            ' The command is disposed whatever happens in the loop.
            If Not Comando Is Nothing Then Comando.Dispose()
        End Try


    End Sub

    Public Sub CancelaExecucaoScript() Implements IDBConnection.CancelaExecucaoScript
        ' Only raises the flag; ExecutaScript acts on it before its next statement.
        Cancelou = True
    End Sub

    Private Sub ExecutarComando(comandos As String) Implements IDBConnection.ExecutarComando
        Throw New Exception("Método não implementado")
    End Sub

    Private Sub LimparPoolDeConexoes() Implements IDBConnection.LimparPoolDeConexoes
        ' ClearAllPools empties the provider's pools for every connection string in the process,
        ' not only xSTR_CON.
        OracleConnection.ClearAllPools()
    End Sub

End Class
