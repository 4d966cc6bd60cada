' Handles the main form's startup and shutdown, its menus and toolbar actions, device discovery,
' registry-backed settings and calibration requests. On load the form removes menus by build
' version, applies the saved configuration and defaults, then searches the network. It parses the
' units it finds into the mac/ip/id arrays and the list view, and may reconnect to a unit
' remembered in the registry. Device actions check apc.connected before talking to the unit, then
' either send text commands through apsin_puts or queue jobs with apc.AJob, whose results return
' through callbacks such as RestartCb, AutocalCb and PulIntStartCb. saveform writes settings under
' one registry root, and readreg and the ReadRegDef overloads read them back.
Imports apcontrol.APConv
Imports System.Threading
Imports System.IO
Imports apcontrol
Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pushes the limits for the connected model's options into the shared ApModelConst values and
    ''' into each input control, so typed values are bounded by what the unit supports. The model
    ''' flags must be set before this runs.
    ''' </summary>
    Private Sub ApplyAPSINModel()


        ' ALC models drop the minimum step on the power sweep boxes to zero, while the main power
        ' control uses the ALC step.
        If ModelALC Then
            ApModelConst.POW_STEP = APSINConst.POW_STEP_MIN_ALC
            Appwr1.stepping = APSINConst.POW_STEP_MIN_ALC
            apPowStar.MinStep = 0
            apPowStop.MinStep = 0
        Else
            ApModelConst.POW_STEP = APSINConst.POW_STEP_MIN
            Appwr1.stepping = APSINConst.POW_STEP_MIN
            apPowStar.MinStep = APSINConst.POW_STEP_MIN
            apPowStop.MinStep = APSINConst.POW_STEP_MIN
        End If

        If Model6000 Then
            ApModelConst.FREQ_MAX = APSINConst.FREQ_MAX_6000
            Apfreq1.maxfreq = APSINConst.FREQ_MAX_6000
            apfstartfreq.maxfreq = APSINConst.FREQ_MAX_6000
            apfstopfreq.maxfreq = APSINConst.FREQ_MAX_6000
        Else


            ' Lowering the frequency ceiling also clamps the values already entered: a value above
            ' FREQ_MAX_3000 is pulled down to it, and lower values stay. If any conversion throws,
            ' a message box is shown and the rest of the method still runs.
            Try
                ApModelConst.FREQ_MAX = APSINConst.FREQ_MAX_3000
                Apfreq1.maxfreq = APSINConst.FREQ_MAX_3000

                apfstartfreq.maxfreq = APSINConst.FREQ_MAX_3000
                apfstopfreq.maxfreq = APSINConst.FREQ_MAX_3000
                Apfreq1.setf(ToStr(Math.Min(StrToD(Apfreq1.getfreq), APSINConst.FREQ_MAX_3000)), True)
                apfstartfreq.setf(ToStr(Math.Min(StrToD(apfstartfreq.getfreq), APSINConst.FREQ_MAX_3000)))
                apfstopfreq.setf(ToStr(Math.Min(StrToD(apfstopfreq.getfreq), APSINConst.FREQ_MAX_3000)))


            Catch
                MsgBox("idn error")
            End Try
        End If


        ' Debug builds let the main frequency go down to zero.
        If GuiVersion = GUIVERSIONS.DEBUG Then
            ApModelConst.FREQ_MIN = 0
        Else
            ApModelConst.FREQ_MIN = APSINConst.FREQ_MIN
        End If

        ' Only the main frequency box gets the lower debug limit; the sweep start and stop boxes
        ' keep FREQ_MIN in every build.
        Apfreq1.minfreq = ApModelConst.FREQ_MIN
        apfstartfreq.minfreq = APSINConst.FREQ_MIN
        apfstopfreq.minfreq = APSINConst.FREQ_MIN


        If ModelPE Then
            ApModelConst.POW_MIN = APSINConst.POW_MIN_PE
        Else
            ApModelConst.POW_MIN = APSINConst.POW_MIN
        End If

        ' The main power control takes its limits scaled by ten against the sweep boxes; for
        ' example, a POW_MIN of -20 would give Appwr1.minpwr = -200.
        Appwr1.minpwr = ApModelConst.POW_MIN * 10
        apPowStar.MinVal = ApModelConst.POW_MIN
        apPowStop.MinVal = ApModelConst.POW_MIN

        ApModelConst.POW_MAX = APSINConst.POW_MAX
        Appwr1.maxpwr = ApModelConst.POW_MAX * 10
        apPowStar.MaxVal = ApModelConst.POW_MAX
        apPowStop.MaxVal = ApModelConst.POW_MAX

        ' LFO and FM/PM panels are only usable on models that report those options.
        gbLfoSour.Enabled = ModelLFO
        gbLfoLfg.Enabled = ModelLFO

        gbPm.Enabled = ModelFMPM
        pFmSens.Enabled = ModelFMPM


        ' The callback runs before the dwell and delay limits below are written, so anything it
        ' reads of those still sees the previous values.
        If Not GetApsinModelCompletedCb Is Nothing Then
            GetApsinModelCompletedCb.Invoke()
        End If


        ApModelConst.DWEL_DEL_MIN = 0.001
        ApModelConst.DWEL_MAX = APSINConst.TIME_MAX
        ApModelConst.DEL_MAX = APSINConst.TIME_MAX
        ApModelConst.DWEL_MIN = APSINConst.TIME_DWEL_MIN
        ApModelConst.DEL_MIN = APSINConst.TIME_DEL_MIN

    End Sub


    ''' <summary>
    ''' Saves settings before the connection is closed and apc disposed, because saveform reads
    ''' control values and must not depend on the connection.
    ''' </summary>
    Private Sub APSINGui_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        saveform()
        CloseConnection()
        apc.Dispose()

    End Sub


    ''' <summary>
    ''' F2 opens a connection with the same arguments the dialog path uses, and F1 opens the same
    ''' help file as the Help menu.
    ''' </summary>
    Private Sub APSINGui_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then OpenConnectionTo(False, Nothing)
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace)

        End If


        ' Application.Exit raises FormClosing, so choosing Yes still saves settings and closes the
        ' connection.
        If e.KeyCode = Keys.Escape Then
            Dim Result As MsgBoxResult
            Result = MsgBox("Do you want to Exit APSIN 3000?", MsgBoxStyle.YesNo, "Exit")
            If Result = MsgBoxResult.Yes Then


                Application.Exit()

            End If
        End If
    End Sub


    Private Sub ExitToolStripMenuItem2_Click() Handles ExitToolStripMenuItem2.Click, Toolexit.Click
        ' APSINGui_FormClosing saves the settings and disconnects.
        Close()
    End Sub

    Private Sub HelpToolStripMenuItem_Click() Handles HelpToolStripMenuItem.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
    End Sub

    ''' <summary>
    ''' With a live connection the About window also shows the unit's id, serial number and firmware
    ''' version taken from con.
    ''' </summary>
    Private Sub AboutToolStripMenuItem1_Click() Handles AboutToolStripMenuItem1.Click
        aboutwin = New about
        If GuiSupplier <> "" Then aboutwin.SetGuiSupplier(GuiSupplier)
        If apc.connected Then
            aboutwin.Show(con.id, con.SN, con.version)
        Else
            aboutwin.Show()
        End If
    End Sub

    Private Sub AutoconnectToolStripMenuItem_Click() Handles AutoconnectToolStripMenuItem.Click
        AutoconnectToolStripMenuItem.Checked = Not AutoconnectToolStripMenuItem.Checked
    End Sub

    Private Sub ToolTipHelpToolStripMenuItem_Click() Handles ToolTipHelpToolStripMenuItem.Click
        ToolTipHelpToolStripMenuItem.Checked = Not ToolTipHelpToolStripMenuItem.Checked
        ToolTip1.Active = ToolTipHelpToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Both menu items share this handler, and the sender's Checked still holds the old state, so
    ''' visibility becomes its inverse and both items are then resynchronised.
    ''' </summary>
    Private Sub StandardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles StandardToolStripMenuItem.Click, StandardToolStripMenuItem1.Click
        ' The context menu and the View menu show the same state, as loadconfig sets it.
        Standard.Visible = Not CType(sender, ToolStripMenuItem).Checked
        StandardToolStripMenuItem.Checked = Standard.Visible
        StandardToolStripMenuItem1.Checked = Standard.Visible
    End Sub

    Private Sub NetworkToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NetworkToolStripMenuItem.Click, NetworkToolStripMenuItem1.Click
        networktool.Visible = Not CType(sender, ToolStripMenuItem).Checked
        NetworkToolStripMenuItem.Checked = networktool.Visible
        NetworkToolStripMenuItem1.Checked = networktool.Visible
    End Sub

    ''' <summary>
    ''' Keeps the status text right-aligned as the text or form width changes; for example, a form
    ''' 800 wide with txtRecv1 200 and status_text 100 gives a left margin of 480.
    ''' </summary>
    Private Sub status_text_TextChanged() Handles status_text.TextChanged, txtRecv1.TextChanged
        ' Keeps the status text right-aligned, with the margin GUI_Shown sets.
        status_text.Margin = New Padding(Me.Width - txtRecv1.Width - status_text.Width - 20, 3, 0, 2)
    End Sub

    ''' <summary>
    ''' Searches the network for units, parses the reply into the shared mac, ip, mask, gate, id,
    ''' dhcp, SN and version arrays, and fills lv1 and ToolStripComboBox2 with one numbered entry
    ''' per unit.
    ''' </summary>
    Public Sub search_r() Handles btnfind.Click, toolfind.Click


        ' selc stays False until the list is rebuilt, so it is True only after a successful
        ' search.
        selc = False

        Dim n As Integer
        Dim a As String = ""
        lv1.Items.Clear()

        ToolStripComboBox2.Items.Clear()
        ToolStripComboBox2.Text = ""

        ' VB bounds make this 10001 bytes; the search reports how many it filled in temp_nrout.
        Dim temp_buf(10000) As Byte
        Dim temp_str As String
        Dim temp_nrout As Integer = 0

        btnfind.Text = "Searching..."
        btnfind.Enabled = False

        ' A return of 0 means success; any other value leaves the list empty and only restores the
        ' button.
        Dim ret As Integer = APSINcomm.apsin_find_AP(temp_buf, 800, temp_buf.Length, temp_nrout, 1)


        If ret = 0 Then
            ' Trims the buffer to the bytes actually received before decoding with the system
            ' default encoding.
            Array.Resize(temp_buf, temp_nrout)

            temp_str = System.Text.Encoding.Default.GetString(temp_buf)


            ' Each record ends in a backslash, so counting pieces minus one gives the number of
            ' records; for example, "m?i?k?g?d?0?s?v\-1\" splits into 3 pieces, so n = 2.
            n = temp_str.Split("\").Length - 1  'number output


            Dim dev_count As Integer
            Dim i As Integer

            Dim usestr As String
            Dim indic As String

            dev_count = 0

            For i = 0 To n - 1


                ' A record starting with "-1" carries no unit data and is skipped by removing
                ' three characters, the "-1" and its closing backslash.
                usestr = temp_str.Substring(0, 2)

                If (usestr <> "-1") Then

                    mac(dev_count) = ""
                    ' Fields are separated by "?" in the fixed order mac, ip, mask, gate, id,
                    ' dhcp, SN, and the last field, version, ends at the backslash; each loop
                    ' copies characters up to the separator, and the Remove after it drops the
                    ' separator itself.
                    Do Until temp_str.StartsWith("?")
                        mac(dev_count) = mac(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    ip(dev_count) = ""
                    Do Until temp_str.StartsWith("?")
                        ip(dev_count) = ip(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    mask(dev_count) = ""
                    Do Until temp_str.StartsWith("?")
                        mask(dev_count) = mask(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    gate(dev_count) = ""
                    Do Until temp_str.StartsWith("?")
                        gate(dev_count) = gate(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    id(dev_count) = ""
                    Do Until temp_str.StartsWith("?")
                        id(dev_count) = id(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    dhcp(dev_count) = ""
                    Do Until temp_str.StartsWith("?")
                        dhcp(dev_count) = temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    SN(dev_count) = ""
                    Do Until temp_str.StartsWith("?")
                        SN(dev_count) = SN(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop

                    temp_str = temp_str.Remove(0, 1)

                    version(dev_count) = ""
                    Do Until temp_str.StartsWith("\")
                        version(dev_count) = version(dev_count) + temp_str.Substring(0, 1)
                        temp_str = temp_str.Remove(0, 1)
                    Loop
                    temp_str = temp_str.Remove(0, 1)

                    ' dev_count counts only the records kept, so list row i, combo entry i and
                    ' mac(i)/ip(i)/id(i) all refer to the same unit.
                    dev_count += 1
                Else
                    temp_str = temp_str.Remove(0, 3)
                End If

            Next


            Dim j As Integer


            ' Rows are numbered from 1 in the text, but row index i and combo index i still map to
            ' array index i; the first unit is also shown as the combo's current text.
            For i = 0 To dev_count - 1

                j = i + 1

                indic = j & ". " & id(i) & " - " & ip(i)
                If i = 0 Then
                    ToolStripComboBox2.Text = indic
                End If
                ToolStripComboBox2.Items.Add(indic)


                'write into listview
                lv1.Sorting = SortOrder.None
                lv1.Items.Add(j.ToString)
                lv1.Items(lv1.Items.Count - 1).SubItems.Add(id(i))
                lv1.Items(lv1.Items.Count - 1).SubItems.Add(ip(i))

            Next
            selc = True
        End If
        ' The button is restored whether or not the search succeeded.
        btnfind.Text = "&Refresh"
        btnfind.Enabled = True


    End Sub


    ''' <summary>
    ''' Keeps the busy window at a fixed offset of 200 by 150 from the form's top-left corner when
    ''' the form moves.
    ''' </summary>
    Private Sub me_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged
        busyWin.SetDesktopLocation(DesktopLocation.X + 200, DesktopLocation.Y + 150)
    End Sub


    ''' <summary>
    ''' busyWin is told to disable the tabs while it is shown, and ListEdit is created before the
    ''' configuration is loaded.
    ''' </summary>
    Private Sub APSINGui_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        busyWin.setDisableObject(tabs)


        ListEdit = New APSINListEditor(Me)

        DebugVersion = (GuiVersion = GUIVERSIONS.DEBUG)

        ' STANDARD and ADVANCED builds dispose the debug and calibration menu items before
        ' loadconfig runs; each build removes a different tab, and a DEBUG build keeps all of
        ' them.
        If GuiVersion = GUIVERSIONS.STANDARD Then
            ADReadToolStripMenuItem.Dispose()
            DDSWriteToolStripMenuItem.Dispose()
            ToolStripMenuItem5.Dispose()
            CalibrationToolStripMenuItem1.Dispose()
            TabPageDebug.Dispose()
        End If

        If GuiVersion = GUIVERSIONS.ADVANCED Then
            ADReadToolStripMenuItem.Dispose()
            DDSWriteToolStripMenuItem.Dispose()
            ToolStripMenuItem5.Dispose()
            CalibrationToolStripMenuItem1.Dispose()
            tbXApem.Dispose()
            tbXDebug.Dispose()
        End If

        ' A non-empty supplier name replaces the title, logo, icon and find-button wording
        ' throughout the form.
        If GuiSupplier <> "" Then
            lbltitle.Text = GuiSupplier
            Me.Text = GuiSupplier
            pbaplogo.BackgroundImage = Nothing
            Me.Icon = Nothing
            toolfind.Text = "Find device"
            toolfind.ToolTipText = "Find device"
            ToolTip1.ToolTipTitle = "IXTADOR Test GUI Help:"
            GuiSupplierTitle = GuiSupplier
        End If

        ' Order matters: saved configuration first, then the defaults that the GUI sets, then the
        ' form is shown and painted before the search starts in GUI_Shown.
        loadconfig()
        SetGUIDefaults()
        Me.Show()
        Me.Update()

        GUI_Shown(Nothing, Nothing)
    End Sub

    Private Sub GUI_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' APSINGui_Load calls this directly after Show; the flag keeps the search and auto-connect
        ' from running a second time if the Shown event also fires.
        If Not WasValidatedOnce Then
            search_r()

            ' A remembered unit is selected and connected automatically; otherwise, with
            ' autoconnect on, row 0 is only selected and no connection is opened here.
            Dim i As Integer = Me.FindMACInList()
            If (i <> -1) Then
                selc = False
                lv1.Items(i).Selected = True
                selc = True
                OpenConnectionTo(True, Nothing)
            ElseIf (Me.AutoconnectToolStripMenuItem.Checked AndAlso lv1.Items.Count > 0) Then
                lv1.Items(0).Selected = True
            End If

            ' Sets the same margin formula as status_text_TextChanged, now that the form has its
            ' final width.
            status_text.Margin = New Padding(Me.Width - txtRecv1.Width - status_text.Width - 20, 3, 0, 2)
        End If

        WasValidatedOnce = True
    End Sub

    ''' <summary>
    ''' Returns the index in mac of a unit remembered in the registry, or -1 when autoconnect is off
    ''' or nothing matches.
    ''' </summary>
    Public Function FindMACInList() As Integer
        Dim s As String
        Dim i As Integer
        Dim errstr As String = ""
        Dim fin As Boolean = False


        If Me.AutoconnectToolStripMenuItem.Checked Then

            ' Tries the "last" value first, then the numbered entries "1" to "nr"; for example, nr
            ' = "2" reads values "1" and "2". Registry values shorter than 11 characters are not
            ' compared.
            s = readreg("connections", "last", errstr)
            If errstr = "" Then
                If s.Length >= 11 Then
                    For i = 0 To mac.Length - 1
                        If mac(i) = s Then
                            Return i
                        End If
                    Next
                End If
            End If

            If Not fin Then
                ' readreg never clears errstr: a missing "last" must not stop this read.
                errstr = ""
                Dim amount As String = readreg("connections", "nr", errstr)
                If errstr = "" Then
                    Dim n As Integer = StrToI32(amount)

                    For cnt = 1 To n
                        s = readreg("connections", cnt.ToString, errstr)
                        If s.Length >= 11 Then
                            For i = 0 To mac.Length - 1
                                If mac(i) = s Then
                                    Return i
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        End If

        Return -1
    End Function

    ''' <summary>
    ''' The network settings window opens owned by this form, and only while a unit is connected.
    ''' </summary>
    Private Sub netconfig() Handles btnnetconf.Click, toolnetconf.Click, ToolStripButton7.Click, NetworkSettingsToolStripMenuItem.Click

        If apc.connected() Then
            ethc.Show(Me)
        Else
            connectionerror()
        End If
    End Sub

    Public Sub connectionerror()
        MsgBox("No device connected.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Connection Error")
        txtRecv1.Text = "No Connection..."
    End Sub

    ''' <summary>
    ''' autoref marks a change made by this handler itself: when no unit is connected the box is
    ''' flipped back, which raises CheckedChanged again, and that second call clears autoref and
    ''' exits without sending anything.
    ''' </summary>
    Private Sub refchanged() Handles chbref.CheckedChanged
        If autoref Then
            autoref = False
            Exit Sub
        End If

        If apc.connected Then
            gbreference.Enabled = chbref.Checked

            ' Checking the box sends the external reference settings through reffq, and unchecking
            ' switches the unit back to its internal oscillator.
            If gbreference.Enabled Then
                reffq()
            Else
                If apc.connected() Then
                    apsin_puts("ROSC:SOUR INT")
                Else
                    connectionerror()
                End If
            End If
        Else
            connectionerror()
            autoref = True
            chbref.Checked = Not chbref.Checked
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' These two helpers share the same OFF and ON wording and colours that PulIntStartCb applies
    ''' to btnmod.
    ''' </summary>
    Private Sub setBtnOff(ByVal btn As System.Windows.Forms.Button)
        btn.Text = "OFF"
        btn.BackColor = System.Drawing.Color.OrangeRed
    End Sub

    Private Sub setBtnOn(ByVal btn As System.Windows.Forms.Button)
        btn.Text = "ON"
        btn.BackColor = System.Drawing.Color.LawnGreen
    End Sub

 
    ''' <summary>
    ''' Needs a connected unit and does nothing otherwise. After the unit is reset, the GUI defaults
    ''' are reapplied and the unit's settings are read back, so the controls match the unit.
    ''' </summary>
    Private Sub reset() Handles resettool.Click, ResetSystemToolStripMenuItem.Click, btnreset.Click

        If apc.connected Then
            Dim Result As MsgBoxResult
            Dim s As String

            If GuiSupplier = "" Then
                s = "Do you want to reload APSIN's default settings?"
            Else
                s = "Do you want to reload the default settings?"
            End If

            Result = MsgBox(s, MsgBoxStyle.YesNo, "Reset")

            If Result = MsgBoxResult.Yes Then
                apsin_puts("*RST")
                SetGUIDefaults()
                SetAndGetAPSINSettings()
            End If
        End If
    End Sub


    Private Sub RestartSub() Handles restarttool.Click

        If apc.connected Then
            Dim Result As MsgBoxResult
            Result = MsgBox("Do you want to restart the Controller?", MsgBoxStyle.YesNo, "Restart")

            If Result = MsgBoxResult.Yes Then
                ' The connection is closed once the restart request has gone out.
                apc.AJob(New ASSEMBLE_COMMAND("", "", 0, 0, 11, 1, AddressOf RestartCb))

            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Closes the connection whatever result the restart job reports.
    ''' </summary>
    Private Sub RestartCb(ByVal result As Integer)
        CloseConnection()
    End Sub

    ''' <summary>
    ''' Every RF button and the menu item share this handler, and all of them decide by the text of
    ''' btnrfonoff: "RF OFF" means the output is off, so ON is sent.
    ''' </summary>
    Private Sub rfonoff() Handles btnrfonoff.Click, btnRFOnOff1.Click, btnRFOnOff2.Click, btnRFOnOff3.Click, btnRFOnOff4.Click, btnRFOnOff5.Click, RFOnToolStripMenuItem.Click
        If apc.connected Then
            If btnrfonoff.Text = "RF OFF" Then
                apsin_puts("OUTP:STAT ON")
            Else
                apsin_puts("OUTP:STAT OFF")
            End If
        Else
            connectionerror()
        End If
    End Sub

    Private Sub adread() Handles ADReadToolStripMenuItem.Click, btnadread.Click
        If apc.connected Then
            ' The job's integer return value is shown raw.
            Dim i As Integer = apc.AJob(New ASSEMBLE_COMMAND("", "", 0, 0, 13, 1, Nothing))
            MsgBox(i.ToString)

        Else
            connectionerror()

        End If

    End Sub

    Private Sub ddswrite() Handles DDSWriteToolStripMenuItem.Click, btnddswrite.Click
        If apc.connected Then
            dds.Show()
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' A value that converts to zero is replaced by 100 both in the control and in the command.
    ''' Appending six zeros sends the entered value times one million; for example, "10" becomes
    ''' "ROSC:EXT:FREQ 10000000".
    ''' </summary>
    Private Sub reffq() Handles apfref.freqchange
        If apc.connected Then
            Dim s As String = apfref.getfreq()
            Dim i As Integer = StrToI32(s)

            If i = 0 Then
                apfref.setf("100", True)
                s = "100"
            End If

            apsin_puts("ROSC:SOUR EXT")
            apsin_puts("ROSC:EXT:FREQ " & s & "000000")
        Else
            connectionerror()
        End If
    End Sub

    Private Sub btnsndcal_Click() Handles SendCalibrationFileToolStripMenuItem.Click, btnsndcal.Click
        sendcal(0)
    End Sub

    ''' <summary>
    ''' id 0 starts a transfer from the UI, and id 1 reports a result code i. Calls from other
    ''' threads are re-issued on the UI thread through Invoke with the same arguments, because the
    ''' handler touches forms and dialogs.
    ''' </summary>
    Private Sub sendcal(ByVal id As Integer, Optional ByVal i As Integer = 0)

        If Me.InvokeRequired Then
            Dim Caller As New sendcal1(AddressOf sendcal)
            Me.Invoke(Caller, New Object() {id, i})
        Else
            If id = 0 Then
                If apc.connected Then

                    If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim path As String = opf1.FileName

                        If path <> "" Then

                            fsd.Show()

                            Dim cal As New csnd

                            cal.filename = path
                            cal.cstart = New sendcalthread(AddressOf sndcalthread)
                            MsgBox("Not implemented for use in asynchronous communication class")

                        End If

                    End If
                Else
                    connectionerror()
                End If
            ElseIf id = 1 Then

                ' -4 is the success code; -1, -2 and -3 hide the progress window and report an
                ' error, and any other code leaves fsd visible with no message.
                If i = -4 Then
                    fsd.Hide()
                    MsgBox("Calibration Table updated.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Success")

                ElseIf i = -1 Then
                    fsd.Hide()
                    MsgBox("ERROR")
                ElseIf i = -2 Then
                    fsd.Hide()
                    MsgBox("Communication Timeout. Check LAN Connection.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Timeout")
                ElseIf i = -3 Then
                    fsd.Hide()
                    MsgBox("Invalid Calibration Table", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Error")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the transfer job off the UI thread and reports its code through sendcal(1, i); an
    ''' aborted thread ends quietly without reporting.
    ''' </summary>
    Private Sub sndcalthread(ByVal filename As String)
        Try
            Dim i As Integer = apc.AJob(New ASSEMBLE_COMMAND(filename, "", filename.Length, 0, 8, 1, Nothing))
            sendcal(1, i)
        Catch ex As Threading.ThreadAbortException
            Exit Sub
        End Try
    End Sub

    Private Sub btnrdcal_Click() Handles ReceiveCalibrationFileToolStripMenuItem.Click, btnrdcal.Click
        recvcal(0)
    End Sub

    ''' <summary>
    ''' Follows the same id 0 start and id 1 result pattern as sendcal; here any code other than -4
    ''' is reported as an error.
    ''' </summary>
    Private Sub recvcal(ByVal id As Integer, Optional ByVal i As Integer = 0)
        If Me.InvokeRequired Then
            Dim Caller As New recvcal1(AddressOf recvcal)
            Me.Invoke(Caller, New Object() {id, i})
        Else
            If id = 0 Then
                If apc.connected Then
                    If sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Dim path As String = sfd1.FileName

                        MsgBox("Not implemented for use in asynchronous communication class")

                    End If
                Else
                    connectionerror()
                End If
            ElseIf id = 1 Then

                If i = -4 Then
                    frd.Hide()
                    MsgBox("Calibration Table received.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Success")
                Else
                    frd.Hide()
                    MsgBox("ERROR")
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Background counterpart of sndcalthread for receiving a table; it reports through recvcal(1,
    ''' i).
    ''' </summary>
    Private Sub recvalthread(ByVal filename As String)

        Try
            Dim i As Integer = apc.AJob(New ASSEMBLE_COMMAND(filename, "", filename.Length, 0, 9, 1, Nothing))
            recvcal(1, i)
        Catch ex As Threading.ThreadAbortException
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Only id 0 does anything: after confirmation it resets the progress window and queues an
    ''' APAUTOCAL job, and progress and completion return through the two callbacks.
    ''' </summary>
    Private Sub autocal(ByVal id As Integer, Optional ByVal i As Integer = 0)
        If id = 0 Then
            If apc.connected Then
                Dim Result As MsgBoxResult
                Result = MsgBox("Do you want to start auto calibration?", MsgBoxStyle.YesNo, "auto Calibration")
                If Result = MsgBoxResult.Yes Then
                    autocalwin.Text = "autocal is running..."
                    autocalwin.ProgressBar1.Value = 0
                    autocalwin.Show()
                    apc.AJob(New APAUTOCAL(New APAUTOCAL.CallbackDel(AddressOf AutocalCb), New APAUTOCAL.AutoProgressCallbackDel(AddressOf AutocalProgressCb)))
                End If

            Else
                connectionerror()
            End If
        Else
            MsgBox("Not implemented")
        End If
    End Sub


    ''' <summary>
    ''' i is a percentage, so it must stay within the progress bar's range; for example, 45 shows
    ''' "autocal is running... 45% done."
    ''' </summary>
    Private Sub AutocalProgressCb(ByVal i As Integer)
        autocalwin.Text = "autocal is running... " & i & "% done."
        autocalwin.ProgressBar1.Value = i
    End Sub

    ''' <summary>
    ''' Success hands over to the window's Done and keeps it shown. A timeout hides it silently, and
    ''' any other code shows an error first.
    ''' </summary>
    Private Sub AutocalCb(ByVal result As Integer)
        If result = ViStatus.VI_SUCCESS Then
            autocalwin.Done()
            Exit Sub
        ElseIf result <> ViStatus.VI_ERROR_TMO Then
            MsgBox("An error occurred while Auto Calibration was running")
        End If
        autocalwin.Hide()

    End Sub


    Private Sub sendratio()
    End Sub


    ''' <summary>
    ''' -4 means the pattern was accepted; any other result sets the modulation UI back to none and
    ''' marks btnmod OFF.
    ''' </summary>
    Private Sub PulIntStartCb(ByVal result As Integer)
        If result <> -4 Then
            MsgBox("ERROR while sending pattern. Invalid settings.", MsgBoxStyle.Critical, "ERROR")
            status_text.Text = "Error while sending data."
            setSLM(SLMEnum.NONE)
            btnmod.Text = "OFF"
            btnmod.BackColor = System.Drawing.Color.OrangeRed
        End If
    End Sub

    ''' <summary>
    ''' Writes one value under the fixed application path below HKEY_LOCAL_MACHINE\SOFTWARE plus
    ''' key, creating the subkey if it is missing. Any exception, such as missing write rights,
    ''' returns False, and saveform ignores the result.
    ''' </summary>
    Private Function writereg(ByVal key As String, ByVal valname As String, ByVal value As Object) As Boolean
        Try

            Dim regkey As Microsoft.Win32.RegistryKey


            Dim RK As Microsoft.Win32.RegistryKey

            RK = Microsoft.Win32.Registry.LocalMachine
            Dim sk1 As String = "SOFTWARE\AlroLor\APSIN3000\" & key

            regkey = RK.OpenSubKey(sk1, True)
            If regkey Is Nothing Then
                regkey = RK.CreateSubKey(sk1)
            End If


            regkey.SetValue(valname, value)
            regkey.Close()

            Return True
        Catch ex As Exception

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the value as text, or "" with ErrInfo set when the key or the value is missing or
    ''' reading throws.
    ''' </summary>
    Private Function readreg(ByVal key As String, ByVal valname As String, Optional ByRef ErrInfo As String = "") As String
        Dim regval As String = ""
        Dim RK As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine


        Try
            Dim sk1 As String = "SOFTWARE\AlroLor\APSIN3000\" & key
            Dim regkey As Microsoft.Win32.RegistryKey = RK.OpenSubKey(sk1)
            If regkey IsNot Nothing Then

                Dim obj As Object = regkey.GetValue(valname)
                If obj IsNot Nothing Then
                    regval = regkey.GetValue(valname).ToString()
                Else
                    ErrInfo = "No value found for requested key."
                End If

            Else
                ErrInfo = "No value found for requested key."
            End If


        Catch ex As Exception
            ErrInfo = ex.Message
            If ErrInfo = "" And regval = "" Then
                ErrInfo = "No value found for requested key."
            End If


        End Try

        Return regval
    End Function

    ''' <summary>
    ''' Falls back to the default on any read error and also when the stored string is empty.
    ''' </summary>
    Private Function ReadRegDef(ByVal Key As String, ByVal Variable As String, ByVal DefaultValue As String) As String
        Dim ErrInfo As String = ""
        Dim ret As String = readreg(Key, Variable, ErrInfo)

        If ErrInfo <> "" Or ret = "" Then
            ret = DefaultValue
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Falls back to the default when StrToB throws or readreg reported an error.
    ''' </summary>
    Private Function ReadRegDef(ByVal Key As String, ByVal Variable As String, ByVal DefaultValue As Boolean) As Boolean
        Dim ErrInfo As String = ""
        Dim ret As Boolean
        Try
            ret = StrToB(readreg(Key, Variable, ErrInfo))
        Catch
            ret = DefaultValue
        End Try

        If ErrInfo <> "" Then
            ret = DefaultValue
        End If

        Return ret
    End Function


    ''' <summary>
    ''' Same fallback rules as the Boolean overload, using StrToI32.
    ''' </summary>
    Private Function ReadRegDef(ByVal Key As String, ByVal Variable As String, ByVal DefaultValue As Int32) As Int32
        Dim ErrInfo As String = ""
        Dim ret As Int32
        Try
            ret = StrToI32(readreg(Key, Variable, ErrInfo))
        Catch
            ret = DefaultValue
        End Try

        If ErrInfo <> "" Then
            ret = DefaultValue
        End If

        Return ret
    End Function


    ''' <summary>
    ''' Called from the save button and from FormClosing. Every value goes to a fixed subkey and
    ''' name, so whatever loads it must use the same key and value names.
    ''' </summary>
    Private Sub saveform() Handles toolsave.Click


        writereg("tool", "tooltip", ToolTipHelpToolStripMenuItem.Checked)
        writereg("tool", "autocon", AutoconnectToolStripMenuItem.Checked)
        writereg("tool\view", "Standard", StandardToolStripMenuItem1.Checked)
        writereg("tool\view", "Network", NetworkToolStripMenuItem1.Checked)
        writereg("global\fsweep", "startf", apfstartfreq.getfreq())
        writereg("global\fsweep", "stopf", apfstopfreq.getfreq())
        writereg("global\fsweep", "stepvalue", FrSwPo.Text)
        writereg("global\fsweep", "time", FrSwDwTi.Text)
        writereg("global\fsweep", "mode_linear", rblinear.Checked)
        writereg("global\fsweep", "mode_log", rblog.Checked)
        writereg("global\fsweep", "del", FrSwOffT.Text)
        writereg("global\fsweep", "del_auto", cbSweDelAuto_tbFreq.Checked)
        writereg("global\psweep", "startp", ToStr(apPowStar.GetVal))
        writereg("global\psweep", "stopp", ToStr(apPowStop.GetVal))
        writereg("global\psweep", "stepvalue", PwSwPo.Text)
        writereg("global\psweep", "time", PwSwDwTi.Text)
        writereg("global\psweep", "mode_linear", rbplinear.Checked)
        writereg("global\psweep", "del", PwSwOfTi.Text)
        writereg("global\psweep", "del_auto", cbSweDelAuto_tbPow.Checked)

        writereg("global\mod", "pulse_dc", Appulsewidth1.gettime())
        writereg("global\mod", "pulse_rep", appwPulmIntPer.gettime())
        writereg("global\mod", "extpulse", chbextpulse.Checked)


        writereg("global\mod", "am_int_freq", ToStr(apAMIntFreq.GetVal))
        writereg("global\mod", "am_dept", ToStr(apAMDept.GetVal))

        writereg("global\trigger", "trigger_use_off", rbTrigSourImm.Checked)
        writereg("global\trigger", "trigger_use_single", rbTrigContOff.Checked)
        writereg("global\trigger", "trigger_use_repeat", rbTrigContOn.Checked)
        writereg("global\trigger", "trigger_mode_button", rbTrigSourExt2.Checked)
        writereg("global\trigger", "trigger_mode_LAN", rbTrigSourBus.Checked)
        writereg("global\trigger", "trigger_mode_ext", rbTrigSourExt1.Checked)
        writereg("global\trigger", "trigger_mode_ext_rising", rbTrigSlopPos.Checked)
        writereg("global\trigger", "trigger_mode_ext_falling", rbTrigSlopNeg.Checked)
        writereg("global\trigger", "trigger_parameter_list", rbTrigTypeNorm.Checked)
        writereg("global\trigger", "trigger_parameter_entry", rbTrigTypePoin.Checked)
        writereg("global\trigger", "trigger_parameter_event", tbTrigECO.Text)
        writereg("global\trigger", "trigger_parameter_delay", tbTrigDel.Text)

        ' Tab positions are stored as index strings, and the reference checkbox as a Boolean.
        writereg("global", "tab", tabs.SelectedIndex.ToString)
        writereg("global", "tab2", tbc2.SelectedIndex.ToString)
        writereg("global", "ref", chbref.Checked)

    End Sub

End Class
