''' <summary>
''' Date and time formatting extensions with fixed patterns, used here by DataConverter, plus a
''' check that a date's year lies from 1900 through 2079.
''' </summary>
Module DateExtensions

    <System.Runtime.CompilerServices.Extension()> Public Function ParaStringDataFormatoGalnelia(ByVal data As Date) As String
        ' The day-month-year order is fixed, but the unescaped '/' is a format specifier, so the
        ' current culture's date separator is written in its place.
        Return data.ToString("dd/MM/yyyy")
    End Function

    <System.Runtime.CompilerServices.Extension()> Public Function ParaStringHoraFormatoGalnelia(ByVal data As Date) As String
        Return data.ToString("HH:mm:ss")
    End Function

    <System.Runtime.CompilerServices.Extension()> Public Function ParaStringDataHoraFormatoGalnelia(ByVal data As Date) As String
        Return data.ToString("dd/MM/yyyy HH:mm:ss")
    End Function

    <System.Runtime.CompilerServices.Extension()> Public Function TestaPeriodoSmallDate(ByVal Data As Date) As Boolean
        ' Only the year is tested, so any day in those years passes, e.g. 31/12/2079 returns True.
        If Data.Year < 1900 Or Data.Year > 2079 Then
            Return False
        End If
        Return True
    End Function

End Module
