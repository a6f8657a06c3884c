' Builds the service name as "Ponto4Online", plus an underscore and the configured instance name
' when one is set.
Imports ConexaoBancoDados

Module Modulo

    Function RetornarNomeServico() As String

        Dim oCon As New Ponto4Online.Dados(IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly.Location) & "\")
        Dim NomeInstanciaServicos As String = oCon.LerConfig("NomeInstanciaServicos")
        Dim NomeServico As String = "Ponto4Online"

        ' An instance "A" gives "Ponto4Online_A"; a null or empty setting keeps the base name.
        If Not String.IsNullOrEmpty(NomeInstanciaServicos) Then
            NomeServico &= "_" & NomeInstanciaServicos
        End If

        Return NomeServico

    End Function

End Module
