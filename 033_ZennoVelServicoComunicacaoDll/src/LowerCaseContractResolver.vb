Imports Newtonsoft.Json.Serialization

''' <summary>Writes every JSON property name in lower case (the bodies RequisicaoHttp sends to the gateway).</summary>
Public Class LowerCaseContractResolver
    Inherits DefaultContractResolver

    Protected Overrides Function ResolvePropertyName(propertyName As String) As String
        Return propertyName.ToLowerInvariant()
    End Function
End Class
