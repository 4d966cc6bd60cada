Public Class CwSweepTests
    <Fact>
    Public Sub CwFrequencyAndPowerReachTheDeviceWithinTheModelLimits()
        Ui.Start()
        Ui.Connect()
        Type(Form.Apfreq1, "1500000000")
        Device.ExpectLine("FREQ 1500000000")
        ' In the appwr stub, -12.5 dBm is held as -125 tenths of a dB, while the device receives
        ' and answers the value in dBm.
        Type(Form.Appwr1, "-12.5")
        Device.ExpectLine("POW -12.5")
        Assert.Equal("-12.5", Device.Query("POW?"))
        ' Above the model's limit the box holds the limit that ApplyAPSINModel set
        Type(Form.Apfreq1, "9000000000")
        ' The stub clamps 9000000000 to maxfreq. Its own default maximum is 3500000000, so
        ' 6500000000 can only be the model's limit, printed by ToStr without group separators.
        Assert.Equal("6500000000", Eval(Function() Form.Apfreq1.getfreq()))
        ' Two quick changes leave the last value
        Run(Sub()
                Form.Apfreq1.setf("2000000000")
                Form.Apfreq1.setf("2100000000")
            End Sub)
        ' Both setf calls run back to back on the UI thread, so the device may or may not see
        ' 2000000000; only the last value is checked, and it is waited for.
        WaitFor(Function() Device.Query("FREQ?") = "2100000000", "last frequency on the device")
    End Sub

    <Fact>
    Public Sub PhaseReachesTheDevice()
        Ui.Start()
        Ui.Connect()
        Type(Form.Apphase1, "45")
        ' The phase goes out as a controller command, not SCPI, and the test pins its exact text.
        Device.ExpectLine("@6 45?0/")
    End Sub

    <Fact>
    Public Sub FrequencySweepSendsItsSettingsAndSwitchesOff()
        Ui.Start()
        Ui.Connect()
        Type(Form.apfstartfreq, "1000000000")
        Type(Form.apfstopfreq, "2000000000")
        ' Dwell 2 and off time 5 are typed in ms and come back as 0.002 and 0.005 s. Infinite is
        ' off, so the count 3 is sent, and log spacing, random direction and ALC hold come back as
        ' LOG, RAND and HOLD.
        Run(Sub()
                Form.FrSwPo.Text = "100"
                Form.FrSwDwTi.Text = "2"
                Form.cbSweDelAuto_tbFreq.Checked = False
                Form.rblog.Checked = True
                Form.FrSwRand.Checked = True
                Form.FrSwInf.Checked = False
                Form.FrSwRep.Text = "3"
                Form.rbAlcHold_SweFreq.Checked = True
            End Sub)
        ' The off time is keyed in only after Auto was unchecked above, since with Auto on the box
        ' is read-only, as the last test in this class shows.
        KeyIn(Form.FrSwOffT, "5")
        Click(Form.btnsweep)
        ' Only the mode line is waited for. The queries below run at once, so they need the
        ' settings to be on the device no later than FREQ:MODE SWE.
        Device.ExpectLine("FREQ:MODE SWE")
        Assert.Equal("1000000000", Device.Query("FREQ:STAR?"))
        Assert.Equal("2000000000", Device.Query("FREQ:STOP?"))
        Assert.Equal("100", Device.Query("SWE:POIN?"))
        Assert.Equal("0.002", Device.Query("SWE:DWEL?"))
        Assert.Equal("0.005", Device.Query("SWE:DEL?"))
        Assert.Equal("LOG", Device.Query("SWE:SPAC?"))
        Assert.Equal("RAND", Device.Query("SWE:DIR?"))
        Assert.Equal("3", Device.Query("SWE:COUN?"))
        Assert.Equal("HOLD", Device.Query("POW:ALC?"))
        Assert.Equal("ON", Eval(Function() Form.btnsweep.Text))
        ' The spacing goes out at once while the sweep runs
        Run(Sub() Form.rblinear.Checked = True)
        ' While the sweep runs, a spacing change goes out without clicking btnsweep again, so the
        ' test waits for it.
        WaitFor(Function() Device.Query("SWE:SPAC?") = "LIN", "linear spacing sent")
        Click(Form.btnsweep)
        ' Switching off puts the frequency mode back to FIX.
        WaitFor(Function() Device.Query("FREQ:MODE?") = "FIX", "sweep off")
        Assert.Equal("OFF", Eval(Function() Form.btnsweep.Text))
    End Sub

    <Fact>
    Public Sub PowerSweepSendsItsSettingsAndSwitchesOff()
        Ui.Start()
        Ui.Connect()
        Type(Form.apPowStar, "-20")
        Type(Form.apPowStop, "5")
        ' With Auto delay checked the off time goes out as 0, Infinite gives the count INF, and
        ' the dwell of 3 ms comes back as 0.003 s.
        Run(Sub()
                Form.PwSwPo.Text = "26"
                Form.PwSwDwTi.Text = "3"
                Form.cbSweDelAuto_tbPow.Checked = True
                Form.PwSwInf.Checked = True
            End Sub)
        Click(Form.btnpsweep)
        Device.ExpectLine("POW:MODE SWE")
        ' Start and stop are the dBm values typed into apPowStar and apPowStop.
        Assert.Equal("-20", Device.Query("POW:STAR?"))
        Assert.Equal("5", Device.Query("POW:STOP?"))
        Assert.Equal("26", Device.Query("SWE:POIN?"))
        Assert.Equal("0.003", Device.Query("SWE:DWEL?"))
        Assert.Equal("0", Device.Query("SWE:DEL?"))
        Assert.Equal("INF", Device.Query("SWE:COUN?"))
        Click(Form.btnpsweep)
        WaitFor(Function() Device.Query("POW:MODE?") = "FIX", "power sweep off")
        Assert.Equal("OFF", Eval(Function() Form.btnpsweep.Text))
    End Sub

    <Fact>
    Public Sub ListSweepRunsTheListSentToRam()
        Ui.Start()
        Ui.Connect()
        ' The file has three lines of four semicolon-separated fields, so three points reach the
        ' device's list RAM.
        Files.Enqueue(TempFile("1e9;-10;0.01;0.001" & vbLf & "1.5e9;-5;0.01;0.001" & vbLf & "2e9;0;0.01;0.001" & vbLf))
        Click(Form.btnLsweepSend)
        WaitFor(Function() Device.Query("LIST:POIN?") = "3", "list in RAM")
        ' The list editor shows the list in RAM
        Click(Form.btnListEditor)
        ' The editor is looked up among the open forms, as it is not a field of Form, and it must
        ' report the 3 points in RAM.
        WaitFor(Function() Application.OpenForms.OfType(Of Global.APSINGui.APSINListEditor).Any(Function(f) f.Visible AndAlso f.tbListRAM.Text = "3 points"), "editor shows 3 points")
        Run(Sub() Application.OpenForms.OfType(Of Global.APSINGui.APSINListEditor).First().Close())
        ' Frequency in list mode with power not gives LIST for FREQ:MODE but FIX for POW:MODE; the
        ' down direction and 2 repetitions come back as DOWN and 2.
        Run(Sub()
                Form.cbFreqModeList.Checked = True
                Form.cbPowModeList.Checked = False
                Form.rbLsweepDown.Checked = True
                Form.cbLSweepRepInf.Checked = False
                Form.tbLSweepRep.Text = "2"
            End Sub)
        Click(Form.btnLsweep)
        Device.ExpectLine("FREQ:MODE LIST")
        Assert.Equal("DOWN", Device.Query("LIST:DIR?"))
        Assert.Equal("2", Device.Query("LIST:COUN?"))
        Assert.Equal("LIST", Device.Query("LIST:DWEL:TYPE?"))
        Assert.Equal("FIX", Device.Query("POW:MODE?"))
        Click(Form.btnLsweep)
        WaitFor(Function() Device.Query("FREQ:MODE?") = "FIX", "list sweep off")
    End Sub

    <Fact>
    Public Sub SweepsAndPhaseAreRefusedWhileAConflictingModeRuns()
        Ui.Start()
        Ui.Connect()
        ' Internal pulse blocks the sweeps
        Type(Form.appwPulmIntPer, "2")
        Type(Form.Appulsewidth1, "1")
        ' Internal pulse is switched on only after its period and width were typed, and btnmod
        ' reading ON shows it runs.
        Click(Form.btnmod)
        WaitFor(Function() Form.btnmod.Text = "ON", "pulse on")
        ClearMessages()
        Click(Form.btnsweep)
        ExpectMessage("Please stop Internal Pulse Modulation first")
        ' The refusal leaves btnsweep at OFF.
        Assert.Equal("OFF", Eval(Function() Form.btnsweep.Text))
        ' Switches the pulse off again, so the next refusal can only come from AM.
        Click(Form.btnmod)
        ' Internal AM blocks the list sweep but not the frequency sweep
        Click(Form.btnAMStat)
        WaitFor(Function() Form.btnAMStat.Text = "ON", "AM on")
        Run(Sub() Form.cbFreqModeList.Checked = True)
        Click(Form.btnLsweep)
        ExpectMessage("Please stop Internal AM first")
        Assert.Equal("OFF", Eval(Function() Form.btnLsweep.Text))
        ' With AM still on the frequency sweep starts, unlike the list sweep.
        Click(Form.btnsweep)
        WaitFor(Function() Form.btnsweep.Text = "ON", "frequency sweep beside AM")
        ' The phase is refused while the frequency moves
        Type(Form.Apphase1, "90")
        ExpectMessage("Please stop Frequency Sweep and Internal AM first")
        ' Frequency sweep and AM both go off, so the last check meets no running mode.
        Click(Form.btnsweep)
        Click(Form.btnAMStat)
        ' A list sweep needs frequency or power
        Run(Sub()
                Form.cbFreqModeList.Checked = False
                Form.cbPowModeList.Checked = False
            End Sub)
        Click(Form.btnLsweep)
        ' With neither frequency nor power in list mode, the list sweep is refused and stays OFF.
        ExpectMessage("Frequency and/or Power")
        Assert.Equal("OFF", Eval(Function() Form.btnLsweep.Text))
    End Sub

    <Fact>
    Public Sub RepetitionAndOffTimeBoxesFollowInfiniteAndAuto()
        ' No connection is made, because the boxes follow their checkboxes on the form alone.
        Ui.Start()
        Run(Sub()
                Form.FrSwInf.Checked = True
                Form.PwSwInf.Checked = False
                Form.cbSweDelAuto_tbFreq.Checked = True
                Form.cbSweDelAuto_tbPow.Checked = False
            End Sub)
        ' Checking Infinite disables the frequency repetition box, while the unchecked power
        ' Infinite leaves its box enabled; checking Auto makes the off-time box read-only.
        Assert.False(Eval(Function() Form.FrSwRep.Enabled))
        Assert.True(Eval(Function() Form.PwSwRep.Enabled))
        Assert.True(Eval(Function() Form.FrSwOffT.ReadOnly))
        Assert.False(Eval(Function() Form.PwSwOfTi.ReadOnly))
        ' Whatever the starting state, after the click the repetition box is enabled exactly when
        ' Infinite was checked before it. For example, from True the click unchecks it and the box
        ' becomes enabled.
        Dim before As Boolean = Eval(Function() Form.cbLSweepRepInf.Checked)
        Click(Form.cbLSweepRepInf)
        Assert.Equal(before, Eval(Function() Form.tbLSweepRep.Enabled))
    End Sub
End Class
