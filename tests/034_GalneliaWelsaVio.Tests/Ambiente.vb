Imports Galnelia.DBA
Imports Garvedex8x

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: GalneliaWelsaVio.sdf beside them (the SQL CE stand-in), made anew by the splash's update once a
''' run and emptied before each test, and the Garvedex 8x clock stand-in on 127.0.0.1, its state in a folder of the test.
''' </summary>
Public MustInherit Class Ambiente
    Implements IDisposable

    Public Shared ReadOnly Porta As Integer = New Random().Next(40000, 43000)
    ''' <summary>
    ''' Where Banco puts it: the base directory (which xunit gives without its final separator) and the file's name.
    ''' </summary>
    Public Shared ReadOnly ArquivoBanco As String = AppDomain.CurrentDomain.BaseDirectory & "GalneliaWelsaVio.sdf"
    Private Shared s_arquivoCriado As Boolean

    Protected ReadOnly Pasta As String = Path.Combine(Path.GetTempPath(), "welsavio-" & Guid.NewGuid().ToString("N"))

    Shared Sub New()
        If File.Exists(ArquivoBanco) Then File.Delete(ArquivoBanco)
        Dim bd As New BancoDeDados()
        bd.AtualizaBancoDeDados()
        s_arquivoCriado = File.Exists(ArquivoBanco)
        Servidor.Ouvir(Porta)
    End Sub

    Protected Sub New()
        Assert.True(s_arquivoCriado)
        Environment.SetEnvironmentVariable("GARVEDEX8X_DIR", Path.Combine(Pasta, "relogios"))
        Directory.CreateDirectory(Pasta)
        Dim bd = Banco
        For Each tabela In {"equips_colaboradores_envios", "empregadores", "colaboradores", "equipamentos"}
            bd.Inicia_Delete(tabela)
            bd.Atualiza()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Pasta, True)
    End Sub

    Protected Shared ReadOnly Property Banco As IDBConnection
        Get
            Return New clsSQLCE("Data Source=" & ArquivoBanco)
        End Get
    End Property

    Protected Shared ReadOnly Property Relogio As Terminal
        Get
            Return New Terminal("127.0.0.1_" & Porta)
        End Get
    End Property

    ''' <summary>
    ''' A clock saved as the equipment form saves it, at the stand-in's address.
    ''' </summary>
    Protected Shared Function NovoEquipamento(Optional nome As String = "Portaria", Optional modelo As Comunicacao8x.ModeloEquipamento = Comunicacao8x.ModeloEquipamento.Prisma) As Equipamento
        Dim equipamento As New Equipamento With {.Nome = nome, .Modelo = modelo, .Ip = "127.0.0.1", .Porta = Porta}
        equipamento.Configuracao.DesativarICMP = True
        Assert.Equal(EquipamentosRepositorio.ResultadoGravacaoEquipamento.OK, New EquipamentosRepositorio().Salvar(equipamento))
        Return New EquipamentosRepositorio().Listar().Single(Function(x) x.Nome = nome)
    End Function

End Class
