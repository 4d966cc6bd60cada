''' <summary>
''' Drives the reference, trigger and LF output pages of the main form and checks each change by
''' querying the device. The reference test switches to an external reference and watches the lock
''' label follow the poll. The trigger test sends manual INIT and TRIG commands, then applies type,
''' count and delay together. The LF test checks which controls are disabled for a given source or
''' shape, and that internal FM/PM is refused while the LF output runs. Each test ends by restoring
''' the main settings it changed.
''' </summary>
Public Class ReferenceTriggerLfTests
    <Fact>
    Public Sub ExternalReferenceReachesTheDeviceAndTheLockFollowsThePoll()
        Ui.Start()
        Ui.Connect()
        WaitFor(Function() Form.apfref.getfreq() = "10", "the polled 10 MHz shown")
        ShowPage(Form.chbref)
        ' Checking the box sets the source to EXT and sends the shown reference; the field is in
        ' MHz, so 13 becomes 13000000 Hz.
        Run(Sub() Form.chbref.Checked = True)
        Holds("ROSC:SOUR?", "EXT")
        Holds("ROSC:EXT:FREQ?", "10000000")
        Type(Form.apfref, "13")
        Holds("ROSC:EXT:FREQ?", "13000000")
        WaitFor(Function() Form.lbllock.Text = "Not Locked", "not locked at 13 MHz")
        Type(Form.apfref, "10")
        WaitFor(Function() Form.lbllock.Text = "Locked", "locked at 10 MHz")
        Run(Sub() Form.chbref.Checked = False)
        Holds("ROSC:SOUR?", "INT")
    End Sub

    <Fact>
    Public Sub TriggerSettingsReachTheDeviceAndApplyClampsTheCountAndSendsTheDelayInNs()
        Ui.Start()
        Ui.Connect()
        ShowPage(Form.rbTrigContOff)
        Run(Sub() Form.rbTrigContOff.Checked = True)
        Holds("INIT:CONT?", "0")
        Device.ClearLines()
        Click(Form.btnInitImm)
        ExpectExact("INIT")
        Run(Sub() Form.rbTrigSourBus.Checked = True)
        Holds("TRIG:SOUR?", "BUS")
        Click(Form.btnTrig)
        ExpectExact("TRIG")
        Run(Sub() Form.rbTrigSlopNeg.Checked = True)
        Holds("TRIG:SLOP?", "NEG")
        Run(Sub()
                Form.rbTrigTypePoin.Checked = True
                Form.tbTrigECO.Text = "300"
                Form.tbTrigDel.Text = "250"
            End Sub)
        ' Apply sends the delay in ns, 1000 times the field value, so 250 becomes "250000 NS". The
        ' count of 300 is clamped to 256, both on the device and in the box.
        Click(Form.btnTrigApply)
        ExpectExact("TRIG:DEL 250000 NS")
        Assert.Equal("POIN", Device.Query("TRIG:TYPE?"))
        Assert.Equal("256", Device.Query("TRIG:ECO?"))
        Assert.Equal("256", Eval(Function() Form.tbTrigECO.Text))
        ' Continuous mode, immediate source and positive slope are restored; only the source is
        ' checked on the device.
        Run(Sub()
                Form.rbTrigContOn.Checked = True
                Form.rbTrigSourImm.Checked = True
                Form.rbTrigSlopPos.Checked = True
            End Sub)
        Holds("TRIG:SOUR?", "IMM")
    End Sub

    <Fact>
    Public Sub LfOutputSwitchesAndSendsSourceShapeFrequencyAndAmplitude()
        Ui.Start()
        Ui.Connect()
        Click(Form.btnLfoStat)
        Holds("LFO:STAT?", "1")
        ' Internal FM/PM is refused while the LF output runs, and the LF output stays on
        ClearMessages()
        Device.ClearLines()
        ShowPage(Form.rbFmpmSourInt)
        ' Choosing internal FM/PM while the LF output is on gives a message, an LFO:FREQ line
        ' still reaches the device, and LFO:STAT stays 1.
        Run(Sub() Form.rbFmpmSourInt.Checked = True)
        ExpectMessage("Please stop LF Output first")
        Device.ExpectLine("LFO:FREQ")
        Assert.Equal("1", Device.Query("LFO:STAT?"))
        Run(Sub() Form.rbLfoSourTrig.Checked = True)
        Holds("LFO:SOUR?", "TRIG")
        ' The TRIG source disables the LF generator group; later, the square shape disables the
        ' amplitude.
        Assert.False(Eval(Function() Form.gbLfoLfg.Enabled))
        Run(Sub() Form.rbLfoSourLfg.Checked = True)
        Holds("LFO:SOUR?", "LFG")
        Run(Sub() Form.rbLfoShapTri.Checked = True)
        Holds("LFO:SHAP?", "TRI")
        Type(Form.apLfoFreq, "1000")
        Holds("LFO:FREQ?", "1000")
        Type(Form.apLfoAmpl, "0.5")
        Holds("LFO:AMPL?", "0.5")
        Run(Sub() Form.rbLfoShapSqu.Checked = True)
        Holds("LFO:SHAP?", "SQU")
        Assert.False(Eval(Function() Form.apLfoAmpl.Enabled))
        Click(Form.btnLfoStat)
        Holds("LFO:STAT?", "0")
        ' The LF output is off again and the shape is back to sine for later tests.
        Run(Sub() Form.rbLfoShapSine.Checked = True)
    End Sub
End Class
