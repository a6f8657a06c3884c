Imports Galnelia.DBA

Public Class DataTableListaDigitais
    Inherits DataTable

    ''' <summary>
    ''' The default view sorts by n_identificador and then dedo, both strings, so "10" comes before
    ''' "2".
    ''' </summary>
    Public Sub New()
        With Me
            .Columns.Add("funcionario_id", GetType(Integer))
            .Columns.Add("n_identificador", GetType(String))
            .Columns.Add("nome", GetType(String))
            .Columns.Add("template_codigo", GetType(String))
            .Columns.Add("template", GetType(Byte()))
            .Columns.Add("dedo", GetType(String))
            .Columns.Add("master", GetType(Boolean))
            .Columns.Add("estado", GetType(Byte))

            .DefaultView.Sort = "n_identificador, dedo"
        End With
    End Sub

    ''' <summary>
    ''' Opens a connection through the session and strips leading zeros; the stripped form is both
    ''' looked up and stored. Single quotes are doubled for the SQL literal. When no employee
    ''' matches, funcionario_id, nome and estado stay DBNull, and master is always False.
    ''' </summary>
    Public Sub IncluirLinha(ByVal numeroIdentificador As String, ByVal dedo As String, ByVal templateCodigo As String, ByVal template() As Byte)
        Dim dba As IDBConnection = Aplicacao.RetornarSessao.CriarConexaoBanco
        numeroIdentificador = FuncoesString.TirarZerosEsquerda(numeroIdentificador)

        'Carregando funcionário através do n_identificador
        Dim drFuncionario As DataRow = Me.NewRow
        Dim dFuncionarios As DataTable = dba.RetornaTabela(String.Concat("select id, nome, estado from funcionarios where n_identificador = '", Replace(numeroIdentificador, "'", "''"), "'"), 0)
        If dFuncionarios.Rows.Count > 0 Then
            drFuncionario("funcionario_id") = dFuncionarios.Rows(0)("id")
            drFuncionario("nome") = dFuncionarios.Rows(0)("nome")
            drFuncionario("estado") = dFuncionarios.Rows(0)("estado")
        End If
        dFuncionarios.Dispose()

        drFuncionario("n_identificador") = numeroIdentificador
        drFuncionario("template_codigo") = templateCodigo
        drFuncionario("template") = template
        drFuncionario("dedo") = dedo
        drFuncionario("master") = False
        Me.Rows.Add(drFuncionario)
    End Sub

End Class
