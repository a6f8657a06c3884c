Imports System.Data.SqlClient

''' <summary>Classe de acesso a banco de dados SQLSERVER</summary>
Public Class clsSQLSERVER
  Implements IDBConnection

  Public Event RecebeTabela As IDBConnection.RecebeTabelaEventHandler Implements IDBConnection.RecebeTabela
  Public Event Mensagem As IDBConnection.MensagemEventHandler Implements IDBConnection.Mensagem

  Dim Cancelou As Boolean = False

  Dim xSTR_CON As String
  Dim xTABELA As String
  Dim xMODE As TipoComando
  Dim xCAMPOS As New System.Collections.Generic.List(Of String)
  Dim xVALORES As New System.Collections.Generic.List(Of String)
  Dim xBINARIOS As New System.Collections.Generic.List(Of Byte())
  Dim xCAMPOS_WHERE As New System.Collections.Generic.List(Of String)
  Dim xVALORES_WHERE As New System.Collections.Generic.List(Of String)
  Dim xPARAMETROS As New System.Collections.Generic.List(Of SqlParameter)
  Dim xTIMEOUT_RESPOSTA As Integer = 20

  Const TENTATIVAS As Integer = 1
  Const SLEEP_TENTATIVAS As Integer = 1000

  ''' <summary>Retorna ou acerta o valor, em segundos, de espera de resposta da conexão</summary>
  Public Property TimeOutResposta() As Integer Implements IDBConnection.TimeOutResposta
    Get
      Return xTIMEOUT_RESPOSTA
    End Get
    Set(ByVal value As Integer)
      xTIMEOUT_RESPOSTA = value
      AtualizaStrConexao()
    End Set
  End Property

  ''' <summary>Classe de acesso a banco de dados SQLSERVER</summary>
  ''' <param name="xCONEXAO">String de conexão com o banco de dados SQLSERVER</param>
  Sub New(ByVal xCONEXAO As String)
    xSTR_CON = xCONEXAO

    AtualizaStrConexao()
  End Sub

  ''' <summary>Adiciona ou atualiza o timeout de espera na string de conexão</summary>
  Private Sub AtualizaStrConexao()
    If xSTR_CON.Contains(";Connect Timeout=") Then
      Dim index As Integer = xSTR_CON.LastIndexOf(";Connect Timeout=")
      xSTR_CON = xSTR_CON.Substring(0, index)
    End If

    xSTR_CON &= ";Connect Timeout=" & xTIMEOUT_RESPOSTA
  End Sub

  ''' <summary>Roda o comando SQL do SELECT, OuTable está preenchido no fim</summary>
  Public Function RetornaTabela(ByVal xSQL As String, ByVal SinalMaisNumero As Boolean, Optional ByVal TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela
    Dim OuTabela As New DataTable
    Dim ConnectCmd As New SqlClient.SqlConnection(xSTR_CON)
    Dim OuReader As SqlDataReader

    If TopRegs <> 0 Then
      xSQL = "SELECT TOP " & TopRegs & xSQL.Substring(6)
    End If

    xSQL = Replace(xSQL, "ucase(", "upper(", , , CompareMethod.Text)

    For I As Integer = 1 To TENTATIVAS
      Try
        ConnectCmd.Open()

        Dim ComandoSql As New SqlCommand(xSQL, ConnectCmd)
        ComandoSql.CommandTimeout = xTIMEOUT_RESPOSTA
        OuReader = ComandoSql.ExecuteReader()
        OuTabela.Load(OuReader)

        OuReader.Close()
        ConnectCmd.Close()
        ConnectCmd.Dispose()
        Exit For
      Catch ex As Exception
        If ConnectCmd.State <> ConnectionState.Closed Then ConnectCmd.Close()

        If I = 1 Then Throw

        Threading.Thread.Sleep(SLEEP_TENTATIVAS)
      End Try
    Next

    TornarNomesColunasMinusculo(OuTabela)

    Return OuTabela
  End Function

  Public Function RetornaTabela(ByVal dadosSelectPaginado As SelectPaginado) As DataTable Implements IDBConnection.RetornaTabela
    Dim sql As New System.Text.StringBuilder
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

    Dim retorno = RetornaTabela(sql.ToString, False, 0)
    retorno.Columns.RemoveAt(0)

    Return retorno
  End Function

  Public Function RetornaTabela(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As DataTable Implements IDBConnection.RetornaTabela
    Return RetornaTabela(xSQL, False, TopRegs)
  End Function

  ''' <summary>Cria ou acerta o comando com INSERT para o banco</summary>
  ''' <param name="xNOME_TABELA">Nome de tabela para o acerto do comando</param>
  Public Sub Inicia_Insert(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Insert
    xTABELA = xNOME_TABELA
    xMODE = TipoComando.TipoInsert
    Limpa_Tabelas()
  End Sub

  ''' <summary>Cria ou acerta o comando com UPDATE para o banco</summary>
  ''' <param name="xNOME_TABELA">Nome de tabela para o acerto do comando</param>
  Public Sub Inicia_Update(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Update
    xTABELA = xNOME_TABELA
    xMODE = TipoComando.TipoUpdate
    Limpa_Tabelas()
  End Sub

  ''' <summary>Cria ou acerta o comando com DELETE para o banco</summary>
  ''' <param name="xNOME_TABELA">Nome de tabela para o acerto do comando</param>
  Public Sub Inicia_Delete(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_Delete
    xTABELA = xNOME_TABELA
    xMODE = TipoComando.TipoDelete
    Limpa_Tabelas()
  End Sub

  Public Sub Inicia_StoredProcedure(ByVal xNOME_TABELA As String) Implements IDBConnection.Inicia_StoredProcedure
    xTABELA = xNOME_TABELA
    xMODE = TipoComando.TipoStoredProcedure
    Limpa_Tabelas()
  End Sub

  ''' <summary>Insere um campo para INSERT ou UPDATE com seus respectivos valores ou binários</summary>
  ''' <param name="xNOME_CAMPO">Campo a acertar/inserir</param>
  ''' <param name="xVALOR">Valor a ser acertado</param>
  ''' <param name="xTipoCampo">Tipo de campo para acerto do SQL correto</param>
  Public Sub Insere_Campo(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto) Implements IDBConnection.Insere_Campo
    Try
      xCAMPOS.Add(xNOME_CAMPO)
      If IsDBNull(xVALOR) OrElse IsNothing(xVALOR) Then
        xVALORES.Add("null")
      ElseIf xTipoCampo = TiposCampos.Texto Then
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
            xVALORES.Add(xVALOR.ToString)
          End If
        ElseIf xVALOR.GetType Is GetType(Long) Then
          If CLng(xVALOR) = Long.MinValue Then
            xVALORES.Add("null")
          Else
            xVALORES.Add(xVALOR.ToString)
          End If
        Else
          If CDec(xVALOR) = Short.MinValue Then
            xVALORES.Add("null")
          Else
            xVALORES.Add(xVALOR.ToString)
          End If
        End If
      ElseIf xTipoCampo = TiposCampos.Data Then
        If CDate(xVALOR) = CDate(Nothing) Then  'SQLSERVER DATETIME minimo 1753
          xVALORES.Add("null")
        Else
          xVALORES.Add(Me.DataSQL(CDate(xVALOR)))
        End If
      ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
        xVALORES.Add(Me.BooleanSQL(CBool(xVALOR)))
      ElseIf xTipoCampo = TiposCampos.Valor Then
        xVALORES.Add(Me.ValorSQL(xVALOR.ToString))
      ElseIf xTipoCampo = TiposCampos.Binario Then
        xVALORES.Add("@" & xNOME_CAMPO)
        xBINARIOS.Add(xVALOR)
      End If
    Catch ex As Exception
      Throw
    End Try
  End Sub

  ''' <summary>Insere um parâmetro para STORED PROCEDURE ou SELECT com seu respectivo valor</summary>
  ''' <param name="xNOME_CAMPO">Nome do parâmetro</param>
  ''' <param name="xVALOR">Valor a ser acertado</param>
  ''' <param name="xTipoCampo">Tipo de campo para acerto do parâmetro correto</param>
  Public Sub Insere_Parametro(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, ByVal xTipoCampo As TiposCampos) Implements IDBConnection.Insere_Parametro
    Dim param As New SqlParameter

    Try
      param.ParameterName = xNOME_CAMPO

      If IsDBNull(xVALOR) OrElse IsNothing(xVALOR) Then
        param.Value = DBNull.Value

        Select Case xTipoCampo
          Case TiposCampos.Inteiro
            param.SqlDbType = SqlDbType.Int
          Case TiposCampos.Valor
            param.SqlDbType = SqlDbType.SmallMoney
          Case TiposCampos.Data
            param.SqlDbType = SqlDbType.DateTime
        End Select

      ElseIf xTipoCampo = TiposCampos.Texto Then
        If xVALOR.ToString = "" Then
          param.Value = DBNull.Value
        Else
          param.Value = xVALOR.ToString

        End If

      ElseIf xTipoCampo = TiposCampos.Inteiro Then
        param.Value = xVALOR

        If xVALOR.GetType Is GetType(Integer) Then
          If CInt(xVALOR) = Integer.MinValue Then param.Value = DBNull.Value
        ElseIf xVALOR.GetType Is GetType(Long) Then
          If CLng(xVALOR) = Long.MinValue Then param.Value = DBNull.Value
        Else
          If CDec(xVALOR) = Short.MinValue Then param.Value = DBNull.Value
        End If

      ElseIf xTipoCampo = TiposCampos.Data Then
        If CDate(xVALOR) = CDate(Nothing) Then  'SQLSERVER DATETIME minimo 1753
          param.Value = DBNull.Value
        Else
          param.Value = CDate(xVALOR)
        End If

      ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
        param.Value = CBool(xVALOR)

      ElseIf xTipoCampo = TiposCampos.Valor Then
        param.Value = xVALOR

      ElseIf xTipoCampo = TiposCampos.Binario Then
        If xVALOR.ToString = "" Then
          param.Value = DBNull.Value
        Else
          param.SqlDbType = SqlDbType.VarBinary
          param.Value = xVALOR

        End If
      End If

      xPARAMETROS.Add(param)

    Catch ex As Exception
      Throw
    End Try
  End Sub

  ''' <summary>Insere um campo para WHERE DE UPDATE ou DELETE com seus respectivos valores</summary>
  ''' <param name="xNOME_CAMPO">Campo a acertar/inserir</param>
  ''' <param name="xVALOR">Valor a ser acertado</param>
  ''' <param name="xTipoCampo">Tipo de campo para acerto do SQL correto</param>
  ''' <param name="Operador">"=", "&lt;>", "&lt;=", "&gt;=", "&lt;", "&gt;", "LIKE"</param>
  Public Sub Insere_Where(ByVal xNOME_CAMPO As String, ByVal xVALOR As Object, Optional ByVal xTipoCampo As TiposCampos = TiposCampos.Texto, Optional ByVal Operador As String = "=") Implements IDBConnection.Insere_Where
    Try
      xCAMPOS_WHERE.Add(xNOME_CAMPO & " " & Operador & " ")
      If IsDBNull(xVALOR) Then
        If Operador.Trim = "=" Then
          xCAMPOS_WHERE(xCAMPOS_WHERE.Count - 1) = xNOME_CAMPO & " IS "
        ElseIf Operador.Trim = "<>" Then
          xCAMPOS_WHERE(xCAMPOS_WHERE.Count - 1) = xNOME_CAMPO & " IS NOT "
        End If
        xVALORES_WHERE.Add("null")
      ElseIf xTipoCampo = TiposCampos.Texto Then
        xVALORES_WHERE.Add("'" & xVALOR.ToString.Replace("'", "''") & "'")
      ElseIf xTipoCampo = TiposCampos.Inteiro Then
        xVALORES_WHERE.Add(xVALOR.ToString)
      ElseIf xTipoCampo = TiposCampos.Data Then
        xVALORES_WHERE.Add(Me.DataSQL(CDate(xVALOR)))
      ElseIf xTipoCampo = TiposCampos.Sim_Nao Then
        xVALORES_WHERE.Add(Me.BooleanSQL(CBool(xVALOR)))
      ElseIf xTipoCampo = TiposCampos.Valor Then
        xVALORES_WHERE.Add(Me.ValorSQL(xVALOR.ToString))
      End If
    Catch ex As Exception
      Throw
    End Try
  End Sub

  ''' <summary>Executa o comando INSERT, UPDATE, DELETE ou STORED PROCEDURE</summary>
  Public Function Atualiza() As Integer Implements IDBConnection.Atualiza
    Dim I As Integer

    Dim sSQL As New System.Text.StringBuilder
    Dim sVALORES As New System.Text.StringBuilder

    Dim PassosSql As SqlClient.SqlCommand
    Dim ConnectCmd As New SqlClient.SqlConnection(xSTR_CON)

    If xMODE = TipoComando.TipoInsert Then
      sSQL.Append("INSERT INTO ")
      sSQL.Append(xTABELA)
      sSQL.Append(" (")
      sVALORES.Append(" VALUES (")
      For I = 0 To xCAMPOS.Count - 1
        sSQL.Append(xCAMPOS(I))
        sVALORES.Append(xVALORES(I))
        If I <> xCAMPOS.Count - 1 Then
          sSQL.Append(", ")
          sVALORES.Append(", ")
        End If
      Next
      sSQL.Append(")")
      sVALORES.Append(")")
    ElseIf xMODE = TipoComando.TipoUpdate Then
      sSQL.Append("UPDATE ")
      sSQL.Append(xTABELA)
      sSQL.Append(" SET ")

      For I = 0 To xCAMPOS.Count - 1
        sSQL.Append(xCAMPOS(I))
        sSQL.Append(" = ")
        sSQL.Append(xVALORES(I))
        If I <> xCAMPOS.Count - 1 Then
          sSQL.Append(",")
        End If
      Next
    ElseIf xMODE = TipoComando.TipoDelete Then
      sSQL.Append("DELETE FROM ")
      sSQL.Append(xTABELA)
    End If

    sSQL.Append(sVALORES.ToString)

    If xMODE = TipoComando.TipoDelete Or xMODE = TipoComando.TipoUpdate Then
      If xCAMPOS_WHERE.Count <> 0 Then
        sSQL.Append(" WHERE ")
        For I = 0 To xCAMPOS_WHERE.Count - 1
          sSQL.Append(xCAMPOS_WHERE(I))
          sSQL.Append(xVALORES_WHERE(I))
          If I <> xCAMPOS_WHERE.Count - 1 Then
            sSQL.Append(" AND ")
          End If
        Next
      End If
    End If

    PassosSql = New SqlClient.SqlCommand

    For C As Integer = 1 To TENTATIVAS
      Try
        ConnectCmd.Open()

        PassosSql = New SqlClient.SqlCommand
        PassosSql.Connection = ConnectCmd
        PassosSql.CommandTimeout = xTIMEOUT_RESPOSTA

        PassosSql.Parameters.Clear()

        If xMODE = TipoComando.TipoStoredProcedure Then
          PassosSql.CommandText = xTABELA
          PassosSql.CommandType = CommandType.StoredProcedure
          PassosSql.Parameters.AddRange(xPARAMETROS.ToArray)
        Else
          PassosSql.CommandText = sSQL.ToString
        End If

        For I = 0 To xVALORES.Count - 1
          If xVALORES(I).StartsWith("@") Then
            PassosSql.Parameters.Add(xVALORES(I), SqlDbType.VarBinary)
            PassosSql.Parameters(PassosSql.Parameters.Count - 1).Value = xBINARIOS(0)
            xBINARIOS.RemoveAt(0)
          End If
        Next

        Atualiza = PassosSql.ExecuteNonQuery
        PassosSql.Dispose()
        ConnectCmd.Close()
        Exit For
      Catch ex As Exception
        If ConnectCmd.State <> ConnectionState.Closed Then ConnectCmd.Close()
        PassosSql.Parameters.Clear()
        PassosSql.Dispose()
        PassosSql = Nothing

        If C = 1 Then Throw

        GC.Collect()
        Threading.Thread.Sleep(SLEEP_TENTATIVAS)
      End Try
    Next

    ConnectCmd.Dispose()
  End Function

  ''' <summary>Limpa os textos de Comandos internos para novo comando</summary>
  Private Sub Limpa_Tabelas() Implements IDBConnection.Limpa_Tabelas
    xCAMPOS.Clear()
    xVALORES.Clear()
    xBINARIOS.Clear()
    xCAMPOS_WHERE.Clear()
    xVALORES_WHERE.Clear()
    xPARAMETROS.Clear()
  End Sub

  ''' <summary>Retorna o valor de DATA no formato válido para o banco</summary>
  Public Function DataSQL(ByVal xDATA As Date) As String Implements IDBConnection.DataSQL
    Dim RetornoTexto As New System.Text.StringBuilder

    RetornoTexto.Append("CONVERT(DATETIME, '")
    RetornoTexto.Append(xDATA.Year)
    RetornoTexto.Append("-")
    RetornoTexto.Append(xDATA.Month)
    RetornoTexto.Append("-")
    RetornoTexto.Append(xDATA.Day)

    If xDATA.TimeOfDay.Ticks <> 0 Then
      RetornoTexto.Append(" ")
      RetornoTexto.Append(xDATA.Hour)
      RetornoTexto.Append(":")
      RetornoTexto.Append(xDATA.Minute)
      RetornoTexto.Append(":")
      RetornoTexto.Append(xDATA.Second)
    End If
    RetornoTexto.Append("', 102)")

    Return RetornoTexto.ToString
  End Function

  ''' <summary>Retorna o valor de DUPLO no formato válido para o banco</summary>
  Public Function ValorSQL(ByVal xDUPLO As String) As String Implements IDBConnection.ValorSQL
    'CONVERTE , PARA . SE NAO, FICA VALOR ERRADO
    Return xDUPLO.Replace(","c, "."c)
  End Function

  ''' <summary>Retorna o valor de BOOLEAN no formato válido para o banco</summary>
  Public Function BooleanSQL(ByVal xBOOL As Boolean) As String Implements IDBConnection.BooleanSQL
    If xBOOL Then
      Return "1"
    Else
      Return "0"
    End If
  End Function

  ''' <summary>VERIFICA PARAMETROS PARA INCLUSAO EM SQL</summary>
  Public Function AntiSQLIn(ByVal xTEXTO As String) As Boolean Implements IDBConnection.AntiSQLIn
    If IsNothing(xTEXTO) Then
      Return False
    ElseIf xTEXTO.IndexOf("'", System.StringComparison.CurrentCultureIgnoreCase) <> -1 Then
      Return True
    Else
      Return False
    End If
  End Function

  ''' <summary>Retorna um texto válido para campo SQL texto, trocando aspas simples por acento agudo</summary>
  Public Function CorrigeAspasSQL(ByVal campo As String) As String Implements IDBConnection.CorrigeAspasSQL
    Dim substituto As String = campo.Replace("'", "´")

    Return substituto

  End Function

  ''' <summary>Roda o comando SQL do SELECT com o WHERE e verifica se há registros</summary>
  ''' <param name="xSQL">Comando SELECT com WHERE</param>
  ''' <returns>True para encontrado e false para nao encontrado</returns>
  Public Function TemRegistros(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) As Boolean Implements IDBConnection.TemRegistros
    Dim ConnectCmd As New SqlClient.SqlConnection(xSTR_CON)
    Dim OuReader As SqlClient.SqlDataReader

    If TopRegs <> 0 Then
      xSQL = "SELECT TOP " & TopRegs & xSQL.Substring(6)
    End If

    Dim Index As Integer = xSQL.IndexOf("ucase", StringComparison.CurrentCultureIgnoreCase)

    If Index <> -1 Then
      Dim Buscando = xSQL.Substring(Index, 5)
      xSQL = xSQL.Replace(Buscando, "upper")
    End If

    For I As Integer = 1 To TENTATIVAS
      Try
        ConnectCmd.Open()

        Dim ComandoSql As New SqlClient.SqlCommand(xSQL, ConnectCmd)
        ComandoSql.CommandTimeout = xTIMEOUT_RESPOSTA
        OuReader = ComandoSql.ExecuteReader

        TemRegistros = OuReader.HasRows

        OuReader.Close()
        ConnectCmd.Close()
        ConnectCmd.Dispose()
        Exit For
      Catch ex As Exception
        If ConnectCmd.State <> ConnectionState.Closed Then ConnectCmd.Close()

        If I = 1 Then Throw

        Threading.Thread.Sleep(SLEEP_TENTATIVAS)
      End Try
    Next
  End Function

  ''' <summary>Retorna o último ID do comando SELECT na tabela com ID automático, -1 para falha e 0 para vazio</summary>
  ''' <param name="xNOME_TABELA">Nome de tabela para o acerto do comando SELECT</param>
  ''' <returns>ID da tabela, -1 para falha e 0 para vazio</returns>
  Public Function RetornaUltimoID(ByVal xNOME_TABELA As String, Optional ByVal xNOME_CAMPO As String = "") As Integer Implements IDBConnection.RetornaUltimoID
    Dim OuTabela As DataTable

    If xNOME_CAMPO.Length = 0 Then xNOME_CAMPO = "id"
    OuTabela = RetornaTabela("SELECT " & xNOME_CAMPO & " FROM " & xNOME_TABELA & " order by " & xNOME_CAMPO & " desc", 1)
    If OuTabela.Rows.Count > 0 AndAlso Not IsDBNull(OuTabela.Rows(0).Item(0)) Then RetornaUltimoID = CInt(OuTabela.Rows(0).Item(0))
    OuTabela.Dispose()
  End Function

  Private xSELECT_COMANDO As String

  ''' <summary>Prepara o SELECT e prepara os valores de PARAMETROS para posterior RetornaSelectComando</summary>
  Public Sub PreparaSelectComando(ByVal xSQL As String, Optional ByVal TopRegs As Integer = 0) Implements IDBConnection.PreparaSelectComando
    If TopRegs <> 0 Then
      xSQL = "SELECT TOP " + CStr(TopRegs) + xSQL.Substring(6)
    End If

    Dim Index As Integer = xSQL.IndexOf("ucase(", StringComparison.CurrentCultureIgnoreCase)

    If Index <> -1 Then
      Dim Buscando As String = xSQL.Substring(Index, 5)
      xSQL = xSQL.Replace(Buscando, "upper")
    End If

    Limpa_Tabelas()
    xMODE = TipoComando.TipoInsert
    xSELECT_COMANDO = xSQL
  End Sub

  ''' <summary>Roda o comando SQL e retorna um DataTable com o resultado, 
  '''   lembrando de chamar PreparaSelectComando antes e Insere_Parametro para cada @ do comando</summary>
  Public Function RetornaSelectComando() As DataTable Implements IDBConnection.RetornaSelectComando
    Dim I As Integer
    Dim OuTabela As New DataTable
    Dim ConnectCmd As New SqlClient.SqlConnection(xSTR_CON)
    Dim ComandoSql As SqlCommand = Nothing
    Dim OuReader As SqlDataReader

    For I = 1 To TENTATIVAS
      Try
        ConnectCmd.Open()

        ComandoSql = New SqlCommand(xSELECT_COMANDO, ConnectCmd)
        ComandoSql.CommandTimeout = xTIMEOUT_RESPOSTA
        ComandoSql.Parameters.AddRange(xPARAMETROS.ToArray)

        OuReader = ComandoSql.ExecuteReader

        OuTabela.Load(OuReader)

        OuReader.Close()

        ComandoSql.Dispose()

        ConnectCmd.Close()
        ConnectCmd.Dispose()
        Exit For
      Catch ex As Exception
        If ConnectCmd.State <> ConnectionState.Closed Then ConnectCmd.Close()

        If ComandoSql IsNot Nothing Then ComandoSql.Dispose()
        ComandoSql = Nothing

        If I = 1 Then Throw

        Threading.Thread.Sleep(SLEEP_TENTATIVAS)
      End Try
    Next

    TornarNomesColunasMinusculo(OuTabela)

    Return OuTabela
  End Function

  ''' <summary>Cancela a execução da rotina de ExecutaScript assim que possível</summary>
  Public Sub CancelaExecucaoScript() Implements IDBConnection.CancelaExecucaoScript
    'CANCELAMENTO PELO USUARIO, NAO APAGAR MAIS O BANCO DE DADOS NEM NADA
    Cancelou = True
  End Sub

  ''' <summary>Roda os comandos SQL do script separados por GO, enviando RecebeTabela para cada SELECT e Mensagem para o resultado de cada comando</summary>
  Public Sub ExecutaScript(ByVal Comandos As String, ByVal NomeBancoCriacao As String) Implements IDBConnection.ExecutaScript
    Dim I1 As Integer, ComandoAtual As String
    Dim OuTabela As DataTable
    Dim ConnectCmd As SqlClient.SqlConnection
    Dim Conexao As Text.RegularExpressions.Regex
    Dim ComandosV As String()
    Dim cmd As SqlClient.SqlCommand

    Cancelou = False

    'CRIA O BANCO DE DADOS SE NECESSARIO
    ConnectCmd = New SqlClient.SqlConnection(xSTR_CON)

    Comandos = Comandos.Replace("GalneliaAcessoNet", NomeBancoCriacao)
    Comandos = Comandos.Replace("GalneliaClubeNet", NomeBancoCriacao)
    Comandos = Comandos.Replace("GalneliaAcademiaNet", NomeBancoCriacao)
    Comandos = Comandos.Replace("GalneliaMiniFolhaNet", NomeBancoCriacao)
    Comandos = Comandos.Replace("GalneliaEstacionamentoNet", NomeBancoCriacao)
    Comandos = Comandos.Replace("GalneliaEscolaNet", NomeBancoCriacao)

    Try
      ConnectCmd.Open()
    Catch ex As Exception
      RaiseEvent Mensagem("", TEXTODBA_Falha_ao_conectar_com_o_banco_de_dados, True)
      Exit Sub
    End Try

    Conexao = New Text.RegularExpressions.Regex("^GO\b", Text.RegularExpressions.RegexOptions.Multiline Or Text.RegularExpressions.RegexOptions.IgnoreCase)
    ComandosV = Conexao.Split(Comandos)

    cmd = ConnectCmd.CreateCommand
    Try
      cmd.Connection = ConnectCmd
      For I1 = 0 To ComandosV.Length - 1
        ComandoAtual = ComandosV(I1)

        If Cancelou Then Exit For

        If ComandoAtual.Trim.Replace(vbLf, "").Replace(vbCr, "").Length <> 0 Then
          Try
            If ComandoAtual.Trim.ToLower.StartsWith("select") Then
              RaiseEvent RecebeTabela(RetornaTabela(ComandoAtual.Trim))
            Else
              If ComandoAtual.Trim.ToLower.Contains("shutdown") Then
                Try
                  OuTabela = RetornaTabela("SELECT name FROM master..sysdatabases where name = '" & NomeBancoCriacao.Replace("'", "''") & "'")
                  If OuTabela.Rows.Count > 0 Then
                    RaiseEvent Mensagem(ComandoAtual, TEXTODBA_Banco_de_dados_ja_existente, True)
                    If ConnectCmd.State = ConnectionState.Open Then ConnectCmd.Close()
                    Exit Sub
                  End If

                Catch ex As Exception
                End Try
              Else
                cmd.CommandText = ComandoAtual.Trim
                cmd.CommandType = CommandType.Text
                Dim RowsAffected As Integer = cmd.ExecuteNonQuery

                If ComandoAtual.Trim.ToLower.StartsWith("insert") Or ComandoAtual.Trim.ToLower.StartsWith("update") Or ComandoAtual.Trim.ToLower.StartsWith("delete") Then
                  RaiseEvent Mensagem(ComandoAtual, RowsAffected & " " & TEXTODBA_linhas_afetadas, False)
                Else
                  RaiseEvent Mensagem(ComandoAtual, TEXTODBA_Comando_executado_com_exito, False)
                End If
              End If
            End If
          Catch ex As Exception
            RaiseEvent Mensagem(ComandoAtual, ex.Message, True)
          End Try
        End If
      Next

      If ConnectCmd.State = ConnectionState.Open Then ConnectCmd.Close()

      If Cancelou Then RaiseEvent Mensagem("", TEXTODBA_Cancelado_pelo_usuario, True)
    Finally
      If cmd IsNot Nothing Then cmd.Dispose()
    End Try
  End Sub

  ''' <summary>Roda o COMANDO SQL sem retorno, informando o resultado por Mensagem</summary>
  Private Sub ExecutarComando(ByVal comandos As String) Implements IDBConnection.ExecutarComando

    If comandos.Trim.Replace(vbLf, "").Replace(vbCr, "").Length = 0 Then
      Exit Sub
    End If

    Dim connectCmd As New SqlConnection(xSTR_CON)

    Try
      connectCmd.Open()
    Catch ex As Exception
      RaiseEvent Mensagem("", TEXTODBA_Falha_ao_conectar_com_o_banco_de_dados, True)
      Exit Sub
    End Try

    Try
      Using cmd As SqlCommand = connectCmd.CreateCommand
        cmd.Connection = connectCmd
        cmd.CommandText = comandos.Trim
        cmd.CommandType = CommandType.Text
        cmd.ExecuteNonQuery()
      End Using

      RaiseEvent Mensagem(comandos, TEXTODBA_Comando_executado_com_exito, False)
    Catch ex As Exception
      RaiseEvent Mensagem(comandos, ex.Message, True)
    End Try

    If connectCmd.State = ConnectionState.Open Then connectCmd.Close()
  End Sub

  ''' <summary>Limpa os pools de conexões do SQLSERVER</summary>
  Private Sub LimparPoolDeConexoes() Implements IDBConnection.LimparPoolDeConexoes
    SqlConnection.ClearAllPools()
  End Sub
End Class
