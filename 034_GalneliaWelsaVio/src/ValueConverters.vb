' WPF binding converters: one inverts a Boolean for Boolean targets, the other shows dates as
' day/month/year text, with empty text for the default date, and reads text back as a date.
Imports System.Windows
Imports System.Windows.Data
Imports System.Globalization

<ValueConversion(GetType(Boolean), GetType(Boolean))> _
Public Class BooleanConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Only Boolean targets are accepted; a binding to any other target type throws instead of
        ' converting.
        If targetType <> GetType(Boolean) Then
            Throw New InvalidOperationException("Valor não é um boleano")
        End If
        Return Not CType(value, Boolean)
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' The conversion runs one way only, so a two-way binding raises NotSupportedException when
        ' it writes back.
        Throw New NotSupportedException()
    End Function

End Class

Public Class DataConverter
    Implements IValueConverter

    Public Function Convert(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' CDate(value) = Nothing compares with Date's default value, so an unset date is shown as
        ' empty text; a null value also converts to that default.
        If CDate(value) = Nothing Then
            Return ""
        Else
            Return CDate(value).ParaStringDataFormatoGalnelia
        End If
    End Function

    Public Function ConvertBack(ByVal value As Object, ByVal targetType As Type, ByVal parameter As Object, ByVal culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Text that is not a date becomes Date.MinValue, which equals the default value that
        ' Convert shows as empty text.
        If IsDate(value) Then
            Return CDate(value)
        Else
            Return Date.MinValue
        End If
    End Function
End Class
