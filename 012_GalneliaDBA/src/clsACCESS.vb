' Builds and runs SQL commands through OLE DB, implementing IDBConnection. A caller starts a
' command with an Inicia_ method, which records the table or procedure name and clears the shared
' field, value, WHERE and parameter lists. The caller then fills those lists with Insere_Campo,
' Insere_Where or Insere_Parametro and calls Atualiza, which turns them into INSERT, UPDATE or
' DELETE text, or a stored procedure call, and executes it. Queries go through RetornaTabela,
' TemRegistros, or the PreparaSelectComando and RetornaSelectComando pair, which reuses the
' parameter list. Each execution opens a new connection from the stored connection string and
' retries up to three times before rethrowing. Values become SQL literals through DataSQL,
' BooleanSQL, ValorSQL and NumeroSQL, and text is quoted with its single quotes doubled.
Imports System.Data.OleDb

''' <summary>
''' The command under construction lives in instance fields, so one instance builds one command at a
''' time. Calling another Inicia_ method or PreparaSelectComando discards whatever was being built.
''' </summary>
Public Class clsACCESS
    Implements IDBConnection

#Region "Declarações"
    'DECLARAÇÕES
    Private xSTR_CON As String

    'DECLARAÇÕES COMANDO SQL
    Private xTABELA As String
    ''' <summary>
    ''' Atualiza reads this to choose the statement it builds. In stored procedure mode it builds no
    ''' SQL text and sends xTABELA as the procedure name.
    ''' </summary>
    Private xMODE As TipoComando
    ''' <summary>
    ''' xCAMPOS and xVALORES are parallel lists. Entry i of each describes the same column, and
    ''' Atualiza reads both by the same index, so they must grow together, as Insere_Campo does.
    ''' </summary>
    Private xCAMPOS As New List(Of String)
    Private xVALORES As New List(Of String)
    ''' <summary>
    ''' Holds only the byte arrays of Binario fields, in the order they were added. Its count equals
    ''' the number of "?" entries in xVALORES.
    ''' </summary>
    Private xBINARIOS As New List(Of Byte())

    ''' <summary>
    ''' Each entry is a ready fragment such as "campo = " or "campo IS ". It pairs by index with the
    ''' literal at the same position in xVALORES_WHERE.
    ''' </summary>
    Private xCAMPOS_WHERE As New List(Of String)
    Private xVALORES_WHERE As New List(Of String)

    ''' <summary>
    ''' Filled by Insere_Parametro. Atualiza uses it for stored procedures and RetornaSelectComando
    ''' uses it for the prepared select.
    ''' </summary>
    Private xPARAMETROS As New List(Of System.Data.OleDb.OleDbParameter)
    ''' <summary>
    ''' In seconds. It is copied into CommandTimeout on every command created after it is set.
    ''' </summary>
    Private xTIMEOUT_RESPOSTA As Integer = 20

    ''' <summary>
    ''' Each executing method tries at most three times and sleeps 1000 ms after each of the first
    ''' two failures. The third failure reaches the caller, so a source that never answers costs two
    ''' seconds of sleep plus the command timeouts.
    ''' </summary>
    Private Const TENTATIVAS As Integer = 3
    Private Const SLEEP_TENTATIVAS As Integer = 1000

#End Region

    Public Event RecebeTabela As IDBConnection.RecebeTabelaEventHandler Implements IDBConnection.RecebeTabela
    Public Event Mensagem As IDBConnection.MensagemEventHandler Implements IDBConnection.Mensagem

    Public Property TimeOutResposta As Integer Implements IDBConnection.TimeOutResposta
        Get
            Return xTIMEOUT_RESPOSTA
        End Get
        Set(ByVal value As Integer)
            xTIMEOUT_RESPOSTA = value
            AtualizaStrConexao()
        End Set
    End Property

    ''' <summary>
    ''' The connection string is kept as given, and every query and Atualiza call builds its own
    ''' OleDbConnection from it.
    ''' </summary>
    Public Sub New(ByVal xCONEXAO As String)
        'Inicializa variáveis
        xSTR_CON = xCONEXAO

        AtualizaStrConexao()
    End Sub

    Private Sub AtualizaStrConexao()

    End Sub

#Region "Métodos da Interface para StoredProcedure"
    ''' <summary>
    ''' Starts a stored procedure call. The name is stored in xTABELA, parameters come from
    ''' Insere_Parametro, and Atualiza runs it as CommandType.StoredProcedure.
    ''' </summary>
    Public Sub Inicia_StoredProcedure(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_StoredProcedure
        'INICIA UM COMANDO SQL 
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoStoredProcedure

        'CHAMA PARA LIMPAR OS DADOS DO COMANDO SQL
        Limpa_Tabelas()
    End Sub

    ''' <summary>
    ''' Converts the value according to xTipoCampo and appends one parameter. Parameters keep the
    ''' order of these calls, and the command receives them in that order.
    ''' </summary>
    Public Sub Insere_Parametro(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, ByVal xTipoCampo As TiposCampos) Implements IDBConnection.Insere_Parametro
        Dim xParametro As New System.Data.OleDb.OleDbParameter
        Try
            xParametro.ParameterName = xNOME_CAMPO
            If (IsDBNull(xVALOR) = True) Or (IsNothing(xVALOR) = True) Then
                xParametro.Value = DBNull.Value
            Else
                'PARAMETRO TIPO TEXTO
                If xTipoCampo = TiposCampos.Texto Then
                    ' An empty string is sent as NULL, so a Texto parameter can never carry an
                    ' empty text.
                    If xVALOR.ToString() = "" Then
                        xParametro.Value = DBNull.Value
                    Else
                        xParametro.Value = xVALOR.ToString()
                    End If
                    'PARAMETRO TIPO INTEIRO
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    xParametro.Value = xVALOR

                    If xVALOR.GetType() Is GetType(Integer) Then
                        ' The MinValue of the given integer type stands for "no value" and is sent
                        ' as NULL. Any type other than Integer or Long is compared as Decimal, so
                        ' values outside -32768 to 32767 are kept.
                        If CInt(xVALOR) = Integer.MinValue Then
                            xParametro.Value = DBNull.Value
                        End If
                    ElseIf xVALOR.GetType() Is GetType(Long) Then
                        If CLng(xVALOR) = Long.MinValue Then
                            xParametro.Value = DBNull.Value
                        End If
                    Else
                        If CDec(xVALOR) = Short.MinValue Then
                            xParametro.Value = DBNull.Value
                        End If
                    End If

                    'PARAMETRO TIPO DATA
                ElseIf xTipoCampo = TiposCampos.Data Then
                    ' DateTime.MinValue marks "no date" and becomes NULL. Any other value is
                    ' converted with CDate, which throws if the value cannot be read as a date.
                    If CDate(xVALOR) = DateTime.MinValue Then
                        xParametro.Value = DBNull.Value
                    Else
                        xParametro.Value = CDate(xVALOR)
                    End If

                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                    xParametro.Value = CBool(xVALOR)

                ElseIf xTipoCampo = TiposCampos.Valor Then
                    xParametro.Value = xVALOR

                ElseIf xTipoCampo = TiposCampos.Binario Then
                    ' A byte array's ToString returns its type name, which is never empty, so
                    ' arrays always reach the binary branch.
                    If xVALOR.ToString() = "" Then
                        xParametro.Value = DBNull.Value
                    Else
                        ' Binary is the only DbType set explicitly. The other types leave the
                        ' parameter to infer its type from the assigned value.
                        xParametro.DbType = System.Data.DbType.Binary
                        xParametro.Value = xVALOR
                    End If

                End If
            End If

            xPARAMETROS.Add(xParametro)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loads the whole result of xSQL into a new DataTable, using the same retry loop as the other
    ''' query methods.
    ''' </summary>
    Public Function RetornaTabela(ByVal xSQL As String, ByVal SinalMaisNumero As Boolean, Optional ByVal TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela
        Dim xDT As New System.Data.DataTable
        Dim xDR As OleDbDataReader
        Dim xCon As New OleDbConnection(xSTR_CON)

        ' Substring(6) drops the first six characters, so xSQL must begin with "SELECT". For
        ' example, "SELECT * FROM T" with TopRegs 5 becomes "SELECT TOP 5 * FROM T".
        If TopRegs <> 0 Then xSQL = "SELECT TOP " & TopRegs & xSQL.Substring(6)

        For i = 1 To TENTATIVAS
            Try
                xCon.Open()
                Dim xCmd As New OleDbCommand(xSQL, xCon)
                xCmd.CommandTimeout = xTIMEOUT_RESPOSTA
                xDR = xCmd.ExecuteReader

                xDT.Load(xDR)

                xDR.Close()
                xCon.Close()
                xCon.Dispose()
            Catch ex As Exception
                ' Closing after a failure lets the next attempt call Open on the same connection
                ' object, because Open throws when the connection is already open.
                If xCon.State <> ConnectionState.Closed Then xCon.Close()

                If i = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                    Continue For
                End If
            End Try

            ' Reached only after a successful attempt, since every failure either rethrows or
            ' continues the loop.
            Exit For
        Next

        'Torna nome das colunas minúsculas
        modPUBLICO_DBA.TornarNomesColunasMinusculo(xDT)

        Return xDT
    End Function

    ''' <summary>
    ''' Same query with SinalMaisNumero passed as False.
    ''' </summary>
    Public Function RetornaTabela(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela
        Return RetornaTabela(xSQL, False, TopRegs)
    End Function

#End Region

#Region "Métodos da Interface para Construção de comandos SQL"
#Region "Métodos Públicos da Interface"

    ''' <summary>
    ''' Starts an INSERT. Fields come from Insere_Campo, and Insere_Where entries are ignored in
    ''' this mode.
    ''' </summary>
    Public Sub Inicia_Insert(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Insert
        'INICIA UM COMANDO SQL 
        'COM A KEYWORD INSERT
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoInsert

        'CHAMA PARA LIMPAR OS DADOS DO COMANDO SQL
        Limpa_Tabelas()
    End Sub

    ''' <summary>
    ''' Starts an UPDATE. Insere_Campo supplies the SET pairs and Insere_Where supplies the row
    ''' filter.
    ''' </summary>
    Public Sub Inicia_Update(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Update
        'INICIA UM COMANDO SQL 
        'COM A KEYWORD UPDATE
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoUpdate

        'CHAMA PARA LIMPAR OS DADOS DO COMANDO SQL
        Limpa_Tabelas()
    End Sub

    ''' <summary>
    ''' Starts a DELETE. Only Insere_Where entries are used.
    ''' </summary>
    Public Sub Inicia_Delete(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Delete
        'INICIA UM COMANDO SQL 
        'COM A KEYWORD DELETE
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoDelete

        'CHAMA PARA LIMPAR OS DADOS DO COMANDO SQL
        Limpa_Tabelas()
    End Sub
#End Region

#Region "Métodos Privados da Interface"
    ''' <summary>
    ''' Called by every Inicia_ method and by PreparaSelectComando. Atualiza does not clear the
    ''' lists, so calling it twice without a new Inicia_ call runs the same command again.
    ''' </summary>
    Private Sub Limpa_Tabelas() Implements IDBConnection.Limpa_Tabelas
        'LIMPA OS CAMPOS DO COMANDO SQL
        xCAMPOS.Clear()
        xVALORES.Clear()
        xBINARIOS.Clear()

        xCAMPOS_WHERE.Clear()
        xVALORES_WHERE.Clear()

        xPARAMETROS.Clear()
    End Sub
#End Region

#End Region

#Region "Métodos da Interface para Preenchimento de comandos SQL"

    ''' <summary>
    ''' Stores the column name and its value already written as SQL literal text. For example,
    ''' "O'Neil" as Texto is stored as 'O''Neil'.
    ''' </summary>
    Public Sub Insere_Campo(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto) Implements IDBConnection.Insere_Campo
        Try
            xCAMPOS.Add(xNOME_CAMPO)

            If IsDBNull(xVALOR) Then
                xVALORES.Add("null")
            Else
                'CAMPO TIPO TEXTO
                If xTipoCampo = TiposCampos.Texto Then
                    If IsNothing(xVALOR) Then
                        xVALORES.Add("null")
                    Else
                        ' Empty text is written as null, the same as Nothing or DBNull.
                        If xVALOR.ToString() = "" Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add("'" & xVALOR.ToString().Replace("'", "''") & "'")
                        End If
                    End If
                    'CAMPO TIPO INTEIRO
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    ' Integer.MinValue, Long.MinValue and Short.MinValue are written as null.
                    ' Other types are compared as Decimal, so a value outside the Short range is
                    ' kept.
                    If xVALOR.GetType() Is GetType(Integer) Then
                        If CInt(xVALOR) = Integer.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(xVALOR.ToString())
                        End If
                    ElseIf xVALOR.GetType() Is GetType(Long) Then
                        If CLng(xVALOR) = Long.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(xVALOR.ToString())
                        End If
                    Else
                        If CDec(xVALOR) = Short.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(xVALOR.ToString())
                        End If
                    End If
                    'CAMPO TIPO DATA
                ElseIf xTipoCampo = TiposCampos.Data Then
                    ' No DateTime.MinValue check is made here, so that date is written as a
                    ' literal, unlike in Insere_Parametro.
                    xVALORES.Add(DataSQL(CDate(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                    xVALORES.Add(BooleanSQL(CBool(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Valor Then
                    ' ValorSQL swaps a comma for a dot and NumeroSQL validates the result. "3,5"
                    ' becomes 3.5, while "1.234,5" becomes "1.234.5", fails to parse, and throws
                    ' ArgumentException.
                    xVALORES.Add(NumeroSQL(ValorSQL(xVALOR.ToString()), Globalization.NumberStyles.Float))
                ElseIf xTipoCampo = TiposCampos.Binario Then
                    ' The value travels as a positional OLE DB parameter instead of literal text.
                    ' Atualiza binds each "?" to the next entry of xBINARIOS.
                    xVALORES.Add("?")
                    xBINARIOS.Add(xVALOR)
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds one condition, which Atualiza joins to the others with AND. With Operador "=", a DBNull
    ''' or empty-text value turns into "campo IS null". Other operators are kept, so "&lt;&gt;"
    ''' gives "campo &lt;&gt; null".
    ''' </summary>
    Public Sub Insere_Where(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto, Optional ByVal Operador As String = "=") Implements IDBConnection.Insere_Where
        Try
            xCAMPOS_WHERE.Add(xNOME_CAMPO & " " & Operador & " ")

            If IsDBNull(xVALOR) Then
                If Operador = "=" Then xCAMPOS_WHERE(xCAMPOS_WHERE.Count - 1) = xNOME_CAMPO & " IS "
                xVALORES_WHERE.Add("null")
            Else
                If xTipoCampo = TiposCampos.Texto Then
                    If xVALOR.ToString() = "" Then
                        If Operador = "=" Then xCAMPOS_WHERE(xCAMPOS_WHERE.Count - 1) = xNOME_CAMPO & " IS "
                        xVALORES_WHERE.Add("null")
                    Else
                        xVALORES_WHERE.Add("'" & xVALOR.ToString().Replace("'", "''") & "'")
                    End If

                    'PARAMETRO TIPO INTEIRO
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    ' The text must parse with the Integer number style. "42" passes, while "4.2"
                    ' throws ArgumentException before any SQL is built.
                    xVALORES_WHERE.Add(NumeroSQL(xVALOR.ToString(), Globalization.NumberStyles.Integer))
                ElseIf xTipoCampo = TiposCampos.Data Then
                    xVALORES_WHERE.Add(DataSQL(CDate(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                    xVALORES_WHERE.Add(BooleanSQL(CBool(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Valor Then
                    xVALORES_WHERE.Add(NumeroSQL(ValorSQL(xVALOR.ToString()), Globalization.NumberStyles.Float))
                End If
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Builds the statement for xMODE and executes it with ExecuteNonQuery, returning that call's
    ''' result. For example, Inicia_Update("T"), Insere_Campo("a", 1, Inteiro) and
    ''' Insere_Where("id", 5, Inteiro) produce "UPDATE T SET a = 1 WHERE id = 5".
    ''' </summary>
    Public Function Atualiza() As Integer Implements IDBConnection.Atualiza
        Dim xSQL As New System.Text.StringBuilder
        Dim xSQL_VALORES As New System.Text.StringBuilder
        Dim xRET As Integer = Nothing

        Dim xConx As New OleDbConnection(xSTR_CON)

        If xMODE = TipoComando.TipoInsert Then
            xSQL.Append("INSERT INTO ")
            xSQL.Append(xTABELA)
            xSQL.Append(" (")

            ' The VALUES part is built separately so the loop can add each column and its value in
            ' step. In other modes it stays empty, and appending it later adds nothing.
            xSQL_VALORES.Append(" VALUES (")
            For i = 0 To xCAMPOS.Count - 1
                xSQL.Append(xCAMPOS(i))
                xSQL_VALORES.Append(xVALORES(i))

                If i <> xCAMPOS.Count - 1 Then
                    xSQL.Append(", ")
                    xSQL_VALORES.Append(", ")
                End If
            Next
            xSQL.Append(")")
            xSQL_VALORES.Append(")")
        ElseIf xMODE = TipoComando.TipoUpdate Then
            xSQL.Append("UPDATE ")
            xSQL.Append(xTABELA)
            xSQL.Append(" SET ")
            For i = 0 To xCAMPOS.Count - 1
                xSQL.Append(xCAMPOS(i))
                xSQL.Append(" = ")
                xSQL.Append(xVALORES(i))

                ' Separators here are a bare comma, giving "SET a = 1,b = 2".
                If i <> xCAMPOS.Count - 1 Then xSQL.Append(",")
            Next

        ElseIf xMODE = TipoComando.TipoDelete Then
            xSQL.Append("DELETE FROM ")
            xSQL.Append(xTABELA)
        End If

        xSQL.Append(xSQL_VALORES.ToString())
        ' WHERE applies only to UPDATE and DELETE. With no Insere_Where calls, no WHERE is added
        ' and the statement reaches every row of the table.
        If xMODE = TipoComando.TipoDelete Or xMODE = TipoComando.TipoUpdate Then
            If Not xCAMPOS_WHERE.Count = 0 Then
                xSQL.Append(" WHERE ")
                For i = 0 To xCAMPOS_WHERE.Count - 1
                    xSQL.Append(xCAMPOS_WHERE(i))
                    xSQL.Append(xVALORES_WHERE(i))

                    If i <> xCAMPOS_WHERE.Count - 1 Then xSQL.Append(" AND ")
                Next
            End If
        End If

        Dim xCmd As New OleDbCommand

        For i = 1 To TENTATIVAS

            Try
                xConx.Open()

                xCmd = New OleDbCommand
                xCmd.Connection = xConx
                xCmd.CommandTimeout = xTIMEOUT_RESPOSTA

                xCmd.Parameters.Clear()

                ' Stored procedure mode ignores the text built above and sends xTABELA with the
                ' xPARAMETROS objects themselves, not copies.
                If xMODE = TipoComando.TipoStoredProcedure Then
                    xCmd.CommandType = CommandType.StoredProcedure
                    xCmd.CommandText = xTABELA
                    xCmd.Parameters.AddRange(xPARAMETROS.ToArray)
                Else
                    xCmd.CommandText = xSQL.ToString()
                End If

                ' Each value marked "?" takes the next byte array from the list, in order, so
                ' binaries bind in the same order their fields were added. OLE DB matches these
                ' parameters by position, not by name.
                Dim xIdxBin As Integer = 0
                For i2 = 0 To xVALORES.Count - 1
                    If xVALORES(i2).StartsWith("?") Then
                        xCmd.Parameters.Add(xVALORES(i2), System.Data.OleDb.OleDbType.VarBinary)
                        xCmd.Parameters(xCmd.Parameters.Count - 1).Value = xBINARIOS(xIdxBin)

                        xIdxBin += 1
                    End If
                Next

                'EXECUTA A INSTRUÇÃO
                xRET = xCmd.ExecuteNonQuery()
                xCmd.Dispose()

                xConx.Close()
            Catch ex As Exception
                If xConx.State <> ConnectionState.Closed Then xConx.Close()
                ' Clearing the failed command's collection detaches the xPARAMETROS objects. An
                ' OleDbParameterCollection rejects a parameter that another collection still
                ' holds, so without this the next attempt's AddRange would fail.
                If xCmd IsNot Nothing Then xCmd.Parameters.Clear()
                If xCmd IsNot Nothing Then xCmd.Dispose()
                xCmd = Nothing

                If i = TENTATIVAS Then
                    Throw
                Else
                    GC.Collect()

                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                    Continue For
                End If
            End Try

            Exit For
        Next

        xConx.Dispose()

        Return xRET
    End Function

#End Region

#Region "Métodos Públicos da Interface"
    ''' <summary>
    ''' Writes a date as a #month-day-year# literal without zero padding. For day 5 of month 3 at
    ''' 14:07:09 it writes "#3-5-&lt;year&gt; 14:7:9#".
    ''' </summary>
    Public Function DataSQL(ByVal xDATA As Date) As String Implements IDBConnection.DataSQL
        'CONVERTE UMA DATA VBASIC PARA SQL
        Dim xData_retorno As New System.Text.StringBuilder
        xData_retorno.Append("#")
        xData_retorno.Append(xDATA.Month)
        xData_retorno.Append("-")
        xData_retorno.Append(xDATA.Day)
        xData_retorno.Append("-")
        xData_retorno.Append(xDATA.Year)

        ' The time part is appended only when the time is not exactly midnight, so a date-only
        ' value gives "#3-5-<year>#".
        If xDATA.TimeOfDay.Ticks <> 0 Then
            xData_retorno.Append(" ")
            xData_retorno.Append(xDATA.Hour)
            xData_retorno.Append(":")
            xData_retorno.Append(xDATA.Minute)
            xData_retorno.Append(":")
            xData_retorno.Append(xDATA.Second)
        End If

        xData_retorno.Append("#")

        Return xData_retorno.ToString()
    End Function

    ''' <summary>
    ''' Only replaces each comma with a dot, so "1,5" becomes "1.5". It does not validate;
    ''' Insere_Campo and Insere_Where check the result with NumeroSQL.
    ''' </summary>
    Public Function ValorSQL(ByVal xDUPLO As String) As String Implements IDBConnection.ValorSQL
        'CONVERTE UM NUMERO DECIMAL PARA SQL
        Return xDUPLO.Replace(","c, "."c)
    End Function

    ''' <summary>
    ''' Parses with InvariantCulture only to validate and then returns the text unchanged. A value
    ''' reaches the SQL only if it is a number with a dot as its decimal separator, and anything
    ''' else throws ArgumentException.
    ''' </summary>
    Private Shared Function NumeroSQL(ByVal xTEXTO As String, ByVal xESTILO As Globalization.NumberStyles) As String
        'VERIFICA SE O TEXTO É UM LITERAL NUMÉRICO
        Dim xNUM As Double
        If Not Double.TryParse(xTEXTO, xESTILO, Globalization.CultureInfo.InvariantCulture, xNUM) Then
            Throw New ArgumentException("Valor numérico inválido: " & xTEXTO)
        End If
        Return xTEXTO
    End Function

    ''' <summary>
    ''' Returns Boolean.ToString, that is "True" or "False".
    ''' </summary>
    Public Function BooleanSQL(ByVal xBOOL As Boolean) As String Implements IDBConnection.BooleanSQL
        'CONVERTE UM BOOLEANO PARA SQL
        Return xBOOL.ToString()
    End Function

    ''' <summary>
    ''' Returns True when the text contains at least one single quote, and False for Nothing or text
    ''' without a quote.
    ''' </summary>
    Public Function AntiSQLIn(ByVal xTEXTO As String) As Boolean Implements IDBConnection.AntiSQLIn
        If IsNothing(xTEXTO) Then
            Return False
        Else
            If xTEXTO.IndexOf("'", StringComparison.CurrentCultureIgnoreCase) <> -1 Then
                Return True
            Else
                Return False
            End If
        End If

    End Function

    ''' <summary>
    ''' HasRows reports whether the query returned at least one row without reading any of them. It
    ''' uses the same TOP rewrite and retry loop as RetornaTabela.
    ''' </summary>
    Public Function TemRegistros(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As Boolean Implements IDBConnection.TemRegistros
        Dim xRET As Boolean
        Dim xCon As New OleDbConnection(xSTR_CON)
        Dim xDR As OleDbDataReader

        If TopRegs <> 0 Then xSQL = "SELECT TOP " & TopRegs & xSQL.Substring(6)

        For i = 1 To TENTATIVAS
            Try
                xCon.Open()
                Dim xCmd As New OleDbCommand(xSQL, xCon)
                xCmd.CommandTimeout = xTIMEOUT_RESPOSTA
                xDR = xCmd.ExecuteReader

                xRET = xDR.HasRows

                xDR.Close()
                xCon.Close()
                xCon.Dispose()
            Catch ex As Exception
                If xCon.State <> ConnectionState.Closed Then xCon.Close()

                If i = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                    Continue For
                End If
            End Try

            Exit For
        Next

        Return xRET
    End Function

    ''' <summary>
    ''' Replaces each single quote with an acute accent, which changes the stored text. Insere_Campo
    ''' instead doubles the quote and keeps it.
    ''' </summary>
    Public Function CorrigeAspasSQL(ByVal campo As String) As String Implements IDBConnection.CorrigeAspasSQL
        Dim campo2 As String = campo.Replace("'", "´")
        Return campo2
    End Function

    ''' <summary>
    ''' Uses "ID" when no column is given, and runs "select ID FROM T ORDER BY ID DESC" with TopRegs
    ''' 1, which becomes "SELECT TOP 1 ID FROM T ORDER BY ID DESC". Returns 0 when the table has no
    ''' rows.
    ''' </summary>
    Public Function RetornaUltimoID(ByVal xNOME_TABELA As String, Optional ByVal xNOME_CAMPO As String = "") As Integer Implements IDBConnection.RetornaUltimoID
        If xNOME_CAMPO.Length = 0 Then xNOME_CAMPO = "ID"
        Dim xDTRET As DataTable = Me.RetornaTabela("select " & xNOME_CAMPO & " FROM " & xNOME_TABELA & " ORDER BY " & xNOME_CAMPO & " DESC", 1)

        Dim xRET As Integer
        If xDTRET.Rows.Count <> 0 Then
            xRET = CInt(xDTRET.Rows(0).Item(0))
        End If

        xDTRET.Dispose()

        Return xRET
    End Function

    ''' <summary>
    ''' Holds the SQL prepared by PreparaSelectComando until RetornaSelectComando runs it.
    ''' </summary>
    Private xSELECT_COMANDO As String

    ''' <summary>
    ''' Prepares a parameterised select. After this call, Insere_Parametro fills xPARAMETROS and
    ''' RetornaSelectComando executes the stored text.
    ''' </summary>
    Public Sub PreparaSelectComando(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) Implements IDBConnection.PreparaSelectComando
        If TopRegs <> 0 Then xSQL = "SELECT TOP " & TopRegs & xSQL.Substring(6)

        ' Rewrites ucase( as upper(. The first match's exact spelling is taken from the text, and
        ' only occurrences with that same casing are replaced, so "SELECT UCASE(nome)" becomes
        ' "SELECT upper(nome)".
        Dim xPos As Integer = xSQL.IndexOf("ucase(", StringComparison.CurrentCultureIgnoreCase)
        If xPos <> -1 Then
            Dim xSubs As String = xSQL.Substring(xPos, 5)

            xSQL = xSQL.Replace(xSubs, "upper")
        End If

        'Poem a Stored Procedure no comando Insert 
        'para poder adicionar os parametros no comando.
        Limpa_Tabelas()
        xMODE = TipoComando.TipoInsert

        xSELECT_COMANDO = xSQL
    End Sub

    ''' <summary>
    ''' Runs the SQL stored by PreparaSelectComando with copies of the current parameters and
    ''' returns the rows as a DataTable.
    ''' </summary>
    Public Function RetornaSelectComando() As DataTable Implements IDBConnection.RetornaSelectComando
        Dim xDT As New System.Data.DataTable
        Dim xDR As OleDbDataReader
        Dim xCon As New OleDbConnection(xSTR_CON)

        For i = 1 To TENTATIVAS
            Try
                xCon.Open()
                Dim xCmd As New OleDbCommand(xSELECT_COMANDO, xCon)
                xCmd.CommandTimeout = xTIMEOUT_RESPOSTA

                For Each xPar As OleDbParameter In xPARAMETROS
                    ' Each attempt gets its own clones, because a parameter already held by one
                    ' command's collection cannot be added to another. This leaves xPARAMETROS
                    ' free for retries and repeated calls.
                    xCmd.Parameters.Add(CType(CType(xPar, ICloneable).Clone(), OleDbParameter))
                Next

                xDR = xCmd.ExecuteReader

                xDT.Load(xDR)

                xDR.Close()
                xCon.Close()
                xCon.Dispose()
            Catch ex As Exception
                If xCon.State <> ConnectionState.Closed Then xCon.Close()

                If i = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                    Continue For
                End If
            End Try

            Exit For
        Next

        'Torna nome das colunas minúsculas
        modPUBLICO_DBA.TornarNomesColunasMinusculo(xDT)

        Return xDT
    End Function

    Public Sub ExecutaScript(ByVal Comandos As String, ByVal NomeBancoCriacao As String) Implements IDBConnection.ExecutaScript
        Throw New Exception("Método não implementado")
    End Sub

    Public Sub CancelaExecucaoScript() Implements IDBConnection.CancelaExecucaoScript
        Throw New Exception("Método não implementado")
    End Sub

    Public Function RetornaTabela(ByVal dadosSelectPaginado As modPUBLICO_DBA.SelectPaginado) As DataTable Implements IDBConnection.RetornaTabela
        Throw New Exception("Método não implementado")
    End Function

    Private Sub ExecutarComando(ByVal comandos As String) Implements IDBConnection.ExecutarComando
        Throw New Exception("Método não implementado")
    End Sub

    Private Sub LimparPoolDeConexoes() Implements IDBConnection.LimparPoolDeConexoes
        ' Tells OLE DB that its object pool may be released once the last underlying connection is
        ' released.
        OleDbConnection.ReleaseObjectPool()
    End Sub
#End Region

End Class
