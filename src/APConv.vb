Imports System.Globalization

Public Class APConv
    Public Shared DecimalSeparator As String = "."
    ''' <summary>
    ''' A fixed "." decimal with no grouping keeps instrument text the same under any Windows
    ''' culture, so "1.5" reads as 1.5 even where the user's culture uses a comma.
    ''' </summary>
    Private Shared provider As NumberFormatInfo

    Shared Sub New()
        provider = New NumberFormatInfo
        provider.NumberDecimalSeparator = "."
        provider.NumberGroupSeparator = ""
        provider.NumberGroupSizes = New Integer() {0}
    End Sub

    Public Shared Function StrToD(ByVal Str As String) As Double
        'Convert String to Double using FormatProvider
        Return Double.Parse(Str, provider)
    End Function

    ''' <summary>
    ''' Returns False instead of throwing, and D is 0 on failure.
    ''' </summary>
    Public Shared Function TryStrToD(ByVal Str As String, ByRef D As Double) As Boolean
        'Try to convert String to Double using FormatProvider
        Return Double.TryParse(Str, NumberStyles.Float, provider, D)
    End Function

    Public Shared Function StrToI32(ByVal Str As String) As Integer
        'Convert String to Integer using FormatProvider
        Return Integer.Parse(Str, provider)
    End Function

    Public Shared Function StrToUI16(ByVal Str As String) As UInt16
        Return UInt16.Parse(Str, provider)
    End Function

    ''' <summary>
    ''' Takes ON/OFF or 1/0 as the instrument sends them. Anything else goes to Boolean.Parse, which
    ''' throws unless the text is True or False.
    ''' </summary>
    Public Shared Function StrToB(ByVal Str As String) As Boolean
        If Str = "OFF" Or Str = "0" Then Return False
        If Str = "ON" Or Str = "1" Then Return True
        Return Boolean.Parse(Str)
    End Function

    Public Shared Function ToStr(ByVal Value As Double) As String
        'Convert Double to String using FormatProvider
        Return Value.ToString(provider)
    End Function

    Public Shared Function ToStr(ByVal Value As Integer) As String
        'Convert Integer to String using FormatProvider
        Return Value.ToString(provider)
    End Function

    ''' <summary>
    ''' F3 always gives three decimals, so -10 becomes "-10.000".
    ''' </summary>
    Public Shared Function ToStrReal(ByVal Value As Double) As String
        'Convert to real-valued representation in dBm etc. using FormatProvider
        Return Value.ToString("F3", provider)
    End Function
End Class
