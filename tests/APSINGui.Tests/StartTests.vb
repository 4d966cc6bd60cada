''' <summary>
''' Checks start-up of the main window: the STANDARD release shows its control and reference tabs
''' but no debug tab, and a start after exit reconnects to the last device and reloads the start
''' frequency saved on exit.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensWithItsTabsAndNoDebugTabInStandard()
        Ui.Start("STANDARD")
        Dim pages As String() = Eval(Function() Form.tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray())
        Assert.Contains("tbctrl", pages)
        Assert.Contains("tbreference", pages)
        Assert.DoesNotContain("TabPageDebug", pages)
    End Sub

    <Fact>
    Public Sub AStartConnectsTheLastDeviceAndLoadsTheStoredSettings()
        Ui.Start()
        Ui.Connect()
        Type(Form.apfstartfreq, "12345678")
        ' Exit saves the settings
        Click(Form.Toolexit)
        Assert.True(UiThreadEnds(), "program closed")
        Ui.Start()
        WaitFor(Function() Form.apc.connected(), "connected at start")
        Assert.Equal("12345678", Eval(Function() Form.apfstartfreq.getfreq()))
    End Sub
End Class
