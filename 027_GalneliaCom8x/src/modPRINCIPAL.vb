' Shared helpers that normalise text, check IPv4 and IPv6 addresses and test integer ranges, plus
' enums and constants used across the program. The functions hold no state and do not call each
' other, so they can be called in any order. The text helpers each return a new string and never
' write back to their input. Tira_Acentos works from two parallel character tables, and ValidarIp
' depends on how System.Net.IPAddress parses its input.
Imports System.Text
Imports System.Net

Public Module modPRINCIPAL

#Region " ENUM's "

    Public Enum TipoCorte As Integer
        Parcial
        Total
    End Enum

    Public Enum TipoLayoutTecladoUSB
        ABNT2
        USA
    End Enum

    Public Enum TipoLuminosidade
        Externo
        Interno
    End Enum

    Public Enum TipoLeitora
        Nenhum
        CodigoBarras
        Wiegand
        Abatrack2
        ProximidadeBarras
        ''' <summary>
        ''' Abatrack is an alias of Abatrack2, so both names have the value 3 and compare equal.
        ''' </summary>
        Abatrack = Abatrack2
    End Enum

#End Region

#Region " CONSTANTES "

    ''' <summary>
    ''' The date comes day first and the hour uses the 24-hour clock, for example 05/03/2021
    ''' 14:07:09.
    ''' </summary>
    Public Const FORMATO_DATAHORA_COMPLETA As String = "dd/MM/yyyy HH:mm:ss"

    ''' <summary>
    ''' Code page 1252 maps each character to a single byte, so text encoded with it has one byte
    ''' per character.
    ''' </summary>
    Public ENCODING_WINDOWS_1252 As Encoding = Encoding.GetEncoding(1252)

#End Region

    ''' <summary>
    ''' Trims the text and returns everything from the first character that is not "0", so "  007A "
    ''' gives "7A".
    ''' </summary>
    Public Function TiraZerosEsquerda(texto As String) As String
        Dim numero As String = ""
        ' Nothing, an empty string and a string made only of zeros all leave numero as "", so
        ' "000" gives "" rather than "0".
        If Not texto Is Nothing Then
            texto = texto.Trim()
            Dim i As Integer
            ' Começa do comeco ao fim
            For i = 0 To texto.Length - 1
                ' Tem algum numero diferente de zero ?
                If Not texto.Chars(i) = "0"c Then
                    ' Pega a sobra 
                    numero = texto.Substring(i)
                    ' Only the first leading run of zeros is removed, so "0105" gives "105".
                    Exit For
                End If
            Next
        End If
        Return numero
    End Function

    ''' <summary>
    ''' Keeps only the characters that Char.IsNumber accepts, in their original order, so "12.345-6"
    ''' gives "123456".
    ''' </summary>
    Function Somente_Numeros(ByVal campo As Object) As String
        Dim resultado As StringBuilder = New StringBuilder
        Dim numero As String = campo.ToString()
        Dim i As Integer

        For i = 0 To numero.Length - 1
            If Char.IsNumber(numero.Chars(i)) Then
                resultado.Append(numero.Chars(i))
            End If
        Next
        ' If no digit is found, the result is "0" rather than an empty string, so "abc" gives "0".
        If resultado.Length = 0 Then resultado.Append("0")
        Return resultado.ToString()
    End Function

    ''' <summary>
    ''' Replaces each accented character with the character at the same index in letras_sem_acento,
    ''' so the two arrays must stay aligned index by index and be the same size.
    ''' </summary>
    Public Function Tira_Acentos(ByVal Palavra As String) As String
        ' deixa aqui as letras com acento
        Dim letras_acento(50) As Char
        ' letra que vai ficar no lugar do acento
        Dim letras_sem_acento(50) As Char
        ' lista com as letras acento
        letras_acento(0) = "à"c
        letras_acento(1) = "À"c
        letras_acento(2) = "º"c
        letras_acento(3) = "Ã"c
        letras_acento(4) = "Â"c
        letras_acento(5) = "Á"c
        letras_acento(6) = "Ä"c
        letras_acento(7) = "Ç"c
        letras_acento(8) = "É"c
        letras_acento(9) = "Í"c
        letras_acento(10) = "Ñ"c
        letras_acento(11) = "Ì"c
        letras_acento(12) = "Ó"c
        letras_acento(13) = "Ô"c
        letras_acento(14) = "Õ"c
        letras_acento(15) = "Ö"c
        letras_acento(16) = "Ú"c
        letras_acento(17) = "Ü"c
        letras_acento(18) = "á"c
        letras_acento(19) = "â"c
        letras_acento(20) = "ñ"c
        letras_acento(21) = "ä"c
        letras_acento(22) = "ç"c
        letras_acento(23) = "é"c
        letras_acento(24) = "ê"c
        letras_acento(25) = "ë"c
        letras_acento(26) = "í"c
        letras_acento(27) = "ó"c
        letras_acento(28) = "ô"c
        letras_acento(29) = "õ"c
        letras_acento(30) = "ö"c
        letras_acento(31) = "ú"c
        letras_acento(32) = "ã"c
        letras_acento(33) = "ª"c
        ' The acute-accent sign at index 34 becomes a space at index 34 of the second table, not
        ' an empty string, so the length of the word never changes.
        letras_acento(34) = "´"c
        letras_acento(35) = "°"c
        letras_acento(36) = "º"c
        letras_acento(37) = "è"c
        letras_acento(38) = "ï"c
        letras_acento(39) = "ì"c
        letras_acento(40) = "î"c
        letras_acento(41) = "ò"c
        letras_acento(42) = "ü"c
        letras_acento(43) = "ù"c
        letras_acento(44) = "û"c
        letras_acento(45) = "È"c
        letras_acento(46) = "Ï"c
        letras_acento(47) = "Î"c
        letras_acento(48) = "Ò"c
        letras_acento(49) = "Ù"c
        letras_acento(50) = "Û"c
        letras_sem_acento(0) = "a"c
        letras_sem_acento(1) = "A"c
        letras_sem_acento(2) = "o"c
        letras_sem_acento(3) = "A"c
        letras_sem_acento(4) = "A"c
        letras_sem_acento(5) = "A"c
        letras_sem_acento(6) = "A"c
        letras_sem_acento(7) = "C"c
        letras_sem_acento(8) = "E"c
        letras_sem_acento(9) = "I"c
        letras_sem_acento(10) = "N"c
        letras_sem_acento(11) = "I"c
        letras_sem_acento(12) = "O"c
        letras_sem_acento(13) = "O"c
        letras_sem_acento(14) = "O"c
        letras_sem_acento(15) = "O"c
        letras_sem_acento(16) = "U"c
        letras_sem_acento(17) = "U"c
        letras_sem_acento(18) = "a"c
        letras_sem_acento(19) = "a"c
        letras_sem_acento(20) = "n"c
        letras_sem_acento(21) = "a"c
        letras_sem_acento(22) = "c"c
        letras_sem_acento(23) = "e"c
        letras_sem_acento(24) = "e"c
        letras_sem_acento(25) = "e"c
        letras_sem_acento(26) = "i"c
        letras_sem_acento(27) = "o"c
        letras_sem_acento(28) = "o"c
        letras_sem_acento(29) = "o"c
        letras_sem_acento(30) = "o"c
        letras_sem_acento(31) = "u"c
        letras_sem_acento(32) = "a"c
        letras_sem_acento(33) = "a"c
        letras_sem_acento(34) = " "c
        letras_sem_acento(35) = "o"c
        letras_sem_acento(36) = "o"c
        letras_sem_acento(37) = "e"c
        letras_sem_acento(38) = "i"c
        letras_sem_acento(39) = "i"c
        letras_sem_acento(40) = "i"c
        letras_sem_acento(41) = "o"c
        letras_sem_acento(42) = "u"c
        letras_sem_acento(43) = "u"c
        letras_sem_acento(44) = "u"c
        letras_sem_acento(45) = "E"c
        letras_sem_acento(46) = "I"c
        letras_sem_acento(47) = "I"c
        letras_sem_acento(48) = "O"c
        letras_sem_acento(49) = "U"c
        letras_sem_acento(50) = "U"c

        'Check each letter
        Dim cont As Integer
        ' Goes through the table in index order and replaces every occurrence of each character,
        ' so "Ação" becomes "Acao". The IndexOf test only skips a Replace call that would change
        ' nothing.
        For cont = 0 To letras_acento.Length - 1
            'Has this letter accent?
            If Palavra.IndexOf(letras_acento(cont)) > -1 Then
                'Replace the letter accented by the letter without accent

                Palavra = Palavra.Replace(letras_acento(cont), letras_sem_acento(cont))

            End If
        Next

        Return Palavra
    End Function

    ''' <summary>
    ''' Verifica se o IP da CPU é um IP válido e não Zerado.
    ''' </summary>
    ''' <param name="ip"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ValidarIp(ByVal ip As String) As Boolean
        ' Text made only of spaces is rejected here, before any parsing is tried.
        If String.IsNullOrEmpty(ip) OrElse ip.Trim().Length = 0 Then Return False

        ' The parsed address must not be zeroed (IPv4 in 0.0.0.0/8, or IPv6 "::"). IPv6 text also passes.
        Dim endereco As IPAddress = Nothing
        If Not IPAddress.TryParse(ip, endereco) Then Return False
        If endereco.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then Return endereco.GetAddressBytes()(0) <> 0
        Return Not endereco.Equals(IPAddress.IPv6Any)
    End Function

    ''' <summary>
    ''' Retorna se o número passado está dentro do range mínimo e máximo
    ''' </summary>
    ''' <param name="numero"></param>
    ''' <param name="minimo"></param>
    ''' <param name="maximo"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Between(ByVal numero As Integer, ByVal minimo As Integer, ByVal maximo As Integer) As Boolean
        ' Both limits count as inside, so Between(5, 1, 5) is True. If minimo is greater than
        ' maximo, no number can pass.
        Return Not (numero < minimo OrElse numero > maximo)
    End Function

End Module
