Imports Galnelia.DBA
Imports Galnelia.ControlsNet
Imports System.IO
Imports System.Windows.Forms
Imports System.Security.Permissions
Imports System.Text

Public Class Aplicacao

    ''' <summary>
    ''' Equipment code; CriarObjetoComunicacao pads it to five digits to name the equipment's
    ''' configuration file.
    ''' </summary>
    Public Property CodigoEquipamento() As Integer

    Public Property EhLinhaZk() As Boolean

    ''' <summary>
    ''' Joined to file names with no separator added, so it must end with a path separator; its
    ''' parent folder holds bc_config.ini and psec.dat.
    ''' </summary>
    Public Property CaminhoAplicacao() As String

    ''' <summary>
    ''' When any of the three automatic flags is set, the run counts as unattended and
    ''' ExibirMensagem writes to the log instead of showing a dialog.
    ''' </summary>
    Public Property DataHoraAutomatico() As Boolean

    Public Property FuncionariosAutomatico() As Boolean

    Public Property BatidasAutomatico() As Boolean

    Public Property CaminhoArquivoUsb() As String


    ''' <summary>
    ''' The configuration path is set before LerConfiguracoesDoArquivo runs, which reads from it.
    ''' For example, code 7 with path C:\App\ gives C:\App\00007.cfg.
    ''' </summary>
    Public Function CriarObjetoComunicacao() As TrixZK
        Dim zk As New TrixZK
        zk.CodigoEquipamento = CodigoEquipamento
        zk.EhLinhaZk = EhLinhaZk
        zk.CaminhoArquivoConfiguracao = CaminhoAplicacao & CodigoEquipamento.ToString("00000") & ".cfg"
        zk.LerConfiguracoesDoArquivo()
        Return zk
    End Function

    ''' <summary>
    ''' Each group of three characters is read as a number, 43 is subtracted and the result becomes
    ''' one character, so "108" gives 65 and then Chr(65). A trailing group shorter than three
    ''' characters is dropped, and a non-numeric group makes CInt throw.
    ''' </summary>
    Private Function DecodificarLinhaArquivoBanco(ByVal linha As String) As String
        Dim caracter As String, valor As String

        DecodificarLinhaArquivoBanco = String.Empty
        While Not (Len(linha) < 3)
            caracter = Mid(linha, 1, 3)
            valor = (CInt(caracter) - 43).ToString
            DecodificarLinhaArquivoBanco &= Chr(CInt(valor))
            linha = Mid(linha, 4)
        End While

    End Function

    ''' <summary>
    ''' Without bc_config.ini in the parent folder, it falls back to the Access file psec.dat.
    ''' Otherwise it reads key:value lines, where a later line for the same key overwrites an
    ''' earlier one, and builds the matching connection.
    ''' </summary>
    Public Function CriarConexaoBanco() As IDBConnection
        Dim arquivoBanco As String = Me.CaminhoAplicacao & "..\"

        If Not File.Exists(arquivoBanco & "bc_config.ini") Then
            Return New clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & arquivoBanco & "psec.dat;")
        End If

        Dim SERVIDOR As String = String.Empty
        Dim CONEXAO As String = String.Empty
        Dim NOME_BANCOS As String = "PontoGalnelia4"
        Dim SINCRONIZAR_CRIPTOGRAFADO As String
        Dim provedor As Boolean
        Dim tipoDeBanco As TipoBancoDeDados

        Using dadosArquivo As New StreamReader(arquivoBanco & "bc_config.ini")
            While Not dadosArquivo.EndOfStream

                SINCRONIZAR_CRIPTOGRAFADO = dadosArquivo.ReadLine
                ' The Trim check ensures a first character exists for the '#' test, but a '#'
                ' preceded by spaces is not treated as a comment. Values are everything after the
                ' first colon, or the whole line when there is none, because IndexOf then gives
                ' -1.
                If SINCRONIZAR_CRIPTOGRAFADO.Trim <> String.Empty AndAlso SINCRONIZAR_CRIPTOGRAFADO.Substring(0, 1) <> "#" Then
                    ' Keys are matched case-insensitively through ToUpper. A TIPO_BANCO value
                    ' other than the three listed leaves tipoDeBanco unchanged.
                    If SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("TIPO_BANCO") Then
                        If SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).ToUpper.Trim = "ACCESS" Then
                            tipoDeBanco = TipoBancoDeDados.Access
                        ElseIf SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).ToUpper.Trim = "SQL SERVER" Then
                            tipoDeBanco = TipoBancoDeDados.SqlServer
                        ElseIf SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).ToUpper.Trim = "ORACLE" Then
                            tipoDeBanco = TipoBancoDeDados.Oracle
                        End If

                    ElseIf SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("SERVIDOR-X") Then
                        ' The -X keys are tested before their plain forms because
                        ' StartsWith("SERVIDOR") also matches a SERVIDOR-X line; only their values
                        ' go through DecodificarLinhaArquivoBanco.
                        SERVIDOR = DecodificarLinhaArquivoBanco(SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).Trim)
                    ElseIf SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("SERVIDOR") Then
                        SERVIDOR = SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).Trim
                    ElseIf SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("CONEXAO-X") Then
                        CONEXAO = DecodificarLinhaArquivoBanco(SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).Trim)
                    ElseIf SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("CONEXAO") Then
                        CONEXAO = SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).Trim
                    ElseIf SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("NOME_BANCOS") Then
                        NOME_BANCOS = SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).Trim
                    ElseIf SINCRONIZAR_CRIPTOGRAFADO.ToUpper.StartsWith("PROVEDOR") Then
                        ' Only the value MICROSOFT sets provedor, and it is read only in the
                        ' Oracle case.
                        If SINCRONIZAR_CRIPTOGRAFADO.Substring(SINCRONIZAR_CRIPTOGRAFADO.IndexOf(":"c) + 1).ToUpper.Trim = "MICROSOFT" Then provedor = True
                    End If
                End If
            End While
        End Using

        ' SERVIDOR, NOME_BANCOS and CONEXAO are concatenated as they are, so CONEXAO carries the
        ' remaining semicolon-separated settings. NOME_BANCOS keeps PontoGalnelia4 when absent and
        ' is used only for SQL Server.
        Select Case tipoDeBanco
            Case TipoBancoDeDados.Access
                Return New clsACCESS("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & arquivoBanco & "psec.dat;")
            Case TipoBancoDeDados.SqlServer
                Return New clsSQLSERVER("Data Source=" & SERVIDOR & ";Initial Catalog=" & NOME_BANCOS & ";" & CONEXAO)
            Case TipoBancoDeDados.Oracle
                If provedor = True Then
                    Return New clsMS_ORACLE("Data Source=" & SERVIDOR & ";Unicode=True;" & CONEXAO)
                Else
                    Return New clsORACLE("Data Source=" & SERVIDOR & ";" & CONEXAO)
                End If
        End Select

        ' Reached when tipoDeBanco matches none of the three cases, so callers must handle
        ' Nothing.
        Return Nothing
    End Function

    ''' <summary>
    ''' Unattended runs log the text, because a modal MsgBox would wait for a click; estilo is then
    ''' ignored.
    ''' </summary>
    Public Sub ExibirMensagem(ByVal mensagem As String, ByVal estilo As MsgBoxStyle)
        If Me.ExecutandoViaGerenciadorDeTarefas Then
            GravarLog(mensagem)
        Else
            MsgBox(mensagem, estilo)
        End If
    End Sub

    Public Function ExecutandoViaGerenciadorDeTarefas() As Boolean
        Return (DataHoraAutomatico OrElse FuncionariosAutomatico OrElse BatidasAutomatico)
    End Function

    ''' <summary>
    ''' Appends one timestamped line to Log-TrixZK.txt in the startup folder. Any write failure is
    ''' swallowed, so logging never throws to the caller.
    ''' </summary>
    Public Shared Sub GravarLog(ByVal log As String)

        Try
            Using wStream As New StreamWriter(Application.StartupPath & "\Log-TrixZK.txt", True)
                wStream.WriteLine("{0} - {1}", Now.ToString("dd/MM/yyyy HH:mm:ss"), log)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Appends a block to Log-Erros.txt: a 30-dash separator, the time, the message, the inner
    ''' exception or a blank line, the source and the stack trace. Write failures are swallowed.
    ''' </summary>
    Public Shared Sub GravarErro(ByVal excecao As Exception)
        Dim mensagem As New StringBuilder

        mensagem.AppendLine(StrDup(30, "-"))
        mensagem.AppendLine(Now.ToString)
        mensagem.AppendLine(excecao.Message)
        If excecao.InnerException Is Nothing Then
            mensagem.AppendLine()
        Else
            mensagem.AppendLine(excecao.InnerException.ToString)
        End If
        mensagem.AppendLine(excecao.Source)
        mensagem.AppendLine(excecao.StackTrace)

        Try
            Using wStream As New StreamWriter(Application.StartupPath & "\Log-Erros.txt", True)
                wStream.WriteLine(mensagem)
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' 34 is taken off the height only when the parent's immediate base type is Form. Integer
    ''' division then centres the child: a parent of 400x300 and a child of 100x50 give x = 200 - 50
    ''' = 150 and y = 266\2 - 25 = 108. Errors setting Location are ignored.
    ''' </summary>
    Public Shared Sub CentralizarObjeto(ByVal controleFilho As Control, ByVal controlePai As Control)
        Dim heightAntigo As Integer = controlePai.Height
        If controlePai.[GetType]().BaseType Is GetType(Form) Then
            heightAntigo -= 34
        End If

        Try
            controleFilho.Location = New Drawing.Point((controlePai.Width \ 2) - (controleFilho.Width \ 2), (heightAntigo \ 2) - (controleFilho.Height \ 2))
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lists only removable drives, with the root path as value and "label (E:)" as text, using
    ''' Disco removível when the label is empty. A drive whose properties throw is logged and
    ''' skipped, and the first entry is selected when any exist.
    ''' </summary>
    Public Shared Sub EncherComboDrives(ByRef combo As secCOMBOBOX)
        Dim dtb As New DataTable()
        dtb.Columns.Add("caminho", GetType(String))
        dtb.Columns.Add("descricao", GetType(String))

        Dim drives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
        Dim i As Integer = 0
        While (i < drives.Length)
            Dim drive As System.IO.DriveInfo = drives(i)

            Try
                If (drive.DriveType = System.IO.DriveType.Removable) Then
                    Dim caminho As String = drive.Name
                    Dim letra As String = caminho.Substring(0, 1)
                    Dim descricao As String = [String].Format("{0} ({1}:)", If(String.IsNullOrEmpty(drive.VolumeLabel), "Disco removível", drive.VolumeLabel), letra)
                    dtb.Rows.Add(New Object() {caminho, descricao})
                End If
            Catch ex As Exception
                GravarErro(ex)
            End Try

            i += 1
        End While

        combo.DataSource = dtb
        combo.DisplayMember = "descricao"
        combo.ValueMember = "caminho"
        If combo.Items.Count > 0 Then
            combo.SelectedIndex = 0
        End If
    End Sub

#Region "Singleton"
    ''' <summary>
    ''' Every caller of RetornarSessao gets this one instance, created on the first call, and so
    ''' sees the same property values. The private constructor makes RetornarSessao the only way to
    ''' obtain it.
    ''' </summary>
    Private Shared _singleton As Aplicacao

    Public Shared Function RetornarSessao() As Aplicacao
        If _singleton Is Nothing Then
            _singleton = New Aplicacao
        End If
        Return _singleton

    End Function

    Private Sub New()
    End Sub
#End Region
End Class
