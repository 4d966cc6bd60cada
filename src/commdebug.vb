''' <summary>
''' Comm debug window: shows the jobs waiting in the APSINcomm queue. APSINcomm opens it and
''' updates the text from its timer.
''' </summary>
Public Class commdebug

    Private iAPC As APSINcomm

    Public Overloads Sub Show(ByVal apc As APSINcomm)
        iAPC = apc
        MyBase.Show()
    End Sub

    Public Sub updatetext(ByVal s As String)
        TextBox1.Text = s
    End Sub

    Private Sub commdebug_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        iAPC.DebugClose()
    End Sub
End Class
