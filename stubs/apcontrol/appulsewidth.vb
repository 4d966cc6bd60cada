' Stands in for the maker's control library (apcontrol): a time box, in ms.
Public Class appulsewidth
    Inherits apbox

    Public Event timechange()

    Public Sub New()
        MyBase.New(0.0001, 9999.9999)
    End Sub

    Public Property mintime() As Double
        Get
            Return lo
        End Get
        Set(ByVal value As Double)
            lo = value
            Recheck()
        End Set
    End Property

    Public Property maxtime() As Double
        Get
            Return hi
        End Get
        Set(ByVal value As Double)
            hi = value
            Recheck()
        End Set
    End Property

    Public Function gettime() As String
        Return ToStr(held)
    End Function

    Public Sub sett(ByVal t As String)
        StoreText(t, False)
    End Sub

    Protected Overrides Sub Changed()
        RaiseEvent timechange()
    End Sub
End Class
