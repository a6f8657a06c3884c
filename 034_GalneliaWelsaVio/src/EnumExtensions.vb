' Reads an enum value's Description attribute by reflecting on the field with the same name as the
' value, and returns the plain name when there is no such attribute.
Imports System.Reflection
Imports System.ComponentModel

Module EnumExtensions

    <System.Runtime.CompilerServices.Extension()> Public Function RetornarDescricao(ByVal valorEnum As [Enum]) As String
        Dim fi As FieldInfo = valorEnum.GetType().GetField(valorEnum.ToString())
        Dim atributos() As DescriptionAttribute = CType(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())

        If (atributos.Length > 0) Then
            Return atributos(0).Description
        Else
            Return valorEnum.ToString
        End If
    End Function

End Module
