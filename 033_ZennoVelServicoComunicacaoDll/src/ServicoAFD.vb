Imports System.Text
Imports Galnelia.Comunicacao

''' <summary>
''' Classe responsável pela montagem do AFD
''' </summary>
Public Class ServicoAFD

    Private Const FORMATO_DATA_PORTARIA_1510 As String = "ddMMyyyy"

    Private Const FORMATO_HORA_PORTARIA_1510 As String = "HHmm"

    Private Const FORMATO_DATA_ISO_8601 As String = "yyyy-MM-ddTHH:mm:sszz00"

    Private Const FORMATO_DATA_PORTARIA_671 As String = "yyyy-MM-dd"

    Private Const FORMATO_HORA_PORTARIA_671 As String = "HH:mm"

    Private Const FORMATO_AFD_CNPJ As Integer = 1

    Private Const FORMATO_AFD_CPF As Integer = 2

    ''' <summary>
    ''' Lines are written as the header, then one line per record in list order, then the trailer.
    ''' The header and trailer are either both present or both absent.
    ''' </summary>
    Public Function MontarArquivoAFD(dadosAfd As DadosAfd) As List(Of String)
        Dim Linhas As New List(Of String)

        If dadosAfd.IncluirCabecalhoRodape Then
            Dim Cabecalho As String = MontarCabecalho(dadosAfd)
            Linhas.Add(Cabecalho)
        End If

        For Each RegistroAFD In dadosAfd.ListaRegistros
            Dim Corpo As String = MontarCorpoAFD(RegistroAFD, dadosAfd.UsaLayoutPortaria671, dadosAfd.TipoEquipamento)
            Linhas.Add(Corpo)
        Next

        If dadosAfd.IncluirCabecalhoRodape Then
            Dim Rodape As String = MontarRodape(dadosAfd.ListaRegistros.Count, dadosAfd.UsaLayoutPortaria671)
            Linhas.Add(Rodape)
        End If

        Return Linhas
    End Function

    ''' <summary>
    ''' Monta o corpo do AFD.
    ''' </summary>
    ''' <param name="registro"></param>
    ''' <returns></returns>
    Private Function MontarCorpoAFD(registro As DadosRegistroOffline, usarLayoutPortaria671 As Boolean, tipoEquipamento As EquipamentoModelo.TipoEquipamento) As String
        Dim Registro_AFD As New StringBuilder

        ' The NSR is left-padded to nine digits. PadLeft never truncates, so a longer value widens
        ' the line and shifts every later field.
        If registro.Nsr = 0 Then
            Registro_AFD.Append("".ToString.PadLeft(9, "0"c))
        Else
            Registro_AFD.Append(registro.Nsr.ToString.PadLeft(9, "0"c))
        End If

        If usarLayoutPortaria671 Then
            ' Truncate and Mod split the offset into hours and minutes, with the sign taken from the
            ' whole offset. For example, -180 gives "-03" and "00", and 330 gives "+05" and "30".
            Dim fusoHorarioHoras As Decimal = Math.Truncate(Decimal.Divide(registro.FusoHorarioMinutos, 60))
            Dim fusoHorarioMinutos As Integer = Math.Abs(registro.FusoHorarioMinutos Mod 60)

            'Tipo do Registro
            Registro_AFD.Append("3")
            Registro_AFD.Append(registro.DataHora.ToString(FORMATO_DATA_PORTARIA_671))
            Registro_AFD.Append("T")
            Registro_AFD.Append(registro.DataHora.ToString(FORMATO_HORA_PORTARIA_671))
            Registro_AFD.Append(":")
            ' Seconds are not kept, so the timestamp always ends in ":00" before the offset.
            Registro_AFD.Append("00")
            Registro_AFD.Append(If(registro.FusoHorarioMinutos < 0, "-", "+") & Math.Abs(fusoHorarioHoras).ToString("00"))
            Registro_AFD.Append(fusoHorarioMinutos.ToString.PadLeft(2, "0"c))

            ' Both branches give a 12-character identifier when it fits: 11 digits plus a space,
            ' or 12 digits for ControlIDPortal. When CPF is empty, Matricula must not be Nothing.
            If tipoEquipamento <> EquipamentoModelo.TipoEquipamento.ControlIDPortal Then
                Registro_AFD.Append(If(Not String.IsNullOrEmpty(registro.CPF), registro.CPF, registro.Matricula).PadLeft(11, "0"c))
                Registro_AFD.Append(" ")
            Else
                Registro_AFD.Append(If(Not String.IsNullOrEmpty(registro.CPF), registro.CPF, registro.Matricula).PadLeft(12, "0"c))
            End If

            ' The CRC is appended as given, without padding.
            Registro_AFD.Append(registro.CRC)
        Else
            'Tipo do Registro
            Registro_AFD.Append("3")
            Registro_AFD.Append(registro.DataHora.ToString(FORMATO_DATA_PORTARIA_1510))
            Registro_AFD.Append(registro.DataHora.ToString(FORMATO_HORA_PORTARIA_1510))
            Registro_AFD.Append(If(Not String.IsNullOrEmpty(registro.PIS), registro.PIS, registro.Matricula).PadLeft(12, "0"c))
        End If

        Return Registro_AFD.ToString
    End Function

    Private Function MontarCabecalho(dadosAfd As DadosAfd) As String
        Dim DadosEmpregador As DadosEmpregador = dadosAfd.DadosEmpregador
        Dim UsaLayoutPortaria671 As Boolean = dadosAfd.UsaLayoutPortaria671

        '- Montar o cabeçalho do AFD conforme manual.

        If DadosEmpregador Is Nothing Then
            DadosEmpregador = New DadosEmpregador
            dadosAfd.DadosEmpregador = DadosEmpregador
            DadosEmpregador.Documento = String.Empty
            DadosEmpregador.Cei = String.Empty
            DadosEmpregador.RazaoSocial = String.Empty
            DadosEmpregador.TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ
        End If

        Dim Cabecalho_AFD As New StringBuilder

        'Tipo de Registro   
        Cabecalho_AFD.Append("0000000001")

        'Posição de 10 a 10
        If DadosEmpregador.TipoDeDocumento = DadosEmpregador.TipoDocumento.CNPJ Then
            Cabecalho_AFD.Append(FORMATO_AFD_CNPJ)
        Else
            Cabecalho_AFD.Append(FORMATO_AFD_CPF)
        End If

        '-Posição de 11 a 24 
        Cabecalho_AFD.Append(DadosEmpregador.Documento.PadLeft(14, "0"c))

        '- Posição de 25 a 36
        Cabecalho_AFD.Append(DadosEmpregador.Cei.PadLeft(If(UsaLayoutPortaria671, 14, 12), "0"c))

        '- Posição de 37 a 186
        Cabecalho_AFD.Append(DadosEmpregador.RazaoSocial.PadRight(150))

        '- Posição de 187 a 203
        If Not String.IsNullOrEmpty(dadosAfd.NumeroSerial) Then
            Cabecalho_AFD.Append(dadosAfd.NumeroSerial.PadLeft(17, "0"c))
        Else
            Cabecalho_AFD.Append("".PadLeft(17, "0"c))
        End If

        ' The first and last list entries are taken as the oldest and newest punches, so the list
        ' must be in chronological order.
        If dadosAfd.ListaRegistros.Count > 0 Then
            '- Posição de 204 a 211
            ' Data de emissão mais antiga.
            ' Posição de 212 a 219
            ' Data de emissão mais recente.
            Dim dataMaisAntiga As String
            Dim dataMaisRecente As String

            If UsaLayoutPortaria671 Then
                dataMaisAntiga = dadosAfd.ListaRegistros.First().DataHora.ToString(FORMATO_DATA_PORTARIA_671)
                dataMaisRecente = dadosAfd.ListaRegistros.Last().DataHora.ToString(FORMATO_DATA_PORTARIA_671)
            Else
                dataMaisAntiga = dadosAfd.ListaRegistros.First().DataHora.ToString(FORMATO_DATA_PORTARIA_1510)
                dataMaisRecente = dadosAfd.ListaRegistros.Last().DataHora.ToString(FORMATO_DATA_PORTARIA_1510)
            End If

            Cabecalho_AFD.Append(dataMaisAntiga & dataMaisRecente)
        Else
            ' With no records, each date is all zeros, eight in the older layout and ten in the
            ' newer layout, matching the width of the dates written for a non-empty list.
            Cabecalho_AFD.Append(String.Empty.PadLeft(If(UsaLayoutPortaria671, 10, 8), "0"c)) ' FORMATO_DATA_PORTARIA_1510
            Cabecalho_AFD.Append(String.Empty.PadLeft(If(UsaLayoutPortaria671, 10, 8), "0"c)) ' FORMATO_DATA_PORTARIA_1510
        End If

        If UsaLayoutPortaria671 Then
            '- Posição de 220 a 248
            ' Indica a data / hora local e o respectivo fuso horário registrado pelo AFD
            Dim dataHoraAtualComOffsetLocal As DateTimeOffset = DateTimeOffset.UtcNow.ToOffset(TimeZoneInfo.Local.GetUtcOffset(DateTimeOffset.UtcNow))
            Dim dataLayoutPortaria671 = dataHoraAtualComOffsetLocal.ToString(FORMATO_DATA_ISO_8601)

            Cabecalho_AFD.Append(dataLayoutPortaria671)

            '- Posição de 249 a 251
            ' Indica a versão de estrutura do arquivo AFD.
            Cabecalho_AFD.Append("003")
        Else
            Dim dataHoraAtual As DateTime = DateTime.Now

            '- Posição de 220 a 227
            ' Informa a data de criação do arquivo.
            ' Posição de 228 a 234
            ' Informa a hora de criação do arquivo.
            Cabecalho_AFD.Append(dataHoraAtual.ToString(FORMATO_DATA_PORTARIA_1510))
            Cabecalho_AFD.Append(dataHoraAtual.ToString(FORMATO_HORA_PORTARIA_1510))
        End If

        Return Cabecalho_AFD.ToString
    End Function

    ''' <summary>
    ''' Monta o rodapé do AFD.
    ''' </summary>
    ''' <returns></returns>
    Private Function MontarRodape(totalRegistros As Integer, usarLayoutPortaria671 As Boolean) As String
        Dim Rodape_AFD As New StringBuilder

        'Código N° 9 em todas as posições do tipo 
        Rodape_AFD.Append("999999999")

        'Posição de 11 a 19
        Rodape_AFD.Append("0".ToString.PadLeft(9, "0"c))

        'Posição de 20 a 28
        Rodape_AFD.Append(totalRegistros.ToString.PadLeft(9, "0"c))

        'Posição de 29 a 37
        Rodape_AFD.Append("0".ToString.PadLeft(9, "0"c))

        'Posição de 38 a 46
        Rodape_AFD.Append("0".ToString.PadLeft(9, "0"c))

        ' The newer layout carries one extra nine-digit zero counter.
        If usarLayoutPortaria671 Then
            'Posição de 47 a 55
            Rodape_AFD.Append("0"c.ToString.PadLeft(9, "0"c))
        End If

        Rodape_AFD.Append("9")

        Return Rodape_AFD.ToString
    End Function

End Class
