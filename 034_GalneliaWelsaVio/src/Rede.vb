Module Rede

    ''' <summary>
    ''' This computer's IPv4 address on its first network (the locator's list), "" when it has none.
    ''' </summary>
    Public Function RetornarIpLocal() As String
        Dim redes = LocalizarEquipamentoRede.Redes()
        Return If(redes.Count = 0, "", redes(0).Item2.Address.ToString())
    End Function

End Module
