''' <summary>
''' Controller > DDS write: sends one value to the DDS with the legacy command 12.
''' </summary>
Public Class dds

    Private Sub btnWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWrite.Click
        Dim s As String = txtdds.Text
        APSINGui.apc.AJob(New ASSEMBLE_COMMAND(s, "", s.Length, 0, 12, 1, Nothing))
    End Sub
End Class
