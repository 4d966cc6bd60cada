Imports System.Threading

Public Class PollingTests
    <Fact>
    Public Sub RfOnOffFromEachButtonAndTheMenuReachesTheDeviceAndAllButtonsFollow()
        Ui.Start()
        Ui.Connect()
        ' The buttons are read on the UI thread into one array, so each later check compares all
        ' six texts in one pass.
        Dim buttons() As Button = Eval(Function() New Button() {Form.btnrfonoff, Form.btnRFOnOff1, Form.btnRFOnOff2, Form.btnRFOnOff3, Form.btnRFOnOff4, Form.btnRFOnOff5})
        Dim clicks As New List(Of Action)
        For Each b As Button In buttons
            ' VB gives each For Each iteration its own b, so each action clicks a different
            ' button.
            clicks.Add(Sub() Click(b))
        Next
        clicks.Add(Sub() Click(Form.RFOnToolStripMenuItem))
        ' Eight toggles in all (six buttons, the menu item, the first button again) is an even
        ' count, so RF ends in the state it started in.
        clicks.Add(Sub() Click(Form.btnrfonoff))
        Dim state As Boolean = Device.Query("OUTP:STAT?") = "1"
        For Each c As Action In clicks
            c()
            state = Not state
            ' After each click the device must hold the flipped state and every button must show
            ' the matching text.
            Holds("OUTP:STAT?", If(state, "1", "0"))
            Dim text As String = If(state, "RF ON", "RF OFF")
            WaitFor(Function() buttons.All(Function(b) b.Text = text), "all RF buttons show " & text)
        Next
    End Sub

    <Fact>
    Public Sub ThePollShowsFrequencyPowerReferenceUnleveledAndAnFmWarning()
        Ui.Start()
        Ui.Connect()
        ' Changes made on the device by another client
        Send("FREQ 2000000000")
        Send("POW -5")
        Send("ROSC:EXT:FREQ 13000000")
        ' Power is shown in tenths of dBm, so -5 dBm reads as -50; the 13000000 Hz reference reads
        ' as "13" MHz.
        WaitFor(Function() Form.Apfreq1.getfreq() = "2000000000" And Form.Appwr1.getpwr() = -50, "2 GHz and -5 dBm shown")
        WaitFor(Function() Form.apfref.getfreq() = "13", "13 MHz reference shown")
        Send("ROSC:EXT:FREQ 10000000")
        ' 25 dBm at 6 GHz is past the leveled range
        Type(Form.Apfreq1, "6000000000")
        Type(Form.Appwr1, "25")
        WaitFor(Function() Form.lblQuesPow.Text = "UNLEVELED", "UNLEVELED")
        Type(Form.Appwr1, "0")
        WaitFor(Function() Form.lblQuesPow.Text = "", "UNLEVELED cleared")
        Click(Form.btnFmStat)
        Type(Form.apFmSens, "5")
        ' Sensitivity 5 raises the FM warning only while FM is on; switching FM off clears it.
        WaitFor(Function() Form.lblQuesModFm.Text = "SENSITIVITY TOO LOW", "FM warning")
        Click(Form.btnFmStat)
        WaitFor(Function() Form.lblQuesModFm.Text = "", "FM warning cleared")
        ' Sensitivity and frequency are restored for later tests.
        Type(Form.apFmSens, "10000")
        Type(Form.Apfreq1, "1000000000")
    End Sub

    <Fact>
    Public Sub ThePollerRaisesOnChangeOnlyNestsSuspAndStartsNoRoundBeforeTheLastReply()
        Ui.Start()
        Ui.Disconnect()
        Device.ClearLines()
        Send("ROSC:SOUR INT")
        ExpectExact("ROSC:SOUR INT")
        Ui.Connect()
        ' handleRefFreq sends the source back: once, not every round
        WaitFor(Function() Seen("OUTP:STAT?") >= 4, "four rounds")
        Assert.Equal(1, Seen("ROSC:SOUR INT"))

        ' susp nests: two calls need two resu calls, and after only one, no poll reaches the
        ' device within 1.2 s.
        Run(Sub() Form.apsinpoll.susp())
        Run(Sub() Form.apsinpoll.susp())
        Thread.Sleep(300)
        Device.ClearLines()
        Run(Sub() Form.apsinpoll.resu())
        Thread.Sleep(1200)
        Assert.DoesNotContain("OUTP:STAT?", Device.Lines)
        Run(Sub() Form.apsinpoll.resu())
        Device.ExpectLine("OUTP:STAT?")

        ' The device stands still for three ticks (below the 3 s timeout); then the round ends and
        ' the next one waits for its tick: none was queued meanwhile
        Device.Pause(True)
        Thread.Sleep(1600)
        Device.ClearLines()
        Device.Pause(False)
        Thread.Sleep(300)
        ' At most two OUTP:STAT? may arrive within 300 ms, so stalled ticks are not replayed; the
        ' stalled round still finishes with POW? and the connection survives.
        Assert.InRange(Seen("OUTP:STAT?"), 0, 2)
        Device.ExpectLine("POW?")
        Assert.True(Eval(Function() Form.apc.connected()), "no timeout")
    End Sub
End Class
