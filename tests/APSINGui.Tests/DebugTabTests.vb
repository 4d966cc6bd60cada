Imports System.Drawing
Imports System.IO
Imports System.Threading

Public Class DebugTabTests
    ' Commands go out once polling runs: the DEBUG release drops them while it connects
    Friend Shared Sub ConnectDebugRelease()
        Ui.Start("DEBUG")
        Ui.Connect()
        Device.ClearLines()
        Device.ExpectLine("OUTP:STAT?")
        ClearMessages()
    End Sub

    ' Through the SCPI command box of the Direct Communication group
    Private Shared Sub Scpi(ByVal cmd As String)
        ' The command goes into TextBox9 and leaves with btnDebugSendCmd.
        Run(Sub() Form.TextBox9.Text = cmd)
        Click(Form.btnDebugSendCmd)
    End Sub

    ''' <summary>
    ''' Returns True when any OUTP:STAT? poll reached the device within ms milliseconds after the
    ''' log was cleared; the tests use False as proof that polling is off.
    ''' </summary>
    Private Shared Function PollsFor(ByVal ms As Integer) As Boolean
        Device.ClearLines()
        Thread.Sleep(ms)
        Return Device.Lines.Any(Function(l) l.StartsWith("OUTP:STAT?"))
    End Function

#Region "Transfers"
    <Fact>
    Public Sub SendBinaryPutsTheFileBehindDiagFwData()
        ConnectDebugRelease()
        Files.Enqueue(TempFile("ABCDEFGHIJ"))
        Click(Form.btnSendBinary)
        ExpectMessage("Binary send done!!!")
        Device.ExpectLine("DIAG:FW:DATA")
        Device.ExpectLine("# FW data: 10 bytes")
    End Sub

    <Fact>
    Public Sub UploadedTablesComeBackFromTheDownloads()
        ConnectDebugRelease()
        Dim cal As String = "1000000000;-0.5" & vbLf & "3000000000;-1.5" & vbLf
        Files.Enqueue(TempFile(cal))
        Click(Form.btnCalUpload)
        WaitFor(Function() Form.sweepwin.Label1.Text = "Transfer finished", "calibration table sent")
        Click(Form.sweepwin.Button1)
        Dim back As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".cal")
        Files.Enqueue(back)
        Click(Form.btnCalDownload)
        ExpectMessage("done")
        Assert.Equal(cal, File.ReadAllText(back))

        Dim lut As String = "0;3000" & vbLf & "1;3100" & vbLf & "2;3200" & vbLf
        Files.Enqueue(TempFile(lut))
        Click(Form.btnSynthlutUpload)
        ExpectMessage("Rabbit acknowledged receipt of 3 entries")
        Click(Form.sweepwin.Button1)
        back = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".lut")
        Files.Enqueue(back)
        Click(Form.btnSynthlutDownload)
        WaitFor(Function() Form.sweepwin.Label1.Text = "Transfer finished", "LUT received")
        ' Three lines of 7 bytes each, such as "0;3000" and a LF, make the 21 bytes.
        Assert.Equal("21 bytes, 3 lines received", Eval(Function() Form.sweepwin.lblCount.Text))
        Assert.Equal(lut, File.ReadAllText(back))
        Click(Form.sweepwin.Button1)
    End Sub

    <Fact>
    Public Sub CalibrationFileMenuIsNotImplemented()
        ConnectDebugRelease()
        Files.Enqueue(TempFile("1;2" & vbLf))
        Click(Form.SendCalibrationFileToolStripMenuItem)
        ExpectMessage("Not implemented for use in asynchronous communication class")
        Files.Enqueue(Path.Combine(Path.GetTempPath(), "apsin-cal-read.txt"))
        Click(Form.ReceiveCalibrationFileToolStripMenuItem)
        ExpectMessage("Not implemented for use in asynchronous communication class")
    End Sub
#End Region

#Region "Direct communication and polling"
    <Fact>
    Public Sub ScpiAndAvrCommandsReachTheDevice()
        ConnectDebugRelease()
        Scpi("FREQ 2500000000")
        Run(Sub() Form.tbAVRCmd.Text = "led 1")
        Click(Form.btnAVRCmd)
        Device.ExpectLine("debugavr=led 1/")
        Assert.Equal("2500000000", Device.Query("FREQ?"))
    End Sub

    <Fact>
    Public Sub AnUnknownCommandShowsTheScpiErrorQueueUntilTheUserSaysNo()
        ConnectDebugRelease()
        Run(Sub() Form.cbPollSystErr.Checked = True)
        Scpi("BOGUS:CMD 1")
        Dim m As String = ExpectMessage("-113,""Undefined header""")
        Assert.Contains("Continue SYST:ERR-polling?", m)
        Answers.Enqueue(DialogResult.No)
        Scpi("BOGUS:CMD 2")
        WaitFor(Function() Not Form.cbPollSystErr.Checked, "SYST:ERR polling switched off")
        ' The pause lets a poll already under way finish before the log is cleared, so the next
        ' 1.5 s show only new queries.
        Thread.Sleep(700)
        Device.ClearLines()
        Thread.Sleep(1500)
        Assert.DoesNotContain(Device.Lines, Function(l) l.StartsWith("SYST:ERR?"))
        ' Turns SYST:ERR polling back on, as it was before the test.
        Run(Sub() Form.cbPollSystErr.Checked = True)
    End Sub

    <Fact>
    Public Sub DisabledPollingStaysOffAcrossAnUploadUntilEnabled()
        ConnectDebugRelease()
        Click(Form.btnDisablePolling)
        ' The button's text names the action it would do next.
        Assert.Equal("enable Polling", Eval(Function() Form.btnDisablePolling.Text))
        ' Same pause as above, so that a poll in flight before the click does not count.
        Thread.Sleep(700)
        Assert.False(PollsFor(1500))
        ' The upload suspends and resumes polling on its own
        Files.Enqueue(TempFile("0;0" & vbLf))
        Click(Form.btnAttCalUpload)
        WaitFor(Function() Form.sweepwin.Label1.Text = "Transfer finished", "attenuation table sent")
        Click(Form.sweepwin.Button1)
        ' Resuming after the upload must not switch on the polling the user turned off.
        Assert.False(PollsFor(1500))
        Click(Form.btnDisablePolling)
        Assert.Equal("disable Polling", Eval(Function() Form.btnDisablePolling.Text))
        ' Enabling polling again brings the next poll to the device.
        Device.ExpectLine("OUTP:STAT?")
    End Sub

    <Fact>
    Public Sub CommDebugWindowShowsTheQueueAndCloses()
        ConnectDebugRelease()
        Click(Form.debugAPSINComm)
        ' Shown gives the commdebug window that the menu item opened.
        Dim w As Global.APSINGui.commdebug = Shown(Of Global.APSINGui.commdebug)()
        ' A command waits while the slow AVR upload holds the worker
        Files.Enqueue(TempFile(":00000001FF" & vbLf))
        ' The AVR upload occupies the communication worker, so the FREQ command sent next waits in
        ' the queue, where the window shows it as WRITE <FREQ ....
        Click(Form.btnAvrFwUpload)
        Scpi("FREQ 1200000000")
        WaitFor(Function() w.TextBox1.Text.Contains("WRITE <FREQ 1200000000"), "queued command shown")
        WaitFor(Function() Form.upfww.Label1.Text = "Transfer finished", "AVR upload done")
        Click(Form.upfww.Button1)
        Run(Sub() w.Close())
        ' Closing a form that was shown modeless disposes it, so the second click must create and
        ' show a new commdebug.
        Assert.True(Eval(Function() w.IsDisposed))
        Click(Form.debugAPSINComm)
        w = Shown(Of Global.APSINGui.commdebug)()
        Run(Sub() w.Close())
    End Sub

    <Fact>
    Public Sub AdcDisplayFollowsThePower()
        ConnectDebugRelease()
        Scpi("POW -22.5")
        WaitFor(Function() Form.lblADCVal.Text = "2.5002 V", "ADC shown")
        Assert.Equal(8192, Eval(Function() Form.pbADCVal.Value))
    End Sub
#End Region

#Region "Device settings"
    <Fact>
    Public Sub PmFmCalibrationWindowShowsTheDacValuesAndReadsThemAgain()
        ConnectDebugRelease()
        Scpi("LFO:FREQ 50000")
        Scpi("FM:STAT OFF")
        Scpi("PM:STAT OFF")
        ' Button5 opens APSINFMPMCAL, which shows the DAC values without a click; lblFmPm changes
        ' only after btnRead reads them again.
        Click(Form.Button5)
        Dim w As Global.APSINGui.APSINFMPMCAL = Shown(Of Global.APSINGui.APSINFMPMCAL)()
        WaitFor(Function() w.lblLfg.Text = "2048", "LFG DAC shown")
        Assert.Equal("0", Eval(Function() w.lblFmPm.Text))
        Scpi("FM:SOUR EXT")
        Scpi("FM:SENS 1000000")
        Scpi("FM:STAT ON")
        Click(w.btnRead)
        WaitFor(Function() w.lblFmPm.Text = "410", "FM/PM DAC read again")
        ' Switches FM off again, the state the test set at its start.
        Scpi("FM:STAT OFF")
        Run(Sub() w.Close())
    End Sub

    <Fact>
    Public Sub AlcButtonTogglesTheDevicesAlc()
        ConnectDebugRelease()
        Click(Form.btnPowAlcDebug)
        Device.ExpectLine("POW:ALC OFF")
        Assert.Equal(Color.OrangeRed, Eval(Function() Form.btnPowAlcDebug.BackColor))
        Click(Form.btnPowAlcDebug)
        Device.ExpectLine("POW:ALC ON")
        Assert.Equal("1", Device.Query("POW:ALC?"))
        Assert.Equal(Color.LawnGreen, Eval(Function() Form.btnPowAlcDebug.BackColor))
    End Sub

    <Fact>
    Public Sub ExtAttenuatorBitsGoOutOnApplyOrAtOnce()
        ConnectDebugRelease()
        Run(Sub()
                Form.cbEattA.Checked = True
                Form.cbEattC.Checked = True
            End Sub)
        Click(Form.btnEattApply)
        Device.ExpectLine("tae=5/")
        Run(Sub() Form.cbEattImm.Checked = True)
        Run(Sub() Form.cbEattB.Checked = True)
        Device.ExpectLine("tae=7/")
        ' There must be exactly two tae lines: the checks before Apply and checking cbEattImm
        ' itself sent nothing.
        Assert.Equal({"tae=5/", "tae=7/"}, Device.Lines.Where(Function(l) l.StartsWith("tae=")).ToArray())
        Run(Sub()
                Form.cbEattA.Checked = False
                Form.cbEattB.Checked = False
                Form.cbEattC.Checked = False
                Form.cbEattImm.Checked = False
            End Sub)
    End Sub

    <Fact>
    Public Sub ModelByHandSetsTheLimitsAndAutoReadsTheDeviceAgain()
        ConnectDebugRelease()
        ' Turning Auto off enables the model checkboxes, and each change sets the limits at once,
        ' without asking the device.
        Run(Sub() Form.cbModelAuto.Checked = False)
        Assert.True(Eval(Function() Form.cbModel6G.Enabled))
        Run(Sub()
                Form.cbModel6G.Checked = False
                Form.cbModelPE.Checked = False
            End Sub)
        ' Neither 6G nor PE gives 3.4 GHz and -70 dBm, and PE alone lowers POW_MIN to -150.
        Assert.Equal(3400000000.0, Eval(Function() Form.ApModelConst.FREQ_MAX))
        Assert.Equal(-70.0, Eval(Function() Form.ApModelConst.POW_MIN))
        Run(Sub() Form.cbModelPE.Checked = True)
        Assert.Equal(-150.0, Eval(Function() Form.ApModelConst.POW_MIN))
        Device.ClearLines()
        ' Turning Auto back on reads the device with *IDN? and takes its 6.5 GHz model, checking
        ' 6G and disabling it again.
        Run(Sub() Form.cbModelAuto.Checked = True)
        Device.ExpectLine("*IDN?")
        WaitFor(Function() Form.ApModelConst.FREQ_MAX = 6500000000.0, "6.5 GHz from the device")
        Assert.True(Eval(Function() Form.cbModel6G.Checked And Not Form.cbModel6G.Enabled))
    End Sub

    <Fact>
    Public Sub SerialNumberIsWrittenToTheDevice()
        ConnectDebugRelease()
        Run(Sub() Form.tbSerialNo.Text = "62153300100077")
        Click(Form.btnDbgSendSerialno)
        ExpectMessage("Serial No. updated")
        ' The serial goes out as mserial-no=.../, and *IDN? then carries it between commas.
        Device.ExpectLine("mserial-no=62153300100077/")
        Assert.Contains(",62153300100077,", Device.Query("*IDN?"))
        Run(Sub() Form.tbSerialNo.Text = "62153300100001")
        Click(Form.btnDbgSendSerialno)
        ExpectMessage("Serial No. updated")
    End Sub

    <Fact>
    Public Sub ControllerMenuReadsTheAdAndWritesTheDds()
        ConnectDebugRelease()
        Click(Form.ADReadToolStripMenuItem)
        Device.ExpectLine("@13")
        Click(Form.DDSWriteToolStripMenuItem)
        Dim w As Global.APSINGui.dds = Shown(Of Global.APSINGui.dds)()
        Run(Sub() w.txtdds.Text = "4711")
        Click(w.btnWrite)
        Device.ExpectLine("@12 4711")
        Run(Sub() w.Close())
    End Sub
#End Region

#Region "Firmware"
    <Fact>
    Public Sub FirmwareFileSelectionTakesTheHighestBinaryNotAboveTheSerialNumber()
        ConnectDebugRelease()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "apsin-fw-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(dir)
        TempFile("x", Path.Combine(dir, "rcm6214220000.bin"))
        TempFile("x", Path.Combine(dir, "rcm6216440000.bin"))
        Run(Sub()
                Form.tbFWPath.Text = dir
                Form.tbFWSerialNo.Text = "62153300100001"
            End Sub)
        ' Of the two names, rcm6214220000 sorts below the serial 62153300100001 and rcm6216440000
        ' sorts above it, so the first is picked. The folder holds no hex file, and the HC name
        ' shown is all zeros.
        Click(Form.btnFWGetFile)
        ExpectMessage("RCMfile: <rcm6214220000.bin>  HCfile: <hc0000000000.hex>")
    End Sub

    <Fact>
    Public Sub AvrFirmwareUploadShowsProgressThenResetsTheDisplay()
        ConnectDebugRelease()
        Files.Enqueue(TempFile(":00000001FF" & vbLf, "apsin-avr-" & Guid.NewGuid().ToString() & ".hex"))
        Click(Form.btnAvrFwUpload)
        Device.ExpectLine("mdispfw/")
        Device.ExpectLine("# HC firmware: 12 bytes")
        WaitFor(Function() Form.upfww.Label1.Text = "Transfer finished", "AVR upload done")
        Assert.Equal(100, Eval(Function() Form.upfww.ProgressBar1.Value))
        Device.ExpectLine("mdispreset/")
        Click(Form.upfww.Button1)
    End Sub

    <Fact>
    Public Sub RcmFirmwareUploadGoesThroughTheLoaderAndDisconnects()
        ConnectDebugRelease()
        Files.Enqueue(TempFile("RCMFW", "apsin-rcm-" & Guid.NewGuid().ToString() & ".bin"))
        ' RCMFW is the 5 bytes logged, and after the transfer the form drops the connection so
        ' that the device can restart.
        Click(Form.btnRcmFwUpload)
        Device.ExpectLine("# RCM firmware: 5 bytes")
        WaitFor(Function() Form.upfww.Label1.Text = "Transfer finished", "RCM upload done")
        WaitFor(Function() Not Form.apc.connected(), "disconnected for the restart")
        Click(Form.upfww.Button1)
        ' A device that takes the file but does not answer: the loader times out
        Device.Pause(True)
        Try
            Files.Enqueue(TempFile("RCMFW", "apsin-rcm-" & Guid.NewGuid().ToString() & ".bin"))
            Click(Form.btnRcmFwUpload)
            ExpectMessage("Error updating Firmware: -1073807339")
        Finally
            Device.Pause(False)
        End Try
    End Sub
#End Region
End Class

''' <summary>
''' Tests the ADF register page. Apply writes the register text boxes to the device as DIAG:SPIW
''' lines followed by DIAG:BAND, and Send passes each line of tbAdfCmd on as a command.
''' </summary>
Public Class ApemTabTests
    <Fact>
    Public Sub ApplySendsTheRegistersFromR5DownThenTheBand()
        DebugTabTests.ConnectDebugRelease()
        Run(Sub()
                ' A 1, thirty 0s and a 1 make 0x80000001, the first SPIW line; the five lines
                ' after it come from the other register boxes as they stand.
                Form.tbAdfR5.Text = "10000000000000000000000000000001"
                Form.tbBand.Text = "3"
            End Sub)
        Device.ClearLines()
        Click(Form.btnAdfApply)
        Device.ExpectLine("DIAG:BAND 3")
        Dim sent As String() = Device.Lines.Where(Function(l) l.StartsWith("DIAG:")).ToArray()
        ' Six registers, R5 first, are sent, then the band, in exactly this order.
        Assert.Equal({"DIAG:SPIW 131,4,80000001", "DIAG:SPIW 131,4,00CFF03C", "DIAG:SPIW 131,4,00000003", "DIAG:SPIW 131,4,18000142",
                      "DIAG:SPIW 131,4,08008011", "DIAG:SPIW 131,4,006E0000", "DIAG:BAND 3"}, sent)
    End Sub

    <Fact>
    Public Sub ARegisterWithoutAll32BitsIsReportedAndSentAsZero()
        DebugTabTests.ConnectDebugRelease()
        Dim r3 As String = Eval(Function() Form.tbAdfR3.Text)
        Run(Sub() Form.tbAdfR3.Text = "101")
        Device.ClearLines()
        Click(Form.btnAdfApply)
        ExpectMessage("Enter all 32 bits!")
        Device.ExpectLine("DIAG:BAND")
        ' Index 2 is R3, after R5 and R4. Its three bits fall short of 32, so it is reported and
        ' sent as zero while the other registers still go out.
        Assert.Equal("DIAG:SPIW 131,4,00000000", Device.Lines.Where(Function(l) l.StartsWith("DIAG:SPIW")).ElementAt(2))
        ' Restores R3's text.
        Run(Sub() Form.tbAdfR3.Text = r3)
    End Sub

    <Fact>
    Public Sub SendSendsEachCommandLine()
        DebugTabTests.ConnectDebugRelease()
        ' The two lines are split at the CRLF; waiting for the last one to arrive lets both
        ' queries follow at once.
        Run(Sub() Form.tbAdfCmd.Text = "FREQ 1500000000" & vbCrLf & "POW -5")
        Click(Form.btnAdfSend)
        Device.ExpectLine("POW -5")
        Assert.Equal("1500000000", Device.Query("FREQ?"))
        Assert.Equal("-5", Device.Query("POW?"))
    End Sub
End Class
