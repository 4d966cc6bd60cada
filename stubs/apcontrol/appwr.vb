' Stands in for the maker's control library (apcontrol): a power box. It holds tenths of a dB
' and shows and takes dBm.
Public Class appwr
    Inherits apbox

    Private stp As Double

    Public Event pwrchange()

    Public Sub New()
        MyBase.New(-1600, 250)
    End Sub

    Public Property minpwr() As Double
        Get
            Return lo
        End Get
        Set(ByVal value As Double)
            lo = value
            Recheck()
        End Set
    End Property

    Public Property maxpwr() As Double
        Get
            Return hi
        End Get
        Set(ByVal value As Double)
            hi = value
            Recheck()
        End Set
    End Property

    ' Step in dB.
    Public Property stepping() As Double
        Get
            Return stp
        End Get
        Set(ByVal value As Double)
            stp = value
            Recheck()
        End Set
    End Property

    Public Function getpwr() As Integer
        Return CInt(held)
    End Function

    Public Sub setpwr(ByVal pwr As Integer, ByVal Quiet As Boolean)
        Store(pwr, Quiet)
    End Sub

    Protected Overrides Function Hold(ByVal v As Double) As Double
        Dim st As Double = Math.Round(stp * 10)
        If st > 0 Then v = Math.Round(v / st, MidpointRounding.AwayFromZero) * st
        Return Math.Round(MyBase.Hold(Math.Round(v, MidpointRounding.AwayFromZero)))
    End Function

    Protected Overrides Function ToText(ByVal v As Double) As String
        Return ToStr(v / 10)
    End Function

    Protected Overrides Function FromText(ByVal s As String, ByRef v As Double) As Boolean
        If Not MyBase.FromText(s, v) Then Return False
        v = v * 10
        Return True
    End Function

    Protected Overrides Sub Changed()
        RaiseEvent pwrchange()
    End Sub
End Class
