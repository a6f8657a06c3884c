Imports Galnelia.DBA

''' <summary>
''' The empregadores table: one employer a clock.
''' </summary>
Public Class EmpregadoresRepositorio

    ''' <summary>
    ''' ChecarDados tests the fields in a fixed order and returns the first failure, so one call
    ''' reports one problem even when several fields are wrong.
    ''' </summary>
    Enum ResultadoGravacaoEmpregador As Byte
        OK
        RegistroNaoEncontrado
        RazaoSocialVazio
        RazaoSocialCaracteresInvalidos
        LocalVazio
        LocalCaracteresInvalidos
        CnpjCpfVazio
        CnpjCpfCaracteresInvalidos
        CnpjInvalido
        CpfInvalido
        CeiCaracteresInvalidos
        CeiInvalido
    End Enum

    Private _banco As IDBConnection = Banco.CriarDatabase()

    ''' <summary>
    ''' The clock's employer, or a new one for it (RazaoSocial Nothing) when it has none.
    ''' </summary>
    Public Function CarregarDados(equipamentoId As Integer) As Empregador
        _banco.PreparaSelectComando("select * from empregadores where equipamento_id = @equipamento_id")
        _banco.Insere_Parametro("@equipamento_id", equipamentoId, TiposCampos.Numero)
        Using tabela = _banco.RetornaSelectComando()
            ' With no row, Id keeps Integer.MinValue, so a later Salvar inserts a row for this
            ' clock instead of updating one.
            If tabela.Rows.Count = 0 Then Return New Empregador With {.EquipamentoId = equipamentoId}
            Dim linha = tabela.Rows(0)
            Return New Empregador With {.Id = CInt(linha("id")), .EquipamentoId = equipamentoId, .RazaoSocial = linha("razao_social").ToString(),
                                        .Local = linha("localizacao").ToString(), .UsaCpf = CBool(linha("usa_cpf")), .CnpjCpf = linha("cnpj_cpf").ToString(),
                                        .Cei = linha("cei").ToString()}
        End Using
    End Function

    ''' <summary>
    ''' Checks the data (trimmed back into the object), then inserts or updates the row; a new one takes its Id.
    ''' </summary>
    Public Function Salvar(empregador As Empregador) As ResultadoGravacaoEmpregador
        Dim resultado = ChecarDados(empregador)
        If resultado <> ResultadoGravacaoEmpregador.OK Then Return resultado

        ' Only a loaded or already saved employer has a real Id and is updated by it;
        ' equipamento_id is written only on insert, so the clock an employer belongs to never
        ' changes.
        If empregador.Id > Integer.MinValue Then
            _banco.Inicia_Update("empregadores")
            _banco.Insere_Where("id", empregador.Id, TiposCampos.Numero)
        Else
            _banco.Inicia_Insert("empregadores")
            _banco.Insere_Campo("equipamento_id", empregador.EquipamentoId, TiposCampos.Numero)
        End If
        ' These fields follow either Inicia_Update or Inicia_Insert, so both paths write the same
        ' columns.
        _banco.Insere_Campo("razao_social", empregador.RazaoSocial, TiposCampos.Texto)
        _banco.Insere_Campo("localizacao", empregador.Local, TiposCampos.Texto)
        _banco.Insere_Campo("usa_cpf", empregador.UsaCpf, TiposCampos.Logico)
        _banco.Insere_Campo("cnpj_cpf", empregador.CnpjCpf, TiposCampos.Texto)
        _banco.Insere_Campo("cei", empregador.Cei, TiposCampos.Texto)

        ' Atualiza returns the number of rows written; 0 after an update means the row with this
        ' Id is no longer there.
        If _banco.Atualiza() = 0 Then Return ResultadoGravacaoEmpregador.RegistroNaoEncontrado
        ' The new row's id is read back, so calling Salvar again on the same object updates that
        ' row instead of inserting a second one.
        If empregador.Id = Integer.MinValue Then empregador.Id = _banco.RetornaUltimoID("empregadores", "id")
        Return ResultadoGravacaoEmpregador.OK
    End Function

    Private Function ChecarDados(empregador As Empregador) As ResultadoGravacaoEmpregador
        ' Nothing becomes "" and every text is trimmed and written back to the object, so the
        ' checks below and the stored values both see the trimmed text.
        empregador.RazaoSocial = If(empregador.RazaoSocial, "").Trim()
        empregador.Local = If(empregador.Local, "").Trim()
        empregador.CnpjCpf = If(empregador.CnpjCpf, "").Trim()
        empregador.Cei = If(empregador.Cei, "").Trim()

        If empregador.RazaoSocial.Length = 0 Then Return ResultadoGravacaoEmpregador.RazaoSocialVazio
        If _banco.AntiSQLIn(empregador.RazaoSocial) OrElse empregador.RazaoSocial.PossuiCaracteresReservadosComunicacao() Then Return ResultadoGravacaoEmpregador.RazaoSocialCaracteresInvalidos
        If empregador.Local.Length = 0 Then Return ResultadoGravacaoEmpregador.LocalVazio
        If _banco.AntiSQLIn(empregador.Local) OrElse empregador.Local.PossuiCaracteresReservadosComunicacao() Then Return ResultadoGravacaoEmpregador.LocalCaracteresInvalidos
        If empregador.CnpjCpf.Length = 0 Then Return ResultadoGravacaoEmpregador.CnpjCpfVazio
        ' The CPF and CNPJ validators only receive text that has already passed EhNumerico.
        If Not empregador.CnpjCpf.EhNumerico() Then Return ResultadoGravacaoEmpregador.CnpjCpfCaracteresInvalidos
        ' UsaCpf chooses the validator: with UsaCpf True, only ValidarCpf runs, so CnpjInvalido
        ' cannot be returned for that employer, and the reverse holds for False.
        If empregador.UsaCpf AndAlso Not ValidarCpf(empregador.CnpjCpf) Then Return ResultadoGravacaoEmpregador.CpfInvalido
        If Not empregador.UsaCpf AndAlso Not ValidarCnpj(empregador.CnpjCpf) Then Return ResultadoGravacaoEmpregador.CnpjInvalido
        ' CEI is optional: an empty value skips both checks and is saved as "".
        If empregador.Cei.Length > 0 Then
            If Not empregador.Cei.EhNumerico() Then Return ResultadoGravacaoEmpregador.CeiCaracteresInvalidos
            If Not ValidarCei(empregador.Cei) Then Return ResultadoGravacaoEmpregador.CeiInvalido
        End If
        Return ResultadoGravacaoEmpregador.OK
    End Function

End Class
