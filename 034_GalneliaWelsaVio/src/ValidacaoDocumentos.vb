' Validates CPF, CNPJ, CEI and PIS numbers by recomputing their check digits from weighted digit
' sums and comparing them with the trailing digits supplied. Each function first rejects empty or
' wrong-length input, then reads the digits by position in the string as it was passed. CPF and
' CNPJ share the mod-11 rule in which a remainder of 0 or 1 gives the digit 0.
Imports Galnelia.Com8x
Imports System.Windows.Controls

Module ValidacaoDocumentos

    Public Function ValidarCpf(ByVal cpf As String) As Boolean
        Dim auxCpf As String
        Dim weight As Integer
        Dim x, y, z As Integer
        'Verificar se a string contém algum valor
        If String.IsNullOrEmpty(cpf) Then
            Return False
        End If

        'Verificar se existem 11 caracteres
        If Somente_Numeros(cpf.Trim).Count <> 11 Then
            Return False
        End If

        'verificar se caracteres iguais
        Dim cpfCount As Integer = cpf.Count
        ' The loop stops at the first character that differs from the first one. If none differs,
        ' x ends at Count + 1 and the value is rejected. 11111111111 would otherwise pass, because
        ' both of its sums (54 and 65) leave a remainder of 10, which gives check digits 1 and 1.
        For x = 2 To cpfCount
            If cpf.Substring(0, 1) <> cpf.Substring(x - 1, 1) Then
                Exit For
            End If
        Next

        If x = cpf.Count + 1 Then
            Return False
        End If

        'Inicializar as variáveis
        auxCpf = cpf.Left(9)
        weight = 0

        ' The nine base digits are weighted 2 through 10.
        For x = 2 To 10
            weight += CInt(auxCpf.Right(x - 1).Left(1)) * x
        Next

        ' A remainder of 0 or 1 gives 0, and any other remainder gives 11 minus the remainder;
        ' e.g. a sum of 54 leaves 10, which gives 1.
        y = weight Mod 11

        If y = 0 Or y = 1 Then
            y = 0
        Else
            y = 11 - y
        End If

        weight = 0
        ' The first check digit is appended so that the second pass weights ten digits with 2
        ' through 11.
        auxCpf = auxCpf & y.ToString

        For x = 2 To 11
            weight = weight + CInt(auxCpf.Right(x - 1).Left(1)) * x
        Next

        z = weight Mod 11

        If z = 0 Or z = 1 Then
            z = 0
        Else
            z = 11 - z
        End If

        ' The digits are compared as integers, so a computed 0 and 5 give 5, which matches a
        ' trailing "05".
        Return CInt(y.ToString & z.ToString) = CInt(cpf.Right(2))
    End Function

    Public Function ValidarCnpj(ByVal cnpj As String) As Boolean
        Dim weight As Integer
        Dim x, y, z As Integer
        ' verifica se a string contém algum valor
        If String.IsNullOrEmpty(cnpj) Then
            Return False
        End If

        ' verifica se existem 14 caracteres
        If Somente_Numeros(cnpj.Trim).Count <> 14 Then
            Return False
        End If

        ' inicializar as variáveis
        weight = 0

        ' The first check digit uses weights 5, 4, 3, 2 over digits 1 to 4, then 9 down to 2 over
        ' digits 5 to 12; e.g. x=1 gives 6-1=5 and x=5 gives 14-5=9.
        For x = 1 To 4
            weight = weight + CInt(cnpj.Substring(x - 1, 1)) * (6 + (x * -1))
        Next
        For x = 5 To 12
            weight = weight + CInt(cnpj.Substring(x - 1, 1)) * (14 + (x * -1))
        Next

        y = weight Mod 11

        If y = 0 Or y = 1 Then
            y = 0
        Else
            y = 11 - y
        End If

        weight = 0

        ' The second check digit uses weights 6 down to 2 over digits 1 to 5 and 9 down to 3 over
        ' digits 6 to 12. The first check digit is added at weight 2 below, instead of being read
        ' from the string.
        For x = 1 To 5
            weight = weight + CInt(cnpj.Substring(x - 1, 1)) * (7 + (x * -1))
        Next
        For x = 6 To 12
            weight = weight + CInt(cnpj.Substring(x - 1, 1)) * (15 + (x * -1))
        Next

        weight = weight + (y * 2)
        z = weight Mod 11

        If z = 0 Or z = 1 Then
            z = 0
        Else
            z = 11 - z
        End If

        ' Compared as integers, in the same way as in ValidarCpf.
        Return CInt(CStr(y) & CStr(z)) = CInt(cnpj.Right(2))
    End Function

    Public Function ValidarCei(ByVal cei As String) As Boolean

        Dim weight As Integer
        Dim b As Integer

        If String.IsNullOrEmpty(cei) Then
            Return False
        End If

        If Not cei.EhNumerico Then
            Return False
        End If

        If Somente_Numeros(cei).Count <> 12 Then
            Return False
        End If

        ' Fixed weights 7,4,1,8,5,2,1,6,3,7,4 apply to the first eleven digits, and the twelfth
        ' digit is the supplied check digit.
        weight = weight + (CInt(cei.Substring(0, 1)) * 7)
        weight = weight + (CInt(cei.Substring(1, 1)) * 4)
        weight = weight + (CInt(cei.Substring(2, 1)) * 1)
        weight = weight + (CInt(cei.Substring(3, 1)) * 8)
        weight = weight + (CInt(cei.Substring(4, 1)) * 5)
        weight = weight + (CInt(cei.Substring(5, 1)) * 2)
        weight = weight + (CInt(cei.Substring(6, 1)) * 1)
        weight = weight + (CInt(cei.Substring(7, 1)) * 6)
        weight = weight + (CInt(cei.Substring(8, 1)) * 3)
        weight = weight + (CInt(cei.Substring(9, 1)) * 7)
        weight = weight + (CInt(cei.Substring(10, 1)) * 4)
        b = CInt(cei.Substring(11, 1))

        ' The sum is at most 9 × 48 = 432, so the "0##" pattern always yields exactly three
        ' characters, and positions 1 and 2 are the tens and units digits; e.g. 57 becomes "057".
        Dim a As String = weight.ToString("0##")
        Dim d As Integer = CInt(a.Substring(1, 1))
        Dim c As Integer = CInt(a.Substring(2, 1))
        ' The "0#" pattern forces two characters, so Substring(1,1) is the units digit of d + c.
        ' For a sum of 157: 5 + 7 = 12, units 2, check digit (10 - 2) Mod 10 = 8.
        Dim dez As Integer = CInt((d + c).ToString("0#").Substring(1, 1))

        Return b = (10 - dez) Mod 10

    End Function

    Public Function ValidarPis(ByVal pis As String) As Boolean
        Dim weight As Integer
        Dim digitoInformado As Integer
        Dim digitoCalculado As Integer
        ' Input shorter than twelve characters is left-padded with '0' to twelve, and longer input
        ' is rejected. Weights 4,3,2,9,8,7,6,5,4,3,2 then apply to the first eleven digits.
        Dim PisFormato As String = Somente_Numeros(pis).TiraZerosEsquerda

        If PisFormato.Length < 12 Then
            PisFormato = PisFormato.PadLeft(12, "0"c)
            If PisFormato.TiraZerosEsquerda = "" Then
                Return False
            End If
        ElseIf PisFormato.Length > 12 Then
            Return False
        End If

        digitoInformado = CInt(PisFormato.Substring(PisFormato.Length - 1, 1))

        weight = CInt(PisFormato.Substring(0, 1)) * 4 + CInt(PisFormato.Substring(1, 1)) * 3
        weight += CInt(PisFormato.Substring(2, 1)) * 2 + CInt(PisFormato.Substring(3, 1)) * 9
        weight += (CInt(PisFormato.Substring(4, 1)) * 8) + (CInt(PisFormato.Substring(5, 1)) * 7)
        weight += (CInt(PisFormato.Substring(6, 1)) * 6) + (CInt(PisFormato.Substring(7, 1)) * 5)
        weight += (CInt(PisFormato.Substring(8, 1)) * 4) + (CInt(PisFormato.Substring(9, 1)) * 3)
        weight += CInt(PisFormato.Substring(10, 1)) * 2

        ' Mod binds tighter than subtraction, so this is 11 - (weight Mod 11). Remainders of 0 or
        ' 1 give 11 or 10, and both become 0; e.g. a weight of 100 leaves 1, which gives 10 and
        ' then 0.
        digitoCalculado = 11 - weight Mod 11

        If digitoCalculado >= 10 Then
            digitoCalculado = 0
        End If

        Return digitoCalculado = digitoInformado
    End Function

End Module
