Imports System.IO
Imports APSINGui

Public Class MenuTests
    <Fact>
    Public Sub ResetSystemResetsTheDeviceAndSendsTheDefaultsAgain()
        Ui.Start()
        Ui.Connect()
        ' The frequency is changed first so the reset can be seen to bring it back to the 1 GHz
        ' default.
        Type(Form.Apfreq1, "2000000000")
        WaitFor(Function() Device.Query("FREQ?") = "2000000000", "frequency set")
        Device.ClearLines()
        ClearMessages()
        ' Reset asks for confirmation, sends *RST and then the defaults (TRIG:DEL 0 among them),
        ' updates the shown frequency and keeps the connection open.
        Click(Form.ResetSystemToolStripMenuItem)
        ExpectMessage("reload APSIN's default settings")
        Device.ExpectLine("*RST")
        Device.ExpectLine("TRIG:DEL 0")
        WaitFor(Function() Form.Apfreq1.getfreq() = "1000000000", "default frequency shown")
        Assert.True(Eval(Function() Form.apc.connected()))
    End Sub

    <Fact>
    Public Sub RestartControllerRestartsTheDeviceAndDisconnects()
        Ui.Start()
        Ui.Connect()
        Device.ClearLines()
        ClearMessages()
        ' Restart instead sends "@11" and ends the connection, which the receive box reports as
        ' DISCONNECTED.
        Click(Form.restarttool)
        ExpectMessage("restart the Controller")
        Device.ExpectLine("@11")
        WaitFor(Function() Not Form.apc.connected(), "disconnected")
        Assert.Equal("DISCONNECTED", Eval(Function() Form.txtRecv1.Text))
    End Sub

    <Fact>
    Public Sub UpdateFirmwareUploadsTheFilesOfAPackageMadeByCreateFwPackage()
        ' Kept after the test: the file dialogs open in the folder used last
        Dim dir As String = Path.Combine(Path.GetTempPath(), "apsin-fw")
        Directory.CreateDirectory(dir)
        ' The sizes can be told apart in the upload log: the 1000-byte rcm file appears as "RCM
        ' firmware: 1000 bytes" and the 700-character hex file as "HC firmware: 700 bytes", while
        ' the 100-byte rcm file is never reported.
        File.WriteAllBytes(Path.Combine(dir, "rcm6215330000.bin"), New Byte(999) {})
        File.WriteAllBytes(Path.Combine(dir, "rcm6225330000.bin"), New Byte(99) {})
        File.WriteAllText(Path.Combine(dir, "hc0000000000.hex"), New String(":"c, 700))
        Dim pkg As String = Path.Combine(dir, "new.fir")
        ' Removing any earlier package lets the File.Exists check below prove this run created it.
        File.Delete(pkg)
        ' Create FW Package needs no connection: the DEBUG release starts without one
        Ui.Start()
        ' Autoconnect is switched off and saved before the restart, and the click after the DEBUG
        ' start switches it back.
        If Eval(Function() Form.AutoconnectToolStripMenuItem.Checked) Then Click(Form.AutoconnectToolStripMenuItem)
        Click(Form.toolsave)
        Ui.Start("DEBUG")
        Click(Form.AutoconnectToolStripMenuItem)
        ClearMessages()
        ' In the open dialog: go to the folder, then pick several files, each name quoted
        Files.Enqueue(dir)
        ' One dialog answer names all three files, quoted and separated by spaces; the third
        ' queued path is where the package is written.
        Files.Enqueue("""rcm6215330000.bin"" ""rcm6225330000.bin"" ""hc0000000000.hex""")
        Files.Enqueue(pkg)
        Click(Form.btnFWPackage)
        ExpectMessage("Finished")
        Assert.True(File.Exists(pkg))

        Ui.Start()
        Ui.Connect()
        Device.ClearLines()
        ' After the update the program searches again
        Run(Sub() Form.lv1.Items.Clear())
        Files.Enqueue(pkg)
        Click(Form.UpdateFirmwareToolStripMenuItem)
        ExpectMessage("upload new firmware to APSIN device")
        ' The upload begins with "mdispfw/" and logs the HC part before the RCM part.
        Device.ExpectLine("mdispfw/")
        Device.ExpectLine("# HC firmware: 700 bytes")
        Device.ExpectLine("# RCM firmware: 1000 bytes")
        WaitFor(Function() Not Form.apc.connected(), "disconnected")
        WaitFor(Function() Form.upfww.Label1.Text = "Transfer finished", "update finished")
        Assert.Equal(1, Eval(Function() Form.lv1.Items.Count))
        Run(Sub() Form.upfww.Hide())
    End Sub

    <Fact>
    Public Sub UpdateFirmwareReportsAnUpdateThatStoppedEarly()
        Ui.Start()
        Dim pkg As String = TempFile("", "apsin-" & Guid.NewGuid().ToString() & ".fir")
        File.Delete(pkg)
        ' A package with no binary for the stand-in's serial number (digit 1 where the file has 9)
        Run(Sub() fwcompress.compress({TempFile("x", "rcm6299990000.bin")}, pkg))
        ClearMessages()
        Ui.Connect()
        Files.Enqueue(pkg)
        Click(Form.UpdateFirmwareToolStripMenuItem)
        ' The failure is reported as a message with a numeric code rather than ending the program;
        ' the same code is expected for the blocked temp folder below.
        ExpectMessage("Error updating Firmware: -1073807360")
        ' The program's temp folder cannot be made while a file holds its name
        Dim block As String = TempFile("", "alrolor_apsin_tmpfw")
        ' The Finally removes the blocking file even when the check fails, so later tests can
        ' create the temp folder.
        Try
            Ui.Connect()
            Files.Enqueue(pkg)
            Click(Form.UpdateFirmwareToolStripMenuItem)
            ExpectMessage("Error updating Firmware: -1073807360")
        Finally
            File.Delete(block)
        End Try
        Run(Sub() Form.upfww.Hide())
    End Sub

    <Fact>
    Public Sub SaveStoresTheSettingsInTheRegistry()
        Ui.Start()
        Type(Form.apfstopfreq, "2500000000")
        Click(Form.toolsave)
        ' The value is stored as a string, so the stop frequency compares equal to the exact text
        ' typed.
        Using k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\AlroLor\APSIN3000\global\fsweep")
            Assert.Equal("2500000000", k.GetValue("stopf"))
        End Using
    End Sub

    <Fact>
    Public Sub ToolbarsToolTipsAndAutoconnectAreKeptForTheNextStart()
        Ui.Start()
        Ui.Connect()
        ' Each toolbar has two menu items kept in step: hiding Standard through one unchecks the
        ' other, and showing it through the other checks the first.
        Click(Form.StandardToolStripMenuItem1)
        Assert.False(Eval(Function() Form.Standard.Visible Or Form.StandardToolStripMenuItem.Checked))
        Click(Form.StandardToolStripMenuItem)
        Assert.True(Eval(Function() Form.Standard.Visible And Form.StandardToolStripMenuItem1.Checked))
        Click(Form.NetworkToolStripMenuItem)
        Assert.True(Eval(Function() Form.networktool.Visible And Form.NetworkToolStripMenuItem1.Checked))
        Click(Form.ToolTipHelpToolStripMenuItem)
        Assert.False(Eval(Function() Form.ToolTip1.Active))
        ' Autoconnect is switched off before exit, so the next start lists the device but does not
        ' connect.
        Click(Form.AutoconnectToolStripMenuItem)
        Click(Form.Toolexit)
        Assert.True(UiThreadEnds(), "program closed")

        ' Settings saved at exit return: the network toolbar stays visible and tooltips stay off.
        Ui.Start()
        Assert.Equal(1, Eval(Function() Form.lv1.Items.Count))
        Assert.False(Eval(Function() Form.apc.connected()))
        Assert.False(Eval(Function() Form.AutoconnectToolStripMenuItem.Checked))
        Assert.True(Eval(Function() Form.networktool.Visible And Form.NetworkToolStripMenuItem.Checked))
        Assert.False(Eval(Function() Form.ToolTip1.Active Or Form.ToolTipHelpToolStripMenuItem.Checked))
        ' Toolbar, tooltip and autoconnect choices are restored and saved so later tests start
        ' from the usual state.
        Click(Form.NetworkToolStripMenuItem1)
        Assert.False(Eval(Function() Form.networktool.Visible Or Form.NetworkToolStripMenuItem.Checked))
        Click(Form.ToolTipHelpToolStripMenuItem)
        Click(Form.AutoconnectToolStripMenuItem)
        Click(Form.toolsave)
    End Sub

    <Fact>
    Public Sub AboutShowsTheConnectedDevice()
        Ui.Start()
        Ui.Disconnect()
        Click(Form.AboutToolStripMenuItem1)
        Dim a As about = Shown(Of about)()
        ' Without a device the dialog shows a placeholder; after a search, a selection and the
        ' identity read, it shows model, serial number and firmware version.
        Assert.Equal("(no device connected)", Eval(Function() a.lblSN.Text))
        Click(a.btnOK)
        Click(Form.btnfind)
        WaitFor(Function() Form.lv1.Items.Count = 1, "device listed")
        Run(Sub() Form.lv1.Items(0).Selected = True)
        WaitFor(Function() Form.apc.connected(), "connected")
        ' Waiting for SN lets the second About dialog find the identity already read.
        WaitFor(Function() Form.con.SN IsNot Nothing, "identity read")
        Click(Form.AboutToolStripMenuItem1)
        a = Shown(Of about)()
        Assert.Equal("SG-StandIn", Eval(Function() a.lblModel.Text))
        Assert.Equal("62153300100001", Eval(Function() a.lblSN.Text))
        Assert.Equal("1.00", Eval(Function() a.lblfv.Text.Trim()))
        Click(a.btnOK)
        ' OK must dispose the dialog, not only hide it.
        WaitFor(Function() a.IsDisposed, "about closed")
    End Sub

    <Fact>
    Public Sub ImportConfigSaysItIsNotImplemented()
        Ui.Start()
        Dim file As String = Path.Combine(Path.GetTempPath(), "apsin-import.reg")
        IO.File.WriteAllText(file, "Windows Registry Editor Version 5.00" & vbCrLf)
        ClearMessages()
        Files.Enqueue(file)
        Click(Form.ImportConfigToolStripMenuItem)
        ' Importing a .reg file only produces this message; the file is removed afterwards.
        ExpectMessage("Not implemented for use in asynchronous communication class")
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub HelpKeepsTheProgramRunningAndEscAsksToExit()
        Ui.Start()
        Click(Form.HelpToolStripMenuItem)
        ' F1 after the Help menu must leave the program running.
        Press(Keys.F1)
        ClearMessages()
        ' The first Escape is answered No and the window stays open; the second has no queued
        ' answer, and the UI thread ends.
        Answers.Enqueue(DialogResult.No)
        Press(Keys.Escape)
        ExpectMessage("Do you want to Exit")
        Assert.True(Eval(Function() Form.Visible))
        Press(Keys.Escape)
        ExpectMessage("Do you want to Exit")
        Assert.True(UiThreadEnds(), "program closed")
    End Sub
End Class
