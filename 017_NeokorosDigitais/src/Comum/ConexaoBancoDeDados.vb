Namespace Global.Galnelia.Comum

    ''' <summary>
    ''' Reads a database settings file of "key: value" lines, as 011's CarregaArquivo reads bc_config.ini (tipo_banco,
    ''' servidor, usuario, senha; "#" starts a comment line), with the database named by nome_bancos as 016's BancoDeDados
    ''' reads it (PontoGalnelia4 when absent), and builds the connection string as 011's RetornaStringConexao does.
    ''' </summary>
    Public Class ConexaoBancoDeDados

        ''' <summary>
        ''' ADONet is 0, so a stuCONFIG_BANCO that is never assigned a type is ADONet.
        ''' CarregaArquivo never produces NativeOracle10; only a type set on the session elsewhere
        ''' reaches it.
        ''' </summary>
        Public Enum TiposBancoDeDados As Byte
            ADONet = 0
            SQLServer = 1
            Oracle_UsingMS = 2
            NativeOracle10 = 3
        End Enum

        Public Structure stuCONFIG_BANCO
            Public TipoBancoDados As TiposBancoDeDados
            Public NomeServidor As String
            Public Usuario As String
            Public Senha As String
            Public NomeBanco As String
        End Structure

        Private ReadOnly m_sessao As Sessao

        Public Sub New(ByVal sessao As Sessao)
            m_sessao = sessao
        End Sub

        ''' <summary>Without the file the type stays ADONet (Access).</summary>
        Public Function CarregaArquivo(ByVal arquivo As String) As stuCONFIG_BANCO
            ' NomeBanco gets its default before any line is read, so it holds PontoGalnelia4 even
            ' with no file or no nome_bancos line. The server, user and password stay Nothing
            ' until their keys appear.
            Dim dados As New stuCONFIG_BANCO With {.NomeBanco = "PontoGalnelia4"}
            If Not IO.File.Exists(arquivo) Then Return dados

            For Each linha As String In IO.File.ReadAllLines(arquivo)
                ' The split is at the first colon only, so "senha: a:b" gives the value "a:b". A
                ' key that appears twice keeps the value from its last line.
                If linha.Length = 0 OrElse linha.StartsWith("#") OrElse Not linha.Contains(":") Then Continue For
                Dim valor As String = linha.Substring(linha.IndexOf(":"c) + 1).Trim
                ' The key is trimmed and lowercased, so "Servidor : X" matches servidor. Keys that
                ' match no case are ignored.
                Select Case linha.Substring(0, linha.IndexOf(":"c)).Trim.ToLower
                    Case "tipo_banco"
                        ' An unrecognized value leaves the earlier type in place.
                        Select Case valor.ToLower
                            Case "access" : dados.TipoBancoDados = TiposBancoDeDados.ADONet
                            Case "sql server" : dados.TipoBancoDados = TiposBancoDeDados.SQLServer
                            Case "oracle" : dados.TipoBancoDados = TiposBancoDeDados.Oracle_UsingMS
                        End Select
                    ' Only the server name is lowercased; the user, password and database name are
                    ' kept exactly as written.
                    Case "servidor" : dados.NomeServidor = valor.ToLower
                    Case "usuario" : dados.Usuario = valor
                    Case "senha" : dados.Senha = valor
                    Case "nome_bancos" : dados.NomeBanco = valor
                End Select
            Next

            Return dados
        End Function

        ''' <summary>
        ''' semBancoDefinido only affects SQL Server, where it omits Initial Catalog. Oracle never
        ''' gets a catalog.
        ''' </summary>
        Public Function RetornaStringConexao(ByVal dados As stuCONFIG_BANCO, Optional ByVal semBancoDefinido As Boolean = False) As String
            If dados.TipoBancoDados = TiposBancoDeDados.ADONet Then
                ' CaminhoApp is joined with no separator added, so with CaminhoApp "X\bin\" the
                ' file is X\bin\..\psec.dat, which is psec.dat in X. None of the dados fields are
                ' used on this path.
                Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & m_sessao.CaminhoApp & "..\psec.dat;Persist Security Info=False"
            End If

            ' For example, SQL Server with servidor "srv", usuario "u", senha "p" and the default
            ' name gives "Data Source=srv;User ID=u;Password=p;Initial Catalog=PontoGalnelia4". A
            ' field left as Nothing leaves nothing after its "=".
            Dim texto As New Text.StringBuilder("Data Source=" & dados.NomeServidor)
            texto.Append(";User ID=" & dados.Usuario)
            texto.Append(";Password=" & dados.Senha)
            If dados.TipoBancoDados = TiposBancoDeDados.SQLServer AndAlso Not semBancoDefinido Then
                texto.Append(";Initial Catalog=" & dados.NomeBanco)
            End If
            Return texto.ToString
        End Function

    End Class

    Public Module modPUBLICO

        ''' <summary>The 012 connection of the session's database type.</summary>
        Public Function Cria_Database(ByVal sessao As Sessao) As Galnelia.DBA.IDBConnection
            ' The choice follows the session's TipoBancoDeDados and ConexaoBancoDeDados, not a
            ' stuCONFIG_BANCO, so both must be set on the session first. ADONet and any value not
            ' listed fall to clsACCESS.
            Select Case sessao.TipoBancoDeDados
                Case ConexaoBancoDeDados.TiposBancoDeDados.SQLServer
                    Return New Galnelia.DBA.clsSQLSERVER(sessao.ConexaoBancoDeDados)
                Case ConexaoBancoDeDados.TiposBancoDeDados.Oracle_UsingMS
                    Return New Galnelia.DBA.clsMS_ORACLE(sessao.ConexaoBancoDeDados)
                Case ConexaoBancoDeDados.TiposBancoDeDados.NativeOracle10
                    Return New Galnelia.DBA.clsORACLE(sessao.ConexaoBancoDeDados)
                Case Else
                    Return New Galnelia.DBA.clsACCESS(sessao.ConexaoBancoDeDados)
            End Select
        End Function

    End Module

    Public Class Consultas

        Private ReadOnly m_sessao As Sessao

        Public Sub New(ByVal sessao As Sessao)
            m_sessao = sessao
        End Sub

        Public Function RetornaTabela(ByVal sql As String, ByVal topRegs As Integer, ByVal sinalMaisNumero As Boolean) As DataTable
            ' Each call builds a new connection. The arguments are passed with sinalMaisNumero
            ' before topRegs, the reverse of this method's own order.
            Return modPUBLICO.Cria_Database(m_sessao).RetornaTabela(sql, sinalMaisNumero, topRegs)
        End Function

    End Class

    Public Class PessoasDigitais

        ''' <summary>
        ''' One fingerprint of a person; IncluirDigital writes each field to the pessoas_digitais
        ''' column of the same meaning.
        ''' </summary>
        Public Structure stuDIGITAL
            Public PessoaID As Integer
            Public Dedo As TiposDeDedos
            Public MatriculaDigital As String
            Public TemplateCodigo As String
            Public Master As Boolean
            Public Panico As Boolean
            Public Template As Byte()
            Public TipoBiometria As ScannersDigitais.TiposBiometrias
            Public TemplateQualidade As Integer
        End Structure

        Private ReadOnly m_sessao As Sessao

        Public Sub New(ByVal sessao As Sessao)
            m_sessao = sessao
        End Sub

        ''' <summary>One row of pessoas_digitais, through 012's insert (the template goes as a parameter).</summary>
        Public Sub IncluirDigital(ByVal digital As stuDIGITAL)
            ' A fresh connection is made for each insert. Inicia_Insert must come first to name
            ' the table, and Atualiza must come last to run the insert built from the Insere_Campo
            ' calls.
            Dim db As Galnelia.DBA.IDBConnection = modPUBLICO.Cria_Database(m_sessao)
            db.Inicia_Insert("pessoas_digitais")
            db.Insere_Campo("pessoa_id", digital.PessoaID, Galnelia.DBA.TiposCampos.Inteiro)
            ' The enum is stored as its number, for example IndicadorDireito as 1 and
            ' Topdata_Bio1000 as 5 further down.
            db.Insere_Campo("dedo", CShort(digital.Dedo), Galnelia.DBA.TiposCampos.Inteiro)
            db.Insere_Campo("matricula_digital", digital.MatriculaDigital, Galnelia.DBA.TiposCampos.Texto)
            db.Insere_Campo("template_codigo", digital.TemplateCodigo, Galnelia.DBA.TiposCampos.Texto)
            ' Master and Panico are written as Sim_Nao fields rather than as numbers.
            db.Insere_Campo("master", digital.Master, Galnelia.DBA.TiposCampos.Sim_Nao)
            db.Insere_Campo("panico", digital.Panico, Galnelia.DBA.TiposCampos.Sim_Nao)
            ' The template bytes go as a Binario field; TemplateQualidade is stored as a plain
            ' integer after them.
            db.Insere_Campo("template", digital.Template, Galnelia.DBA.TiposCampos.Binario)
            db.Insere_Campo("tipo_biometria", CShort(digital.TipoBiometria), Galnelia.DBA.TiposCampos.Inteiro)
            db.Insere_Campo("template_qualidade", digital.TemplateQualidade, Galnelia.DBA.TiposCampos.Inteiro)
            db.Atualiza()
        End Sub

    End Class

End Namespace
