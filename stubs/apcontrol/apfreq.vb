' Stands in for the maker's control library (apcontrol): frequency boxes, in Hz.
Public Class apfreq
    Inherits apbox

    Public Event freqchange()

    Public Sub New()
        MyBase.New(1000, 3500000000.0)
    End Sub

    Protected Sub New(ByVal min As Double, ByVal max As Double)
        MyBase.New(min, max)
    End Sub

    Public Property minfreq() As Double
        Get
            Return lo
        End Get
        Set(ByVal value As Double)
            lo = value
            Recheck()
        End Set
    End Property

    Public Property maxfreq() As Double
        Get
            Return hi
        End Get
        Set(ByVal value As Double)
            hi = value
            Recheck()
        End Set
    End Property

    Public Function getfreq() As String
        Return ToStr(held)
    End Function

    Public Sub setf(ByVal f As String, Optional ByVal Quiet As Boolean = False)
        StoreText(f, Quiet)
    End Sub

    Protected Overrides Sub Changed()
        RaiseEvent freqchange()
    End Sub
End Class

Public Class apfreq_v2
    Inherits apfreq
End Class

' Whole numbers only (the reference in MHz is read back as an Integer).
Public Class apfreq_v4
    Inherits apfreq

    Public Sub New()
        MyBase.New(1, 100)
    End Sub

    Protected Overrides Function Hold(ByVal v As Double) As Double
        Return MyBase.Hold(Math.Round(v, MidpointRounding.AwayFromZero))
    End Function
End Class
