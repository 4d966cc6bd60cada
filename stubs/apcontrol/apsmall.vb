' Stands in for the maker's control library (apcontrol): a small number box.
Public Class apsmall
    Inherits apbox

    Private stp As Double
    Private frac As Integer
    Private nint As Integer
    Private group As Boolean
    Private sign As Boolean

    Public Event ValueChanged()

    Public Sub New()
        MyBase.New(0, 100)
    End Sub

    Public Property MinVal() As Double
        Get
            Return lo
        End Get
        Set(ByVal value As Double)
            lo = value
            Recheck()
        End Set
    End Property

    Public Property MaxVal() As Double
        Get
            Return hi
        End Get
        Set(ByVal value As Double)
            hi = value
            Recheck()
        End Set
    End Property

    Public Property MinStep() As Double
        Get
            Return stp
        End Get
        Set(ByVal value As Double)
            stp = value
            Recheck()
        End Set
    End Property

    ' Digits after the point: values are rounded to them.
    Public Property DigitsFrac() As Integer
        Get
            Return frac
        End Get
        Set(ByVal value As Integer)
            frac = value
            Recheck()
        End Set
    End Property

    Public Property DigitsInt() As Integer
        Get
            Return nint
        End Get
        Set(ByVal value As Integer)
            nint = value
        End Set
    End Property

    Public Property DigitGroup() As Boolean
        Get
            Return group
        End Get
        Set(ByVal value As Boolean)
            group = value
        End Set
    End Property

    Public Property UseSign() As Boolean
        Get
            Return sign
        End Get
        Set(ByVal value As Boolean)
            sign = value
        End Set
    End Property

    Public Function GetVal() As Double
        Return held
    End Function

    Public Sub SetVal(ByVal Value As Double, ByVal Quiet As Boolean)
        Store(Value, Quiet)
    End Sub

    Protected Overrides Function Hold(ByVal v As Double) As Double
        If stp > 0 Then v = Math.Round(v / stp, MidpointRounding.AwayFromZero) * stp
        Return MyBase.Hold(Math.Round(v, frac, MidpointRounding.AwayFromZero))
    End Function

    Protected Overrides Sub Changed()
        RaiseEvent ValueChanged()
    End Sub
End Class
