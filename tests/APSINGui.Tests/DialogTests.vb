Imports System.IO

Public Class DialogTests
    <Fact>
    Public Sub ExportConfigWritesTheStoredSettingsToAFile()
        Ui.Start()
        Type(Form.apfstartfreq, "2345678")
        Dim file As String = Path.Combine(Path.GetTempPath(), "apsin-export-" & Guid.NewGuid().ToString() & ".reg")
        Files.Enqueue(file)
        Click(Form.ExportConfigToolStripMenuItem)
        ' regedit runs on its own and waits for the registry to reach its files
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While Not IO.File.Exists(file) And sw.ElapsedMilliseconds < 3 * WAIT_MS
            Threading.Thread.Sleep(200)
        End While
        Threading.Thread.Sleep(500)
        Dim text As String = IO.File.ReadAllText(file)
        Assert.StartsWith("Windows Registry Editor Version 5.00", text)
        Assert.Contains("[HKEY_LOCAL_MACHINE\SOFTWARE\AlroLor\APSIN3000\global\fsweep]", text, StringComparison.OrdinalIgnoreCase)
        Assert.Contains("""startf""=""2345678""", text)
        IO.File.Delete(file)
    End Sub
End Class
