' Joins a date string and a time string with a space and parses the result against one exact
' format; bad input returns Date's default value instead of throwing.
Imports System.Globalization

Module DateTimeExtension

    Public Function ToExactDateTime(data As String, hora As String, formatoData As String) As Date
        Dim dataConvertida As Date = Nothing

        Date.TryParseExact(String.Format("{0} {1}", data, hora), formatoData, CultureInfo.InvariantCulture, DateTimeStyles.None, dataConvertida)

        Return dataConvertida
    End Function

End Module
