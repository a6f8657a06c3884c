Imports System.Text
Imports Galnelia.DBA

''' <summary>
''' The colaboradores table, keyed by PIS. An excluded employee stays as a row marked excluido, so the PIS can come back.
''' </summary>
Public Class ColaboradoresRepositorio

    Enum ResultadoGravacaoColaborador As Byte
        OK
        RegistroNaoEncontrado
        PisVazio
        PisInvalido
        PisJaExiste
        NomeVazio
        NomeCaracteresInvalidos
        NIdentificadorCaracteresInvalidos
    End Enum

    Enum ResultadoExclusaoColaborador As Byte
        OK
        RegistroNaoEncontrado
    End Enum

    Enum TipoCoincidirCampoPesquisa As Byte
        EhIgual
        EhParteComecoDeTexto
        EhParteDoTexto
    End Enum

    Private Const CAMPOS As String = "select pis, nome, n_identificador, verificar_digital from colaboradores"

    Private _banco As IDBConnection = Banco.CriarDatabase()

    ''' <summary>
    ''' Every employee not excluded, by name: pis, nome, n_identificador, verificar_digital.
    ''' </summary>
    Public Function LocalizarColaboradores() As DataTable
        _banco.PreparaSelectComando(CAMPOS & " where excluido = 0 order by nome")
        Return _banco.RetornaSelectComando()
    End Function

    ''' <summary>
    ''' Those whose PIS, name or badge matches its text (an empty text matches every row); excluded ones only when asked.
    ''' </summary>
    Public Function LocalizarColaboradores(pis As String, nome As String, nIdentificador As String, tipo As TipoCoincidirCampoPesquisa, incluirExcluidos As Boolean) As DataTable
        Dim sql As New StringBuilder(CAMPOS & " where (pis like @pis or nome like @nome or n_identificador like @n_identificador)")
        If Not incluirExcluidos Then sql.Append(" and excluido = 0")
        sql.Append(" order by nome")

        _banco.PreparaSelectComando(sql.ToString())
        _banco.Insere_Parametro("@pis", Padrao(pis, tipo), TiposCampos.Texto)
        _banco.Insere_Parametro("@nome", Padrao(nome, tipo), TiposCampos.Texto)
        _banco.Insere_Parametro("@n_identificador", Padrao(nIdentificador, tipo), TiposCampos.Texto)
        Return _banco.RetornaSelectComando()
    End Function

    Private Shared Function Padrao(texto As String, tipo As TipoCoincidirCampoPesquisa) As String
        texto = If(texto, "")
        Select Case tipo
            Case TipoCoincidirCampoPesquisa.EhParteComecoDeTexto : Return texto & "%"
            Case TipoCoincidirCampoPesquisa.EhParteDoTexto : Return "%" & texto & "%"
            Case Else : Return texto
        End Select
    End Function

    ''' <summary>
    ''' The employee with this PIS (also an excluded one), or Nothing.
    ''' </summary>
    Public Function CarregarDados(pis As String) As Colaborador
        _banco.PreparaSelectComando(CAMPOS & " where pis = @pis")
        _banco.Insere_Parametro("@pis", pis, TiposCampos.Texto)
        Using tabela = _banco.RetornaSelectComando()
            If tabela.Rows.Count = 0 Then Return Nothing
            Dim linha = tabela.Rows(0)
            Return New Colaborador With {.Pis = linha("pis").ToString(), .Nome = linha("nome").ToString(),
                                         .NIdentificador = linha("n_identificador").ToString(), .VerificarDigital = CBool(linha("verificar_digital"))}
        End Using
    End Function

    ''' <summary>
    ''' Checks the data (PIS kept as its digits, texts trimmed, back into the object). A new one is inserted, or takes back
    ''' the row of an excluded one with its PIS; alteracao updates the row of its PIS.
    ''' </summary>
    Public Function Salvar(colaborador As Colaborador, alteracao As Boolean) As ResultadoGravacaoColaborador
        colaborador.Pis = If(colaborador.Pis, "").Trim()
        colaborador.Nome = If(colaborador.Nome, "").Trim()
        colaborador.NIdentificador = If(colaborador.NIdentificador, "").Trim()

        If colaborador.Pis.Length = 0 Then Return ResultadoGravacaoColaborador.PisVazio
        colaborador.Pis = Galnelia.Com8x.Somente_Numeros(colaborador.Pis)
        If Not ValidarPis(colaborador.Pis) Then Return ResultadoGravacaoColaborador.PisInvalido
        If colaborador.Nome.Length = 0 Then Return ResultadoGravacaoColaborador.NomeVazio
        If _banco.AntiSQLIn(colaborador.Nome) OrElse colaborador.Nome.PossuiCaracteresReservadosComunicacao() Then Return ResultadoGravacaoColaborador.NomeCaracteresInvalidos
        If colaborador.NIdentificador.Length > 0 AndAlso Not colaborador.NIdentificador.EhNumerico() Then Return ResultadoGravacaoColaborador.NIdentificadorCaracteresInvalidos

        _banco.PreparaSelectComando("select excluido from colaboradores where pis = @pis")
        _banco.Insere_Parametro("@pis", colaborador.Pis, TiposCampos.Texto)
        Dim existente = _banco.RetornaSelectComando().Rows.Cast(Of DataRow)().FirstOrDefault()
        If alteracao Then
            If existente Is Nothing Then Return ResultadoGravacaoColaborador.RegistroNaoEncontrado
        ElseIf existente IsNot Nothing AndAlso Not CBool(existente("excluido")) Then
            Return ResultadoGravacaoColaborador.PisJaExiste
        End If

        If existente Is Nothing Then
            _banco.Inicia_Insert("colaboradores")
            _banco.Insere_Campo("pis", colaborador.Pis, TiposCampos.Texto)
        Else
            _banco.Inicia_Update("colaboradores")
            _banco.Insere_Where("pis", colaborador.Pis, TiposCampos.Texto)
        End If
        _banco.Insere_Campo("nome", colaborador.Nome, TiposCampos.Texto)
        _banco.Insere_Campo("n_identificador", colaborador.NIdentificador, TiposCampos.Texto)
        _banco.Insere_Campo("verificar_digital", colaborador.VerificarDigital, TiposCampos.Logico)
        _banco.Insere_Campo("excluido", False, TiposCampos.Logico)
        _banco.Atualiza()
        Return ResultadoGravacaoColaborador.OK
    End Function

    ''' <summary>
    ''' Marks the employees excluded; RegistroNaoEncontrado when none of the PIS is there.
    ''' </summary>
    Public Function TornarExcluido(listaPis As List(Of String)) As ResultadoExclusaoColaborador
        Dim excluidos = 0
        For Each pis In listaPis
            _banco.Inicia_Update("colaboradores")
            _banco.Insere_Campo("excluido", True, TiposCampos.Logico)
            _banco.Insere_Where("pis", pis, TiposCampos.Texto)
            excluidos += _banco.Atualiza()
        Next
        Return If(excluidos > 0, ResultadoExclusaoColaborador.OK, ResultadoExclusaoColaborador.RegistroNaoEncontrado)
    End Function

    ''' <summary>
    ''' Notes that the employee went to the clock (equips_colaboradores_envios), once a clock.
    ''' </summary>
    Public Sub RegistrarEnvio(equipamentoId As Integer, pis As String)
        ExcluirEnvio(equipamentoId, pis)
        _banco.Inicia_Insert("equips_colaboradores_envios")
        _banco.Insere_Campo("equipamento_id", equipamentoId, TiposCampos.Numero)
        _banco.Insere_Campo("pis", pis, TiposCampos.Texto)
        _banco.Insere_Campo("data_envio", Date.Now, TiposCampos.DataSmall)
        _banco.Atualiza()
    End Sub

    Public Sub ExcluirEnvio(equipamentoId As Integer, pis As String)
        _banco.Inicia_Delete("equips_colaboradores_envios")
        _banco.Insere_Where("equipamento_id", equipamentoId, TiposCampos.Numero)
        _banco.Insere_Where("pis", pis, TiposCampos.Texto)
        _banco.Atualiza()
    End Sub

End Class
