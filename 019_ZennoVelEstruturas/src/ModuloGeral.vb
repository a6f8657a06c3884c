' Reads an enum value's Description attribute through reflection, returning an empty string when
' none is declared.
Imports System.ComponentModel

Public Module ModuloGeral

#Region "Public Functions"

    Public Function RetornarDescricaoValorEnum(valorEnum As [Enum]) As String

        ' Finds the member's field by the name ToString gives, so Sentidos.Entrada yields
        ' "Entrada".
        Dim attributes As DescriptionAttribute() = DirectCast(valorEnum.[GetType]().GetField(valorEnum.ToString()).GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())

        If attributes.Length > 0 Then
            Return attributes(0).Description
        End If

        Return String.Empty

    End Function

#End Region

End Module
