Public Class ConnectionTests
    <Fact>
    Public Sub RefreshListsTheDeviceWithItsNameAndAddress()
        Ui.Start()
        Ui.Disconnect()
        ' Emptying lv1 first means the count of 1 below can only come from this refresh.
        Run(Sub() Form.lv1.Items.Clear())
        Click(Form.btnfind)
        WaitFor(Function() Form.lv1.Items.Count = 1, "one detected device")
        Assert.Equal("SG-StandIn", Eval(Function() Form.lv1.Items(0).SubItems(1).Text))
        Assert.Equal(Address, Eval(Function() Form.lv1.Items(0).SubItems(2).Text))
        ' The toolbar box lists the same device as "number. name - address".
        Assert.Equal("1. SG-StandIn - " & Address, Eval(Function() Form.ToolStripComboBox2.Items(0).ToString()))
        ' Picking the device in the network toolbar's box selects its row, which connects
        Run(Sub() Form.ToolStripComboBox2.SelectedIndex = -1)
        ' Going through -1 first makes index 0 a real change, so the box's selection handler runs
        ' even if item 0 was already picked.
        Run(Sub() Form.ToolStripComboBox2.SelectedIndex = 0)
        WaitFor(Function() Form.apc.connected() And Form.lv1.Items(0).Selected, "connected through the toolbar's box")
    End Sub

    <Fact>
    Public Sub ConnectDetectsTheModelFromTheSerialNumber()
        Ui.Start()
        Ui.Disconnect()
        ' A 3 GHz unit without PE
        Device.Start("--serial 31133300000001")
        Click(Form.btnfind)
        WaitFor(Function() Form.lv1.Items.Count = 1, "device listed")
        Run(Sub() Form.lv1.Items(0).Selected = True)
        WaitFor(Function() Form.apc.connected(), "connected through the list")
        ' The limits can arrive after connected() is already true, so they are waited for rather
        ' than asserted.
        WaitFor(Function() Form.ApModelConst.FREQ_MAX = 3400000000.0, "3.4 GHz limit")
        Assert.Equal(-70.0, Eval(Function() Form.ApModelConst.POW_MIN))
        Ui.Disconnect()
        ' The default serial: 6 GHz with PE
        Device.Start()
        Click(Form.btnfind)
        WaitFor(Function() Form.lv1.Items.Count = 1, "device listed")
        ' Unselecting first makes the selection a real change whatever state the row was left in,
        ' so selecting it connects again.
        Run(Sub() Form.lv1.Items(0).Selected = False)
        Run(Sub() Form.lv1.Items(0).Selected = True)
        WaitFor(Function() Form.ApModelConst.FREQ_MAX = 6500000000.0, "6.5 GHz limit")
        Assert.Equal(-150.0, Eval(Function() Form.ApModelConst.POW_MIN))
        ' After a connect through the list, the status box names the address.
        Assert.Equal("Connection established to " & Address, Eval(Function() Form.txtRecv1.Text))
    End Sub

    <Fact>
    Public Sub ConnectToTakesATypedAddressAndRefusesAMalformedOne()
        Ui.Start()
        Ui.Disconnect()
        ClearMessages()
        ' The address has only three parts and one part is 300, so the form refuses it and apc
        ' stays unconnected.
        Run(Sub() Form.tbIPAddr.Text = "300.1.2")
        Click(Form.btnConnectTo)
        ExpectMessage("300.1.2 is not a valid IP address")
        Assert.False(Eval(Function() Form.apc.connected()))
        Ui.Connect()
        ' While connected, the connect button offers &Disconnect and the typed-address button is
        ' disabled.
        Assert.Equal("&Disconnect", Eval(Function() Form.btnConnect.Text))
        Assert.False(Eval(Function() Form.btnConnectTo.Enabled))
    End Sub

    <Fact>
    Public Sub F2ConnectsTheSelectedDevice()
        Ui.Start()
        Ui.Disconnect()
        Click(Form.btnfind)
        WaitFor(Function() Form.lv1.Items.Count = 1, "device listed")
        Run(Sub() Form.lv1.Items(0).Selected = True)
        WaitFor(Function() Form.apc.connected(), "connected through the list")
        ' The row stays selected after btnConnect disconnects, and F2 then connects that selected
        ' row again.
        Click(Form.btnConnect)
        WaitFor(Function() Not Form.apc.connected(), "disconnected")
        Press(Keys.F2)
        WaitFor(Function() Form.apc.connected(), "connected with F2")
    End Sub

    <Fact>
    Public Sub DisconnectFromTheToolbarShowsDisconnected()
        Ui.Start()
        Ui.Connect()
        ' The toolbar button disconnects as well, and its text returns to Connect.
        Click(Form.toolconnect)
        WaitFor(Function() Not Form.apc.connected(), "disconnected")
        Assert.Equal("DISCONNECTED", Eval(Function() Form.txtRecv1.Text))
        Assert.Equal("Connect", Eval(Function() Form.toolconnect.Text))
    End Sub

    <Fact>
    Public Sub ALostConnectionIsReportedAndShowsDisconnected()
        Ui.Start()
        Ui.Connect()
        Device.StopDevice()
        ClearMessages()
        ' The first write after the device went away may still leave; the user tries again
        Dim sw As Stopwatch = Stopwatch.StartNew()
        ' Clicking RF on/off every half second produces writes that meet the lost device; this
        ' goes on until the error shows or WAIT_MS runs out, and ExpectMessage fails if the error
        ' never came.
        While Not Messages.Any(Function(m) m.Contains("Communication error")) And sw.ElapsedMilliseconds < WAIT_MS
            Click(Form.btnrfonoff)
            Threading.Thread.Sleep(500)
        End While
        ExpectMessage("Communication error")
        WaitFor(Function() Form.txtRecv1.Text = "DISCONNECTED", "DISCONNECTED shown")
        Device.Start()
    End Sub
End Class
