' Makes Json.NET serialize objects through their non-public instance fields, giving each a
' camel-case key; Json.NET calls GetSerializableMembers to pick fields, then CreateProperty per
' field.
Imports System.Reflection
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Serialization

Public Class EstruturasContractResolver
    Inherits DefaultContractResolver

    Protected Overrides Function GetSerializableMembers(tipoObjeto As Type) As List(Of MemberInfo)
        'Serialização dos campos de instância não públicos
        Dim membros As New List(Of MemberInfo)
        ' Public properties and static fields are never listed, so they never reach the JSON.
        membros.AddRange(tipoObjeto.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic))
        Return membros
    End Function

    Protected Overrides Function CreateProperty(campo As MemberInfo, serializacao As MemberSerialization) As JsonProperty
        'Cria proprieades para mapeamento de campos
        Dim propriedade As JsonProperty = MyBase.CreateProperty(campo, serializacao)
        'Remove underscore inicial
        If propriedade.PropertyName.StartsWith("_") Then
            propriedade.PropertyName = propriedade.PropertyName.Substring(1)
        End If
        'Muda primeira letra para minusculo
        If Char.IsUpper(propriedade.PropertyName.Chars(0)) Then
            ' Runs after the underscore strip, so "_Nome" becomes "Nome", then "nome".
            propriedade.PropertyName = Char.ToLower(propriedade.PropertyName.Chars(0)) & propriedade.PropertyName.Substring(1)
        End If

        ' Forced on so each chosen field is both written and filled, whatever its accessibility.
        propriedade.Readable = True
        propriedade.Writable = True

        Return propriedade
    End Function
End Class
