''' <summary>
''' Progress window of a file transfer. It shows what the transfer job writes into the Progress
''' object: the fraction sent, or the bytes and lines received.
''' </summary>
Public Class sweeptbl

    Private ProgressObj As Progress
    Private Dir As FILEDIR

    ''' <summary>
    ''' Each call resets the bar and locks the Done button until Done() is called.
    ''' </summary>
    Public Overloads Sub Show(ByVal ProgressObj As Progress, Optional ByVal Dir As FILEDIR = FILEDIR.SEND)
        Me.ProgressObj = ProgressObj
        Me.Dir = Dir
        If Dir = FILEDIR.SEND Then
            Label1.Text = "Sending data..."
        Else
            Label1.Text = "Receiving data..."
        End If
        ProgressBar1.Value = 0
        lblCount.Text = ""
        Button1.Enabled = False
        tmrProgress.Start()
        MyBase.Show()
    End Sub

    Public Sub Done()
        tmrProgress.Stop()
        UpdateProgress()
        If Dir = FILEDIR.SEND Then ProgressBar1.Value = ProgressBar1.Maximum
        Label1.Text = "Transfer finished"
        Button1.Enabled = True
    End Sub

    Public Overloads Sub Hide()
        tmrProgress.Stop()
        MyBase.Hide()
    End Sub

    Private Sub UpdateProgress()
        If Dir = FILEDIR.SEND Then
            ' Fraction is the part sent, 0 to 1
            ProgressBar1.Value = CInt(Math.Max(0, Math.Min(1, ProgressObj.Fraction)) * ProgressBar1.Maximum)
        Else
            lblCount.Text = ProgressObj.Bytes & " bytes, " & ProgressObj.Lines & " lines received"
        End If
    End Sub

    Private Sub tmrProgress_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrProgress.Tick
        UpdateProgress()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Hidden rather than closed, so the same instance can be shown again.
        Me.Hide()
    End Sub
End Class
