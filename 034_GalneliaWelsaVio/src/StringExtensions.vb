' String extension helpers for digit checks, fixed-length slicing, leading-zero removal and
' detecting a few reserved characters.
Imports System.Text.RegularExpressions

Module StringExtensions

    <Runtime.CompilerServices.Extension()> _
    Function EhNumerico(str As String) As Boolean

        ' The + requires at least one digit, so an empty string gives False.
        Dim regex = New Regex("^[0-9]+$")
        Return regex.IsMatch(str)

    End Function

    <Runtime.CompilerServices.Extension()> _
    Function Left(str As String, tamanho As Integer) As String
        ' Substring throws if tamanho exceeds the string's length.
        Return str.Substring(0, tamanho)
    End Function

    <Runtime.CompilerServices.Extension()> _
    Function Right(str As String, tamanho As Integer) As String
        ' For "ABCDE" and tamanho 2 this is Substring(3, 2), giving "DE".
        Return str.Substring(str.Count - tamanho, tamanho)
    End Function

    <Runtime.CompilerServices.Extension()> _
    Function TiraZerosEsquerda(str As String) As String

        ' Stays empty when the input is Nothing, blank or only zeros. For " 00120 ", the trim and
        ' then the loop give "120".
        Dim resultado = ""

        If str IsNot Nothing Then
            str = str.Trim()

            For i = 0 To str.Length - 1
                If str.Chars(i) <> "0"c Then
                    resultado = str.Substring(i)
                    Exit For
                End If
            Next

        End If

        Return resultado

    End Function

    <Runtime.CompilerServices.Extension()> _
    Function PossuiCaracteresReservadosComunicacao(ByVal texto As String) As Boolean
        ' A Nothing text counts as having no reserved characters.
        If texto Is Nothing Then
            Return False
        Else
            Dim caracteres() = New Char() {"+"c, "["c, "]"c, "/"c}
            If texto.Any(Function(x) caracteres.Contains(x)) Then
                Return True
            Else
                Return False

            End If
        End If
    End Function
End Module
