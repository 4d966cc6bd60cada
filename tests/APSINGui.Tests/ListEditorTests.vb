Imports System.IO

Public Class ListEditorTests
    Private Shared Function OpenEditor() As Global.APSINGui.APSINListEditor
        Click(Form.btnListEditor)
        Return Shown(Of Global.APSINGui.APSINListEditor)()
    End Function

    <Fact>
    Public Sub ListsGoBetweenFileEditorRamAndMemory()
        Ui.Start()
        Ui.Connect()
        Dim ed As Global.APSINGui.APSINListEditor = OpenEditor()
        ' Two semicolon-separated points; the grid then reports three rows, one more than the
        ' number of points in the file.
        Files.Enqueue(TempFile("1e9;-10;0.01;0.001" & vbLf & "2e9;-5;0.02;0.001" & vbLf))
        Click(ed.btnListOpen)
        Assert.Equal(3, Eval(Function() ed.dgvListEdit.Rows.Count))
        Click(ed.btnListSend)
        ' Sending must leave exactly two points in the device's RAM list, and the editor then
        ' reports that same count.
        WaitFor(Function() Device.Query("LIST:POIN?") = "2", "list in RAM")
        WaitFor(Function() ed.tbListRAM.Text = "2 points", "RAM count shown")
        ' Store in memory 3, load it back, delete it
        Run(Sub() ed.lbMemList.SelectedIndex = 3)
        ' The selected list-box index is the memory slot number: index 3 becomes "List 3 - 2
        ' points" once stored.
        Click(ed.btnListStor)
        WaitFor(Function() Device.Query("MEM:PEEK:LIST? 3") = "2", "memory 3 stored")
        WaitFor(Function() CStr(ed.lbMemList.Items(3)) = "List 3 - 2 points", "memory 3 shown")
        Click(ed.btnListLoad)
        Device.ExpectLine("MEM:LOAD:LIST 3")
        Click(ed.btnListDel)
        WaitFor(Function() Device.Query("MEM:PEEK:LIST? 3") = "0", "memory 3 deleted")
        Assert.Equal("List 3 - empty", Eval(Function() CStr(ed.lbMemList.Items(3))))
        ' Receive the RAM list into an empty editor and save it
        Run(Sub() ed.dgvListEdit.Rows.Clear())
        Click(ed.btnListRecv)
        WaitFor(Function() ed.dgvListEdit.Rows.Count = 3, "list received")
        Dim saved As String = Path.Combine(Path.GetTempPath(), "apsin-" & Guid.NewGuid().ToString() & ".csv")
        Files.Enqueue(saved)
        Click(ed.btnListSave)
        WaitFor(Function() File.Exists(saved), "list saved")
        Dim lines() As String = File.ReadAllLines(saved)
        Assert.Equal(2, lines.Length)
        ' Save writes one line per point and no line for the extra grid row, so there are two
        ' lines. The second starts with the 2e9 frequency, parsed with the invariant culture so
        ' the check does not depend on the machine's decimal separator.
        Assert.Equal(2000000000.0, Double.Parse(lines(1).Split(";"c)(0), Globalization.CultureInfo.InvariantCulture))
        ' Delete all
        Run(Sub() ed.lbMemList.SelectedIndex = 5)
        Click(ed.btnListStor)
        WaitFor(Function() Device.Query("MEM:PEEK:LIST? 5") = "2", "memory 5 stored")
        ' Delete-all is checked on slot 5, stored just before, and the overview list must be
        ' rescanned to show it empty.
        Click(ed.BtnListDelAll)
        WaitFor(Function() Device.Query("MEM:PEEK:LIST? 5") = "0", "all deleted")
        WaitFor(Function() CStr(ed.lbMemList.Items(5)) = "List 5 - empty", "overview rescanned")
        Run(Sub() ed.Close())
    End Sub

    <Fact>
    Public Sub BadLinesAreReportedAndNotSent()
        Ui.Start()
        Ui.Connect()
        Dim ed As Global.APSINGui.APSINListEditor = OpenEditor()
        Files.Enqueue(TempFile("1e9;-10;0.01;0.001" & vbLf & "9e9;-10;0.01;0.001" & vbLf & "1e9;abc;0.01;0.001" & vbLf))
        ClearMessages()
        Click(ed.btnListOpen)
        Dim m As String = ExpectMessage("Error opening list data file:")
        Assert.Contains("frequency setting too high, max. 6500000000 Hz in line 2", m)
        Assert.Contains("invalid power setting in line 3", m)
        Device.ClearLines()
        ' With the bad data still in the grid, sending is refused; after closing, no line starting
        ' with "lst/" may have reached the device.
        Click(ed.btnListSend)
        ExpectMessage("Error in list editor data:")
        Run(Sub() ed.Close())
        Assert.DoesNotContain(Device.Lines, Function(l) l.StartsWith("lst/"))
    End Sub
End Class
