''' <summary>
''' Builds one shared session for the process and parses the command line into the requested
''' operation. The session is created lazily by the first ObterSessao call, which also loads the
''' language file and the database connection settings from conexao_db.ini in the application
''' folder. That same call reads the arguments: argument 0 picks the operation and argument 1 is the
''' identifier. The read-only properties only return meaningful values after ObterSessao has run
''' once.
''' </summary>
Public Class Aplicacao

    Private Shared m_sessao As Galnelia.Comum.Sessao
    Private Shared m_equipamentoIp As String
    Private Shared m_tipoOperacao As TipoOperacao
    Private Shared m_numeroIdentificador As String
    Private Shared m_dedo As Galnelia.Comum.TiposDeDedos

    Public Enum TipoOperacao As Byte
        Capturar = 0
        Atualizar = 1
        Apagar = 2
        Receber = 3
    End Enum

    Public Shared ReadOnly Property ObterIpEquipamento As String
        Get
            Return m_equipamentoIp
        End Get
    End Property

    Public Shared ReadOnly Property ObterTipoOperacao As TipoOperacao
        Get
            Return m_tipoOperacao
        End Get
    End Property

    Public Shared ReadOnly Property ObterNumeroIdentificador As String
        Get
            Return m_numeroIdentificador
        End Get
    End Property

    Public Shared ReadOnly Property ObterDedo As Galnelia.Comum.TiposDeDedos
        Get
            Return m_dedo
        End Get
    End Property

    Public Shared Function ObterSessao() As Galnelia.Comum.Sessao
        ' Initialises only on the first call. Later calls reuse the same session, so the arguments
        ' are parsed once.
        If m_sessao Is Nothing Then IniciarSessao()
        Return m_sessao
    End Function

    Private Shared Sub IniciarSessao()

        m_sessao = New Galnelia.Comum.Sessao()
        ' The trailing backslash lets file names be appended directly, as with the ini file below.
        m_sessao.CaminhoApp = My.Application.Info.DirectoryPath & "\"
        m_sessao.LerArquivoIdioma()

        Dim conexao As New Galnelia.Comum.ConexaoBancoDeDados(m_sessao)
        Dim configBDMaster As Galnelia.Comum.ConexaoBancoDeDados.stuCONFIG_BANCO = conexao.CarregaArquivo(m_sessao.CaminhoApp & "conexao_db.ini")
        m_sessao.TipoBancoDeDados = configBDMaster.TipoBancoDados
        m_sessao.ConexaoBancoDeDados = conexao.RetornaStringConexao(configBDMaster, False)

        ' The session user is always given ID 1.
        m_sessao.DadosUsuario = New Galnelia.Comum.Usuarios.stuUSUARIOS() With {
            .ID = 1
        }

        ' A first argument matching no case leaves m_tipoOperacao at its default, Capturar (0).
        Select Case My.Application.CommandLineArgs(0)
            Case "capturar"
                m_tipoOperacao = TipoOperacao.Capturar
                ' For "capturar 123 3", the finger becomes enum value 3, and the equipment IP
                ' stays Nothing without a fourth argument.
                m_dedo = CType(CInt(My.Application.CommandLineArgs(2)), Galnelia.Comum.TiposDeDedos)
                If My.Application.CommandLineArgs.Count > 3 Then
                    m_equipamentoIp = My.Application.CommandLineArgs(3)
                End If

            Case "atualizar"
                m_tipoOperacao = TipoOperacao.Atualizar

            Case "apagar"
                m_tipoOperacao = TipoOperacao.Apagar

            Case "receber"
                m_tipoOperacao = TipoOperacao.Receber
        End Select

        m_numeroIdentificador = My.Application.CommandLineArgs(1)

    End Sub

End Class
