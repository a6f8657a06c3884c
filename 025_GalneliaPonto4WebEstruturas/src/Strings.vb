' Provides two string helpers, with Friend access by default because the module declares no
' modifier.
Option Strict On

Imports System.Text

Module Strings
    ''' <summary>
    ''' Only Nothing and "" become Nothing; whitespace-only text such as " " is returned unchanged.
    ''' </summary>
    Public Function NuloSeVazio(ByVal valor As String) As String
        Return If(String.IsNullOrEmpty(valor), Nothing, valor)
    End Function

    ''' <summary>
    ''' Keeps each character that Char.IsDigit accepts, which includes non-ASCII Unicode decimal
    ''' digits. "12.345-6" becomes "123456", text with no digits becomes "", and Nothing throws when
    ''' For Each reads it.
    ''' </summary>
    Public Function SomenteNumeros(ByVal valor As String) As String
        Dim numerico As New StringBuilder()
        For Each caracter As Char In valor
            If Char.IsDigit(caracter) Then
                numerico.Append(caracter)
            End If
        Next
        Return numerico.ToString()
    End Function
End Module
