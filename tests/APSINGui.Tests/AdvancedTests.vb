Public Class AdvancedTests
    ''' <summary>
    ''' The file has to be in Files before the click, because the click starts the handler that asks
    ''' for it.
    ''' </summary>
    Private Shared Sub Upload(ByVal b As Button, ByVal file As String)
        Files.Enqueue(file)
        Click(b)
    End Sub

    <Fact>
    Public Sub AdvancedKeepsOnlyTheUploadPageOfTheXTab()
        Ui.Start("ADVANCED")
        Dim pages As String() = Eval(Function() Form.tabsDebug.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray())
        Assert.Equal({"TabPage1"}, pages)
        Assert.Contains(Form.TabPageDebug, Eval(Function() Form.tabs.TabPages.Cast(Of TabPage).ToArray()))
        Assert.True(Eval(Function() Form.ADReadToolStripMenuItem.IsDisposed))
    End Sub

    <Fact>
    Public Sub TheThreeTablesUploadWithProgressDoneAndTheDevicesAcknowledgement()
        Ui.Start("ADVANCED")
        Ui.Connect()
        ' Empties the device's line log, so the command lines expected below can only come from
        ' these uploads.
        Device.ClearLines()
        Upload(Form.btnCalUpload, TempFile("1000000000;-0.5" & vbLf & "2000000000;-1" & vbLf))
        WaitFor(Function() Form.sweepwin.Label1.Text = "Transfer finished", "calibration table sent")
        ' tcs/ is the calibration table's command; the attenuation table uses tcas/ and the LUT
        ' uses flutwr/.
        Device.ExpectLine("tcs/")
        Assert.Equal(100, Eval(Function() Form.sweepwin.ProgressBar1.Value))
        ' Button1 closes sweepwin, and the next upload opens the same window again.
        Click(Form.sweepwin.Button1)
        Assert.False(Eval(Function() Form.sweepwin.Visible))

        Upload(Form.btnAttCalUpload, TempFile("0;0" & vbLf & "1;10" & vbLf))
        WaitFor(Function() Form.sweepwin.Label1.Text = "Transfer finished", "attenuation table sent")
        Device.ExpectLine("tcas/")
        Click(Form.sweepwin.Button1)

        ' Old messages are dropped so that the acknowledgement must come from this LUT upload; its
        ' count of 3 is the three lines of the file.
        ClearMessages()
        Upload(Form.btnSynthlutUpload, TempFile("0;3000" & vbLf & "1;3250" & vbLf & "2;3500" & vbLf))
        ExpectMessage("Rabbit acknowledged receipt of 3 entries Synthesizer LUT")
        Device.ExpectLine("flutwr/")
        Assert.Equal("Transfer finished", Eval(Function() Form.sweepwin.Label1.Text))
        Click(Form.sweepwin.Button1)
    End Sub

    <Fact>
    Public Sub ARejectedOrCancelledUploadReportsAndPollingGoesOn()
        Ui.Start("ADVANCED")
        Ui.Connect()
        ClearMessages()
        ' The device takes no empty table
        Upload(Form.btnCalUpload, TempFile(""))
        ExpectMessage("Error sending table - probably invalid format")
        Assert.False(Eval(Function() Form.sweepwin.Visible))
        Upload(Form.btnAttCalUpload, TempFile(""))
        ExpectMessage("Error sending table - probably invalid format")
        Upload(Form.btnSynthlutUpload, TempFile(""))
        ExpectMessage("Error sending table - probably invalid format")
        ' After the refusals, a fresh OUTP:STAT? in the cleared log shows that polling was
        ' resumed.
        Device.ClearLines()
        Device.ExpectLine("OUTP:STAT?")
        ' Cancelling the file dialog
        Click(Form.btnCalUpload)
        ' Nothing is queued in Files for either click.
        Click(Form.btnAttCalUpload)
        ' Pausing before the log is cleared means the OUTP:STAT? expected next was sent after both
        ' cancels had been handled.
        Threading.Thread.Sleep(1000)
        Device.ClearLines()
        Device.ExpectLine("OUTP:STAT?")
        ' Once disconnected, both upload buttons stop at the connection check with a message.
        Ui.Disconnect()
        Click(Form.btnCalUpload)
        ExpectMessage("No device connected.")
        Click(Form.btnAttCalUpload)
        ExpectMessage("No device connected.")
        ' Polling goes on after reconnecting
        Ui.Connect()
    End Sub
End Class
