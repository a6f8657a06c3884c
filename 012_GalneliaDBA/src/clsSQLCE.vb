Imports System.Data.SqlServerCe
Imports System.Text.RegularExpressions
Imports System.Text
Imports System.IO

Public Class clsSQLCE
    Implements Galnelia.DBA.IDBConnection

    'Furos na classe:
    ' - Gera SQL de CreateDatabase, SQL de obter os tamanhos de texto, etc somente quando no script tem somente uma linha de comando
    '   porque fica pesado em fazer os tratamentos e é um recurso muito pouco usado.
    ' - Alguns tratamentos de string que estão sendo feitos com strings sem acento e/ou em minusculo (quand o SQL é enviado para o
    '   SQL SERVER CE isso não vale). O correto é trabalhar com os caracteres com acento e em maisculo e minusculo misturado (normal)

    Public Event RecebeTabela(ByVal tabela As System.Data.DataTable) Implements Galnelia.DBA.IDBConnection.RecebeTabela
    Public Event Mensagem(ByVal comando As String, ByVal resultado As String, ByVal erro As Boolean) Implements Galnelia.DBA.IDBConnection.Mensagem

    ''' <summary>
    ''' Reset at the start of each ExecutaScript call. It is set only by CancelaExecucaoScript.
    ''' </summary>
    Private Cancelou As Boolean = False

    'Propriedades para comandos SQL
    Private xSTR_CON As String
    Private xTABELA As String
    Private xMODE As TipoComando
    Private xCAMPOS As New List(Of String)
    Private xVALORES As New List(Of String)
    Private xBINARIOS As New List(Of Byte())
    Private xCAMPOS_WHERE As New List(Of String)
    Private xVALORES_WHERE As New List(Of String)
    Private xPARAMETROS As New List(Of SqlCeParameter)

    'Quantidade de tentativas de comandos em caso de erro
    Private Const TENTATIVAS As Integer = 3
    Private Const SLEEP_TENTATIVAS As Integer = 1000

    Private xSELECT_COMANDO As String

    Public Property TimeOutResposta As Integer Implements IDBConnection.TimeOutResposta
        Get
            ' Always 0. The setter ignores the value.
            Return 0
        End Get
        Set(value As Integer)
            'Nada faz
        End Set
    End Property


    'Conexão
    Private Shared xCON As SqlCeConnection
    Private Shared xCON_STR As String        'String de conexão com que xCON foi aberta
    Private xFORCAR_RECONEXAO As Boolean     'Todos os comandos englobados físicamente em Using

    Public Sub New(ByVal forcarReconexao As Boolean, ByVal xCONEXAO As String)
        xSTR_CON = xCONEXAO
        xFORCAR_RECONEXAO = forcarReconexao
        AbreConexao()
    End Sub

    ''' <summary>
    ''' This constructor leaves xFORCAR_RECONEXAO False, so the shared connection is reused while it was opened with the same connection string.
    ''' </summary>
    Public Sub New(ByVal xCONEXAO As String)
        xSTR_CON = xCONEXAO
        AbreConexao()
    End Sub

    Public Sub New(ByVal xCONEXAO As String, ByVal AbrirConexaoAoCriar As Boolean)
        xSTR_CON = xCONEXAO
        If AbrirConexaoAoCriar Then
            AbreConexao()
        End If
    End Sub

#Region " Comandos Suportados "
    ''' <summary>
    ''' Returns False for commands the compact engine does not accept. The command is rewritten for
    ''' that engine even when the result is False.
    ''' </summary>
    Private Function ComandoSuportado(ByRef comando As String) As Boolean
        Dim ComandosNaoSuportados As New List(Of String)
        Dim TiposSuportados As New List(Of Object)
        Dim Replaces As New List(Of Object)

        'Tipos de Replace de comandos genericos SQL SERVER e SQL CE
        Replaces.Add(New String() {" CLUSTERED", " "})
        Replaces.Add(New String() {" NON ", ""})
        Replaces.Add(New String() {"nonclustered", " "})
        Replaces.Add(New String() {"smalldatetime", "datetime"})
        Replaces.Add(New String() {"WITH NOCHECK", ""})
        Replaces.Add(New String() {"WITH CHECK", ""})
        ' The leading space and "[" keep columns that are already nvarchar from being changed a
        ' second time.
        Replaces.Add(New String() {" varchar", " nvarchar"})
        Replaces.Add(New String() {"[varchar", "[nvarchar"})
        Replaces.Add(New String() {"DBO.", ""})
        Replaces.Add(New String() {"[DBO].", ""})
        Replaces.Add(New String() {" ASC", ""})
        ' Only the size in parentheses is replaced, not the same digits elsewhere in the command text.
        Replaces.Add(New String() {"(5120)", "(4000)"})
        Replaces.Add(New String() {"(4096)", "(4000)"})
        Replaces.Add(New String() {"(max)", ""})
        Replaces.Add(New String() {"varbinary", "image"})
        Replaces.Add(New String() {" ON [PRIMARY]", ""})
        Replaces.Add(New String() {" ON PRIMARY", ""})
        Replaces.Add(New String() {"smallmoney", "money"})

        'Monta lista de tipos suportados. Os tipos do primeiro elemnto que serão transformados em tipo do segundo elemento
        'Excessoes são tratadas manualmente
        TiposSuportados.Add(New String() {"varbinary\([0-9]+\)", "image"})

        'Tipos não suportados, apenas strings. Isto é unir tudo em minusculo, já que o SQL CE não roda em maiusculo.
        With ComandosNaoSuportados
            .Add(" VIEW ")
            .Add(" ANSI_NULLS ")
            .Add(" QUOTED_IDENTIFIER ")
            .Add(" PROCEDURE ")
            .Add(" FUNCTION ")
            .Add(" CHECK CONSTRAINT ")
            .Add("USE [")
            .Add("CREATE DATABASE")
            .Add("ALTER DATABASE")
            .Add("exists(")
            .Add("sysdatabases ")
        End With

        'Faz o replace dos comandos suportados
        For Each tipo In TiposSuportados
            ' Regex.Replace runs with default options, so it is case-sensitive here. Only
            ' lowercase "varbinary(n)" becomes "image" in this step.
            comando = Regex.Replace(comando, tipo(0).ToString.ToLower(), tipo(1).ToString.ToLower)
        Next

        'Faz o replace dos comandos SQL em que o tamanho dos tipos varbinary importam
        For Each replace As Object In Replaces
            ' Replacements run in list order without regard to case, and the output is lowercase.
            ' "(max)" is removed before "varbinary" becomes "image", so "varbinary(max)" ends as
            ' "image".
            comando = Strings.Replace(comando, replace(0).ToString.ToLower(), replace(1).ToString.ToLower, , , CompareMethod.Text)
        Next

        'O Set é comum mas não é aceito via SQL CE.
        If comando.ToUpper.StartsWith("SET ") Then
            ' This check runs after the replacements. A command that only begins with whitespace
            ' before SET is not caught here.
            Return False
        End If

        'Não suportados, onde somente o início foi tratado em minusculo para não ficar uppercase em minusculo
        For Each naosuportado In ComandosNaoSuportados
            If comando.ToUpper.Contains(naosuportado.ToUpper) Then
                Return False
            End If
        Next

        'Suportado
        Return True
    End Function

    Private Sub CorrigeSQL(ByRef cmdSQL As String)

        TraduzFuncaoSQLCE(cmdSQL, "day", "DATEPART")
        TraduzFuncaoSQLCE(cmdSQL, "month", "DATEPART")
        TraduzFuncaoSQLCE(cmdSQL, "year", "DATEPART")

    End Sub

    ''' <summary>
    ''' Rewrites every call of funcao_antes into the two-argument form, matching the name without
    ''' regard to case. Worked example: "day(x)" becomes "DATEPART(x)" after the swap, then
    ''' "DATEPART(day, x)" once the name is inserted after the parenthesis. The loop ends because
    ''' the inserted name is followed by ", " rather than "(", so the same spot is not matched
    ''' again.
    ''' </summary>
    Private Sub TraduzFuncaoSQLCE(ByRef cmdsql As String, ByVal funcao_antes As String, ByVal funcao_sqlCE As String)
        Do
            Dim pos As Integer

            pos = cmdsql.IndexOf(funcao_antes + "(", System.StringComparison.CurrentCultureIgnoreCase)

            If pos <> -1 Then
                cmdsql = cmdsql.Remove(pos, funcao_antes.Length())
                cmdsql = cmdsql.Insert(pos, funcao_sqlCE)
                ' The offset is pos plus the new name plus one for the "(", so the old name lands
                ' just inside the parenthesis as the first argument.
                cmdsql = cmdsql.Insert(pos + funcao_sqlCE.Length() + 1, funcao_antes + ", ")
            Else
                Exit Do
            End If
        Loop

    End Sub

    ''' <summary>
    ''' Marked as an error, so any call to this method fails to compile.
    ''' </summary>
    <Obsolete("Este método não é utilizado para SQL Server CE", True)> _
    Private Sub AtualizaStrConexao()
        'SQL CE lê diretó no arquivo. Não necessário atualizar string de conexao
    End Sub

    Private Sub AbreConexao()
        Dim x As Integer

        For x = 1 To TENTATIVAS

            Try

                ' xCON is Shared, so every instance with the same connection string uses one
                ' connection. An instance with another string, or forcing reconnection, replaces
                ' that connection for all instances.
                If xCON Is Nothing OrElse xFORCAR_RECONEXAO OrElse xCON_STR <> xSTR_CON Then
                    If xCON IsNot Nothing Then xCON.Dispose()
                    xCON = New SqlCeConnection(xSTR_CON)
                    xCON_STR = xSTR_CON
                    xCON.Open()
                Else
                    If xCON.State <> ConnectionState.Open Then
                        xCON.Close()
                        xCON.Open()
                    End If
                End If

                Exit For

            Catch ex As Exception
                ' With 3 attempts and 1000 ms between them, a call waits up to about 2 seconds
                ' before the last error is rethrown.
                If x = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If

            End Try
        Next

    End Sub

#End Region

    Public Function RetornaTabela(ByVal xSQL As String, ByVal SinalMaisNumero As Boolean, Optional ByVal TopRegs As Integer = 0) As System.Data.DataTable Implements Galnelia.DBA.IDBConnection.RetornaTabela
        Dim Tabelas As DataSet = New DataSet
        Dim x As Integer
        Dim RD As SqlCeDataReader


        AbreConexao()

        If TopRegs <> 0 Then
            ' The query must begin with a six-letter SELECT keyword, which is cut off. For
            ' example, "SELECT a FROM t" with TopRegs 5 becomes "SELECT TOP (5)  a FROM t".
            xSQL = "SELECT TOP (" & TopRegs & ") " & xSQL.Substring(6)
        End If

        xSQL = Replace(xSQL, "ucase(", "upper(", , , CompareMethod.Text)

        CorrigeSQL(xSQL)

        For x = 1 To TENTATIVAS

            Dim SQLDBO As SqlCeCommand

            Try

                'Cria e retorna o comando. Evita usar using pois ficou parecendo pesado
                SQLDBO = New SqlCeCommand(xSQL, xCON)

                'Monta Adapter para retorno da consulta
                RD = SQLDBO.ExecuteReader

                ' Turning constraint checks off keeps the schema read from the reader from
                ' rejecting loaded rows.
                Tabelas.EnforceConstraints = False

                Tabelas.Load(RD, LoadOption.OverwriteChanges, New String() {"tabela"})

                RD.Close()
                'SQLDBO não é Disposed por causa do erro de:
                'Cannot rollback this transaction, because another command is currently executing. System.Data.SqlClient.SqlException: Cannot rollback this transaction, because another command is currently executing.


                Exit For

            Catch ex As Exception
                If RD IsNot Nothing Then RD.Close()
                If SQLDBO IsNot Nothing Then SQLDBO.Dispose()

                If x = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If

            End Try

        Next

        TornarNomesColunasMinusculo(Tabelas.Tables(0))

        Return Tabelas.Tables(0)

    End Function

    Public Function RetornaTabela(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As System.Data.DataTable Implements Galnelia.DBA.IDBConnection.RetornaTabela

        Return RetornaTabela(xSQL, False, TopRegs)

    End Function

#Region " Funções de comandos SQL "
    Public Sub Inicia_Insert(ByVal xNOME_TABELA As String) Implements Galnelia.DBA.IDBConnection.Inicia_Insert

        'Seta para modo de Insert
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoInsert

        'Limpa campos
        Limpa_Tabelas()

    End Sub

    Public Sub Inicia_Update(ByVal xNOME_TABELA As String) Implements Galnelia.DBA.IDBConnection.Inicia_Update

        'Seta para modo de Update
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoUpdate

        'Limpa campos
        Limpa_Tabelas()

    End Sub

    Public Sub Inicia_Delete(ByVal xNOME_TABELA As String) Implements Galnelia.DBA.IDBConnection.Inicia_Delete

        'Seta para modo de Delete
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoDelete

        'Limpa campos
        Limpa_Tabelas()

    End Sub

    Public Sub Inicia_StoredProcedure(ByVal xNOME_TABELA As String) Implements Galnelia.DBA.IDBConnection.Inicia_StoredProcedure

        'Seta para modo de stored procedure
        xTABELA = xNOME_TABELA
        xMODE = TipoComando.TipoStoredProcedure

        'Limpa campos
        Limpa_Tabelas()

    End Sub

    Public Sub Insere_Campo(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto) Implements Galnelia.DBA.IDBConnection.Insere_Campo
        Try

            'Pega campo par ao lista
            xCAMPOS.Add(xNOME_CAMPO)

            ' Nothing, DBNull, empty text, the MinValue of an integer type and an empty Date are
            ' all written as SQL null.
            If IsDBNull(xVALOR) OrElse IsNothing(xVALOR) Then
                xVALORES.Add("null")
            Else
                If xTipoCampo = TiposCampos.Texto Then
                    If xVALOR.ToString = "" Then
                        xVALORES.Add("null")
                    Else
                        xVALORES.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
                    End If
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    If xVALOR.GetType Is GetType(Integer) Then
                        If CInt(xVALOR) = Integer.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(LiteralNumerico(xVALOR.ToString, True))
                        End If
                    ElseIf xVALOR.GetType Is GetType(Long) Then
                        If CLng(xVALOR) = Int64.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(LiteralNumerico(xVALOR.ToString, True))
                        End If
                    Else
                        ' Any integer value other than Integer or Long is compared as Decimal here,
                        ' so values outside the Short range are kept.
                        If CDec(xVALOR) = Int16.MinValue Then
                            xVALORES.Add("null")
                        Else
                            xVALORES.Add(LiteralNumerico(xVALOR.ToString, True))
                        End If
                    End If
                ElseIf xTipoCampo = TiposCampos.Data Then
                    If CDate(xVALOR) = Nothing Then
                        xVALORES.Add("null")
                    Else
                        xVALORES.Add(DataSQL(CDate(xVALOR)))
                    End If
                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                    xVALORES.Add(BooleanSQL(CBool(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Valor Then
                    xVALORES.Add(LiteralNumerico(ValorSQL(xVALOR.ToString), False))
                ElseIf xTipoCampo = TiposCampos.Binario Then
                    'Retorna texto de parâmetro
                    xVALORES.Add("@" & xNOME_CAMPO)
                    'Inclui o binário
                    xBINARIOS.Add(CType(xVALOR, Byte()))
                End If
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub Insere_Parametro(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, ByVal xTipoCampo As TiposCampos) Implements Galnelia.DBA.IDBConnection.Insere_Parametro
        'Inclui um campo como parâmetro (Controla problemas com aspas simples e duplas no texto).

        Dim param As New SqlCeParameter()

        Try

            param.ParameterName = xNOME_CAMPO

            'Pega parametro para ao lista
            If IsDBNull(xVALOR) OrElse IsNothing(xVALOR) Then

                ' A SqlDbType is set only for null values and binaries. Otherwise the type comes
                ' from the value, and null Valor fields are sent as Money.
                param.Value = DBNull.Value

                'Somente usa no SQL CE o SQLDbType para valores nulos
                If xTipoCampo = TiposCampos.Data Then
                    param.SqlDbType = SqlDbType.DateTime
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    param.SqlDbType = SqlDbType.Int
                ElseIf xTipoCampo = TiposCampos.Valor Then
                    param.SqlDbType = SqlDbType.Money
                End If
            ElseIf xTipoCampo = TiposCampos.Texto Then
                If xVALOR.ToString = "" Then
                    param.Value = DBNull.Value
                Else
                    param.Value = xVALOR.ToString
                    'O erro a seguir talvez aconteça com textos maiores que 4000 bytes.
                    'The text field grew too long for the shared data area (> 7500 bytes).  
                    'Suspect too many fields with text > ~130 bytes.   Change field type or 
                    'rewrite SQLImp without nInlineMax in FIELD declarations.
                    'without a User defined type being referenced" at Microsoft.SqlServer.MegaBlob.SerializerStream.WriteField(Field& field, Boolean checkCrc) at Microsoft.SqlServer.MegaBlob.RowSerializer.Flush() at Microsoft.SqlServer.MegaBlob.RowsetStream.Flush()
                End If
            ElseIf xTipoCampo = TiposCampos.Inteiro Then
                param.Value = xVALOR
                If xVALOR.GetType Is GetType(Integer) Then
                    If CInt(xVALOR) = Integer.MinValue Then
                        param.Value = DBNull.Value
                    End If
                ElseIf xVALOR.GetType Is GetType(Long) Then
                    If CLng(xVALOR) = Int64.MinValue Then
                        param.Value = DBNull.Value
                    End If
                Else
                    If CDec(xVALOR) = Int16.MinValue Then
                        param.Value = DBNull.Value
                    End If
                End If
            ElseIf xTipoCampo = TiposCampos.Data Then
                If CDate(xVALOR) = Nothing Then
                    param.Value = DBNull.Value
                Else
                    param.Value = CDate(xVALOR)
                End If
            ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                param.Value = CBool(xVALOR)
            ElseIf xTipoCampo = TiposCampos.Valor Then
                param.Value = xVALOR
            ElseIf xTipoCampo = TiposCampos.Binario Then

                ' Only an empty string passed as binary becomes NULL. A byte array is sent as
                ' VarBinary.
                If (xVALOR.ToString = "") Then
                    param.Value = DBNull.Value
                Else
                    param.SqlDbType = SqlDbType.VarBinary
                    param.Value = xVALOR
                End If

            End If

            'Incllui o parametro na lista de parâmetros
            xPARAMETROS.Add(param)

        Catch ex As Exception
            Throw

        End Try

    End Sub

    Public Sub Insere_Where(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto, Optional ByVal Operador As String = "=") Implements Galnelia.DBA.IDBConnection.Insere_Where

        Try

            'Pega o campo para a lista
            xCAMPOS_WHERE.Add(xNOME_CAMPO & " " & If(IsDBNull(xVALOR) AndAlso Operador = "=", "IS", Operador) & " ")

            ' Only DBNull maps to null here. Nothing is not handled as null, and empty text stays
            ' as '' instead of becoming null.
            If IsDBNull(xVALOR) Then
                xVALORES_WHERE.Add("null")
            Else
                If xTipoCampo = TiposCampos.Texto Then
                    xVALORES_WHERE.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
                ElseIf xTipoCampo = TiposCampos.Inteiro Then
                    xVALORES_WHERE.Add(LiteralNumerico(xVALOR.ToString, True))
                ElseIf xTipoCampo = TiposCampos.Data Then
                    xVALORES_WHERE.Add(DataSQL(CDate(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
                    xVALORES_WHERE.Add(BooleanSQL(CBool(xVALOR)))
                ElseIf xTipoCampo = TiposCampos.Valor Then
                    xVALORES_WHERE.Add(LiteralNumerico(ValorSQL(xVALOR.ToString), False))
                End If
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Returns the affected row count. The field lists are not cleared here; only the next Inicia_*
    ''' or PreparaSelectComando call clears them.
    ''' </summary>
    Public Function Atualiza() As Integer Implements Galnelia.DBA.IDBConnection.Atualiza
        Dim X As Integer
        Dim CMD As SqlCeCommand
        Dim xCMD, xVAR As New System.Text.StringBuilder


        AbreConexao()


        'Monta comando na construtora
        If xMODE = TipoComando.TipoInsert Then

            xCMD.Append("INSERT INTO ")
            xCMD.Append(xTABELA)
            xCMD.Append(" (")

            xVAR.Append(" VALUES (")

            For X = 0 To xCAMPOS.Count - 1

                xCMD.Append(xCAMPOS(X))
                xVAR.Append(xVALORES(X))

                If X <> xCAMPOS.Count - 1 Then
                    xCMD.Append(", ")
                    xVAR.Append(", ")
                End If
            Next

            xCMD.Append(")")
            xVAR.Append(")")

        ElseIf xMODE = TipoComando.TipoUpdate Then

            xCMD.Append("UPDATE ")
            xCMD.Append(xTABELA)
            xCMD.Append(" SET ")

            'Adiciona cada campo editado
            For X = 0 To xCAMPOS.Count - 1

                xCMD.Append(xCAMPOS(X))
                xCMD.Append(" = ")
                xCMD.Append(xVALORES(X))

                If X <> xCAMPOS.Count - 1 Then xCMD.Append(",")
            Next

        ElseIf xMODE = TipoComando.TipoDelete Then

            xCMD.Append("DELETE FROM ")
            xCMD.Append(xTABELA)

        End If

        ' xVAR holds only the VALUES part of an INSERT. It is empty for the other modes.
        xCMD.Append(xVAR.ToString)

        'No caso de Delete ou Update, pode-se usar condições de WHERE
        If xMODE = TipoComando.TipoDelete Or xMODE = TipoComando.TipoUpdate Then
            ' With no Insere_Where call, UPDATE and DELETE apply to every row of the table.
            If xCAMPOS_WHERE.Count <> 0 Then
                xCMD.Append(" WHERE ")
                'Adiciona cada campo where
                For X = 0 To xCAMPOS_WHERE.Count - 1
                    xCMD.Append(xCAMPOS_WHERE(X))
                    xCMD.Append(xVALORES_WHERE(X))
                    If X <> xCAMPOS_WHERE.Count - 1 Then xCMD.Append(" AND ")
                Next
            End If
        End If

        CMD = New SqlCeCommand

        For X = 1 To TENTATIVAS

            Try


                CMD = New SqlCeCommand
                CMD.Connection = xCON
                CMD.Parameters.Clear() 'Precisa zerar sempre, pois caso ocorra erro, a cada tentativa várias repetições são feitas

                ' For stored procedures, only xPARAMETROS is used. Fields added with Insere_Campo
                ' are not sent.
                If xMODE = TipoComando.TipoStoredProcedure Then
                    'Adiciona parametros
                    CMD.CommandText = xTABELA 'Texto do comando é o nome da stored Procedure
                    CMD.CommandType = CommandType.StoredProcedure
                    CMD.Parameters.AddRange(xPARAMETROS.ToArray)
                Else
                    CMD.CommandText = xCMD.ToString
                End If

                Dim b As Integer = 0
                For p As Integer = 0 To xVALORES.Count - 1
                    ' Only binary placeholders start with "@". Text values always start with a
                    ' quote, and numbers, dates and booleans never start with "@".
                    If xVALORES(p).StartsWith("@") Then
                        CMD.Parameters.Add(xVALORES(p), SqlDbType.Image)
                        ' Byte arrays are taken in the order Insere_Campo queued them, so the
                        ' n-th "@" value gets the n-th binary.
                        CMD.Parameters(CMD.Parameters.Count - 1).Value = xBINARIOS(b)
                        b += 1
                    End If
                Next

                Atualiza = CMD.ExecuteNonQuery

                CMD.Dispose()
                Exit For

            Catch ex As Exception

                CMD.Parameters.Clear()
                CMD.Dispose()
                CMD = Nothing

                If X = TENTATIVAS Then
                    Throw
                Else
                    GC.Collect()
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If

            End Try

        Next

    End Function

    ''' <summary>
    ''' xCAMPOS and xVALORES must stay the same length, because Atualiza pairs them by index. The
    ''' same applies to the two WHERE lists.
    ''' </summary>
    Private Sub Limpa_Tabelas() Implements Galnelia.DBA.IDBConnection.Limpa_Tabelas
        'Limpa os campos para inserção de um proximo dado
        xCAMPOS.Clear()
        xVALORES.Clear()
        xBINARIOS.Clear()
        xCAMPOS_WHERE.Clear()
        xVALORES_WHERE.Clear()
        xPARAMETROS.Clear()

    End Sub

    ''' <summary>
    ''' Years are clamped to 1900..2079. For example, 197-04-02 gives "CONVERT(DATETIME, '1900-1-1',
    ''' 102)". A clamped date loses its time of day.
    ''' </summary>
    Public Function DataSQL(ByVal xDATA As Date) As String Implements Galnelia.DBA.IDBConnection.DataSQL


        Dim STR As New StringBuilder

        STR.Append("CONVERT(DATETIME, '")

        'Corrige datas fora dos limites do SQL SERVER. Dá erro no SQL SERVER CE quando algum ano é menor que 1900. Ej: 02/04/197
        If xDATA.Year < 1900 Then
            'SQL CONVERT(DATETIME,'1900-1-1', 102)
            xDATA = New Date(1900, 1, 1)
        ElseIf xDATA.Year > 2079 Then
            'SQL CONVERT(DATETIME,'2079-12-31', 102)
            xDATA = New Date(2079, 12, 31)
        End If

        STR.Append(xDATA.Year)
        STR.Append("-")
        STR.Append(xDATA.Month)
        STR.Append("-")
        STR.Append(xDATA.Day)

        ' Time is written only when it is not midnight, and milliseconds are dropped. For example,
        ' 2002-02-01 01:46:34 gives "2002-2-1 1:46:34", with no zero padding.
        Dim ts As TimeSpan = xDATA.TimeOfDay

        'SQL CONVERT(DATETIME,'2002-02-01 01:46:34', 102)
        If ts.Ticks <> 0 Then
            STR.Append(" ")
            STR.Append(xDATA.Hour)
            STR.Append(":")
            STR.Append(xDATA.Minute)
            STR.Append(":")
            STR.Append(xDATA.Second)
        End If

        STR.Append("', 102)")

        Return STR.ToString
    End Function

    ''' <summary>
    ''' Only swaps the decimal comma. "1234,56" becomes "1234.56", but "1.234,56" becomes
    ''' "1.234.56", which LiteralNumerico then rejects.
    ''' </summary>
    Public Function ValorSQL(ByVal xDUPLO As String) As String Implements Galnelia.DBA.IDBConnection.ValorSQL
        'Transforma o numero com , para .
        Return xDUPLO.Replace(Chr(44), Chr(46))
    End Function

    Public Function BooleanSQL(ByVal xBOOL As Boolean) As String Implements Galnelia.DBA.IDBConnection.BooleanSQL
        'Transforma o boolean em 1 e 0
        If xBOOL = True Then Return "1"
        Return "0"
    End Function

    ''' <summary>
    ''' True when the text contains a single quote. Nothing gives False.
    ''' </summary>
    Public Function AntiSQLIn(ByVal xTEXTO As String) As Boolean Implements Galnelia.DBA.IDBConnection.AntiSQLIn
        If IsNothing(xTEXTO) Then
            Return False
        End If

        If xTEXTO.IndexOf("'", System.StringComparison.CurrentCultureIgnoreCase) <> -1 Then
            Return True
        End If

        Return False
    End Function

    Public Function CorrigeAspasSQL(ByVal campo As String) As String Implements Galnelia.DBA.IDBConnection.CorrigeAspasSQL
        Dim campoCorrigido As String

        ' Swaps the apostrophe for an acute accent, so the stored text differs from the input.
        campoCorrigido = campo.Replace("'", "´")

        Return campoCorrigido
    End Function

    ''' <summary>
    ''' Only validates, using the invariant culture, and returns the text unchanged. Integer style
    ''' allows a sign and surrounding spaces. Float style also allows a "." decimal point and an
    ''' exponent, but no thousands separators.
    ''' </summary>
    Private Shared Function LiteralNumerico(ByVal texto As String, ByVal inteiro As Boolean) As String
        'Garante que o texto é um número antes de ser incluído no comando SQL
        Dim estilo As Globalization.NumberStyles = If(inteiro, Globalization.NumberStyles.Integer, Globalization.NumberStyles.Float)
        Dim numero As Double
        If texto Is Nothing OrElse Not Double.TryParse(texto, estilo, Globalization.CultureInfo.InvariantCulture, numero) Then
            Throw New ArgumentException("Valor numérico inválido: " & texto)
        End If
        Return texto
    End Function

#End Region

    Public Function TemRegistros(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As Boolean Implements Galnelia.DBA.IDBConnection.TemRegistros

        Dim Tabelas As DataSet = New DataSet
        Dim x As Integer
        Dim RD As SqlCeDataReader
        Dim pos As Integer
        Dim oper As String

        AbreConexao()

        If TopRegs <> 0 Then
            xSQL = "SELECT TOP (" & TopRegs & ") " & xSQL.Substring(6)
        End If

        pos = xSQL.IndexOf("ucase", System.StringComparison.CurrentCultureIgnoreCase)

        If pos <> -1 Then
            ' The exact casing of the first match is reused, and String.Replace is case-sensitive,
            ' so only occurrences spelled like the first one become "upper".
            oper = xSQL.Substring(pos, 5)
            xSQL = xSQL.Replace(oper, "upper")
        End If

        CorrigeSQL(xSQL)

        For x = 1 To TENTATIVAS

            Dim SQLDBO As SqlCeCommand

            Try

                'Cria e retorna o comando. Evita usar using pois ficou parecendo pesado
                SQLDBO = New SqlCeCommand(xSQL, xCON)

                'Monta Adapter para retorno da consulta
                RD = SQLDBO.ExecuteReader

                Tabelas.EnforceConstraints = False

                Tabelas.Load(RD, LoadOption.OverwriteChanges, New String() {"tabela"})

                'Retorna se tem alguma linha
                TemRegistros = (Tabelas.Tables(0).Rows.Count > 0)

                RD.Close()
                Tabelas = Nothing
                RD.Close()

                Exit For

            Catch ex As Exception
                If RD IsNot Nothing Then RD.Close()
                If SQLDBO IsNot Nothing Then SQLDBO.Dispose()

                If x = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If

            End Try
        Next

    End Function

    Public Function RetornaUltimoID(ByVal xNOME_TABELA As String, Optional ByVal xNOME_CAMPO As String = "") As Integer Implements Galnelia.DBA.IDBConnection.RetornaUltimoID
        Dim rst As DataTable
        Dim result As Integer

        If xNOME_CAMPO.Length = 0 Then xNOME_CAMPO = "ID"

        ' The integer 1 binds to the overload with TopRegs, so only the highest value is read. An
        ' empty table returns 0.
        rst = RetornaTabela("select " & xNOME_CAMPO & " FROM " & xNOME_TABELA & " ORDER BY " & xNOME_CAMPO & " DESC", 1)

        If rst.Rows.Count <> 0 Then
            result = CInt(rst.Rows(0)(0))
        End If

        rst.Dispose()

        Return result
    End Function

    Public Sub PreparaSelectComando(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) Implements Galnelia.DBA.IDBConnection.PreparaSelectComando

        'Faz os mesmo tratamentos das funções acima, mas não executa aquida. Deixa isso para uma função
        'final. Usar para preparar comandos parametrizados.
        Dim i As Integer
        Dim oper As String

        If TopRegs <> 0 Then
            xSQL = "SELECT TOP (" & TopRegs & ") " & xSQL.Substring(6)
        End If

        i = xSQL.IndexOf("ucase(", System.StringComparison.CurrentCultureIgnoreCase)

        If i <> -1 Then
            ' Same rule as in TemRegistros: only occurrences with the casing of the first "ucase("
            ' are replaced.
            oper = xSQL.Substring(i, 5)
            xSQL = xSQL.Replace(oper, "upper")
        End If

        ' This clears xPARAMETROS, so Insere_Parametro must be called after this method and before
        ' RetornaSelectComando.
        Limpa_Tabelas()
        xMODE = TipoComando.TipoInsert

        'Faz as correções de sintaxe para SQL CE
        CorrigeSQL(xSQL)

        'Passa o comando para o objeto com devidas alterações. Notar que SELECT nunca é STORED PROCEDURE
        xSELECT_COMANDO = xSQL

    End Sub

    Public Function RetornaSelectComando() As DataTable Implements Galnelia.DBA.IDBConnection.RetornaSelectComando
        Dim Tabelas As DataSet = New DataSet
        Dim X As Integer
        Dim RD As SqlCeDataReader
        Dim cmd As SqlCeCommand

        AbreConexao()

        For X = 1 To TENTATIVAS

            Try

                'Cria e retorna o comando
                cmd = New SqlCeCommand(xSELECT_COMANDO, xCON)

                'Adiciona parametros
                cmd.Parameters.AddRange(xPARAMETROS.ToArray)

                'Monta Adapter para retorno da consulta
                RD = cmd.ExecuteReader

                Tabelas.EnforceConstraints = False

                Tabelas.Load(RD, LoadOption.OverwriteChanges, New String() {"tabela"})

                RD.Close()
                RD = Nothing

                Exit For

            Catch ex As Exception
                If RD IsNot Nothing Then RD.Close()

                If X = TENTATIVAS Then
                    Throw
                Else
                    Threading.Thread.Sleep(SLEEP_TENTATIVAS)
                End If

            Finally
                If cmd IsNot Nothing Then cmd.Parameters.Clear()
            End Try

        Next

        TornarNomesColunasMinusculo(Tabelas.Tables(0))
        Return Tabelas.Tables(0)

    End Function

    Public Sub CancelaExecucaoScript() Implements IDBConnection.CancelaExecucaoScript

        Cancelou = True

    End Sub

    Public Sub ExecutaScript(ByVal Comandos As String, ByVal NomeBancoCriacao As String) Implements IDBConnection.ExecutaScript

        Dim Backup As String
        Dim lista() As String
        Dim rgx As Regex
        Dim dba As SqlCeEngine

        Cancelou = False
        Backup = String.Empty

        ' The file path is everything after "data source=", so Data Source must be the last key in
        ' the connection string. For example "Data Source=C:\db\app.sdf" gives "C:\db\app.sdf".
        ' The ".sdf" check is case-sensitive, unlike the key check.
        If xSTR_CON.ToLower.IndexOf("data source=") > -1 And xSTR_CON.IndexOf(".sdf") > -1 Then
            'Está criando o arquivo do SQL CE na base

            'Identifica o arquivo SSDF para validação
            Backup = xSTR_CON.Substring(xSTR_CON.ToLower.IndexOf("data source=") + 12)

            Try
                'Se o comando for CREATE DATABASE no SQL SERVER, 
                If Comandos.ToLower.Contains("create database") Then
                    'Se o arquivo ainda não existe, cria o banco vazio. 
                    If Not File.Exists(Backup) Then
                        dba = New SqlCeEngine(xSTR_CON)
                        Try
                            dba.CreateDatabase()
                        Finally
                            If Not dba Is Nothing Then dba.Dispose()
                        End Try
                    Else
                        'Do contrário, o arquivo já existe, avisa que não pode criar o banco e não executa nada mais.
                        RaiseEvent Mensagem("Create Database", TEXTODBA_Banco_de_dados_ja_existente, True)
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
                ' A failure here is only reported, and the script still runs against the
                ' connection.
                RaiseEvent Mensagem("Create Database", TEXTODBA_Falha_ao_inicializar_banco_de_dados, True)
            End Try

        End If

        'Abre banco de dados
        AbreConexao()

        ' Database names written in the script are swapped for NomeBancoCriacao before the split.
        Comandos = Comandos.Replace("GalneliaAcessoNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaClubeNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaAcademiaNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaMiniFolhaNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaEstacionamentoNet", NomeBancoCriacao)
        Comandos = Comandos.Replace("GalneliaEscolaNet", NomeBancoCriacao)

        Try
        Catch ex As Exception
            RaiseEvent Mensagem("", TEXTODBA_Falha_ao_conectar_com_o_banco_de_dados, True)
            Exit Sub
        End Try

        ' Splits at every line that starts with the word GO, in any case. Whatever follows GO on that
        ' line stays at the start of the next chunk.
        rgx = New Regex("^GO\b", RegexOptions.IgnoreCase Or RegexOptions.Multiline)

        lista = rgx.Split(Comandos)

        Using cmd As SqlCeCommand = xCON.CreateCommand

            cmd.Connection = xCON

            ' The flag is only checked between commands, so a command that is already running
            ' finishes before the cancel takes effect.
            For Each Comando In lista

                ' Se refaz fazendo um teste também no ultimo registro
                If Cancelou Then Exit For

                If Comando.Trim.Replace(vbLf, "").Replace(vbCr, "").Length = 0 Then
                    'Se tem barra de espaço, enters, etc, conta que está vazia
                Else

                    Try

                        ' ComandoSuportado rewrites Comando in place, so the converted text is
                        ' what is executed and what is reported in Mensagem, even for a command
                        ' that is then skipped.
                        If Not ComandoSuportado(Comando) Then
                            '-==-==-==-==-==-==-==-==-==-==-==-==-==-==-==-==-==
                            'Qualquer comando não tratado, não deve ser passado
                            '-==-==-==-==-==-==-==-==-==-==-==-==-==-==-==-==-==
                        Else

                            ' SELECT goes through RetornaTabela, which also applies the DATEPART
                            ' translation. Other commands run without CorrigeSQL.
                            If Comando.Trim.ToLower.StartsWith("select") Then
                                RaiseEvent RecebeTabela(RetornaTabela(Comando.Trim))
                            Else
                                cmd.Connection = xCON
                                cmd.CommandText = Comando.Trim
                                cmd.CommandType = CommandType.Text
                                Dim i As Integer = cmd.ExecuteNonQuery
                                If Comando.Trim.ToLower.StartsWith("insert") Or Comando.Trim.ToLower.StartsWith("update") Or
                                   Comando.Trim.ToLower.StartsWith("delete") Then
                                    RaiseEvent Mensagem(Comando, i & " " & TEXTODBA_linhas_afetadas, False)
                                Else
                                    RaiseEvent Mensagem(Comando, TEXTODBA_Comando_executado_com_exito, False)
                                End If
                            End If

                        End If

                    Catch ex As Exception
                        'Deve-se deixar registrado, retornar a mensagem de erro e se existir, executar o proximo comando
                        RaiseEvent Mensagem(Comando, ex.Message, True)
                    End Try

                End If

            Next

            'Mensagem de resumo, para informar que parou de executar por causa do Cancelamento
            If Cancelou Then
                RaiseEvent Mensagem("", TEXTODBA_Cancelado_pelo_usuario, True)
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Any failure returns False and the exception details are dropped. This method does not use or
    ''' close xCON.
    ''' </summary>
    Public Shared Function CompactaBancoDados(ByVal ConnectionString As String) As Boolean
        Try
            Using dbe As New SqlCeEngine()
                dbe.LocalConnectionString = ConnectionString
                dbe.Compact(Nothing)
            End Using
        Catch ex As Exception

            Return False
        End Try
        Return True
    End Function


    Public Function RetornaTabela(filtrosGrid As SelectPaginado) As DataTable Implements IDBConnection.RetornaTabela
        Throw New System.Exception("Método não implementado")
    End Function

    Private Sub ExecutarComando(comandos As String) Implements IDBConnection.ExecutarComando
        Throw New System.Exception("Método não implementado")
    End Sub

    Private Sub LimparPoolDeConexoes() Implements IDBConnection.LimparPoolDeConexoes
        ' Closes the shared connection for every instance. The next AbreConexao call reopens it
        ' because its state is no longer Open.
        If Not xCON Is Nothing AndAlso xCON.State = ConnectionState.Open Then xCON.Close()
    End Sub

End Class
