Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensWithItsTabsAndNoDebugTabInStandard()
        Ui.Start("STANDARD")
        Dim pages As String() = Eval(Function() Form.tabs.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray())
        Assert.Contains("tbctrl", pages)
        Assert.Contains("tbreference", pages)
        Assert.DoesNotContain("TabPageDebug", pages)
    End Sub
End Class
