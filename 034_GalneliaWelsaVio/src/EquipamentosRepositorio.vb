' Stores device records in the equipamentos table through one database helper built in the
' constructor. Salvar validates with ChecarDados, then builds an update or insert field by field
' and runs it. Carregar and Listar both use RetornarEquipamentos, which maps rows to objects
' through MontarLista and LoadData. Excluir clears the rows in two other tables that refer to the
' device before it deletes the device.
Imports System.Data
Imports System.Text
Imports Galnelia.Com8x

Public Class EquipamentosRepositorio
    ''' <summary>
    ''' Salvar returns this value. Each value except OK names either the first check that failed, in
    ''' the order ChecarDados runs them, or a save that changed no row.
    ''' </summary>
    Enum ResultadoGravacaoEquipamento As Byte
        OK
        RegistroNaoEncontrado
        NomeJaExiste
        NomeVazio
        NomeCaracteresInvalidos
        IpVazio
        IpCaracteresInvalidos
        PortaVazia
        IpJaExiste
        DataVeraoInicioInvalida
        DataVeraoFimInvalida
    End Enum

    Enum ResultadoExclusaoEquipamento As Byte
        OK
        RegistroNaoEncontrado
    End Enum

    ''' <summary>
    ''' All methods share this helper. Each statement is built with one Inicia_ call and then
    ''' Insere_ calls, and it runs when Atualiza is called.
    ''' </summary>
    Private _banco As DBA.IDBConnection

    Public Sub New()
        _banco = Banco.CriarDatabase()
    End Sub

    Public Function Salvar(ByVal equipamento As Equipamento) As ResultadoGravacaoEquipamento
        Dim ret = ChecarDados(equipamento)

        If ret <> ResultadoGravacaoEquipamento.OK Then
            Return ret
        End If

        ' An Id of Integer.MinValue marks an unsaved device and causes an insert. Any other Id
        ' updates the row that has that id.
        If equipamento.Id > Integer.MinValue Then
            _banco.Inicia_Update("equipamentos")
            _banco.Insere_Where("id", equipamento.Id, DBA.TiposCampos.Numero, "=")
        Else
            _banco.Inicia_Insert("equipamentos")
        End If

        _banco.Insere_Campo("nome", equipamento.Nome, DBA.TiposCampos.Texto)
        _banco.Insere_Campo("modelo", CByte(equipamento.Modelo), DBA.TiposCampos.Numero)
        _banco.Insere_Campo("tipo_comunicacao", CByte(equipamento.TipoComunicacao), DBA.TiposCampos.Numero)
        _banco.Insere_Campo("ip", equipamento.Ip, DBA.TiposCampos.Texto)
        _banco.Insere_Campo("porta", equipamento.Porta, DBA.TiposCampos.Numero)

        ' When daylight saving is off, both dates are stored as NULL. LoadData reads this back as
        ' the flag being off.
        If equipamento.HabilitarHorarioDeVerao Then
            _banco.Insere_Campo("data_verao_inicio", equipamento.DataVeraoInicio, DBA.TiposCampos.DataSmall)
            _banco.Insere_Campo("data_verao_fim", equipamento.DataVeraoFim, DBA.TiposCampos.DataSmall)
        Else
            _banco.Insere_Campo("data_verao_inicio", System.DBNull.Value, DBA.TiposCampos.DataSmall)
            _banco.Insere_Campo("data_verao_fim", System.DBNull.Value, DBA.TiposCampos.DataSmall)
        End If

        _banco.Insere_Campo("configs", equipamento.Configuracao, DBA.TiposCampos.Texto)

        ' An update whose id matches no row affects zero rows. That case is reported as
        ' RegistroNaoEncontrado.
        Dim rowsCount = _banco.Atualiza()
        If rowsCount = 0 Then
            Return ResultadoGravacaoEquipamento.RegistroNaoEncontrado
        End If

        Return ResultadoGravacaoEquipamento.OK
    End Function

    Public Function Carregar(Id As Integer) As Equipamento
        ' An id with no row gives an empty list, so indexing it throws an exception instead of
        ' returning Nothing.
        Return Me.RetornarEquipamentos(Id)(0)
    End Function

    Public Function Excluir(Id As Integer) As ResultadoExclusaoEquipamento
        ' Rows that refer to the device are deleted first. Their counts are ignored, and only the
        ' final delete decides the result.
        _banco.Inicia_Delete("equips_colaboradores_envios")
        _banco.Insere_Where("equipamento_id", Id, DBA.TiposCampos.Numero, "=")
        _banco.Atualiza()

        _banco.Inicia_Delete("empregadores")
        _banco.Insere_Where("equipamento_id", Id, DBA.TiposCampos.Numero, "=")
        _banco.Atualiza()

        _banco.Inicia_Delete("equipamentos")
        _banco.Insere_Where("id", Id, DBA.TiposCampos.Numero, "=")

        If _banco.Atualiza() > 0 Then
            Return ResultadoExclusaoEquipamento.OK
        End If

        Return ResultadoExclusaoEquipamento.RegistroNaoEncontrado
    End Function

    Public Function Listar() As List(Of Equipamento)
        Return Me.RetornarEquipamentos()
    End Function

    Private Function ChecarDados(equipamento As Equipamento) As ResultadoGravacaoEquipamento
        ' Trimming changes the caller's object, so the trimmed values are what gets saved. A name
        ' of "   " becomes empty and fails with NomeVazio.
        If equipamento.Nome IsNot Nothing Then
            equipamento.Nome = equipamento.Nome.Trim()
        End If

        If equipamento.Ip IsNot Nothing Then
            equipamento.Ip = equipamento.Ip.Trim()
        End If

        If String.IsNullOrEmpty(equipamento.Nome) Then
            Return ResultadoGravacaoEquipamento.NomeVazio
        End If

        If _banco.AntiSQLIn(equipamento.Nome) Then
            Return ResultadoGravacaoEquipamento.NomeCaracteresInvalidos
        End If

        If String.IsNullOrEmpty(equipamento.Ip) Then
            Return ResultadoGravacaoEquipamento.IpVazio
        End If

        If _banco.AntiSQLIn(equipamento.Ip) Then
            Return ResultadoGravacaoEquipamento.IpCaracteresInvalidos
        End If

        If equipamento.Porta <= 0 Then
            Return ResultadoGravacaoEquipamento.PortaVazia
        End If

        ' The dates are checked only when daylight saving is on. This matches Salvar, which stores
        ' NULL in the other case.
        If equipamento.HabilitarHorarioDeVerao Then
            If (Not equipamento.DataVeraoInicio.TestaPeriodoSmallDate()) Then
                Return ResultadoGravacaoEquipamento.DataVeraoInicioInvalida
            End If

            If (Not equipamento.DataVeraoFim.TestaPeriodoSmallDate()) Then
                Return ResultadoGravacaoEquipamento.DataVeraoFimInvalida
            End If
        End If

        ' Single quotes are doubled inside the literal, so Sala 'A' becomes 'Sala ''A'''. For an
        ' existing device its own row is excluded, so saving it again with the same name passes.
        Dim sqlRegistroComMesmoNome As String = "select id from equipamentos where nome = '" & equipamento.Nome.Replace("'", "''") & "'"
        If equipamento.Id > 0 Then
            sqlRegistroComMesmoNome &= " and id <> " & equipamento.Id
        End If
        If _banco.TemRegistros(sqlRegistroComMesmoNome, 0) Then
            Return ResultadoGravacaoEquipamento.NomeJaExiste
        End If

        Return ResultadoGravacaoEquipamento.OK
    End Function

    Private Function RetornarEquipamentos(Optional Id? As Integer = Nothing) As List(Of Equipamento)
        Dim sql As StringBuilder = New StringBuilder()
        sql.Append("select * from equipamentos")

        ' Without an id, every device is returned, sorted by nome.
        If Id.HasValue Then
            sql.Append(" where id = ")
            sql.Append(Id.ToString())
        End If

        sql.Append(" order by nome")

        Using tabela As DataTable = _banco.RetornaTabela(sql.ToString(), 0)
            If (tabela.Rows.Count > 0) Then
                Return MontarLista(tabela)
            End If
        End Using

        Return New List(Of Equipamento)
    End Function

    Private Function LoadData(linha As DataRow) As Equipamento
        Dim result = New Equipamento
        result.Id = linha("id")
        result.Nome = linha("nome").ToString
        result.Modelo = CByte(linha("modelo"))
        result.TipoComunicacao = CByte(linha("tipo_comunicacao"))
        result.Ip = linha("ip").ToString
        result.Porta = CInt(linha("porta"))

        ' Only the start date decides whether daylight saving is on. The end date is read under
        ' the same condition because Salvar always writes both dates or neither.
        If (Not IsDBNull(linha("data_verao_inicio"))) Then
            result.HabilitarHorarioDeVerao = True
            result.DataVeraoInicio = CDate(linha("data_verao_inicio"))
            result.DataVeraoFim = CDate(linha("data_verao_fim"))
        End If

        result.Configuracao = New EquipamentoConfiguracao(linha("configs").ToString)
        Return result
    End Function

    Private Function MontarLista(tabela As DataTable) As List(Of Equipamento)
        Dim result = New List(Of Equipamento)

        ' Rows are added in query order, so the list is sorted by nome.
        For Each linha As DataRow In tabela.Rows
            result.Add(LoadData(linha))
        Next

        Return result
    End Function

End Class
