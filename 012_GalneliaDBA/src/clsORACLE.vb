Imports System.Text.RegularExpressions
Imports Oracle.DataAccess.Client

''' <summary>
''' Implements IDBConnection with the Oracle data provider. Queries come back as DataTables that
''' pass through TornarNomesColunasMinusculo. Writes are built up field by field in the x-lists and
''' sent by Atualiza. Scripts run one statement at a time, and each outcome is reported through the
''' two events.
''' </summary>
Public Class clsORACLE
    Implements IDBConnection

    ''' <summary>
    ''' Raised by ExecutaScript for each SELECT statement in a script. It carries the rows that
    ''' statement returned.
    ''' </summary>
    Public Event RecebeTabela(ByVal Tabela As DataTable) Implements IDBConnection.RecebeTabela
    ''' <summary>
    ''' Raised by ExecutaScript after each statement, and also for a failed connection, an existing
    ''' database or a cancel. Erro marks a failure, and Comando is empty for those general messages.
    ''' </summary>
    Public Event Mensagem(ByVal Comando As String, ByVal Resultado As String, ByVal Erro As Boolean) Implements IDBConnection.Mensagem

    ''' <summary>
    ''' CancelaExecucaoScript sets this and ExecutaScript resets it. It is checked only before each
    ''' statement, so a running script stops between statements, never in the middle of one.
    ''' </summary>
    Private Cancelou As Boolean = False

    ''' <summary>
    ''' After the constructor this always ends with ";Connect Timeout=" followed by
    ''' xTIMEOUT_RESPOSTA.
    ''' </summary>
    Private xSTR_CON As String
    Private xTABELA As String
    ''' <summary>
    ''' Chooses which statement Atualiza builds and how Insere_Parametro names parameters. The
    ''' Inicia_* methods and PreparaSelectComando set it.
    ''' </summary>
    Private xMODE As TipoComando
    ''' <summary>
    ''' xCAMPOS and xVALORES are read in parallel by Atualiza: entry i of one pairs with entry i of
    ''' the other.
    ''' </summary>
    Private xCAMPOS As New List(Of String)
    Private xVALORES As New List(Of String)
    ''' <summary>
    ''' Byte arrays in the order their Binario fields were added. Atualiza matches the n-th ":"
    ''' placeholder in xVALORES to the n-th array here.
    ''' </summary>
    Private xBINARIOS As New List(Of Byte())
    ''' <summary>
    ''' Texts longer than 4000 characters, in the order they were added. Atualiza matches the n-th
    ''' "#" placeholder in xVALORES to the n-th text here.
    ''' </summary>
    Private xTEXTOS_GRANDES As New List(Of String)
    ''' <summary>
    ''' Each entry already ends with its operator and a trailing space, so the value from
    ''' xVALORES_WHERE at the same index is appended straight after it.
    ''' </summary>
    Private xCAMPOS_WHERE As New List(Of String)
    Private xVALORES_WHERE As New List(Of String)
    ''' <summary>
    ''' Used as stored procedure arguments by Atualiza and as bind variables by
    ''' RetornaSelectComando.
    ''' </summary>
    Private xPARAMETROS As New List(Of OracleParameter)
    ''' <summary>
    ''' Seconds. Serves both as the connect timeout in the connection string and as the
    ''' CommandTimeout of every command.
    ''' </summary>
    Private xTIMEOUT_RESPOSTA As Integer = 20


    ''' <summary>
    ''' Every database call is tried up to 3 times, sleeping 1000 ms between tries. The failure on
    ''' the last try is rethrown to the caller.
    ''' </summary>
    Private Const TENTATIVAS As Integer = 3
    Private Const SLEEP_TENTATIVAS As Integer = 1000


    Private xSELECT_COMANDO As String

    ''' <summary>
    ''' Cuts everything from the last ";Connect Timeout=" onward, then appends the current value.
    ''' For example, "Data Source=x;Connect Timeout=20" with a timeout of 30 becomes "Data
    ''' Source=x;Connect Timeout=30". Anything placed after that key in the original string is
    ''' dropped.
    ''' </summary>
    Private Sub AtualizaStrConexao()

        If xSTR_CON.Contains(";Connect Timeout=") Then
            Dim index As Integer = xSTR_CON.LastIndexOf(";Connect Timeout=")
            xSTR_CON = xSTR_CON.Substring(0, index)
        End If

        xSTR_CON = xSTR_CON & ";Connect Timeout=" & xTIMEOUT_RESPOSTA

    End Sub

    Public Property TimeOutResposta As Integer Implements IDBConnection.TimeOutResposta
        Get
            Return xTIMEOUT_RESPOSTA
        End Get
        Set(ByVal value As Integer)
            ' The string is rebuilt here, so connections opened later use the new connect timeout.
            ' Commands read the field directly.
            xTIMEOUT_RESPOSTA = value
            AtualizaStrConexao()
        End Set
    End Property

    Sub New(xCONEXAO As String)

        xSTR_CON = xCONEXAO
        AtualizaStrConexao()

    End Sub

    ''' <summary>
    ''' With TopRegs 5 the query becomes "SELECT * FROM (&lt;sql&gt;) WHERE ROWNUM &lt;= 5". The
    ''' query is then translated by TraduzSQL. Passing SinalMaisNumero as True keeps " + " as
    ''' arithmetic instead of turning it into concatenation.
    ''' </summary>
    Function RetornaTabela(ByVal xSQL As String, ByVal SinalMaisNumero As Boolean, Optional TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela

        Dim tabela As New DataTable
        Dim conex As New OracleConnection(xSTR_CON)

        If TopRegs <> 0 Then xSQL = "SELECT * FROM (" & xSQL & ") WHERE ROWNUM <= " & TopRegs

        ' Runs after the ROWNUM wrap and changes xSQL in place, since it is passed ByRef.
        TraduzSQL(xSQL, SinalMaisNumero)

        For i As Integer = 1 To TENTATIVAS

            Try
                conex.Open()

                Dim cmd As OracleCommand
                cmd = New OracleCommand(xSQL, conex)
                ' Allows LONG and LONG RAW column data to be fetched with each row, so such
                ' columns load into the table.
                cmd.InitialLONGFetchSize = Integer.MaxValue
                With cmd
                    .CommandTimeout = xTIMEOUT_RESPOSTA
                    Dim leitor As OracleDataReader = .ExecuteReader
                    tabela.Load(leitor)
                    leitor.Close()
                    conex.Close()
                    conex.Dispose()
                End With

                ' Leaving the loop after a success skips the remaining tries.
                Exit For
            Catch ex As Exception
                ' The connection is closed before sleeping, so the next try's Open starts from a
                ' closed state.
                If conex.State <> ConnectionState.Closed Then conex.Close()

                If i = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If
            End Try

        Next

        TornarNomesColunasMinusculo(tabela)

        Return tabela

    End Function

    ''' <summary>
    ''' Numbers the rows by ColunaOrdenacao in DirecaoOrdenacao order and keeps those between
    ''' RowInicial and RowFinal inclusive. For example, 11 and 20 return the second page of ten
    ''' rows. Calling with False means " + " in ComandoSql is turned into "||".
    ''' </summary>
    Public Function RetornaTabela(dadosSelectPaginado As SelectPaginado) As DataTable Implements IDBConnection.RetornaTabela

        Dim sql As New Text.StringBuilder()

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

        Dim res = RetornaTabela(sql.ToString, False)
        ' The generated "rn" column is first because the select lists "rn, t.*". Removing index 0
        ' leaves only the caller's columns.
        res.Columns.RemoveAt(0)

        Return res

    End Function

    Function RetornaTabela(ByVal xSQL As String, Optional TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela

        Return RetornaTabela(xSQL, False, TopRegs)

    End Function

#Region "COMANDOS DE ATUALIZAÇÃO DE DADOS"

    ''' <summary>
    ''' Each Inicia_* call sets the target and mode and clears every list. Fields, where-conditions
    ''' and parameters added before it are therefore discarded, and each new statement must start
    ''' with one of these calls.
    ''' </summary>
    Sub Inicia_Insert(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Insert

        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoInsert
        Limpa_Tabelas()

    End Sub

    Sub Inicia_Update(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Update

        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoUpdate
        Limpa_Tabelas()

    End Sub

    Sub Inicia_Delete(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Delete

        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoDelete
        Limpa_Tabelas()

    End Sub

    Sub Inicia_StoredProcedure(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_StoredProcedure

        ' The procedure name is kept in xTABELA and becomes the CommandText in Atualiza. Its
        ' arguments come from Insere_Parametro.
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoStoredProcedure
        Limpa_Tabelas()

    End Sub

    ''' <summary>
    ''' Turns the value into SQL literal text that Atualiza later splices in as it is. Binario
    ''' values and Texto values over 4000 characters instead get a placeholder and are bound as
    ''' parameters.
    ''' </summary>
    Sub Insere_Campo(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto) Implements IDBConnection.Insere_Campo

        Try

            xCAMPOS.Add(xNOME_CAMPO)

            ' Both Nothing and DBNull become the literal null.
            If IsDBNull(xVALOR) OrElse IsNothing(xVALOR) Then
                xVALORES.Add("null")
            Else
                If xTipoCampo = TiposCampos.Texto Then

                    ' Empty text is stored as null rather than as ''.
                    If xVALOR.ToString = "" Then
                        xVALORES.Add("null")
                    Else

                        ' For example, a 5000-character value for field OBS is stored as "#OBS"
                        ' with the text set aside. Atualiza writes it as ":OBS" and binds it as a
                        ' CLOB.
                        If xVALOR.ToString.Length > 4000 Then
                            xVALORES.Add("#" & xNOME_CAMPO)
                            xTEXTOS_GRANDES.Add(xVALOR)
                        Else
                            ' Single quotes are doubled, so O'Neil becomes 'O''Neil'.
                            xVALORES.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
                        End If

                    End If

                ElseIf xTipoCampo = TiposCampos.Inteiro Then

                    If xVALOR.GetType Is GetType(Int32) Then

                        ' Int32.MinValue, and Int64.MinValue below, act as a marker for null.
                        If CType(xVALOR, Int32) = Int32.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(xVALOR.ToString)
                        End If

                    ElseIf xVALOR.GetType Is GetType(Int64) Then

                        If CType(xVALOR, Int64) = Int64.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(xVALOR.ToString)
                        End If

                    Else 'Int16

                        ' Any other numeric type is converted to Decimal and compared with
                        ' Int16.MinValue (-32768), which acts as the null marker.
                        If CType(xVALOR, Decimal) = Int16.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(xVALOR.ToString)
                        End If

                    End If

                ElseIf xTipoCampo = TiposCampos.Data Then

                    ' The default Date (Nothing) is written as null. Any other date goes through
                    ' DataSQL.
                    If CType(xVALOR, Date) = Nothing Then
                        xVALORES.Add("null")
                    Else
                        xVALORES.Add(DataSQL(CType(xVALOR, Date)))
                    End If

                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then

                    xVALORES.Add(BooleanSQL(CType(xVALOR, Boolean)))

                ElseIf xTipoCampo = TiposCampos.Valor Then

                    ' The text form has commas replaced by dots, so "1234,5" becomes 1234.5.
                    xVALORES.Add(ValorSQL(xVALOR.ToString))

                ElseIf xTipoCampo = TiposCampos.Binario Then

                    ' The ":name" placeholder also serves as the parameter name that Atualiza
                    ' binds as LongRaw.
                    xVALORES.Add(":" & xNOME_CAMPO)
                    xBINARIOS.Add(xVALOR)

                End If

            End If

        Catch ex As Exception

            Throw

        End Try

    End Sub

    Sub Insere_Parametro(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, ByVal xTipoCampo As TiposCampos) Implements IDBConnection.Insere_Parametro

        Dim parametro As New OracleParameter

        Try

            If xMODE = TipoComando.TipoStoredProcedure Then

                If xNOME_CAMPO.StartsWith("@") Then
                    parametro.ParameterName = xNOME_CAMPO.Substring(1, xNOME_CAMPO.Length - 1)
                Else
                    parametro.ParameterName = xNOME_CAMPO
                End If

            Else
                parametro.ParameterName = xNOME_CAMPO.Replace("@"c, ":"c)
            End If

            ' A null value still gets a database type for Inteiro, Data and Sim_Nao. For the other
            ' field types the provider's default type is left in place.
            If IsDBNull(xVALOR) OrElse IsNothing(xVALOR) Then

                parametro.Value = DBNull.Value

                Select Case xTipoCampo
                    Case TiposCampos.Inteiro
                        parametro.OracleDbType = OracleDbType.Double
                    Case TiposCampos.Data
                        parametro.OracleDbType = OracleDbType.Date
                    Case TiposCampos.Sim_Nao
                        parametro.OracleDbType = OracleDbType.Int32
                End Select

            Else

                If xTipoCampo = TiposCampos.Texto Then

                    If xVALOR.ToString = "" Then
                        parametro.Value = DBNull.Value
                    Else
                        parametro.Value = xVALOR.ToString
                    End If

                ElseIf xTipoCampo = TiposCampos.Inteiro Then

                    ' The original boxed integer is bound unchanged unless it equals the MinValue
                    ' null marker checked below.
                    parametro.Value = xVALOR

                    If xVALOR.GetType Is GetType(Int32) Then

                        If CType(xVALOR, Int32) = Int32.MinValue Then
                            parametro.Value = DBNull.Value
                        End If

                    ElseIf xVALOR.GetType Is GetType(Int64) Then

                        If CType(xVALOR, Int64) = Int64.MinValue Then
                            parametro.Value = DBNull.Value
                        End If

                    Else 'Int16

                        If CType(xVALOR, Decimal) = Int16.MinValue Then
                            parametro.Value = DBNull.Value
                        End If

                    End If

                ElseIf xTipoCampo = TiposCampos.Data Then

                    If CType(xVALOR, Date) = Nothing Then
                        parametro.Value = DBNull.Value
                    Else
                        parametro.Value = CType(xVALOR, Date)
                    End If

                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then

                    ' True and False become 1 and 0 and are bound as a Byte.
                    parametro.Value = CInt(BooleanSQL(CType(xVALOR, Boolean)))
                    parametro.OracleDbType = OracleDbType.Byte

                ElseIf xTipoCampo = TiposCampos.Valor Then

                    parametro.Value = xVALOR

                ElseIf xTipoCampo = TiposCampos.Binario Then

                    If xVALOR.ToString = "" Then
                        parametro.Value = DBNull.Value
                    Else
                        parametro.OracleDbType = OracleDbType.Blob
                        parametro.Value = xVALOR
                    End If

                End If

            End If

            ' Parameters accumulate until the next Limpa_Tabelas, which runs from any Inicia_*
            ' call or PreparaSelectComando.
            xPARAMETROS.Add(parametro)

        Catch ex As Exception

            Throw

        End Try

    End Sub

    ''' <summary>
    ''' For example, ("ID", 7, Inteiro) adds "ID = " and "7". A DBNull value with the "=" operator
    ''' becomes "ID IS null". With any other operator the operator is kept, so "&lt;&gt;" gives "ID
    ''' &lt;&gt; null".
    ''' </summary>
    Sub Insere_Where(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto, Optional ByVal Operador As String = "=") Implements IDBConnection.Insere_Where

        Try

            xCAMPOS_WHERE.Add(xNOME_CAMPO & " " & If(IsDBNull(xVALOR) AndAlso Operador = "=", "IS", Operador) & " ")

            If IsDBNull(xVALOR) Then
                xVALORES_WHERE.Add("null")
            Else
                If xTipoCampo = TiposCampos.Texto Then
                    xVALORES_WHERE.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    ' Converted to Int64 and formatted with the invariant culture, so the number
                    ' has no group separators.
                    xVALORES_WHERE.Add(Convert.ToInt64(xVALOR).ToString(Globalization.CultureInfo.InvariantCulture))
                ElseIf xTipoCampo = TiposCampos.Data Then
                    xVALORES_WHERE.Add(DataSQL(CType(xVALOR, DateTime)))
                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                    xVALORES_WHERE.Add(BooleanSQL(CType(xVALOR, Boolean)))
                ElseIf xTipoCampo = TiposCampos.Valor Then
                    xVALORES_WHERE.Add(ValorSQL(xVALOR.ToString))
                End If
            End If

        Catch ex As Exception

            Throw

        End Try

    End Sub

#End Region

#Region "ATUALIZA ACESSO A DADOS"

    ''' <summary>
    ''' Builds the INSERT, UPDATE or DELETE text from the lists, or sets up the stored procedure
    ''' call, then executes it. Returns ExecuteNonQuery's count of affected rows.
    ''' </summary>
    Function Atualiza() As Integer Implements IDBConnection.Atualiza

        Dim retorno As Integer

        Dim coman As OracleCommand
        Dim comando As New System.Text.StringBuilder
        Dim comando2 As New System.Text.StringBuilder
        Dim conex As New OracleConnection(xSTR_CON)

        ' Fields A and B with values 1 and 'x' give "INSERT INTO T (A, B) VALUES (1, 'x')". The
        ' values part is kept in comando2 and appended after the loop.
        If xMODE = TipoComando.TipoInsert Then

            comando.Append("INSERT INTO ")
            comando.Append(xTABELA)
            comando.Append(" (")

            comando2.Append(" VALUES (")

            For i As Integer = 0 To xCAMPOS.Count - 1
                comando.Append(xCAMPOS.Item(i))
                ' A "#name" placeholder for large text is written as the bind variable ":name".
                ' Binary ":name" values pass through unchanged.
                comando2.Append(If(xVALORES.Item(i).StartsWith("#"), ":" & xVALORES.Item(i).Substring(1), xVALORES.Item(i)))

                If i <> xCAMPOS.Count - 1 Then
                    comando.Append(", ")
                    comando2.Append(", ")
                End If

            Next

            comando.Append(")")
            comando2.Append(")")

        ElseIf xMODE = TipoComando.TipoUpdate Then

            comando.Append("UPDATE ")
            comando.Append(xTABELA)

            comando.Append(" SET ")

            'Inicializando os Dados
            For i As Integer = 0 To xCAMPOS.Count - 1

                comando.Append(xCAMPOS.Item(i))
                comando.Append(" = ")
                ' This gives "UPDATE T SET A = 1,B = 'x'". Large-text placeholders are rewritten
                ' to ":name" here just as in the INSERT branch.
                comando.Append(If(xVALORES.Item(i).StartsWith("#"), ":" & xVALORES.Item(i).Substring(1), xVALORES.Item(i)))

                If i <> xCAMPOS.Count - 1 Then
                    comando.Append(",")
                End If
            Next

        ElseIf xMODE = TipoComando.TipoDelete Then

            comando.Append("DELETE FROM ")
            comando.Append(xTABELA)

        End If

        'Inserindo valores
        comando.Append(comando2.ToString)

        'Inicializando clausulas where
        If xMODE = TipoComando.TipoDelete Or xMODE = TipoComando.TipoUpdate Then

            ' Conditions are joined with AND. With no conditions added, the UPDATE or DELETE
            ' applies to every row of the table.
            If xCAMPOS_WHERE.Count <> 0 Then
                comando.Append(" WHERE ")

                For i As Integer = 0 To xCAMPOS_WHERE.Count - 1

                    comando.Append(xCAMPOS_WHERE.Item(i))
                    comando.Append(xVALORES_WHERE.Item(i))

                    If i <> xCAMPOS_WHERE.Count - 1 Then
                        comando.Append(" AND ")
                    End If

                Next
            End If

        End If

        coman = New OracleCommand
        Dim tentativa As Integer

        For tentativa = 1 To TENTATIVAS

            Try
                conex.Open()

                ' A fresh command is created on every try, because the failure path disposes the
                ' previous one.
                coman = New OracleCommand
                coman.Connection = conex

                With coman
                    .CommandTimeout = xTIMEOUT_RESPOSTA

                    .Parameters.Clear()
                    ' In stored procedure mode the text built above is not used. The procedure
                    ' name and the collected parameters are sent instead.
                    If xMODE = TipoComando.TipoStoredProcedure Then
                        .CommandText = xTABELA
                        .CommandType = CommandType.StoredProcedure

                        For Each parametro As OracleParameter In xPARAMETROS
                            .Parameters.Add(parametro)
                        Next

                    Else
                        .CommandText = comando.ToString
                    End If

                    ' These counters walk xBINARIOS and xTEXTOS_GRANDES in step with the
                    ' placeholders, in the order the fields were added.
                    Dim nBin As Integer = 0
                    Dim nTxt As Integer = 0
                    For i As Integer = 0 To xVALORES.Count - 1
                        If xVALORES.Item(i).StartsWith(":") Then
                            ' The placeholder, for example ":FOTO", is itself the parameter name,
                            ' so it matches the bind variable in the statement text.
                            .Parameters.Add(xVALORES(i), OracleDbType.LongRaw)
                            .Parameters(.Parameters.Count - 1).Value = xBINARIOS(nBin)

                            nBin += 1

                        ElseIf xVALORES.Item(i).StartsWith("#") Then
                            Dim cmpom As New OracleParameter
                            cmpom.Direction = ParameterDirection.Input
                            cmpom.OracleDbType = OracleDbType.Clob
                            cmpom.ParameterName = ":" & xVALORES.Item(i).Substring(1)
                            ' The CLOB parameter's Size is set to the text's length in characters.
                            cmpom.Size = xTEXTOS_GRANDES(nTxt).Length
                            cmpom.Value = xTEXTOS_GRANDES(nTxt)

                            .Parameters.Add(cmpom)

                            nTxt += 1
                        End If

                    Next

                    retorno = .ExecuteNonQuery
                    .Dispose()
                End With

                conex.Close()

                Exit For
            Catch ex As Exception
                ' The command's parameters are removed and the command disposed, so the next try
                ' builds everything again from the lists.
                If conex.State <> ConnectionState.Closed Then conex.Close()
                If coman IsNot Nothing Then
                    coman.Parameters.Clear()
                    coman.Dispose()
                    coman = Nothing
                End If

                If tentativa = TENTATIVAS Then
                    Throw
                Else
                    ' GC.Collect runs before the pause, and then the statement is retried.
                    GC.Collect()
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If
            End Try

        Next

        conex.Dispose()

        Return retorno

    End Function

    ''' <summary>
    ''' Empties every list, including where-conditions and parameters. The table name and xMODE are
    ''' left as they are.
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
    ''' Components are written without padding, so 14:07:09 appears as 14:7:9, which the HH24:MI:SS
    ''' mask still accepts. The month comes first to match the 'MM-DD-YYYY' mask.
    ''' </summary>
    Private Function DataSQL(ByVal xDATA As Date) As String Implements IDBConnection.DataSQL
        Dim comando As New System.Text.StringBuilder

        comando.Append("TO_DATE('")
        comando.Append(xDATA.Month)
        comando.Append("-")
        comando.Append(xDATA.Day)
        comando.Append("-")
        comando.Append(xDATA.Year)

        ' The time part is added only when it is not midnight. The same test picks the matching
        ' mask below, so the text and the mask always agree.
        If xDATA.TimeOfDay.Ticks <> 0 Then
            comando.Append(" ")
            comando.Append(xDATA.Hour)
            comando.Append(":")
            comando.Append(xDATA.Minute)
            comando.Append(":")
            comando.Append(xDATA.Second)
        End If

        comando.Append("', 'MM-DD-YYYY")

        If xDATA.TimeOfDay.Ticks <> 0 Then
            comando.Append(" HH24:MI:SS")
        End If

        comando.Append("')")
        Return comando.ToString
    End Function

    ''' <summary>
    ''' Only commas are changed, so "1234,5" becomes "1234.5". Any other characters pass through
    ''' unchanged.
    ''' </summary>
    Private Function ValorSQL(ByVal xDUPLO As String) As String Implements IDBConnection.ValorSQL
        Return xDUPLO.Replace(","c, "."c)
    End Function

    Function BooleanSQL(ByVal xBOOL As Boolean) As String Implements IDBConnection.BooleanSQL
        If xBOOL Then Return "1" Else Return "0"
    End Function

    ''' <summary>
    ''' Returns True when the text contains a single quote, and False for Nothing or text without
    ''' one.
    ''' </summary>
    Function AntiSQLIn(ByVal xTEXTO As String) As Boolean Implements IDBConnection.AntiSQLIn

        If IsNothing(xTEXTO) Then
            Return False
        End If

        If xTEXTO.IndexOf("'", StringComparison.CurrentCultureIgnoreCase) <> -1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Each straight single quote is replaced by the acute accent character ´, so the text no
    ''' longer contains any quote that would end an SQL literal.
    ''' </summary>
    Function CorrigeAspasSQL(ByVal campo As String) As String Implements IDBConnection.CorrigeAspasSQL
        Dim retorno As String

        retorno = campo.Replace("'", "´")

        Return retorno
    End Function

    ''' <summary>
    ''' Uses the same ROWNUM wrap, translation and retry rules as RetornaTabela. TraduzSQL is called
    ''' with its default, so " + " always becomes "||" here. Returns whether the reader had at least
    ''' one row.
    ''' </summary>
    Function TemRegistros(ByVal xSQL As String, Optional TopRegs As Integer = 0) As Boolean Implements IDBConnection.TemRegistros

        Dim retorno As Boolean
        Dim conex As New OracleConnection(xSTR_CON)

        If TopRegs <> 0 Then xSQL = "SELECT * FROM (" & xSQL & ") WHERE ROWNUM <= " & TopRegs

        TraduzSQL(xSQL)

        For i As Integer = 1 To TENTATIVAS

            Try
                conex.Open()

                Dim cmd As New OracleCommand(xSQL, conex)

                With cmd
                    .CommandTimeout = xTIMEOUT_RESPOSTA
                    Dim leitor As OracleDataReader = .ExecuteReader
                    retorno = leitor.HasRows
                    leitor.Close()
                    conex.Close()
                    conex.Dispose()
                End With

                Exit For
            Catch ex As Exception
                If conex.State <> ConnectionState.Closed Then conex.Close()

                If i = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If
            End Try

        Next

        Return retorno

    End Function

    ''' <summary>
    ''' With no column given it uses "ID". The column is sorted descending and one row is kept
    ''' (TopRegs 1), so the result is the highest value, converted to Integer. It returns 0 when the
    ''' table is empty.
    ''' </summary>
    Public Function RetornaUltimoID(ByVal xNOME_TABELA As String, Optional ByVal xNOME_CAMPO As String = "") As Integer Implements IDBConnection.RetornaUltimoID

        Dim retorno As Integer

        If xNOME_CAMPO.Length = 0 Then xNOME_CAMPO = "ID"

        Dim tabela As DataTable = RetornaTabela("select " & xNOME_CAMPO & " FROM " & xNOME_TABELA & " ORDER BY " & xNOME_CAMPO & " DESC", 1)
        If tabela.Rows.Count <> 0 Then retorno = tabela.Rows(0).Item(0)
        tabela.Dispose()

        Return retorno

    End Function

#End Region

    ''' <summary>
    ''' Rewrites non-Oracle function syntax into Oracle equivalents. ucase( becomes upper(, " + "
    ''' becomes " || " unless SinalMaisNumero is set, bigint and nvarchar casts become number and
    ''' nvarchar2(2000), year/month/day( become to_char with a format, and len( becomes length(.
    ''' </summary>
    Private Sub TraduzSQL(ByRef cmdsql As String, Optional ByVal SinalMaisNumero As Boolean = False)

        'Alterando ucase para upper
        Dim retorno As Integer
        Dim textofunc As String

        Do
            retorno = cmdsql.IndexOf("ucase(", StringComparison.CurrentCultureIgnoreCase)

            If retorno <> -1 Then
                ' The found text, in its actual case, is replaced everywhere. The loop repeats
                ' until no case variant of "ucase(" remains. Only 5 characters are taken, so the
                ' "(" is kept.
                textofunc = cmdsql.Substring(retorno, 5)
                cmdsql = cmdsql.Replace(textofunc, "upper")
            Else
                Exit Do
            End If
        Loop

        'Alterando o comando + para ||
        If Not SinalMaisNumero Then

            ' Only a plus sign with a space on each side is converted, so "a+b" is left unchanged.
            retorno = cmdsql.IndexOf(" + ")
            If retorno <> -1 Then
                'Igual tratar outro caso, mas este no futuro pode existir como soma
                cmdsql = cmdsql.Replace(" + ", " || ")
            End If

        End If

        Do
            retorno = cmdsql.IndexOf(" as bigint)", StringComparison.CurrentCultureIgnoreCase)

            If retorno <> -1 Then
                ' The 11 characters are exactly " as bigint)", in whatever case was found.
                textofunc = cmdsql.Substring(retorno, 11)
                cmdsql = cmdsql.Replace(textofunc, " as number)")
            Else
                Exit Do
            End If
        Loop

        Do
            retorno = cmdsql.IndexOf(" as nvarchar)", StringComparison.CurrentCultureIgnoreCase)

            If retorno <> -1 Then
                ' The 13 characters are exactly " as nvarchar)", in whatever case was found.
                textofunc = cmdsql.Substring(retorno, 13)
                cmdsql = cmdsql.Replace(textofunc, " as nvarchar2(2000))")
            Else
                Exit Do
            End If
        Loop

        'Convertendo o comando year()
        TraduzFuncaoOracle(cmdsql, "year", "to_char", "YYYY")
        ' For example, "month(dt)" becomes "to_char(dt, 'MM')".
        TraduzFuncaoOracle(cmdsql, "month", "to_char", "MM")
        TraduzFuncaoOracle(cmdsql, "day", "to_char", "DD")


        Do
            retorno = cmdsql.IndexOf("len(", StringComparison.CurrentCultureIgnoreCase)

            If retorno <> -1 Then
                ' The 4 characters "len(" are replaced by "length(", which keeps the parenthesis.
                textofunc = cmdsql.Substring(retorno, 4)
                cmdsql = cmdsql.Replace(textofunc, "length(")
            Else
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Replaces the function name, then inserts ", '&lt;formato&gt;'" before the first ")" after
    ''' that position. For example, "year(dt)" becomes "to_char(dt, 'YYYY')". Once a match is
    ''' renamed it no longer matches, so the loop ends after the last occurrence.
    ''' </summary>
    Private Sub TraduzFuncaoOracle(ByRef cmdsql As String, ByVal funcao_antes As String, ByVal funcao_oracle As String, ByVal formato As String)

        Do
            Dim retorno As Integer = cmdsql.IndexOf(funcao_antes & "(", StringComparison.CurrentCultureIgnoreCase)

            If retorno <> -1 Then
                cmdsql = cmdsql.Remove(retorno, funcao_antes.Length)
                cmdsql = cmdsql.Insert(retorno, funcao_oracle)

                retorno = cmdsql.IndexOf(")", retorno)
                cmdsql = cmdsql.Insert(retorno, ", '" & formato & "'")
            Else
                Exit Do
            End If
        Loop

    End Sub

#Region "COMANDO GENÉRICO PARA PATERNIZAÇÃO"

    ''' <summary>
    ''' Call order: PreparaSelectComando, then Insere_Parametro for each bind variable, then
    ''' RetornaSelectComando. Parameters must come after this call because Limpa_Tabelas clears them
    ''' here. Setting the insert mode makes Insere_Parametro turn "@" into ":".
    ''' </summary>
    Public Sub PreparaSelectComando(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) Implements IDBConnection.PreparaSelectComando

        'FAZ PARTE DA ROTINA DE PARAMETRIZAÇÃO DE COMANDO
        'APENAS PREPARA O COMANDO NO LOCAL CORRETO
        'CASO QUEIRA QUE ELA EXECUTE, POR FAVOR USE RetornaTabela
        Limpa_Tabelas()
        xMODE = TipoComando.TipoInsert

        If TopRegs <> 0 Then xSQL = "SELECT * FROM (" & xSQL & ") WHERE ROWNUM <= " & TopRegs

        TraduzSQL(xSQL)

        ' Every "@" is replaced, including any inside quoted literals in the query.
        xSELECT_COMANDO = xSQL.Replace("@"c, ":"c)

    End Sub

    ''' <summary>
    ''' Runs the prepared command with the parameters collected since PreparaSelectComando, using
    ''' the same retry rules as RetornaTabela.
    ''' </summary>
    Public Function RetornaSelectComando() As DataTable Implements IDBConnection.RetornaSelectComando

        Dim tabela As New DataTable
        Dim conex As New OracleConnection(xSTR_CON)

        For i As Integer = 1 To TENTATIVAS

            Try
                conex.Open()

                Dim cmd As OracleCommand
                cmd = New OracleCommand(xSELECT_COMANDO, conex)

                With cmd
                    .CommandTimeout = xTIMEOUT_RESPOSTA

                    For j As Integer = 0 To xPARAMETROS.Count - 1
                        .Parameters.Add(xPARAMETROS.Item(j))
                    Next

                    Dim leitor As OracleDataReader = .ExecuteReader
                    tabela.Load(leitor)
                    leitor.Close()
                    conex.Close()
                    conex.Dispose()
                End With

                Exit For
            Catch ex As Exception
                If conex.State <> ConnectionState.Closed Then conex.Close()

                If i = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If
            End Try

        Next

        TornarNomesColunasMinusculo(tabela)

        Return tabela

    End Function

#End Region

#Region "EXECUTA SCRIPT"

    ''' <summary>
    ''' Splits the script at each "/" that starts a line and runs the pieces in order on a single
    ''' connection. Errors in one statement are reported through Mensagem, and the script continues
    ''' with the next.
    ''' </summary>
    Sub ExecutaScript(ByVal Comandos As String, ByVal NomeBancoCriacao As String) Implements IDBConnection.ExecutaScript

        Cancelou = False

        Dim conex As New OracleConnection(xSTR_CON)
        Dim rgx As New Regex("^/", RegexOptions.IgnoreCase Or RegexOptions.Multiline)

        ' Known database names inside the script text are replaced with NomeBancoCriacao.
        Comandos = Comandos.Replace("GalneliaAcessoNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaClubeNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaAcademiaNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaMiniFolhaNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaEstacionamentoNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaEscolaNet", NomeBancoCriacao)

        ' Turning CRLF into LF keeps carriage returns out of the statements. In Multiline mode "^"
        ' matches after each LF.
        Comandos = Comandos.Replace(vbCrLf, vbLf)

        ' The split removes only the "/" itself. "create ...\n/\ninsert ...\n/" gives "create
        ' ...\n", "\ninsert ...\n" and "\n". Whitespace-only pieces are skipped in the loop below.
        Dim tokens As String() = rgx.Split(Comandos)

        ' If the connection cannot be opened, a message is raised and the method returns without
        ' throwing.
        Try
            conex.Open()
        Catch ex As Exception
            RaiseEvent Mensagem("", TEXTODBA_Falha_ao_conectar_com_o_banco_de_dados, True)
            Exit Sub
        End Try

        'SE JÁ TIVER TABELAS É PORQUÊ O BANCO JÁ EXISTE
        Try
            ' RetornaTabela opens its own connection for this check. If configs has rows and the
            ' script starts by creating estado_civil, the script is treated as a full create of an
            ' existing database and stops. Any error here, such as a missing table, is ignored so
            ' the script runs.
            Dim c = RetornaTabela("select * from configs", 1)
            If c.Rows.Count > 0 And Comandos.ToLower.StartsWith("create table ""estado_civil") Then
                RaiseEvent Mensagem("", TEXTODBA_Banco_de_dados_ja_existente, True)
                conex.Close()
                conex.Dispose()
                Exit Sub
            End If
        Catch ex As Exception
            'Não faz nada, continua
        End Try

        Dim coma As OracleCommand = conex.CreateCommand

        Try
            coma.Connection = conex
            For Each token As String In tokens
                If Cancelou Then Exit For

                If token.Trim.Replace(vbLf, "").Length = 0 Then Continue For

                If token.Length > 0 Then
                    Try
                        ' SELECT statements go through RetornaTabela, which applies translation,
                        ' retries and its own connection, and their rows are raised. All other
                        ' statements run directly on the shared connection.
                        If token.Trim.ToLower.StartsWith("select") Then
                            RaiseEvent RecebeTabela(RetornaTabela(token.Trim))
                        Else
                            coma.CommandText = token.Trim
                            coma.CommandType = CommandType.Text
                            Dim linhas As Integer = coma.ExecuteNonQuery

                            ' INSERT, UPDATE and DELETE report their affected row count. Any other
                            ' statement gets the generic success message.
                            If token.Trim.ToLower.StartsWith("insert") Or token.Trim.ToLower.StartsWith("update") Or token.Trim.ToLower.StartsWith("delete") Then
                                RaiseEvent Mensagem(token, linhas & " " & TEXTODBA_linhas_afetadas, False)
                            Else
                                RaiseEvent Mensagem(token, TEXTODBA_Comando_executado_com_exito, False)
                            End If
                        End If
                    Catch xpq As Exception
                        RaiseEvent Mensagem(token, xpq.Message, True)
                    End Try
                End If

            Next

            If conex.State = ConnectionState.Open Then conex.Close()

            ' The cancel message is raised only after the loop has stopped and the connection has
            ' been closed.
            If Cancelou Then
                RaiseEvent Mensagem("", TEXTODBA_Cancelado_pelo_usuario, True)
            End If

        Finally
            If Not coma Is Nothing Then coma.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Takes effect at the next statement boundary in ExecutaScript.
    ''' </summary>
    Sub CancelaExecucaoScript() Implements IDBConnection.CancelaExecucaoScript

        Cancelou = True

    End Sub

    Private Sub ExecutarComando(comandos As String) Implements IDBConnection.ExecutarComando

        Throw New Exception("Método não implementado")

    End Sub

    ''' <summary>
    ''' Clears the provider's connection pools for every connection string, not only this object's.
    ''' </summary>
    Private Sub LimparPoolDeConexoes() Implements IDBConnection.LimparPoolDeConexoes

        OracleConnection.ClearAllPools()

    End Sub

#End Region

End Class
