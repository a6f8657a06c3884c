Imports System.Windows.Media

''' <summary>
''' The viewer's model as its window runs it: it opens the channel to the online server (Ponto4Online's Online), a
''' manual release goes to the server and comes back as an access, shown through the equipment and department filters.
''' </summary>
<Collection("ponto4")>
Public Class VisualizadorTests
    ''' <summary>
    ''' This is shared because xUnit builds a new instance for each test. The constructor returns
    ''' early once the server exists, so the rows are inserted and the server is started only once
    ''' for the class.
    ''' </summary>
    Private Shared s_online As Ponto4Online.Online

    Public Sub New(ambiente As Ambiente)
        If s_online IsNot Nothing Then Exit Sub
        ' Two departments, two pieces of equipment and two employees: the tests expect ANA
        ' (identifier 42, sheet 7) under Producao and BIA (43) under Vendas. The config row allows
        ' accesses through the viewer.
        ambiente.Executar("INSERT INTO departamentos (descricao) VALUES ('Producao'); INSERT INTO departamentos (descricao) VALUES ('Vendas');" &
                          "INSERT INTO equipamentos (codigo, descricao) VALUES (1, 'Portaria'); INSERT INTO equipamentos (codigo, descricao) VALUES (2, 'Garagem');" &
                          "INSERT INTO funcionarios (nome, n_identificador, n_pis, n_folha, departamento_id) VALUES ('ANA', '42', '12345678900', '7', 1);" &
                          "INSERT INTO funcionarios (nome, n_identificador, n_pis, n_folha, departamento_id) VALUES ('BIA', '43', '23456789013', '8', 2);" &
                          "INSERT INTO configs (nome, valor) VALUES ('PermitirAcessosViaVisualizador', '1')")
        ' The online server runs on Ambiente's folder and stays up for every test of the class.
        s_online = New Ponto4Online.Online(Ambiente.Pasta)
        s_online.Iniciar()
    End Sub

    Private Shared Function Abrir() As VisualizadorDeAcessos
        Dim visualizador As New VisualizadorDeAcessos()
        ' Each test opens its own viewer with its own channel to the shared server.
        visualizador.AbrirCanalComunicacaoOnline()
        Return visualizador
    End Function

    ''' <summary>Releases the identifier at equipment 1 and waits until the access is shown: with its employee, when given; otherwise its refusal ("Liberado" shows before the department filter replaces it).</summary>
    Private Shared Sub Liberar(visualizador As VisualizadorDeAcessos, identificador As String, Optional comFuncionario As Boolean = False)
        ' Both fields are cleared first so the wait below can tell the new access apart from what
        ' the previous release left shown.
        visualizador.MensagemAcesso = "" : visualizador.Departamento = ""
        visualizador.SolicitarAcesso(identificador)
        Assert.True(Ambiente.Esperar(Function() If(comFuncionario, visualizador.Departamento <> "", visualizador.MensagemAcesso <> "" AndAlso visualizador.MensagemAcesso <> "Liberado")))
    End Sub

    <Fact>
    Public Sub LiberacaoManual_VoltaComoAcessoComOsDadosDoFuncionario_OuNegada()
        Dim visualizador = Abrir()
        ' Equipment is listed as "code - description", in the order inserted.
        Assert.Equal({"1 - Portaria", "2 - Garagem"}, visualizador.ListaEquipamentos.Select(Function(e) e.Descricao))
        Assert.False(visualizador.NumeroIdentificadorSomenteLeitura)

        ' "0042" with leading zeros is expected to match ANA's identifier 42 and come back shown
        ' as "42".
        Liberar(visualizador, "0042", True)
        Assert.Equal({"Liberado", "ANA", "42", "7", "Producao", "Portaria"},
                     {visualizador.MensagemAcesso, visualizador.Nome, visualizador.NumeroIdentificador, visualizador.NumeroFolha, visualizador.Departamento, visualizador.Equipamento})
        Assert.Same(Brushes.Green, visualizador.MensagemAcessoCor)

        ' An unknown identifier gives a refusal with an empty name, and the identifier is echoed
        ' back as typed.
        Liberar(visualizador, "999")
        Assert.Equal({"Funcionário não encontrado", "", "999"}, {visualizador.MensagemAcesso, visualizador.Nome, visualizador.NumeroIdentificador})
        Assert.Same(Brushes.Red, visualizador.MensagemAcessoCor)
    End Sub

    <Fact>
    Public Sub Filtros_EscondemAcessosDeEquipamentoOuDepartamentoNaoEscolhido()
        Dim visualizador = Abrir()
        ' Only the second equipment, Garagem, is chosen. Liberar always releases at equipment 1
        ' (Portaria), so that access must be hidden.
        visualizador.EquipamentoSelecionar = True
        visualizador.ListaEquipamentos(1).Selecionado = True
        Liberar(visualizador, "42")
        Assert.Equal({"Você não tem permissão para visualizar o acesso", "", ""}, {visualizador.MensagemAcesso, visualizador.Nome, visualizador.Equipamento})

        ' The equipment filter goes back to all and the department filter is limited to Vendas.
        ' ANA (Producao) is hidden; BIA (Vendas) is shown.
        visualizador.EquipamentoTodos = True
        visualizador.EquipamentoSelecionar = False
        visualizador.DepartamentoSelecionar = True
        visualizador.ListaDepartamentos.First(Function(d) d.Descricao = "Vendas").Selecionado = True
        Liberar(visualizador, "42")
        Assert.Equal({"Você não tem permissão para visualizar o acesso", ""}, {visualizador.MensagemAcesso, visualizador.Departamento})
        Liberar(visualizador, "43", True)
        Assert.Equal({"Liberado", "BIA", "Vendas"}, {visualizador.MensagemAcesso, visualizador.Nome, visualizador.Departamento})
    End Sub
End Class
