Imports System.IO
Imports System.Reflection

Module Modulo

    ' Retorna o nome que o serviço deve ter
    Public Function RetornarNomeServico() As String
        Dim nome As String

        ' Pega o nome da instância dos serviços a partir da config
        Dim dadosConfig As Dados = New Dados(Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location) & "\")
        Dim nomeInstancia As String = dadosConfig.LerConfig("NomeInstanciaServicos")

        ' Forma o nome do Serviço
        nome = "Ponto4GerTarefas"
        ' A null or empty instance keeps the base name; instance "B" gives "Ponto4GerTarefas_B".
        If Not String.IsNullOrEmpty(nomeInstancia) Then
            nome = nome & "_" & nomeInstancia
        End If

        Return nome
    End Function

End Module
