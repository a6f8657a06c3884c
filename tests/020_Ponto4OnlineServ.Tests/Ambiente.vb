Imports System.IO

''' <summary>
''' The Ponto4 database as the programs find it: the SQL Server stand-in (ServidorSql of 012's tests) and
''' bc_config.ini one level above the test folder (bin/Debug), with IPServidor pointing at 127.0.0.1.
''' Shared by the tests of 020, 007, 018 and 023.
''' </summary>
Public NotInheritable Class Ambiente
    Implements IDisposable

    Public Shared ReadOnly Pasta As String = AppDomain.CurrentDomain.BaseDirectory
    Public ReadOnly Servidor As New ServidorSql()

    Public Sub New()
        File.WriteAllLines(Path.Combine(Pasta, "..", "bc_config.ini"), {"TIPO_BANCO: SQL SERVER", "SERVIDOR: 127.0.0.1," & Servidor.Porta,
                                                                        "CONEXAO: User ID=sa;Password=galnelia", "NOME_BANCOS: PontoGalnelia4"})
        Executar("INSERT INTO configs (nome, valor) VALUES ('IPServidor', '127.0.0.1')")
    End Sub

    ''' <summary>Runs SQL on PontoGalnelia4 and gives the first value it selects, if any.</summary>
    Public Function Executar(sql As String) As Object
        Using conexao As New Data.SqlClient.SqlConnection(Servidor.Conexao()), comando As New Data.SqlClient.SqlCommand(sql, conexao)
            conexao.Open()
            Return comando.ExecuteScalar()
        End Using
    End Function

    ''' <summary>Pumps the window messages until the condition holds or the seconds run out.</summary>
    Public Shared Function Esperar(condicao As Func(Of Boolean), Optional segundos As Integer = 20) As Boolean
        Dim fim = Date.Now.AddSeconds(segundos)
        Do Until condicao() OrElse Date.Now > fim
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return condicao()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Servidor.Dispose()
    End Sub
End Class

<CollectionDefinition("ponto4")>
Public Class ColecaoPonto4
    Implements ICollectionFixture(Of Ambiente)
End Class
