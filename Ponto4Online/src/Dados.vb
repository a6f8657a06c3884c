Imports System.IO

''' <summary>
''' The database of the Ponto4 programs, reached through Galnelia.DBA as bc_config.ini (one level above the
''' program's folder) picks it: TIPO_BANCO, SERVIDOR, CONEXAO, NOME_BANCOS, PROVEDOR; Access (psec.dat) without it.
''' </summary>
Public Class Dados

    Private ReadOnly m_conexao As Galnelia.DBA.IDBConnection

    ''' <summary>The database of the program in the application's folder.</summary>
    Public Sub New()
        Me.New(AppDomain.CurrentDomain.BaseDirectory.TrimEnd("\"c, "/"c) & "\")
    End Sub

    ''' <param name="caminho">The program's folder, ending in a separator.</param>
    Public Sub New(caminho As String)
        Dim pasta As String = caminho & "..\"
        Dim tipo As String = "", servidor As String = "", conexao As String = "", bancos As String = "PontoGalnelia4", provedor As String = ""

        If File.Exists(pasta & "bc_config.ini") Then
            ' Only the plain keys are read here; a "-X" key is another key and stays unread.
            For Each linha As String In File.ReadAllLines(pasta & "bc_config.ini")
                Dim p As Integer = linha.IndexOf(":"c)
                If p < 0 OrElse linha.StartsWith("#") Then Continue For
                Dim valor As String = linha.Substring(p + 1).Trim()
                Select Case linha.Substring(0, p).Trim().ToUpper()
                    Case "TIPO_BANCO" : tipo = valor.ToUpper()
                    Case "SERVIDOR" : servidor = valor
                    Case "CONEXAO" : conexao = valor
                    Case "NOME_BANCOS" : bancos = valor
                    Case "PROVEDOR" : provedor = valor.ToUpper()
                End Select
            Next
        End If

        If tipo = "SQL SERVER" Then
            m_conexao = New Galnelia.DBA.clsSQLSERVER("Data Source=" & servidor & ";Initial Catalog=" & bancos & ";" & conexao)
        ElseIf tipo = "ORACLE" AndAlso provedor = "MICROSOFT" Then
            m_conexao = New Galnelia.DBA.clsMS_ORACLE("Data Source=" & servidor & ";Unicode=True;" & conexao)
        ElseIf tipo = "ORACLE" Then
            m_conexao = New Galnelia.DBA.clsORACLE("Data Source=" & servidor & ";" & conexao)
        Else
            m_conexao = New Galnelia.DBA.clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pasta & "psec.dat;")
        End If
    End Sub

    ''' <summary>The connection itself, for callers that use the rest of IDBConnection.</summary>
    Public Function RetornarConexao() As Galnelia.DBA.IDBConnection
        Return m_conexao
    End Function

    ''' <summary>The value of a setting of the configs table; empty when it is not there.</summary>
    Public Function LerConfig(nome As String) As String
        m_conexao.PreparaSelectComando("SELECT valor FROM configs WHERE nome = @nome")
        m_conexao.Insere_Parametro("@nome", nome, Galnelia.DBA.TiposCampos.Texto)
        Dim tabela As DataTable = m_conexao.RetornaSelectComando()
        If tabela.Rows.Count = 0 Then Return String.Empty
        Return tabela.Rows(0)("valor").ToString()
    End Function

    Public Function RetornaTabela(sql As String, Optional top As Integer = 0) As DataTable
        Return m_conexao.RetornaTabela(sql, top)
    End Function

    Public Function TemRegistros(sql As String) As Boolean
        Return m_conexao.TemRegistros(sql)
    End Function

    Public Function BooleanSQL(valor As Boolean) As String
        Return m_conexao.BooleanSQL(valor)
    End Function

    ''' <summary>Clears one password column (senha_*) of a user.</summary>
    Public Sub ExecutaComando(coluna As String, id As String)
        m_conexao.Inicia_Update("usuarios")
        m_conexao.Insere_Campo(coluna, DBNull.Value)
        m_conexao.Insere_Where("id", CInt(id), Galnelia.DBA.TiposCampos.Inteiro)
        m_conexao.Atualiza()
    End Sub

End Class
