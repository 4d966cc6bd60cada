''' <summary>
''' Edits a device's LAN settings: DHCP or fixed addresses, plus a device name. Show must be called
''' first, since every other member reaches the device through the main window it stores. When
''' connected, Show fills IP and name, queues four queries whose callbacks fill the remaining
''' fields, and the form appears from the CONF? callback. The OK button validates input, sendConfig
''' writes the settings and queues a restart, and the restart callback hides the form and closes the
''' connection.
''' </summary>
Public Class ethconf

    ''' <summary>
    ''' Main window set by Show; every device command and query goes through it.
    ''' </summary>
    Dim iApg As APSINGui

    Dim IpAddrFmtd As String
    Dim GateAddrFmtd As String
    Dim SubnAddrFmtd As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' A device counts as connected when sock_id is not -1. With DHCP only the name is checked.
    ''' With manual addressing all three fields must be non-empty, except that an empty name with a
    ''' confirmed prompt skips that check and leaves blank fields for formatAddresses to reject.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim send As Boolean
        send = False

        If iApg.apc.sock_id <> -1 Then
            ' Cancel keeps the device as it is.
            If MsgBox("Restart device with new network settings?", MsgBoxStyle.OkCancel, "Restart?") = MsgBoxResult.Ok Then
                If CheckBox1.Checked = True Then
                    ' Names of 30 or more characters are refused; exactly 29 passes.
                    If id.Text.Length > 29 Then
                        MsgBox("Device name too long. 29 characters max.")
                    ElseIf id.Text <> "" Then
                        send = True
                    Else
                        If MsgBox("Sending Configuration without device name?", MsgBoxStyle.OkCancel, "No device name.") = MsgBoxResult.Ok Then
                            send = True
                        End If
                    End If
                Else 'Not DHCP
                    If id.Text <> "" Then
                        If ip.Text <> "" And mask.Text <> "" And gateway.Text <> "" Then
                            If id.Text.Length > 29 Then
                                MsgBox("Device name too long. 29 characters max.")
                            Else
                                send = True
                            End If

                        Else
                            MsgBox("Please enter all parameters.", MsgBoxStyle.Information, "Parameters")
                        End If
                    Else
                        If MsgBox("Sending Configuration without device name?", MsgBoxStyle.OkCancel, "No device name.") = MsgBoxResult.Ok Then
                            send = True
                        End If
                    End If

                End If
            End If

        Else
            MsgBox("No device connected.", MsgBoxStyle.Critical, "Connection Error")
        End If
        If send = True Then
            sendConfig()
        End If
    End Sub

    ''' <summary>
    ''' Disabling the fields only blocks editing; their text is kept and is still parsed by
    ''' formatAddresses when sending in DHCP mode.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ip.Enabled = False
            mask.Enabled = False
            gateway.Enabled = False
        Else
            ip.Enabled = True
            mask.Enabled = True
            gateway.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Parses IP, mask and gateway in that order and stores the normalized text. The first failure,
    ''' including an empty field, shows one message and returns False, with any earlier fields
    ''' already updated.
    ''' </summary>
    Private Function formatAddresses() As Boolean
        Try
            ' Try to parse the specified IP address.
            Dim address As System.Net.IPAddress = System.Net.IPAddress.Parse(ip.Text)
            IpAddrFmtd = address.ToString
            address = System.Net.IPAddress.Parse(mask.Text)
            SubnAddrFmtd = address.ToString
            address = System.Net.IPAddress.Parse(gateway.Text)
            GateAddrFmtd = address.ToString
        Catch ex As Exception
            MsgBox("Invalid IP address format!", MsgBoxStyle.Information, "IP address format")
            Return False
        End Try
        Return True
    End Function

    Private Sub sendConfig()
        If formatAddresses() = True Then

            If CheckBox1.Checked = True Then
                iApg.apsin_puts("SYST:COMM:LAN:CONF AUTO")
            Else
                iApg.apsin_puts("SYST:COMM:LAN:CONF MAN")
                iApg.apsin_puts("SYST:COMM:LAN:IP """ & IpAddrFmtd & """")
                iApg.apsin_puts("SYST:COMM:LAN:SUBN """ & SubnAddrFmtd & """")
                iApg.apsin_puts("SYST:COMM:LAN:GATE """ & GateAddrFmtd & """")
            End If

            If id.Text <> "" Then
                iApg.apsin_puts("SYST:COMM:LAN:HOST """ & id.Text & """")
            End If

            ' Only the restart goes through the job queue with a callback; the settings above are
            ' written directly before it.
            iApg.apc.AJob(New APWRITE("SYST:COMM:LAN:REST", AddressOf sendConfigRestCb, ReplaceID.NONE))

        End If

    End Sub

    ''' <summary>
    ''' The result status is not checked: after blocking the calling thread for one second, the form
    ''' hides and the connection closes either way.
    ''' </summary>
    Private Sub sendConfigRestCb(ByVal result As ViStatus)
        System.Threading.Thread.Sleep(1000)
        Me.Hide()
        iApg.CloseConnection()
    End Sub

    Private Sub closec()
        iApg.apc.sock_id = -1               ' set connection status to invalid
        iApg.status_text.Text = "Ready"
        iApg.btnConnect.Text = "C&onnect"
        iApg.search_r()
        iApg.txtRecv1.Image = My.Resources.RecordHS
        iApg.txtRecv1.Text = "DISCONNECTED"
        iApg.ConnectToolStripMenuItem.Text = "&Connect"
        iApg.toolconnect.Image = My.Resources.vpnnetres
        iApg.toolconnect.Text = "Connect"
        iApg.toolconnect2.Image = My.Resources.vpnnetres
        iApg.toolconnect2.Text = "Connect"
    End Sub

    Public Shadows Sub Show(ByVal apg As APSINGui)
        iApg = apg

        If iApg.apc.connected Then
            ip.Text = iApg.con.ip
            id.Text = iApg.con.id

            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:SUBN?", AddressOf querySubnCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:GATE?", AddressOf queryGateCb))
            iApg.apc.AJob(New APQUERY("SYST:COMM:LAN:CONF?", AddressOf queryConfCb))
            iApg.apc.AJob(New APQUERY("*IDN?", AddressOf queryIdnCb))
        Else
            ' When not connected, the fields get placeholders that parse as valid addresses, and
            ' queryIdnCb is called with an error status only to set both labels to ---.
            ip.Text = "0.0.0.0"
            id.Text = ""
            gateway.Text = "0.0.0.0"
            mask.Text = "0.0.0.0"
            CheckBox1.Checked = False
            queryIdnCb(ViStatus.VI_ERROR_SYSTEM_ERROR, Nothing)
            MyBase.Show()
        End If
    End Sub

    Private Sub querySubnCb(ByVal result As ViStatus, ByVal rcvStr As String)
        ' Assumes one leading and two trailing characters around the address. An 11-character
        ' reply gives Substring(1, 8). A failed query leaves the field as it is.
        If result <> ViStatus.VI_SUCCESS Then Exit Sub
        mask.Text = rcvStr.Substring(1, rcvStr.Length - 3)
    End Sub

    Private Sub queryGateCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If result <> ViStatus.VI_SUCCESS Then Exit Sub
        gateway.Text = rcvStr.Substring(1, rcvStr.Length - 3)
    End Sub

    ''' <summary>
    ''' The result status is ignored, so the form is shown even when the query failed. A reply
    ''' matching neither DHCP nor AUTO unchecks the box, which re-enables the address fields through
    ''' CheckedChanged.
    ''' </summary>
    Private Sub queryConfCb(ByVal result As ViStatus, ByVal rcvStr As String)
        If iApg.IsMsg(rcvStr, "DHCP") Or iApg.IsMsg(rcvStr, "AUTO") Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        MyBase.Show()
    End Sub

    ''' <summary>
    ''' Expects exactly four comma-separated fields and shows the third as serial and the fourth as
    ''' firmware; "A,B,1234,2.0" gives serial 1234 and firmware 2.0. Any other count or a failed
    ''' query shows --- in both.
    ''' </summary>
    Private Sub queryIdnCb(ByVal result As ViStatus, ByVal rcvStr As String)
        Dim rtmp() As String
        If result = ViStatus.VI_SUCCESS Then
            rtmp = rcvStr.Split(","c)
            If rtmp.Length = 4 Then
                lblSerial.Text = rtmp(2)
                lblFw.Text = rtmp(3)
            Else
                lblSerial.Text = "---"
                lblFw.Text = "---"
            End If
        Else
            lblSerial.Text = "---"
            lblFw.Text = "---"
        End If
    End Sub

End Class
