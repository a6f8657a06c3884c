''' <summary>
''' The schema of GalneliaWelsaVio.sdf, brought up to date when the program starts (frmSPLASH).
''' </summary>
Public Class BancoDeDados

    ''' <summary>
    ''' One CREATE TABLE a table the screens read and write; one that exists already is left as it is.
    ''' </summary>
    Private Const SCRIPT_TABELAS As String =
        "CREATE TABLE equipamentos (id int IDENTITY(1,1) PRIMARY KEY, nome nvarchar(100) NOT NULL, modelo tinyint NOT NULL, tipo_comunicacao tinyint NOT NULL, " &
        "ip nvarchar(100) NOT NULL, porta int NOT NULL, data_verao_inicio datetime NULL, data_verao_fim datetime NULL, configs ntext NULL)" & vbCrLf & "GO" & vbCrLf &
        "CREATE TABLE empregadores (id int IDENTITY(1,1) PRIMARY KEY, equipamento_id int NOT NULL, razao_social nvarchar(150) NOT NULL, localizacao nvarchar(100) NOT NULL, " &
        "usa_cpf bit NOT NULL, cnpj_cpf nvarchar(14) NOT NULL, cei nvarchar(12) NULL)" & vbCrLf & "GO" & vbCrLf &
        "CREATE TABLE colaboradores (pis nvarchar(12) PRIMARY KEY, nome nvarchar(52) NOT NULL, n_identificador nvarchar(20) NULL, verificar_digital bit NOT NULL, " &
        "excluido bit NOT NULL)" & vbCrLf & "GO" & vbCrLf &
        "CREATE TABLE equips_colaboradores_envios (equipamento_id int NOT NULL, pis nvarchar(12) NOT NULL, data_envio datetime NOT NULL)"

    ''' <summary>
    ''' Creates the file when it is missing (one already there is only reported by the library), then the tables; throws
    ''' when the database still cannot be read.
    ''' </summary>
    Public Sub AtualizaBancoDeDados()
        Dim bd = Banco.CriarArquivoDatabase()
        bd.ExecutaScript("CREATE DATABASE GalneliaWelsaVio", "GalneliaWelsaVio")
        bd.ExecutaScript(SCRIPT_TABELAS, "GalneliaWelsaVio")
        bd.TemRegistros("select id from equipamentos", 1)
    End Sub

End Class
