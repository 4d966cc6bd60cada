''' <summary>
''' PM/FM calibration window: shows the LFG and FM/PM multiplying-DAC values that the device
''' reports to "fmpmset/".
''' </summary>
Public Class APSINFMPMCAL
    Private apg As APSINGui

    Public Sub New(ByVal iApg As APSINGui)
        InitializeComponent()
        apg = iApg
    End Sub

    Private Sub APSINFMPMCAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ReadDACValues()
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        ReadDACValues()
    End Sub

    Private Sub ReadDACValues()
        If apg.apc.connected Then
            apg.apc.AJob(New APQUERY("fmpmset/", AddressOf ReadDACValues_Cb))
        Else
            apg.connectionerror()
        End If
    End Sub

    Private Sub ReadDACValues_Cb(ByVal result As ViStatus, ByVal rcvStr As String)
        ' The reply has the form "lfg: n, fmpm: n", as FmPmGetDACValues_Cb reads it.
        If result = ViStatus.VI_SUCCESS Then
            Dim parts() As String = rcvStr.Split(","c)
            If parts.Length = 2 Then
                lblLfg.Text = parts(0).Substring(parts(0).IndexOf(":"c) + 1).Trim()
                lblFmPm.Text = parts(1).Substring(parts(1).IndexOf(":"c) + 1).Trim()
            End If
        End If
    End Sub
End Class
