' Converts between the program's employee, punch and fingerprint objects and the files a device
' exchanges on a USB drive. Those files are a tab-separated punch log, a user file of fixed
' 72-byte records, and a fingerprint file of length-prefixed template packets. Both fingerprint
' methods first load user.dat through LerFuncionarios into a shared list, which links each
' packet's pin to an employee identifier. Results go back in a RespostaOffline whose
' ErroComunicacao or ComunicacaoCancelada flags mark failure or cancellation. CancelarComunicacao
' sets a flag that each loop checks once per record.
Imports System.Globalization
Imports System.IO
Imports Galnelia.DBA.Conexao
Imports Galnelia.DBA

Public Class TrixZKUsb

    ''' <summary>
    ''' Employees decoded from user.dat by LerFuncionarios; it is cleared and refilled on every
    ''' call, so LerDigitais and BuscarFuncionarioPin only see the users of the folder read most
    ''' recently.
    ''' </summary>
    Private m_funcionariosArquivoUsb As List(Of Funcionario) = New List(Of Funcionario)
    ''' <summary>
    ''' Count of pins handed out during one GravarDigitais call to identifiers absent from user.dat;
    ''' reset there and added to the user count to form the next pin.
    ''' </summary>
    Private m_quantidadeFuncionariosNovosArquivoUsb As Integer
    ''' <summary>
    ''' Identifier-to-pin map for those new identifiers, so every fingerprint of one new employee
    ''' gets the same pin; cleared at the start of GravarDigitais.
    ''' </summary>
    Private m_pinsFuncionariosNovos As Dictionary(Of String, UInt16) = New Dictionary(Of String, UInt16)
    ''' <summary>
    ''' Set by CancelarComunicacao and checked once per record by the loops; each public method and
    ''' LerFuncionarios set it back to False on entry, so a cancel made before a call starts has no
    ''' effect on that call.
    ''' </summary>
    Private m_cancelar As Boolean

    ''' <summary>
    ''' Size of one user record; LerFuncionarios rejects a user.dat whose length is not a multiple
    ''' of it, and GravarFuncionarios writes exactly this many bytes per employee.
    ''' </summary>
    Private Const TAMANHO_BYTES_DADOS_USUARIO As Integer = 72
    ''' <summary>
    ''' Size of the header in front of each template packet; the length stored in a packet includes
    ''' these bytes.
    ''' </summary>
    Private Const TAMANHO_BYTES_CABECALHO_TEMPLATE As Integer = 6
    Private Const NOME_ARQUIVO_USUARIOS As String = "user.dat"
    Private Const NOME_ARQUIVO_MARCACOES As String = "attlog.dat"
    Private Const NOME_ARQUIVO_DIGITAIS As String = "template.fp10.1"

    ''' <summary>
    ''' Reads the punch log named by the path prefix, the device number and "_attlog.dat", so prefix
    ''' P and device 3 give P3_attlog.dat. Parsed punches are appended to the caller's list, which
    ''' is not cleared first.
    ''' </summary>
    Public Function LerMarcacoes(ByVal caminhoArquivo As String, ByVal numeroEquipamento As Integer, ByRef marcacoes As List(Of Marcacao)) As RespostaOffline

        Me.m_cancelar = False

        Dim resposta As New RespostaOffline
        Dim arquivoMarcacoes As String = String.Concat(caminhoArquivo, CStr(numeroEquipamento), "_attlog.dat")
        If Not File.Exists(arquivoMarcacoes) Then
            resposta.ErroComunicacao = True
            resposta.MensagemErro = String.Concat(Traducao._traducao.TraduzPalavra("Arquivo"), " ", CStr(numeroEquipamento), ("_attlog.dat "), Traducao._traducao.TraduzPalavra("não encontrado"))
            Return resposta
        End If

        Dim tamanhoArquivo As Integer
        Dim vtDados As Byte()
        ' The stream only supplies the length; the bytes themselves come from ReadAllBytes on the
        ' same file.
        Using fluxoArquivo As New FileStream(arquivoMarcacoes, FileMode.OpenOrCreate, FileAccess.Read)
            vtDados = File.ReadAllBytes(arquivoMarcacoes)
            tamanhoArquivo = Convert.ToInt32(fluxoArquivo.Length)
        End Using

        Dim qtdBytesLidos As Integer = 0
        ' The loop stops at the second-to-last byte so index + 1 stays inside the array; bytes
        ' after the last CR LF pair never become a punch.
        For index As Integer = 0 To tamanhoArquivo - 2

            If Me.m_cancelar Then
                resposta.ComunicacaoCancelada = True
                Return resposta
            End If

            ' Only a CR (13) directly followed by LF (10) ends a line; all other bytes are passed
            ' over until such a pair appears.
            If Not (vtDados(index) = 13 AndAlso vtDados(index + 1) = 10) Then
                Continue For
            End If

            'Linha Marcação'
            Dim tamMarcacao As Integer = index + 1 + 1 - qtdBytesLidos
            ' A line runs from the end of the previous one through this LF inclusive: a line
            ' starting at byte 40 whose CR is at 58 gives 58 + 2 - 40 = 20 bytes.
            Dim vtMarcacao(tamMarcacao - 1) As Byte
            Array.Copy(vtDados, qtdBytesLidos, vtMarcacao, 0, tamMarcacao)

            Dim posicaoUltimoTab As Integer = 0
            Dim marcacao As New Marcacao

            ' Fields are separated by tab (9); the text before the first tab is the employee
            ' registration, with surrounding spaces trimmed.
            For indexByte As Integer = 0 To tamMarcacao - 1
                If vtMarcacao(indexByte) <> 9 Then
                    Continue For
                End If
                Dim dadoPis(indexByte - 1) As Byte : Array.Copy(vtMarcacao, 0, dadoPis, 0, indexByte)
                marcacao.Matricula = System.Text.Encoding.Default.GetString(dadoPis).Trim
                posicaoUltimoTab = indexByte
                Exit For
            Next

            For indexByte As Integer = posicaoUltimoTab + 1 To tamMarcacao - 1
                If vtMarcacao(indexByte) <> 9 Then
                    Continue For
                End If
                ' The array is declared with upper bound tamDataHora, so it holds indexByte -
                ' posicaoUltimoTab - 1 bytes, exactly the text between the two tabs: tabs at 5 and
                ' 25 give 19 bytes, positions 6 to 24.
                Dim tamDataHora As Integer = indexByte - posicaoUltimoTab - 2
                Dim vtDataHora(tamDataHora) As Byte
                Array.Copy(vtMarcacao, posicaoUltimoTab + 1, vtDataHora, 0, indexByte - posicaoUltimoTab - 1)
                ' Convert.ToDateTime parses with the current culture, so the file's date text must
                ' match it; a parse failure throws out of the method instead of returning a
                ' RespostaOffline.
                Dim dataHora As Date = Convert.ToDateTime(System.Text.Encoding.Default.GetString(vtDataHora))
                marcacao.Data = dataHora.Date
                marcacao.Hora = dataHora.ToString("HH:mm:ss")
                posicaoUltimoTab = indexByte
                Exit For
            Next

            ' The third field is skipped; only the position of its closing tab is kept.
            For indexByte As Integer = posicaoUltimoTab + 1 To tamMarcacao - 1
                If vtMarcacao(indexByte) <> 9 Then
                    Continue For
                End If
                posicaoUltimoTab = indexByte
                Exit For
            Next

            For indexByte As Integer = posicaoUltimoTab + 1 To tamMarcacao - 1
                If vtMarcacao(indexByte) <> 9 Then
                    Continue For
                End If
                Dim dadoTab0(indexByte - posicaoUltimoTab - 2) As Byte
                Array.Copy(vtMarcacao, posicaoUltimoTab + 1, dadoTab0, 0, indexByte - posicaoUltimoTab - 1)
                ' The fourth field is read as an integer, and any nonzero value sets Saida to
                ' True.
                marcacao.Saida = Not CInt(System.Text.Encoding.Default.GetString(dadoTab0)) = 0
                posicaoUltimoTab = indexByte
                Exit For
            Next

            ' The fifth field is skipped the same way.
            For indexByte As Integer = posicaoUltimoTab + 1 To tamMarcacao - 1
                If vtMarcacao(indexByte) <> 9 Then
                    Continue For
                End If
                posicaoUltimoTab = indexByte
                Exit For
            Next

            For indexByte As Integer = posicaoUltimoTab + 1 To tamMarcacao
                If vtMarcacao(indexByte) <> 13 Then
                    Continue For
                End If
                Exit For
            Next

            marcacao.Negado = False
            marcacoes.Add(marcacao)
            ' Moves the line start past this line's CR LF, so the next line's length is measured
            ' from there.
            qtdBytesLidos += tamMarcacao
        Next

        Return resposta
    End Function

    ''' <summary>
    ''' Builds user.dat from the list, one 72-byte record per employee in list order, replacing any
    ''' existing file. An empty list writes an empty file, and a cancel returns before anything is
    ''' written.
    ''' </summary>
    Public Function GravarFuncionarios(ByVal funcionarios As List(Of Funcionario), ByVal caminhoArquivo As String, ByVal tipoNumero As TiposNumero) As RespostaOffline

        Me.m_cancelar = False

        Dim resposta As New RespostaOffline
        Dim dados(funcionarios.Count * TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO - 1) As Byte
        Dim indexRegistro As Integer = 0

        For Each funcionario As Funcionario In funcionarios

            If Me.m_cancelar Then
                resposta.ComunicacaoCancelada = True
                Return resposta
            End If

            Dim novoUsuario As New Serializacao.UsuarioUsbSerializavel
            ' A blank Pin falls back to the identifier; whichever is used must be a whole number
            ' from 0 to 65535 or Convert.ToUInt16 throws.
            If String.IsNullOrEmpty(funcionario.Pin) Then
                novoUsuario.Pin = Convert.ToUInt16(funcionario.NumeroIdentificador)
            Else
                novoUsuario.Pin = Convert.ToUInt16(funcionario.Pin)
            End If
            novoUsuario.Privilegio = Convert.ToByte(funcionario.Privilegio)
            novoUsuario.Grupo = 1
            novoUsuario.Horarios = New UShort() {0, 0, 0, 0}
            ' The card number is also stored back into the caller's Funcionario object, not only
            ' into the record.
            funcionario.Cartao = BuscarNumeroCartao(funcionario.NumeroIdentificador, funcionario.NumeroProvisorio, tipoNumero)

            Dim vtDadoByte As Byte() = System.Text.Encoding.Default.GetBytes(funcionario.Senha)
            Array.Copy(vtDadoByte, novoUsuario.Senha, vtDadoByte.Length)

            vtDadoByte = System.Text.Encoding.Default.GetBytes(funcionario.Nome)
            ' ReDim Preserve with upper bound 23 fixes the name at 24 bytes: a 30-byte name loses
            ' its last 6, a 5-byte name gets 19 zero bytes.
            ReDim Preserve vtDadoByte(23)
            Array.Copy(vtDadoByte, novoUsuario.Nome, vtDadoByte.Length)

            ' BitConverter gives the card's four bytes in machine byte order; LerFuncionarios
            ' reads them back least significant first.
            vtDadoByte = BitConverter.GetBytes(funcionario.Cartao)
            Array.Copy(vtDadoByte, novoUsuario.Cartao, vtDadoByte.Length)

            vtDadoByte = System.Text.Encoding.Default.GetBytes(funcionario.NumeroIdentificador)
            ReDim Preserve vtDadoByte(23)
            Array.Copy(vtDadoByte, novoUsuario.NumeroIdentificador, vtDadoByte.Length)

            Dim usuarioArquivoUsb(TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO - 1) As Byte
            ' Only the first 72 serialized bytes are kept as the record.
            Array.Copy(Serializacao.Serializar(novoUsuario), usuarioArquivoUsb, TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO)

            Array.Copy(usuarioArquivoUsb, 0, dados, indexRegistro, TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO)
            indexRegistro += TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO
        Next

        ' The path is used as a plain prefix, so a folder path needs its trailing separator.
        File.WriteAllBytes(caminhoArquivo + TrixZKUsb.NOME_ARQUIVO_USUARIOS, dados)

        Return resposta
    End Function

    ''' <summary>
    ''' Parses template.fp10.1 into rows of digitais, matching each packet to an employee by the pin
    ''' stored in user.dat; both files must exist in the folder.
    ''' </summary>
    Public Function LerDigitais(ByVal caminhoArquivo As String, ByRef digitais As DataTableListaDigitais) As RespostaOffline

        Me.m_cancelar = False

        Dim resposta As New RespostaOffline
        Dim arquivoTemplate As String = String.Concat(caminhoArquivo, TrixZKUsb.NOME_ARQUIVO_DIGITAIS)
        If Not File.Exists(arquivoTemplate) Then
            resposta.ErroComunicacao = True
            resposta.MensagemErro = String.Concat(Traducao._traducao.TraduzPalavra("Arquivo"), " ", TrixZKUsb.NOME_ARQUIVO_DIGITAIS, " ", Traducao._traducao.TraduzPalavra("não encontrado"))
            Return resposta
        End If

        ' Fills m_funcionariosArquivoUsb, the pin table the loop below searches.
        resposta = Me.LerFuncionarios(caminhoArquivo)
        If resposta.ErroComunicacao OrElse resposta.ComunicacaoCancelada Then
            Return resposta
        End If

        Dim tamanhoArquivo As Integer
        Dim vtDados As Byte()
        Using fluxoArquivo As New FileStream(arquivoTemplate, FileMode.OpenOrCreate, FileAccess.Read)
            vtDados = File.ReadAllBytes(arquivoTemplate)
            tamanhoArquivo = Convert.ToInt32(fluxoArquivo.Length)
        End Using

        Dim indexRegistro As Integer = 0
        ' After each packet, index is moved to indexRegistro - 1, so the loop's step lands on the
        ' next packet start and index equals indexRegistro at the top of every pass.
        For index As Integer = 0 To tamanhoArquivo - 1

            If Me.m_cancelar Then
                resposta.ComunicacaoCancelada = True
                Return resposta
            End If

            If index + 1 >= vtDados.Length Then
                resposta.ErroComunicacao = True
                resposta.MensagemErro = Traducao._traducao.TraduzPalavra("Arquivo inválido")
                Return resposta
            End If

            ' The packet length is stored little endian in its first two bytes: 0x2A, 0x02 gives
            ' 42 + 2 × 256 = 554, which includes the 6-byte header and leaves 548 template bytes.
            Dim tamanhoTemplatePacote As Integer = CInt(vtDados(index) + (vtDados(index + 1) * 256))
            ' A length shorter than the header or longer than the bytes left ends the read with
            ' "Arquivo inválido" before any copy could run past the array.
            If tamanhoTemplatePacote < TrixZKUsb.TAMANHO_BYTES_CABECALHO_TEMPLATE OrElse tamanhoTemplatePacote > vtDados.Length - indexRegistro Then
                resposta.ErroComunicacao = True
                resposta.MensagemErro = Traducao._traducao.TraduzPalavra("Arquivo inválido")
                Return resposta
            End If

            Dim vtPacote(tamanhoTemplatePacote - 1) As Byte
            Dim vtTemplate(tamanhoTemplatePacote - 7) As Byte
            Array.Copy(vtDados, indexRegistro, vtPacote, 0, tamanhoTemplatePacote)
            Array.Copy(vtPacote, TAMANHO_BYTES_CABECALHO_TEMPLATE, vtTemplate, 0, tamanhoTemplatePacote - TAMANHO_BYTES_CABECALHO_TEMPLATE)

            ' The pin sits in bytes 2 and 3 in the same order; bytes 5, 0 give "5", compared as
            ' text with each user's Pin.
            Dim pin As String = CStr(vtPacote(2) + vtPacote(3) * 256)
            Dim usuario As Funcionario = Me.m_funcionariosArquivoUsb.Find(Function(x) x.Pin = pin)
            ' A packet whose pin matches no user in user.dat is skipped, not treated as an error.
            If usuario Is Nothing Then
                indexRegistro += tamanhoTemplatePacote
                index = indexRegistro - 1
                Continue For
            End If

            Dim digital As New Digital
            digital.Dedo = vtPacote(4)
            digital.Flag = vtPacote(5)
            ' The template is kept as Base64 text encoded in code page 1252, the same form
            ' GravarDigitais decodes.
            digital.Template = System.Text.Encoding.GetEncoding(1252).GetBytes(Convert.ToBase64String(vtTemplate).Replace("-", ""))

            ' The finger number becomes a letter counted from A (finger 0 gives "A", finger 3
            ' gives "D"); the key joins identifier, finger and flag.
            digitais.IncluirLinha(usuario.NumeroIdentificador, Chr(65 + digital.Dedo), "TrixZK" + "-" + usuario.NumeroIdentificador + "-" + digital.Dedo.ToString + "-" + digital.Flag.ToString, digital.Template)

            indexRegistro += tamanhoTemplatePacote
            index = indexRegistro - 1
        Next

        Return resposta
    End Function

    ''' <summary>
    ''' Writes the fingerprint file from every employee's fingerprint list. user.dat is read first
    ''' so each packet carries the pin of an existing user, while identifiers missing from it
    ''' receive fresh pins through BuscarFuncionarioPin.
    ''' </summary>
    Public Function GravarDigitais(ByVal caminhoArquivo As String, ByVal funcionarios As List(Of Funcionario)) As RespostaOffline

        Me.m_cancelar = False
        Me.m_quantidadeFuncionariosNovosArquivoUsb = 0
        Me.m_pinsFuncionariosNovos.Clear()

        Dim resposta As RespostaOffline = Me.LerFuncionarios(caminhoArquivo)
        If resposta.ErroComunicacao OrElse resposta.ComunicacaoCancelada Then
            Return resposta
        End If

        ' The buffer reserves 16 KiB per fingerprint and is trimmed to the bytes actually filled
        ' before writing.
        Dim dados(Me.ObterQuantidadeDigitais(funcionarios) * 16 * 1024 - 1) As Byte
        Dim index As Integer = 0
        Dim tamanhoBytesDigitais As Integer = 0

        Try
            For Each funcionario As Funcionario In funcionarios
                For Each digital As Digital In funcionario.ListaDigitais

                    If Me.m_cancelar Then
                        resposta.ComunicacaoCancelada = True
                        Return resposta
                    End If

                    Dim vtTemp As Byte() = Convert.FromBase64String(System.Text.Encoding.GetEncoding(1252).GetString(digital.Template))
                    ' The packet is the decoded length plus the header, but ObterTemplate returns
                    ' 9 bytes fewer, so the packet's final bytes stay zero.
                    Dim tamanhoArquivoTemplate As Integer = vtTemp.Length + TAMANHO_BYTES_CABECALHO_TEMPLATE
                    Dim template As Byte() = Me.ObterTemplate(vtTemp)

                    Dim cadaTemplate As Byte() = New Byte(tamanhoArquivoTemplate - 1) {}
                    ' The header goes first and records the packet's full length; the template
                    ' then follows at offset 6.
                    Me.PreencherCabecalhoArquivoTemplate(cadaTemplate, digital, funcionario.NumeroIdentificador)
                    Me.PreencherArquivoTemplate(cadaTemplate, template)

                    Array.Copy(cadaTemplate, 0, dados, index, tamanhoArquivoTemplate)
                    index += tamanhoArquivoTemplate
                    tamanhoBytesDigitais += tamanhoArquivoTemplate

                Next
            Next

            Dim dadosParaSerGravados(tamanhoBytesDigitais - 1) As Byte
            ' Only the filled part of the buffer is copied out for writing.
            Array.Copy(dados, dadosParaSerGravados, tamanhoBytesDigitais)

            File.WriteAllBytes(caminhoArquivo + TrixZKUsb.NOME_ARQUIVO_DIGITAIS, dadosParaSerGravados)
        Catch ex As Exception
            Aplicacao.GravarErro(ex)
            resposta.ErroComunicacao = True
            resposta.MensagemErro = Traducao._traducao.TraduzPalavra("Houve um erro inesperado na comunicação:") + " " + ex.Message
        End Try

        Return resposta
    End Function

    ''' <summary>
    ''' Asks a running read or write to stop; its loop sees the flag at the next record and returns
    ''' with ComunicacaoCancelada set.
    ''' </summary>
    Public Sub CancelarComunicacao()
        Me.m_cancelar = True
    End Sub

    ''' <summary>
    ''' Decodes user.dat into m_funcionariosArquivoUsb; a zero-length file yields an empty list and
    ''' a successful response.
    ''' </summary>
    Private Function LerFuncionarios(ByVal caminhoArquivo As String) As RespostaOffline

        Me.m_cancelar = False
        Me.m_funcionariosArquivoUsb.Clear()

        Dim resposta As New RespostaOffline

        Dim arquivoUsuarios As String = caminhoArquivo + TrixZKUsb.NOME_ARQUIVO_USUARIOS
        If Not File.Exists(arquivoUsuarios) Then
            resposta.ErroComunicacao = True
            resposta.MensagemErro = Traducao._traducao.TraduzPalavra("Arquivo") + " " + TrixZKUsb.NOME_ARQUIVO_USUARIOS + " " + Traducao._traducao.TraduzPalavra("não encontrado")
            Return resposta
        End If

        Dim tamanhoArquivo As Integer
        Using fluxoArquivo As New FileStream(arquivoUsuarios, FileMode.OpenOrCreate, FileAccess.Read)
            tamanhoArquivo = Convert.ToInt32(fluxoArquivo.Length)
        End Using

        ' A length that is not a whole number of 72-byte records is rejected before any parsing.
        If tamanhoArquivo Mod TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO <> 0 Then
            resposta.ErroComunicacao = True
            resposta.MensagemErro = Traducao._traducao.TraduzPalavra("Arquivo inválido")
            Return resposta
        End If

        Dim vtDados As Byte() = File.ReadAllBytes(arquivoUsuarios)
        Dim quantidadeFuncionarios As Integer = tamanhoArquivo \ TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO

        For index As Integer = 0 To quantidadeFuncionarios - 1

            If Me.m_cancelar Then
                resposta.ComunicacaoCancelada = True
                Return resposta
            End If

            Dim funcionarioArquivo As Byte() = New Byte(TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO - 1) {}
            For indexByte As Integer = 0 To 71
                funcionarioArquivo(indexByte) = vtDados((index * TrixZKUsb.TAMANHO_BYTES_DADOS_USUARIO) + indexByte)
            Next

            Dim vtDadoBytePin As Byte() = New Byte(7) {}
            Dim vtDadoByteNome As Byte() = New Byte(23) {}
            Dim vtDadoByteHorarios As Byte() = New Byte(7) {}
            Dim vtDadoByteNumeroIdentificador As Byte() = New Byte(23) {}

            Dim novoUsuario As New Serializacao.UsuarioUsbSerializavel
            ' Pin, Privilegio and Grupo come from the deserializer, while the remaining fields are
            ' sliced at fixed offsets: 3–10 password, 11–34 name, 40–47 schedules, 48–71
            ' identifier. Those text fields keep any padding bytes.
            novoUsuario = CType(Serializacao.Desserializar(funcionarioArquivo, novoUsuario.GetType), Serializacao.UsuarioUsbSerializavel)

            Dim funcionario As New Funcionario
            funcionario.Pin = novoUsuario.Pin.ToString
            funcionario.Privilegio = CType(novoUsuario.Privilegio, TipoPrivilegio)
            funcionario.Grupo = novoUsuario.Grupo
            Array.Copy(funcionarioArquivo, 3, vtDadoBytePin, 0, vtDadoBytePin.Length)
            funcionario.Senha = System.Text.Encoding.Default.GetString(vtDadoBytePin)
            Array.Copy(funcionarioArquivo, 11, vtDadoByteNome, 0, vtDadoByteNome.Length)
            funcionario.Nome = System.Text.Encoding.Default.GetString(vtDadoByteNome)
            Array.Copy(funcionarioArquivo, 40, vtDadoByteHorarios, 0, vtDadoByteHorarios.Length)
            funcionario.Horarios = System.Text.Encoding.Default.GetString(vtDadoByteHorarios)
            Array.Copy(funcionarioArquivo, 48, vtDadoByteNumeroIdentificador, 0, vtDadoByteNumeroIdentificador.Length)
            ' The identifier is parsed as an integer and turned back into text, so "007" becomes
            ' "7"; non-numeric text throws out of the method.
            funcionario.NumeroIdentificador = Convert.ToInt32(System.Text.Encoding.Default.GetString(vtDadoByteNumeroIdentificador)).ToString

            funcionario.Cartao = 0
            ' Bytes 35–38 are read least significant first, since 16^(2k) equals 256^k: bytes
            ' 0x39, 0x30, 0, 0 give 57 + 48 × 256 = 12345.
            For indexCartao As Integer = 35 To 38
                funcionario.Cartao += Convert.ToInt32(funcionarioArquivo(indexCartao) * (Math.Pow(16, (2 * (indexCartao - 35)))))
            Next

            Me.m_funcionariosArquivoUsb.Add(funcionario)
        Next

        Return resposta
    End Function

    ''' <summary>
    ''' Picks the card number from the identifier or from the provisional number, depending on
    ''' tipoNumero; a Nothing provisional number gives 0.
    ''' </summary>
    Private Function BuscarNumeroCartao(ByVal numeroIdentificador As String, ByVal numeroProvisorio As String, ByVal tipoNumero As TiposNumero) As Integer
        If tipoNumero = TiposNumero.NIdentificador Then
            Return Convert.ToInt32(numeroIdentificador)
        Else
            If numeroProvisorio Is Nothing Then
                Return 0
            End If
            Return Convert.ToInt32(numeroProvisorio)
        End If
    End Function

    ''' <summary>
    ''' Fills the header fields, serializes them and copies the first six bytes to the start of the
    ''' packet; a packet longer than 65535 bytes makes Convert.ToUInt16 throw.
    ''' </summary>
    Private Sub PreencherCabecalhoArquivoTemplate(ByRef arquivoTemplate As Byte(), ByVal digital As Digital, ByVal numeroIdentificador As String)

        Dim template As New Serializacao.TemplateUsbSerializavel
        template.Tamanho = Convert.ToUInt16(arquivoTemplate.Length)
        template.Dedo = Convert.ToByte(digital.Dedo)
        template.Flag = Convert.ToByte(digital.Flag)
        template.Pin = Me.BuscarFuncionarioPin(numeroIdentificador)

        Array.Copy(Serializacao.Serializar(template), arquivoTemplate, TrixZKUsb.TAMANHO_BYTES_CABECALHO_TEMPLATE)
    End Sub

    ''' <summary>
    ''' Places the template right after the header; the template must be at most the packet length
    ''' minus 6.
    ''' </summary>
    Private Sub PreencherArquivoTemplate(ByRef arquivoTemplate As Byte(), ByVal template As Byte())
        Array.Copy(template, 0, arquivoTemplate, TAMANHO_BYTES_CABECALHO_TEMPLATE, template.Length)
    End Sub

    ''' <summary>
    ''' Returns the pin recorded in user.dat for an identifier found there, otherwise a pin reserved
    ''' for new identifiers; it depends on LerFuncionarios having filled the list first.
    ''' </summary>
    Private Function BuscarFuncionarioPin(ByVal numeroIdentificador As String) As UInt16

        Dim pin As UInt16 = 0

        Dim funcionario As Funcionario = Me.m_funcionariosArquivoUsb.Find(Function(x) x.NumeroIdentificador = numeroIdentificador)
        If funcionario Is Nothing Then
            If Me.m_pinsFuncionariosNovos.TryGetValue(numeroIdentificador, pin) Then
                Return pin
            End If
            ' An identifier not in user.dat takes the next pin after the users read from it. With
            ' 10 users, the first such identifier gives 11 and the next gives 12; a pin already in
            ' user.dat is skipped, and an identifier keeps its pin for later calls.
            Dim pinTexto As String
            Do
                Me.m_quantidadeFuncionariosNovosArquivoUsb += 1
                pin = Convert.ToUInt16(Me.m_funcionariosArquivoUsb.Count + Me.m_quantidadeFuncionariosNovosArquivoUsb)
                pinTexto = pin.ToString
            Loop While Me.m_funcionariosArquivoUsb.Exists(Function(x) x.Pin = pinTexto)
            Me.m_pinsFuncionariosNovos.Add(numeroIdentificador, pin)
        Else
            pin = Convert.ToUInt16(funcionario.Pin)
        End If

        Return pin
    End Function

    ''' <summary>
    ''' Round-trips the bytes through hex text and drops the last 20 hex digits, which is 10 bytes.
    ''' The result is sized with upper bound aux.Length \ 2, adding one zero byte: 600 bytes in give
    ''' 591 out, the first 590 unchanged and the last zero. Input shorter than 10 bytes makes
    ''' Substring throw.
    ''' </summary>
    Private Function ObterTemplate(ByVal dadosBase64 As Byte()) As Byte()

        Dim aux As String = BitConverter.ToString(dadosBase64).Replace("-", "")
        aux = aux.Substring(0, aux.Length - 20)

        Dim dadosConvertidosBinario(aux.Length \ 2) As Byte

        For index As Integer = 0 To aux.Length - 1 Step 2
            If Not Byte.TryParse(aux.Substring(index, 2), NumberStyles.HexNumber, Nothing, dadosConvertidosBinario(index \ 2)) Then
                dadosConvertidosBinario(index \ 2) = 0
            End If
        Next

        Return dadosConvertidosBinario
    End Function

    ''' <summary>
    ''' Totals the fingerprints of every employee; GravarDigitais multiplies this by 16 KiB to size
    ''' its buffer.
    ''' </summary>
    Private Function ObterQuantidadeDigitais(ByVal funcionarios As List(Of Funcionario)) As Integer
        Dim quantidade As Integer = 0
        For Each funcionario As Funcionario In funcionarios
            quantidade += funcionario.ListaDigitais.Count
        Next
        Return quantidade
    End Function

End Class
