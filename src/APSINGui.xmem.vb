''' <summary>
''' Edits ten frequency and power memory slots on the instrument. Show suspends background polling
''' and queues an *OPC? query, and the window only appears when that query's callback runs;
''' FormClosed then resumes polling. Load reads every slot with APSINcomm.xmem mode 4 and parses the
''' reply into the list view. Add copies the text boxes into the selected row, Save rebuilds the
''' reply format and sends it with mode 3, and the delete buttons use modes 0 and 1. A single space
''' in a row's sub-item marks an empty field, and power is stored on the device as ten times the
''' shown value.
''' </summary>
Public Class xmem
    Private apg As APSINGui
    ''' <summary>
    ''' True only while this instance holds a polling suspension, so Show and FormClosed pair up
    ''' even if Show is called twice.
    ''' </summary>
    Dim pollingSuspended As Boolean = False
    Public Sub New(ByVal iApg As APSINGui)
        InitializeComponent()
        apg = iApg
        pollingSuspended = False
    End Sub

    ''' <summary>
    ''' Overloads hides Form.Show, so callers get the suspend-and-wait path; the real display
    ''' happens in showXMemReady through MyBase.Show.
    ''' </summary>
    Public Overloads Sub Show()
        If pollingSuspended = False Then
            apg.apsinpoll.susp()
            pollingSuspended = True
        End If
        apg.apc.AJob(New APQUERY("*OPC?", New APQUERY.CallbackDel(AddressOf showXMemReady)))
    End Sub
    Public Sub showXMemReady(ByVal result As ViStatus, ByVal rcvStr As String)
        MyBase.Show()
    End Sub
    Private Sub xmem_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Polling is resumed only if Show suspended it, so each suspend gets exactly one resume.
        ' As in savemem, this runs however the window closes: Cancel, Save or its close box.
        If pollingSuspended = True Then
            apg.apsinpoll.resu()
            pollingSuspended = False
        End If
    End Sub
    Private Sub btnmemdelall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmemdelall.Click
        If MsgBox("Do you want to delete all settings?", MsgBoxStyle.YesNo, "Delete All") = MsgBoxResult.Yes Then
            Dim dmy As String = ""
            Dim index As Integer
            ' Mode 0 clears every slot on the device. The list is then rebuilt as ten rows, each
            ' with two " " sub-items, the empty marker that Add, Save and Load test for.
            APSINcomm.xmem(APSINGui.apc.sock_id, 0, 0, dmy, 0, 0)

            lswmem.Items.Clear()
            lswmem.Items.Add("#1")
            lswmem.Items.Add("#2")
            lswmem.Items.Add("#3")
            lswmem.Items.Add("#4")
            lswmem.Items.Add("#5")
            lswmem.Items.Add("#6")
            lswmem.Items.Add("#7")
            lswmem.Items.Add("#8")
            lswmem.Items.Add("#9")
            lswmem.Items.Add("#10")
            For index = 0 To 9
                lswmem.Items(index).SubItems.Add(" ")
                lswmem.Items(index).SubItems.Add(" ")
            Next
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub btnmemdelsel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmemdelsel.Click
        Dim dmy As String = ""
        If lswmem.SelectedIndices.Count > 0 Then
            If MsgBox("Do you want to delete setting #" & CStr(lswmem.SelectedIndices(0) + 1) & " ?", MsgBoxStyle.YesNo, "Delete All") = MsgBoxResult.Yes Then
                ' Mode 1 takes the zero-based row index, so the prompt's "#3" sends index 2. The
                ' row's cells are blanked to match.
                APSINcomm.xmem(APSINGui.apc.sock_id, 1, lswmem.SelectedIndices(0), dmy, 0, 1)
                lswmem.SelectedItems(0).SubItems(1).Text = " "
                lswmem.SelectedItems(0).SubItems(2).Text = " "
            End If
        Else
            MsgBox("Select Memory in List View", MsgBoxStyle.Information, "Select Memory")
        End If
    End Sub
    Private Sub lswmem_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lswmem.SelectedIndexChanged
        If lswmem.SelectedIndices.Count > 0 Then
            gbmem.Text = lswmem.SelectedItems(0).Text
            If lswmem.SelectedItems(0).SubItems.Count > 1 Then
                ' The " " empty marker shows as an empty text box rather than a space.
                If lswmem.SelectedItems(0).SubItems(1).Text = " " Then
                    txtmemfreq.Text = ""
                Else
                    txtmemfreq.Text = lswmem.SelectedItems(0).SubItems(1).Text
                End If
            Else
                txtmemfreq.Text = ""
            End If
            If lswmem.SelectedItems(0).SubItems.Count > 2 Then
                If lswmem.SelectedItems(0).SubItems(2).Text = " " Then
                    txtmempwr.Text = ""
                Else
                    txtmempwr.Text = lswmem.SelectedItems(0).SubItems(2).Text
                End If
            Else
                txtmempwr.Text = ""
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If lswmem.SelectedIndices.Count = 0 Then
            MsgBox("Select Memory in List View", MsgBoxStyle.Information, "Select Memory")
            Exit Sub
        End If
        ' The power is sent in tenths on Save, so only a number (or nothing) is taken.
        If txtmempwr.Text <> "" And Not Double.TryParse(txtmempwr.Text, Nothing) Then
            MsgBox("Enter the power in dBm as a number.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' A row may lack sub-items, so they are added rather than set, keeping the frequency at
        ' index 1 and power at index 2 for Save and Load.
        If lswmem.SelectedItems(0).SubItems.Count > 1 Then
            If txtmemfreq.Text = "" Then
                lswmem.SelectedItems(0).SubItems(1).Text = " "
            Else
                lswmem.SelectedItems(0).SubItems(1).Text = txtmemfreq.Text
            End If
        Else
            If txtmemfreq.Text = "" Then
                lswmem.SelectedItems(0).SubItems.Add(" ")
            Else
                lswmem.SelectedItems(0).SubItems.Add(txtmemfreq.Text)
            End If
        End If
        If lswmem.SelectedItems(0).SubItems.Count > 2 Then
            If txtmempwr.Text = "" Then
                lswmem.SelectedItems(0).SubItems(2).Text = " "
            Else
                lswmem.SelectedItems(0).SubItems(2).Text = txtmempwr.Text
            End If
        Else
            If txtmempwr.Text = "" Then
                lswmem.SelectedItems(0).SubItems.Add(" ")
            Else
                lswmem.SelectedItems(0).SubItems.Add(txtmempwr.Text)
            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim str As String = ""
        Dim index As Integer

        ' Each field is followed by '?', except after slot 10's power. Example: frequency "100"
        ' with power "-3.5" gives "100?-35?". An empty power stays " " and is not scaled.
        For index = 0 To 8
            If lswmem.Items(index).SubItems(2).Text <> " " Then
                str &= lswmem.Items(index).SubItems(1).Text & "?" & Convert.ToDouble(lswmem.Items(index).SubItems(2).Text) * 10 & "?"
            Else
                str &= lswmem.Items(index).SubItems(1).Text & "?" & lswmem.Items(index).SubItems(2).Text & "?"
            End If
        Next
        If lswmem.Items(9).SubItems(2).Text <> " " Then
            str &= lswmem.Items(9).SubItems(1).Text & "?" & Convert.ToDouble(lswmem.Items(9).SubItems(2).Text) * 10
        Else
            str &= lswmem.Items(9).SubItems(1).Text & "?" & lswmem.Items(9).SubItems(2).Text
        End If
        ' Mode 3 writes all ten slots at once, with the string length passed alongside it.
        APSINcomm.xmem(APSINGui.apc.sock_id, 3, 0, str, str.Length, 1)
        Me.Close()
    End Sub

    Private Sub xmem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim str As String = ""
        Dim rcv As String
        Dim index1, index2 As Integer
        rcv = APSINcomm.xmem(APSINGui.apc.sock_id, 4, 0, str, 0, 1)
        Try
            For index1 = 0 To 9
                ' index2 starts at zero and runs across the whole reply. Frequency characters are
                ' appended up to the next '?', and that '?' is then skipped.
                Do While (rcv.Chars(index2) <> "?")
                    lswmem.Items(index1).SubItems(1).Text = lswmem.Items(index1).SubItems(1).Text & rcv.Chars(index2)
                    index2 += 1
                Loop
                index2 += 1
                ' Power ends at '?' or '/', so a '/' can close the last slot.
                Do While (rcv.Chars(index2) <> "?" And rcv.Chars(index2) <> "/")
                    lswmem.Items(index1).SubItems(2).Text = lswmem.Items(index1).SubItems(2).Text & rcv.Chars(index2)
                    index2 += 1
                Loop
                index2 += 1
                If lswmem.Items(index1).SubItems(2).Text <> " " Then
                    ' Reverses the Save scaling, so "-35" shows as -3.5.
                    lswmem.Items(index1).SubItems(2).Text = (Convert.ToDouble(lswmem.Items(index1).SubItems(2).Text) / 10).ToString
                End If
            Next
        Catch ex As Exception

        End Try

        ' Selecting the first row raises SelectedIndexChanged, which loads its values into the
        ' text boxes.
        lswmem.Items(0).Selected = True


    End Sub

End Class
