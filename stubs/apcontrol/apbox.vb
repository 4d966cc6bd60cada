' Stands in for the maker's control library (apcontrol): the text box its value controls share.
Imports System.Globalization
Imports System.Windows.Forms

Public MustInherit Class apbox
    Inherits UserControl

    ' "." as decimal separator and no grouping, whatever the culture.
    Private Shared provider As NumberFormatInfo
    Private WithEvents box As TextBox
    Protected held As Double
    Protected lo As Double
    Protected hi As Double

    Shared Sub New()
        provider = New NumberFormatInfo
        provider.NumberDecimalSeparator = "."
        provider.NumberGroupSeparator = ""
        provider.NumberGroupSizes = New Integer() {0}
    End Sub

    Protected Sub New(ByVal min As Double, ByVal max As Double)
        lo = min
        hi = max
        box = New TextBox
        box.Dock = DockStyle.Fill
        Controls.Add(box)
        Recheck()
    End Sub

    Protected Shared Function ToStr(ByVal v As Double) As String
        Return v.ToString(provider)
    End Function

    Protected Overridable Function Hold(ByVal v As Double) As Double
        Return Math.Min(Math.Max(v, lo), hi)
    End Function

    Protected Overridable Function ToText(ByVal v As Double) As String
        Return ToStr(v)
    End Function

    Protected Overridable Function FromText(ByVal s As String, ByRef v As Double) As Boolean
        Return Double.TryParse(s, NumberStyles.Float, provider, v) AndAlso Not Double.IsNaN(v)
    End Function

    Protected MustOverride Sub Changed()

    Protected Sub Store(ByVal v As Double, ByVal quiet As Boolean)
        held = Hold(v)
        box.Text = ToText(held)
        If Not quiet Then Changed()
    End Sub

    ' Text that is not a number puts back the held value.
    Protected Sub StoreText(ByVal s As String, ByVal quiet As Boolean)
        Dim v As Double
        If FromText(s, v) Then
            Store(v, quiet)
        Else
            box.Text = ToText(held)
        End If
    End Sub

    ' After a limit or step changes, the held value is held to it again.
    Protected Sub Recheck()
        Store(held, True)
    End Sub

    Private Sub box_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles box.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            StoreText(box.Text, False)
        End If
    End Sub

    Private Sub box_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles box.Leave
        If box.Text <> ToText(held) Then StoreText(box.Text, False)
    End Sub
End Class
