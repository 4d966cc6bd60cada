''' <summary>
''' Save to Memory: stores the CW frequency and power in one of the ten memory slots that the
''' Memory Settings dialog (xmem) lists.
''' </summary>
Public Class savemem
    Private apg As APSINGui
    Dim pollingSuspended As Boolean = False
    Public Sub New(ByVal iApg As APSINGui)
        InitializeComponent()
        apg = iApg
        cbmem.SelectedIndex = 0
    End Sub

    Public Overloads Sub Show()
        ' As in xmem: the slot exchange runs on the socket directly, so polling is suspended and
        ' the form is shown only once the instrument has answered.
        If pollingSuspended = False Then
            apg.apsinpoll.susp()
            pollingSuspended = True
        End If
        lblfreqval.Text = apg.Apfreq1.getfreq() & " Hz"
        lblpwrval.Text = APConv.ToStr(apg.Appwr1.getpwr() / 10) & " dBm"
        apg.apc.AJob(New APQUERY("*OPC?", New APQUERY.CallbackDel(AddressOf showSaveMemReady)))
    End Sub
    Public Sub showSaveMemReady(ByVal result As ViStatus, ByVal rcvStr As String)
        MyBase.Show()
    End Sub

    Private Sub savemem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If pollingSuspended = True Then
            apg.apsinpoll.resu()
            pollingSuspended = False
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Same text form as xmem's Save: frequency as shown, "?", power in tenths of a dB.
        Dim str As String = apg.Apfreq1.getfreq() & "?" & APConv.ToStr(apg.Appwr1.getpwr())
        APSINcomm.xmem(apg.apc.sock_id, 2, cbmem.SelectedIndex, str, str.Length, 1)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
