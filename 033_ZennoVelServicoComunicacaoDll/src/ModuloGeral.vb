' Shared helpers for the communication library: a lazily created translation object,
' agent-instance settings read from app settings, batch splitting, text-file logging next to the
' executable, and a gateway reachability check. Both log writers retry up to ten times when the
' file is busy. GravarErro appends an entry and then calls LimitarTamanhoMaximoLog once
' Log-Erros.txt passes 1 MiB, which keeps only the newest entries. BuscarIdioma reads the object
' that CriarObjetoTraducao creates, so CriarObjetoTraducao must run first.
Imports System.Runtime.CompilerServices
Imports System.IO
Imports System.Configuration
Imports System.Data.Entity.Migrations
Imports System.Data.Entity.Migrations.Infrastructure
Imports System.Data.Entity.Infrastructure.Annotations
Imports System.Data.Entity.Migrations.Builders
Imports System.Text
Imports System.Net
Imports Galnelia.Traducao
Imports Galnelia.Comunicacao

Public Module ModuloGeral
    Public Const FORMATO_DATA As String = "dd/MM/yyyy"
    ''' <summary>
    ''' 1048576 bytes (1 MiB) is the size above which the oldest entries in Log-Erros.txt are
    ''' dropped.
    ''' </summary>
    Private Const TAMANHO_MAXIMO_LOG_ERROS = 1048576
    Private m_traducao As Galnelia.Traducao.Traducao

    Public ReadOnly Property CaminhoAplicacao As String
        Get
            ' The trailing backslash lets callers append file names such as "Log-Erros.txt"
            ' directly.
            Return My.Application.Info.DirectoryPath + "\"
        End Get
    End Property

    Public Function BuscarIdioma() As String
        ' m_traducao stays Nothing until CriarObjetoTraducao runs. Any language other than
        ' Brazilian Portuguese or English maps to "es".
        Select Case m_traducao.Idioma
            Case Idiomas.PortuguesBrasil
                Return "pt-BR"
            Case Idiomas.Ingles
                Return "en-US"
            Case Else
                Return "es"
        End Select
    End Function

    Public Function BuscarPortaInstancia() As String
        ' Port 810 is used when the PortaInstanciaAgente setting is missing or blank.
        Dim porta = "810"
        Dim portaInstancia = New GerenciarServico().ObterConfiguracaoAppSettings("PortaInstanciaAgente")

        If Not String.IsNullOrWhiteSpace(portaInstancia) Then
            porta = portaInstancia
        End If

        Return porta
    End Function

    Public Function BuscarNomeInstancia() As String
        Dim nomeInstancia = New GerenciarServico().ObterConfiguracaoAppSettings("NomeInstanciaAgente")

        If Not String.IsNullOrWhiteSpace(nomeInstancia) Then
            Return nomeInstancia
        End If

        Return String.Empty
    End Function

    Public Function CriarObjetoTraducao() As Galnelia.Traducao.Traducao
        'retorna para se já tiver sido criado
        If m_traducao IsNot Nothing Then
            Return m_traducao
        End If

        m_traducao = New Galnelia.Traducao.Traducao()
        m_traducao.CaminhoApp = CaminhoAplicacao
        m_traducao.LerArquivoIdioma()

        Return m_traducao
    End Function

    Public Function DividirListaParaEnvio(Of T)(lista As IEnumerable(Of T), divisaoPacotes As Integer) As List(Of List(Of T))
        Dim listaFinal As New List(Of List(Of T))

        ' With 10 items and packets of 4: 10 \ 4 = 2, so i runs from 0 to 2 and yields packets of
        ' 4, 4 and 2. With 8 items, i = 2 yields an empty packet, which the Count check drops. A
        ' packet size of zero throws DivideByZeroException.
        Dim quantidadeDeEnvios As Integer = lista.Count \ divisaoPacotes

        For i = 0 To quantidadeDeEnvios
            Dim pacote As List(Of T) = lista.Skip(i * divisaoPacotes).Take(divisaoPacotes).ToList

            If pacote.Count > 0 Then
                listaFinal.Add(pacote)
            End If
        Next

        Return listaFinal
    End Function

    Public Sub GravarErro(excecao As Exception)
        Dim mensagemErro As New StringBuilder
        ' This 30-dash line marks where an entry starts, and LimitarTamanhoMaximoLog cuts the file
        ' at these markers.
        mensagemErro.AppendLine(StrDup(30, "-"))
        mensagemErro.AppendLine(Now.ToString())
        mensagemErro.AppendLine(excecao.Message)

        If (Not excecao.InnerException Is Nothing) Then
            mensagemErro.AppendLine(excecao.InnerException.ToString())
        Else
            mensagemErro.AppendLine("")
        End If

        mensagemErro.AppendLine(excecao.Source)
        mensagemErro.AppendLine(excecao.StackTrace)

        Dim caminhoCompletoArquivoLog As String = CaminhoAplicacao + "Log-Erros.txt"

        ' Up to ten attempts, 500 ms apart, cover a log file that is briefly locked. If all of
        ' them fail, the entry is not written.
        For i = 1 To 10
            Try
                Using arquivo As StreamWriter = New StreamWriter(caminhoCompletoArquivoLog, True)
                    arquivo.WriteLine(mensagemErro)
                End Using

                Try
                    Dim infoNoArquivo As FileInfo = New FileInfo(caminhoCompletoArquivoLog)

                    ' Trimming runs after the write, so the entry just added is among the newest
                    ' ones that are kept.
                    If infoNoArquivo.Length > TAMANHO_MAXIMO_LOG_ERROS Then
                        LimitarTamanhoMaximoLog(CaminhoAplicacao)
                    End If
                Catch
                    ' The record is already written; trimming is tried again on the next call.
                End Try

                Exit For
            Catch ex As Exception
                Threading.Thread.Sleep(500)
            End Try
        Next
    End Sub

    Public Sub GravarLogConexao(mensagem As String)
        Dim mensagemLog As New StringBuilder
        mensagemLog.AppendLine(String.Format("{0}: {1}", Now, mensagem))

        'tenta várias vezes devido falhas após uma conexão perdida (estava gerando uma exceção de recurso em uso)
        For i = 1 To 10
            Try
                Using arquivo As StreamWriter = New StreamWriter(CaminhoAplicacao + "\Log-Conexao.txt", True)
                    arquivo.WriteLine(mensagemLog)
                End Using

                ' Leaves the loop after the first successful write; otherwise it waits 500 ms and
                ' retries, as GravarErro does.
                Exit For
            Catch ex As Exception
                Threading.Thread.Sleep(500)
            End Try
        Next
    End Sub

    Public Function BuscarNomeComputador() As String
        Return My.Computer.Name
    End Function

    Public Function BuscarVersaoServicoComunicacao() As String
        Return String.Format("{0}.{1}.{2}", My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
    End Function

    Public Function PossuiConexaoGateway() As Boolean
        Try
            Using cliente As New WebClient()
                ' Returns True only if a response stream opens. Any exception, including one
                ' caused by a missing CaminhoAPIGateway setting, gives False.
                Using stream As Stream = cliente.OpenRead(ConfigurationManager.AppSettings("CaminhoAPIGateway"))
                    Return True
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Copies the newest part of Log-Erros.txt into temp.txt, skipping whole entries from the start
    ''' until the remaining size is within the limit, then swaps the files.
    ''' </summary>
    Private Sub LimitarTamanhoMaximoLog(caminho As String)
        'Cria o arquivo de log temporário, onde os logs serão inseridos
        IO.File.Create(caminho + "temp.txt").Close()

        Using readerArquivoOriginal As StreamReader = New StreamReader(caminho + "Log-Erros.txt")
            Using writerArquivoTemp As StreamWriter = New StreamWriter(caminho + "temp.txt")

                Dim demarcadorLog As String = StrDup(30, "-")
                Dim linha As String = ""
                Dim tamanhoDoArquivo = (New FileInfo(caminho + "Log-Erros.txt")).Length

                'Inicializa "linha", caso o arquivo de log seja maior que o limite
                'Então os registros de erro mais antigos serão ignorados, para que o usuário sempre obtenha os erros mais recentes
                linha = readerArquivoOriginal.ReadLine()
                ' Each line counts as its characters plus a two-character CRLF ending, which
                ' tracks how much of the file is left after this point.
                tamanhoDoArquivo -= (linha.Length + 2)

                'Só inicia a análise a partir do primeiro demarcador log
                While (tamanhoDoArquivo > TAMANHO_MAXIMO_LOG_ERROS)
                    Do
                        linha = readerArquivoOriginal.ReadLine()
                        tamanhoDoArquivo -= (linha.Length + 2)
                    Loop While (linha <> demarcadorLog)
                End While

                'Escreve os logs ao arquivo temporário
                writerArquivoTemp.WriteLine(StrDup(30, "-"))

                While Not readerArquivoOriginal.EndOfStream
                    writerArquivoTemp.WriteLine(readerArquivoOriginal.ReadLine())
                End While

            End Using
        End Using


        ' The original is replaced only after both streams have closed, so neither file is still
        ' open.
        IO.File.Delete(caminho + "Log-Erros.txt")
        IO.File.Move(caminho + "temp.txt", caminho + "Log-Erros.txt")
    End Sub
End Module
