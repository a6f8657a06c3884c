' Holds an employer's identification data for one equipment and builds a combo list of the
' document types from the TipoDocumento enum.
Imports System.ComponentModel
Imports ZennoVel.Traducao

Public Class EmpregadorDadosDTO

    Public Enum TipoDocumento As Byte
        <Description("CNPJ")>
        Cnpj = 0
        <Description("CPF")>
        Cpf = 1
    End Enum

    Public Property EquipamentoId As Integer
    Public Property RazaoSocial As String
    Public Property Local As String
    Public Property TipoDeDocumento As TipoDocumento
    Public Property Documento As String
    Public Property Cei As String
    Public Property NaoValidar As Boolean

    Public Function ListarTiposDocumento() As IEnumerable(Of DadosCombo)
        Dim lista = New List(Of DadosCombo)()
        ' Enum.GetValues returns the values sorted by value, so Cnpj becomes Id 0 and Cpf Id 1.
        ' Each text comes from RetornarDescricaoValorEnum and then goes through Tradutor.Traduzir.
        For Each tipo As TipoDocumento In System.Enum.GetValues(GetType(TipoDocumento))
            lista.Add(New DadosCombo() With {
                .Id = CInt(CByte(tipo)),
                .Descricao = Tradutor.Traduzir(RetornarDescricaoValorEnum(tipo))
            })
        Next
        Return lista
    End Function

End Class
