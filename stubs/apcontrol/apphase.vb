' Stands in for the maker's control library (apcontrol): a phase box, in degrees.
Public Class apphase
    Inherits apbox

    Public Event phasechange()

    Public Sub New()
        MyBase.New(0, 360)
    End Sub

    Public Function getphase() As Double
        Return held
    End Function

    Protected Overrides Sub Changed()
        RaiseEvent phasechange()
    End Sub
End Class
