Imports System.IO
Imports APSINGui

Public Class DialogTests
    Private Shared Function Slots() As String
        ' Sends the read command over a connection of the test's own and gives back the reply line
        ' trimmed, in the same form that Held builds.
        Return Device.Query("xmem=4,0,/")
    End Function

    ' The device's ten slots as xmem reads them: frequency and power fields, " " when empty
    Private Shared Function Held(ParamArray f() As String) As String
        ' Pads the given fields with " " up to twenty, which is ten slots of two fields each,
        ' joins them with "?" and ends with "/". Trim strips only a leading blank, which matches
        ' Query's own Trim of the reply: Held() gives "? ? … ? /".
        Return (String.Join("?", f.Concat(Enumerable.Repeat(" ", 20 - f.Length))) & "/").Trim()
    End Function

    <Fact>
    Public Sub ExportConfigWritesTheStoredSettingsToAFile()
        Ui.Start()
        ' Enter makes the program store the value, which the export must then show under fsweep as
        ' "startf".
        Type(Form.apfstartfreq, "2345678")
        Dim file As String = Path.Combine(Path.GetTempPath(), "apsin-export-" & Guid.NewGuid().ToString() & ".reg")
        ' The next file dialog is answered with this path and its Save button.
        Files.Enqueue(file)
        Click(Form.ExportConfigToolStripMenuItem)
        ' regedit runs on its own and waits for the registry to reach its files
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' The check is bounded at three times WAIT_MS, since the file appears only once the
        ' separate process has run.
        While Not IO.File.Exists(file) And sw.ElapsedMilliseconds < 3 * WAIT_MS
            Threading.Thread.Sleep(200)
        End While
        ' The file can exist before it is fully written, so the test gives the writer a further
        ' half second.
        Threading.Thread.Sleep(500)
        Dim text As String = IO.File.ReadAllText(file)
        Assert.StartsWith("Windows Registry Editor Version 5.00", text)
        Assert.Contains("[HKEY_LOCAL_MACHINE\SOFTWARE\AlroLor\APSIN3000\global\fsweep]", text, StringComparison.OrdinalIgnoreCase)
        Assert.Contains("""startf""=""2345678""", text)
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub MemorySettingsReadsEditsSavesAndDeletesTheSlots()
        Ui.Start()
        Ui.Connect()
        ' Seeds slots 1 and 2 from outside the program. Power is held in tenths, so "-55" shows in
        ' the list as -5.5.
        Assert.Equal("OK", Device.Query("xmem=3,0,1000000?100?2000000?-55/"))
        Click(Form.Button3)
        Dim m As xmem = Shown(Of xmem)()
        ' SubItems(1) is the frequency column and SubItems(2) the power column, with one row per
        ' slot.
        Assert.Equal("1000000", Eval(Function() m.lswmem.Items(0).SubItems(1).Text))
        Assert.Equal("-5.5", Eval(Function() m.lswmem.Items(1).SubItems(2).Text))
        Assert.Equal("1000000", Eval(Function() m.txtmemfreq.Text))
        Run(Sub()
                m.lswmem.Items(2).Selected = True
                m.txtmemfreq.Text = "3000000"
                ' "1.5 dBm" is not a plain number, so the first Add must be refused with a
                ' message.
                m.txtmempwr.Text = "1.5 dBm"
            End Sub)
        ClearMessages()
        Click(m.btnAdd)
        ExpectMessage("Enter the power in dBm as a number.")
        Run(Sub() m.txtmempwr.Text = "1.5")
        ' Adding goes into the selected third row, and Save then writes every slot to the device.
        Click(m.btnAdd)
        Click(m.btnSave)
        WaitFor(Function() Not m.Visible, "dialog closed")
        ' Slot 3 now holds 3000000 and 15, which is 1.5 dBm in tenths.
        Assert.Equal(Held("1000000", "100", "2000000", "-55", "3000000", "15"), Slots())

        Click(Form.Button3)
        m = Shown(Of xmem)()
        Assert.Equal("3000000", Eval(Function() m.lswmem.Items(2).SubItems(1).Text))
        Run(Sub() m.lswmem.Items(1).Selected = True)
        ClearMessages()
        Click(m.btnmemdelsel)
        ' With no queued answer, the harness answers a Yes/No box with Yes, so slot 2 is blanked.
        ExpectMessage("delete setting #2")
        Assert.Equal(Held("1000000", "100", " ", " ", "3000000", "15"), Slots())
        ' This No refuses the first delete-all, so slot 1 must still hold its values.
        Answers.Enqueue(DialogResult.No)
        Click(m.btnmemdelall)
        ExpectMessage("delete all settings")
        Assert.StartsWith("1000000?100", Slots())
        ' The second delete-all gets the default Yes and clears all twenty fields.
        Click(m.btnmemdelall)
        ExpectMessage("delete all settings")
        Assert.Equal(Held(), Slots())
        Assert.Equal(" ", Eval(Function() m.lswmem.Items(0).SubItems(1).Text))
        Click(m.btnCancel)
        ' The window's close box ends it as well
        Click(Form.Button3)
        m = Shown(Of xmem)()
        Run(Sub() m.Close())
        ' Polling, held while the dialog was open, goes on
        Device.ClearLines()
        ' Seeing this query after the dialog has closed shows that polling has resumed.
        Device.ExpectLine("OUTP:STAT?")
    End Sub

    <Fact>
    Public Sub SaveToMemoryStoresTheCwFrequencyAndPowerInTheChosenSlot()
        Ui.Start()
        Ui.Connect()
        ' Resets the slots, because the comparison below expects every slot except the chosen one
        ' to be blank.
        Assert.Equal("OK", Device.Query("xmem=0,0,/"))
        Type(Form.Apfreq1, "1234567890")
        Type(Form.Appwr1, "-12.5")
        Click(Form.Button4)
        Dim s As savemem = Shown(Of savemem)()
        Assert.Equal("1234567890 Hz", Eval(Function() s.lblfreqval.Text))
        ' Index 3 is the fourth slot, which is the seventh and eighth fields in Held.
        Run(Sub() s.cbmem.SelectedIndex = 3)
        Click(s.btnSave)
        WaitFor(Function() Not s.Visible, "window closed")
        Assert.Equal(Held(" ", " ", " ", " ", " ", " ", "1234567890", "-125"), Slots())
        Click(Form.Button3)
        Dim m As xmem = Shown(Of xmem)()
        Assert.Equal("-12.5", Eval(Function() m.lswmem.Items(3).SubItems(2).Text))
        Click(m.btnCancel)
    End Sub

    <Fact>
    Public Sub NetworkConfigurationShowsTheDeviceSettingsAndSendsAManualAddress()
        Ui.Start()
        Ui.Connect()
        Click(Form.btnnetconf)
        Dim n As ethconf = Shown(Of ethconf)()
        ' The dialog's fields are filled from the device's current LAN settings.
        Assert.Equal(Address, Eval(Function() n.ip.Text))
        Assert.Equal("255.255.255.0", Eval(Function() n.mask.Text))
        Assert.Equal("62153300100001", Eval(Function() n.lblSerial.Text))
        Assert.False(Eval(Function() n.CheckBox1.Checked))
        Run(Sub() n.CheckBox1.Checked = True)
        ' While the box is checked, the address cannot be typed. It is unchecked again so that the
        ' typed values are sent.
        Assert.False(Eval(Function() n.ip.Enabled))
        Run(Sub()
                n.CheckBox1.Checked = False
                n.ip.Text = "10.1.2.3"
                n.mask.Text = "255.255.0.0"
                n.gateway.Text = "10.1.0.1"
                n.id.Text = "Bench"
            End Sub)
        ClearMessages()
        Click(n.Button1)
        ExpectMessage("Restart device with new network settings?")
        ' Once the restart is confirmed, the program's connection drops.
        WaitFor(Function() Not Form.apc.connected(), "connection closed")
        Assert.Equal("""10.1.2.3""", Device.Query("SYST:COMM:LAN:IP?"))
        Assert.Equal("""255.255.0.0""", Device.Query("SYST:COMM:LAN:SUBN?"))
        Assert.Equal("""10.1.0.1""", Device.Query("SYST:COMM:LAN:GATE?"))
        Assert.Equal("""Bench""", Device.Query("SYST:COMM:LAN:HOST?"))
        ' "MAN" follows from the box being left unchecked.
        Assert.Equal("MAN", Device.Query("SYST:COMM:LAN:CONF?"))
        Assert.False(Eval(Function() n.Visible))
        ' The stand-in keeps its LAN settings over *RST: start it afresh
        Device.Start()
    End Sub

    <Fact>
    Public Sub NetworkConfigurationKeepsItsFieldsWhenTheDeviceDoesNotAnswer()
        DebugTabTests.ConnectDebugRelease()
        ' Polling is toggled here and toggled back in Finally, so later tests find it as before.
        Click(Form.btnDisablePolling)
        Click(Form.btnnetconf)
        Dim n As ethconf = Shown(Of ethconf)()
        Run(Sub() n.Hide())
        ' The stopped process still accepts the connection but answers nothing, so the program's
        ' reads time out.
        Device.Pause(True)
        Try
            Click(Form.btnnetconf)
            ExpectMessage("Communication timeout")
            n = Shown(Of ethconf)()
            ' After the timeout the dialog still shows the mask from the earlier answered read.
            Assert.Equal("255.255.255.0", Eval(Function() n.mask.Text))
            Run(Sub() n.Hide())
        Finally
            ' The device is resumed even when an assert fails, otherwise later tests would face a
            ' silent device.
            Device.Pause(False)
            Click(Form.btnDisablePolling)
        End Try
    End Sub
End Class
