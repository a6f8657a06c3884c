' Turns offline records into fixed-width text lines and builds export paths from a template.
' ExportarArquivo first creates the translation object kept in m_traducao, then calls MontarLinha
' once per record, in input order. MontarLinha finds the record's person and appends ten columns
' whose widths come from EstruturaArquivo. The date and time columns follow the language read from
' m_traducao. FormatarNomeArquivo works on its own and fills the equipment-name, date and time
' placeholders in the configured path.
Imports System.Text
Imports Galnelia.Comunicacao
Imports Galnelia.Traducao
Imports System.Text.RegularExpressions

Public Class ServicoExportacaoRegistros


    Public Function ExportarArquivo(registros As IEnumerable(Of DadosRegistroOffline), descricaoEquipamento As String, listaPessoas As List(Of DadosPessoa)) As List(Of String)
        Dim listaArquivo As List(Of String) = New List(Of String)()

        ' This must run before MontarLinha because the date and time formatters read the language
        ' from this field. It is re-created on every export call.
        m_traducao = ModuloGeral.CriarObjetoTraducao()

        For Each item As DadosRegistroOffline In registros
            listaArquivo.Add(MontarLinha(item, descricaoEquipamento, listaPessoas))
        Next

        Return listaArquivo
    End Function

    Public Function FormatarNomeArquivo(dadosEquipamento As DadosEquipamento, dadosArquivo As DadosConfiguracoesExportacaoArquivo) As String
        Dim caminhoArquivo As String = dadosArquivo.Caminho

        ' Placeholders match case-insensitively, so "{DATA}" is replaced like "{data}". The time
        ' uses a hyphen, as in "14-30", which keeps colons out of the file name.
        If caminhoArquivo.IndexOf("{nomeEquipamento}", StringComparison.OrdinalIgnoreCase) >= 0 Then
            caminhoArquivo = Regex.Replace(caminhoArquivo, "{nomeEquipamento}", dadosEquipamento.Descricao, RegexOptions.IgnoreCase)
        End If

        If caminhoArquivo.IndexOf("{data}", StringComparison.OrdinalIgnoreCase) >= 0 Then
            caminhoArquivo = Regex.Replace(caminhoArquivo, "{data}", Now.ToString("yyyy-MM-dd"), RegexOptions.IgnoreCase)
        End If

        If caminhoArquivo.IndexOf("{hora}", StringComparison.OrdinalIgnoreCase) >= 0 Then
            caminhoArquivo = Regex.Replace(caminhoArquivo, "{hora}", Now.ToString("HH-mm"), RegexOptions.IgnoreCase)
        End If

        Return caminhoArquivo
    End Function

    Private Function MontarLinha(item As DadosRegistroOffline, descricaoEquipamento As String, listaPessoas As List(Of DadosPessoa)) As String

        Dim estrutura As EstruturaArquivo = New EstruturaArquivo()
        Dim strMonta As StringBuilder = New StringBuilder()

        Dim InstanciaPessoa = FiltrarPessoaPorMatriculaPisOuCpf(item, listaPessoas)

        '01 - Data
        strMonta.Append(FormatarDataIdioma(item.DataHora.Date).PadRight(estrutura.Data + estrutura.Espacos, " "c))

        '02 - Hora
        strMonta.Append(FormatarHoraIdioma(item.DataHora).PadRight(estrutura.Hora + estrutura.Espacos, " "c))

        '03 - Equipamento
        strMonta.Append(descricaoEquipamento.PadRight(estrutura.Equipamento + estrutura.Espacos, " "c))

        '04 - Pessoa
        If InstanciaPessoa IsNot Nothing AndAlso Not String.IsNullOrEmpty(InstanciaPessoa.Nome) Then
            strMonta.Append(InstanciaPessoa.Nome.PadRight(estrutura.Pessoa + estrutura.Espacos, " "c))
        Else
            strMonta.Append(String.Empty.PadRight(estrutura.Pessoa + estrutura.Espacos, " "c))
        End If

        '05 - Tipo
        strMonta.Append(RetornarDescricaoValorEnum(item.Tipo).PadRight(estrutura.Tipo + estrutura.Espacos, " "c))

        '06 - Sentido
        strMonta.Append(RetornarDescricaoValorEnum(item.Sentido).PadRight(estrutura.Sentido + estrutura.Espacos, " "c))

        '07 - Matricula
        If String.IsNullOrWhiteSpace(item.Matricula) Then
            strMonta.Append(String.Empty.PadRight(estrutura.Matricula + estrutura.Espacos, " "c))
        Else
            strMonta.Append(item.Matricula.PadRight(estrutura.Matricula + estrutura.Espacos, " "c))
        End If

        '08 - PIS
        If String.IsNullOrWhiteSpace(item.PIS) Then
            strMonta.Append(String.Empty.PadRight(estrutura.PIS + estrutura.Espacos, " "c))
        Else
            strMonta.Append(item.PIS.PadRight(estrutura.PIS + estrutura.Espacos, " "c))
        End If

        '09 - NSR
        strMonta.Append(CStr(item.Nsr).PadRight(estrutura.Nsr + estrutura.Espacos, " "c))

        '10 - CPF
        If Not String.IsNullOrEmpty(item.CPF) Then
            strMonta.Append(item.CPF.PadRight(estrutura.CPF + estrutura.Espacos, " "c))
        End If

        Return strMonta.ToString
    End Function

    Private Function FormatarDataIdioma(datahora As Date) As String
        Dim strData As String = String.Empty

        ' In custom formats, "/" and ":" are replaced by the current culture's separators, so only
        ' the field order is fixed here.
        If Me.m_traducao.Idioma = Idiomas.Ingles Then
            strData = datahora.ToString("MM/dd/yyyy")
        Else
            strData = datahora.ToString("dd/MM/yyyy")
        End If

        Return strData
    End Function

    Private Function FormatarHoraIdioma(datahora As Date) As String
        Dim strHora As String = String.Empty

        If Me.m_traducao.Idioma = Idiomas.Ingles Then
            ' The English form uses a 12-hour clock with a designator, as in "03:04:05 PM", which
            ' is 11 characters and fills the Hora width exactly. The 24-hour form is 8 characters
            ' and gets 5 extra spaces.
            strHora = datahora.ToString("hh:mm:ss tt")
        Else
            strHora = datahora.ToString("HH:mm:ss")
        End If

        Return strHora
    End Function

    ''' <summary>
    ''' Only the first non-blank identifier is searched, in the order Matricula, PIS, CPF. A
    ''' Matricula that matches nobody returns Nothing without trying PIS or CPF. When all three are
    ''' blank, the empty DadosPessoa created here is returned.
    ''' </summary>
    Private Function FiltrarPessoaPorMatriculaPisOuCpf(item As DadosRegistroOffline, listaPessoas As List(Of DadosPessoa))
        Dim instanciaPessoa As DadosPessoa = New DadosPessoa()

        If item.Matricula IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(item.Matricula) Then
            instanciaPessoa = listaPessoas.Where(Function(x) x.NumeroIdentificador = item.Matricula).FirstOrDefault()

        ElseIf item.PIS IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(item.PIS) Then
            instanciaPessoa = listaPessoas.Where(Function(x) x.Pis = item.PIS).FirstOrDefault()

        ElseIf item.CPF IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(item.CPF) Then
            instanciaPessoa = listaPessoas.Where(Function(x) x.Cpf = item.CPF).FirstOrDefault()

        End If

        Return instanciaPessoa
    End Function

    ''' <summary>
    ''' These are column widths in characters, not counting the Espacos gap. For example, Tipo is 29
    ''' and Sentido is 8, so with the gap they take 31 and 10 characters.
    ''' </summary>
    Private Class EstruturaArquivo
        Public Data As Integer = 10

        Public Hora As Integer = 11

        Public Equipamento As Integer = 50

        Public Pessoa As Integer = 100

        Public Tipo As Integer = 01 + 28

        Public Sentido As Integer = 1 + 7

        Public Matricula As Integer = 20

        Public PIS As Integer = 20

        Public Nsr As Integer = 10

        Public Espacos As Integer = 2

        Public CPF As Integer = 11

    End Class

    ''' <summary>
    ''' This is Nothing until ExportarArquivo assigns it. Concurrent exports on one instance share
    ''' it.
    ''' </summary>
    Private m_traducao As Galnelia.Traducao.Traducao

End Class
