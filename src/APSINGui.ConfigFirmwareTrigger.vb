' Handles the main form's settings, firmware, trigger, status-event and feature-conflict logic.
' loadconfig copies registry values into controls. Export shells regedit to dump the settings key,
' and import runs regedit and then reloads through importconf(1), which Invoke moves onto the UI
' thread. Trigger radio buttons and buttons send command strings through apsin_puts, and poller
' events update labels, buttons and the shared fields Freq, Pow and rfbool. The bit set SweListMod
' is shared by setSLM, clearSLM, isSLM, isnotSLM and the conflict messages, which name its active
' features.
Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form

#Region "Toolstrip Menu"
    ''' <summary>
    ''' Values read with readreg are applied only when vErr is empty after the call, so a missing
    ''' value leaves the control as it was, while ReadRegDef supplies a default. Any exception, such
    ''' as Convert.ToBoolean on a string that is not a boolean, stops the remaining reads and shows
    ''' one message, so later settings keep their current values.
    ''' </summary>
    Private Sub loadconfig()
        'Load Configuration from registry
        Try
            Dim vErr As String = ""
            Dim vStr As String

            vStr = readreg("tool", "tooltip", vErr)
            If vErr = "" Then
                ToolTipHelpToolStripMenuItem.Checked = Convert.ToBoolean(vStr)
                ' Tooltips are switched on or off to match the restored menu check.
                ToolTip1.Active = ToolTipHelpToolStripMenuItem.Checked
            End If
            vStr = readreg("tool", "autocon", vErr)
            If vErr = "" Then
                AutoconnectToolStripMenuItem.Checked = Convert.ToBoolean(vStr)
            End If
            ' Each view setting shows or hides its tool panel and keeps both of its menu items
            ' checked alike.
            vStr = readreg("tool\view", "Standard", vErr)
            If vErr = "" Then
                If Convert.ToBoolean(vStr) Then
                    Standard.Show()
                    StandardToolStripMenuItem1.Checked = True
                    StandardToolStripMenuItem.Checked = True
                Else
                    Standard.Hide()
                    StandardToolStripMenuItem1.Checked = False
                    StandardToolStripMenuItem.Checked = False
                End If
            End If
            vStr = readreg("tool\view", "Network", vErr)
            If vErr = "" Then
                If Convert.ToBoolean(vStr) Then
                    networktool.Show()
                    NetworkToolStripMenuItem.Checked = True
                    NetworkToolStripMenuItem1.Checked = True
                Else
                    networktool.Hide()
                    NetworkToolStripMenuItem.Checked = False
                    NetworkToolStripMenuItem1.Checked = False
                End If
            End If

            ' Sweep settings fall back to the given defaults when they are absent from the
            ' registry.
            apfstartfreq.setf(ReadRegDef("global\fsweep", "startf", APConv.ToStr(9000.0)))
            apfstopfreq.setf(ReadRegDef("global\fsweep", "stopf", APConv.ToStr(3400000000.0)))
            FrSwPo.Text = ReadRegDef("global\fsweep", "stepvalue", APConv.ToStr(3855))
            FrSwDwTi.Text = ReadRegDef("global\fsweep", "time", "1")
            FrSwOffT.Text = ReadRegDef("global\fsweep", "del", "0")
            cbSweDelAuto_tbFreq.Checked = ReadRegDef("global\fsweep", "del_auto", True)
            rblinear.Checked = ReadRegDef("global\fsweep", "mode_linear", True)
            ' Only the linear flag is stored, so the log button is set to its complement.
            rblog.Checked = Not rblinear.Checked
            apPowStar.SetVal(ReadRegDef("global\psweep", "startp", -70), False)
            apPowStop.SetVal(ReadRegDef("global\psweep", "stopp", 25), False)
            PwSwPo.Text = ReadRegDef("global\psweep", "stepvalue", "10")
            PwSwDwTi.Text = ReadRegDef("global\psweep", "time", "1")
            PwSwOfTi.Text = ReadRegDef("global\psweep", "del", "0")
            cbSweDelAuto_tbPow.Checked = ReadRegDef("global\psweep", "del_auto", True)
            rbplinear.Checked = ReadRegDef("global\psweep", "mode_linear", True)
            vStr = readreg("global\mod", "pulse_dc", vErr)
            If vErr = "" Then
                ' autosend is held True only while sett runs and is then cleared.
                autosend = True
                Appulsewidth1.sett(vStr)
                autosend = False
            End If
            vStr = readreg("global\mod", "pulse_rep", vErr)
            If vErr = "" Then
                autosend = True
                appwPulmIntPer.sett(vStr)
                autosend = False
            End If
            ' The AM values fall back to 400 and 80 when the read fails. The pulse values above
            ' are simply left unchanged in that case.
            vStr = readreg("global\mod", "am_int_freq", vErr)
            If vErr = "" Then
                apAMIntFreq.SetVal(APConv.StrToD(vStr), False)
            Else
                apAMIntFreq.SetVal(400, False)
            End If
            vStr = readreg("global\mod", "am_dept", vErr)
            If vErr = "" Then
                apAMDept.SetVal(APConv.StrToD(vStr), False)
            Else
                apAMDept.SetVal(80, False)
            End If


            ' FM and PM sensitivities are always reset to fixed values and are never restored from
            ' the registry.
            apFmSens.SetVal(10000, True)
            apPmSens.SetVal(1, True)

            ' Reference and trigger settings are restored only while connected, because checking a
            ' trigger radio button fires its CheckedChanged handler, which sends a command through
            ' apsin_puts.
            If apc.connected Then
                vStr = readreg("global\mod", "extpulse", vErr)
                If vErr = "" Then
                    chbextpulse.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global", "ref", vErr)
                If vErr = "" Then
                    ' refmode is cleared around the chbref assignment and set to True afterwards,
                    ' whatever its earlier value.
                    refmode = False
                    chbref.Checked = Convert.ToBoolean(vStr)
                    refmode = True
                End If

                ' These two boxes take readreg's return value directly, even when vErr reports a
                ' failed read.
                tbTrigDel.Text = readreg("global\trigger", "trigger_parameter_delay", vErr)
                tbTrigECO.Text = readreg("global\trigger", "trigger_parameter_event", vErr)
                vStr = readreg("global\trigger", "trigger_use_off", vErr)
                If vErr = "" Then
                    rbTrigSourImm.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_use_single", vErr)
                If vErr = "" Then
                    rbTrigContOff.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_use_repeat", vErr)
                If vErr = "" Then
                    rbTrigContOn.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_mode_button", vErr)
                If vErr = "" Then
                    rbTrigSourExt2.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_mode_LAN", vErr)
                If vErr = "" Then
                    rbTrigSourBus.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_mode_ext", vErr)
                If vErr = "" Then
                    rbTrigSourExt1.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_mode_ext_rising", vErr)
                If vErr = "" Then
                    rbTrigSlopPos.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_mode_ext_falling", vErr)
                If vErr = "" Then
                    rbTrigSlopNeg.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_parameter_list", vErr)
                If vErr = "" Then
                    rbTrigTypeNorm.Checked = Convert.ToBoolean(vStr)
                End If
                vStr = readreg("global\trigger", "trigger_parameter_entry", vErr)
                If vErr = "" Then
                    rbTrigTypePoin.Checked = Convert.ToBoolean(vStr)
                End If
            End If

            ' The selected tab indexes are restored last, after all control values are in place.
            vStr = readreg("global", "tab", vErr)
            If vErr = "" Then
                tabs.SelectedIndex = APConv.StrToI32(vStr)
            End If
            vStr = readreg("global", "tab2", vErr)
            If vErr = "" Then
                tbc2.SelectedIndex = APConv.StrToI32(vStr)
            End If

        Catch ex As Exception
            MsgBox("Error while reading stored settings. Errorcode: " + ex.ToString, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
    ''' <summary>
    ''' saveform runs first so that the registry holds the current form state before it is exported.
    ''' </summary>
    Private Sub exportconf() Handles ExportConfigToolStripMenuItem.Click
        Dim filename As String
        saveform()
        ' A cancelled dialog exports nothing, even though it keeps the name of an earlier export.
        If sfdconfig.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        filename = sfdconfig.FileName
        If Not filename = "" Then
            ' The file name and the key path are quoted so that paths with spaces reach regedit as
            ' single arguments. Shell does not wait here, so the export may still be running when
            ' this method returns.
            filename = "regedit.exe /e """ + filename + """  ""HKEY_LOCAL_MACHINE\SOFTWARE\AlroLor\APSIN3000\"""
            Shell(filename, AppWinStyle.Hide)
        End If
    End Sub
    Private Sub ImportConfigToolStripMenuItem_Click() Handles ImportConfigToolStripMenuItem.Click
        importconf(0)
    End Sub

    ''' <summary>
    ''' When called from a worker thread, this re-invokes itself on the UI thread through the
    ''' impconf delegate with the same id. An id of 1 reloads all settings from the registry through
    ''' loadconfig.
    ''' </summary>
    Private Sub importconf(ByVal id As Integer)
        If Me.InvokeRequired Then
            Dim d As New impconf(AddressOf importconf)
            Dim args(0) As Object
            args(0) = id
            Me.Invoke(d, args)
        Else
            If id = 0 Then
                Dim filename As String
                Dim c As ic
                opfconfig.ShowDialog()
                filename = opfconfig.FileName
                If Not filename = "" Then

                    c = New ic
                    c.filename = filename
                    c.ics = New icsthread(AddressOf impthread)

                    MsgBox("Not implemented for use in asynchronous communication class")
                End If
            ElseIf id = 1 Then
                loadconfig()
            End If
        End If
    End Sub
    ''' <summary>
    ''' regedit is run with Wait set to True, so importconf(1) reloads the settings only after the
    ''' registry has been written. A thread abort is swallowed, and in that case no reload happens.
    ''' </summary>
    Private Sub impthread(ByVal filename As String)
        Try
            filename = """" + filename + """"
            Shell("regedit.exe " + filename, AppWinStyle.Hide, True)
            importconf(1)
        Catch ex As Threading.ThreadAbortException
        Finally
        End Try
    End Sub
#End Region

#Region "read Temperature"
    ''' <summary>
    ''' Calls from other threads are marshalled through the readtempd delegate, with id and temp
    ''' passed as a two-element argument array.
    ''' </summary>
    Private Sub readtemp(ByVal id As Integer, Optional ByVal temp As Double = 0)
        Try
            If Me.InvokeRequired Then
                Dim d As New readtempd(AddressOf readtemp)
                Dim args(1) As Object
                args(0) = id
                args(1) = temp
                Me.Invoke(d, args)
            Else
                If id = 0 Then
                    MsgBox("Not implemented for use in asynchronous communication class")
                ElseIf id = 1 Then
                    If Not temp = 0 Then
                        ' zero_count counts consecutive zero readings, up to 3, and any non-zero
                        ' reading resets it. Exceptions are swallowed, so a failed UI update is
                        ' silent.
                        zero_count = 0
                    Else
                        If zero_count < 3 Then
                            zero_count += 1
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub readtempthread()
        Try

        Catch ex As Threading.ThreadAbortException
        Finally
        End Try
    End Sub
#End Region

#Region "firmware"
    ''' <summary>
    ''' Bundles several selected .bin or .hex files into one package file through
    ''' fwcompress.compress. Cancelling either dialog produces nothing.
    ''' </summary>
    Private Sub btnFWPackage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFWPackage.Click
        Dim dlgOpen As New OpenFileDialog
        Dim dlgSave As New SaveFileDialog

        dlgOpen.InitialDirectory = "Z:\Projects\APSIN3000\Software\Sine_Source_BETA\fw\"
        dlgOpen.Filter = "Binaries and Intel Hex (*.bin;*.hex)|*.bin;*.hex"
        dlgOpen.FilterIndex = 1
        dlgOpen.Multiselect = True

        If dlgOpen.ShowDialog = DialogResult.OK Then
            ' The save dialog starts in the folder of the first selected file.
            dlgSave.InitialDirectory = System.IO.Path.GetDirectoryName(dlgOpen.FileNames(0))
            dlgSave.Filter = "AlroLor Firmware Package (*.fir)|*.fir"
            dlgSave.FilterIndex = 1
            dlgSave.AddExtension = True
            dlgSave.SupportMultiDottedExtensions = True
            dlgSave.DefaultExt = "fir"

            If dlgSave.ShowDialog = DialogResult.OK Then
                fwcompress.compress(dlgOpen.FileNames, dlgSave.FileName)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An id of 0 asks for confirmation and a file, then queues a FWUPLOAD job on apc. Its progress
    ''' window is bound to the job's p_obj, and the job's result arrives in updateFwCallback. An id
    ''' of 1 only hides the progress window.
    ''' </summary>
    Private Sub updatefw(ByVal id As Integer, Optional ByVal i As Integer = 0)
        If id = 0 Then
            If apc.connected Then
                Dim result As Integer



                Dim friendlyname As String
                ' A generic device name is shown whenever GuiSupplier is non-empty.
                If GuiSupplier = "" Then
                    friendlyname = "APSIN device"
                Else
                    friendlyname = "device"
                End If

                result = MsgBox("Do you really want to upload new firmware to " + friendlyname + "?", MsgBoxStyle.OkCancel, "Firmware Uploader")
                If result = MsgBoxResult.Ok Then
                    result = opffirmware.ShowDialog
                    If result = DialogResult.OK Then
                        Dim upfw As FWUPLOAD = New FWUPLOAD(con.ip, opffirmware.FileName, AddressOf updateFwCallback)

                        upfww.Show(upfw.p_obj)
                        apc.AJob(upfw)
                    End If
                End If
            Else
                connectionerror()
            End If
        ElseIf id = 1 Then
            upfww.Hide()
        End If
    End Sub

    ''' <summary>
    ''' The connection is closed first for every result. A result of -100 means an invalid package.
    ''' Any other result except success or VI_ERROR_CONN_LOST shows its code. A lost connection
    ''' counts as success, so it ends in Done followed by a new search_r.
    ''' </summary>
    Private Sub updateFwCallback(ByVal result As Integer)
        CloseConnection()
        If result = -100 Then 'Invalid package
            upfww.Hide()
            MsgBox("Invalid firmware file!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ERROR!!!")
        ElseIf result <> ViStatus.VI_SUCCESS And result <> ViStatus.VI_ERROR_CONN_LOST Then
            upfww.Hide()
            MsgBox("Error updating Firmware: " & result.ToString)
        Else
            upfww.Done()
            search_r()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same completion path as the main firmware upload, so the connection is closed
    ''' afterwards.
    ''' </summary>
    Private Sub btnRcmFwUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRcmFwUpload.Click
        Dim fdlg As New OpenFileDialog
        Dim rcmfw As RCMFWUPLOAD

        fdlg.Filter = "BIN files (*.bin)|*.bin"
        If fdlg.ShowDialog() = DialogResult.OK Then
            rcmfw = New RCMFWUPLOAD(con.ip, fdlg.FileName, AddressOf updateFwCallback)

            upfww.Show(rcmfw.p_obj)
            apc.AJob(rcmfw)
        End If
    End Sub
    Private Sub btnAvrFwUpload_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAvrFwUpload.Click
        Dim fdlg As New OpenFileDialog
        Dim avrfw As AVRFWUPLOAD

        fdlg.Filter = "HEX files (*.hex)|*.hex"
        If fdlg.ShowDialog() = DialogResult.OK Then
            avrfw = New AVRFWUPLOAD(con.ip, fdlg.FileName, AddressOf updateAVRFwCallback)

            upfww.Show(avrfw.p_obj)
            apc.AJob(avrfw)
        End If
    End Sub

    ''' <summary>
    ''' Unlike updateFwCallback, this keeps the connection open, treats only 0 as success, and after
    ''' success sends the mdispreset/ command to the device.
    ''' </summary>
    Private Sub updateAVRFwCallback(ByVal result As Integer)
        If result = -100 Then 'Invalid package
            upfww.Hide()
            MsgBox("Invalid firmware file!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ERROR!!!")
        ElseIf result <> 0 Then
            upfww.Hide()
            MsgBox("Error Code: " & result.ToString)
        Else
            upfww.Done()
            apsin_puts("mdispreset/")
        End If
    End Sub

#End Region

#Region "Trigger"

    ''' <summary>
    ''' CheckedChanged also fires on the button being unchecked, so each trigger handler acts only
    ''' for the newly checked button. The manual INIT button is usable only while continuous
    ''' initiation is off.
    ''' </summary>
    Private Sub rbTrigContOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigContOff.CheckedChanged
        If rbTrigContOff.Checked = True Then
            apsin_puts("INIT:CONT OFF")
            btnInitImm.Enabled = True
        End If
    End Sub

    Private Sub rbTrigContOn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigContOn.CheckedChanged
        If rbTrigContOn.Checked = True Then
            apsin_puts("INIT:CONT ON")
            btnInitImm.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Of the four trigger sources, only BUS enables the manual trigger button.
    ''' </summary>
    Private Sub rbTrigSourImm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigSourImm.CheckedChanged
        If rbTrigSourImm.Checked = True Then
            apsin_puts("TRIG:SOUR IMM")
            btnTrig.Enabled = False
        End If
    End Sub

    Private Sub rbTrigSourExt2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigSourExt2.CheckedChanged
        If rbTrigSourExt2.Checked = True Then
            apsin_puts("TRIG:SOUR KEY")
            btnTrig.Enabled = False
        End If
    End Sub

    Private Sub rbTrigSourBus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigSourBus.CheckedChanged
        If rbTrigSourBus.Checked = True Then
            apsin_puts("TRIG:SOUR BUS")
            btnTrig.Enabled = True
        End If
    End Sub

    Private Sub rbTrigSourExt1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigSourExt1.CheckedChanged
        If rbTrigSourExt1.Checked = True Then
            apsin_puts("TRIG:SOUR EXT")
            btnTrig.Enabled = False
        End If
    End Sub

    Private Sub rbTrigSlopPos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigSlopPos.CheckedChanged
        If rbTrigSlopPos.Checked = True Then
            apsin_puts("TRIG:SLOP POS")
        End If
    End Sub

    Private Sub rbTrigSlopNeg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTrigSlopNeg.CheckedChanged
        If rbTrigSlopNeg.Checked = True Then
            apsin_puts("TRIG:SLOP NEG")
        End If
    End Sub

    Private Sub btnTrig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrig.Click
        apsin_puts("TRIG")
    End Sub

    ''' <summary>
    ''' The type command is sent only when one of the three type buttons is checked. The event count
    ''' and delay are then clamped, written back to their boxes, and sent in that order.
    ''' </summary>
    Private Sub btnTrigApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrigApply.Click
        Dim i As Double
        Dim intTmp As Integer
        If rbTrigTypeNorm.Checked = True Then
            apsin_puts("TRIG:TYPE NORM")
        ElseIf rbTrigTypePoin.Checked = True Then
            apsin_puts("TRIG:TYPE POIN")
        ElseIf rbTrigTypeGate.Checked = True Then
            apsin_puts("TRIG:TYPE GATE")
        End If
        'TRIGGER:ECOUNT
        Try
            ' A value that cannot be parsed becomes 1, and the result is kept within 1 to 256. For
            ' example, "0" becomes 1 and "300" becomes 256.
            intTmp = Integer.Parse(tbTrigECO.Text)
        Catch ex As Exception
            intTmp = 1
        End Try
        If intTmp < 1 Then
            intTmp = 1
        ElseIf intTmp > 256 Then
            intTmp = 256
        End If
        tbTrigECO.Text = intTmp.ToString
        'TRIGGER:DELAY
        Try
            ' The box holds microseconds, which are converted to seconds, clamped to 0 through 60,
            ' and sent in nanoseconds. For example, "2500" becomes 0.0025 s, the box shows 2500,
            ' and the command sent is TRIG:DEL 2500000 NS. Unparsable text gives 1 s, and the box
            ' then shows 1000000.
            i = Double.Parse(tbTrigDel.Text) / 1000000
        Catch ex As Exception
            i = 1
        End Try
        If i < 0 Then
            i = 0
        ElseIf i > 60 Then
            i = 60
        End If
        tbTrigDel.Text = APConv.ToStr(i * 1000000)
        apsin_puts("TRIG:ECO " + intTmp.ToString)
        apsin_puts("TRIG:DEL " + APConv.ToStr(i * 1000000000) + " NS")
    End Sub

    Private Sub btnInitImm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInitImm.Click
        apsin_puts("INIT")
    End Sub

#End Region

#Region "Event Handler"
    ''' <summary>
    ''' All six RF buttons mirror the same state, and rfbool records it for the rest of the form.
    ''' </summary>
    Private Sub handleRFOnOff(ByVal evRFState As Boolean) Handles apsinpoll.evRFOnOff
        If Not evRFState Then
            btnrfonoff.Text = "RF OFF"
            btnRFOnOff1.Text = "RF OFF"
            btnRFOnOff2.Text = "RF OFF"
            btnRFOnOff3.Text = "RF OFF"
            btnRFOnOff4.Text = "RF OFF"
            btnRFOnOff5.Text = "RF OFF"
            btnrfonoff.BackColor = Color.OrangeRed
            btnRFOnOff1.BackColor = Color.OrangeRed
            btnRFOnOff2.BackColor = Color.OrangeRed
            btnRFOnOff3.BackColor = Color.OrangeRed
            btnRFOnOff4.BackColor = Color.OrangeRed
            btnRFOnOff5.BackColor = Color.OrangeRed
            rfbool = False
        Else
            btnrfonoff.Text = "RF ON"
            btnRFOnOff1.Text = "RF ON"
            btnRFOnOff2.Text = "RF ON"
            btnRFOnOff3.Text = "RF ON"
            btnRFOnOff4.Text = "RF ON"
            btnRFOnOff5.Text = "RF ON"
            btnrfonoff.BackColor = Color.LawnGreen
            btnRFOnOff1.BackColor = Color.LawnGreen
            btnRFOnOff2.BackColor = Color.LawnGreen
            btnRFOnOff3.BackColor = Color.LawnGreen
            btnRFOnOff4.BackColor = Color.LawnGreen
            btnRFOnOff5.BackColor = Color.LawnGreen
            rfbool = True
        End If
    End Sub
    Private Sub handleQuesPow(ByVal QuesPow As Boolean) Handles apsinpoll.evQuesPow
        If QuesPow Then
            lblQuesPow.Text = "UNLEVELED"
        Else
            lblQuesPow.Text = ""
        End If
    End Sub
    Private Sub handleQuesModCond(ByVal QuesModCond As Integer) Handles apsinpoll.evQuesModCond
        ' Each modulation has a pair of bits, the MAX bit before the MIN bit. If both bits of a
        ' pair are set, only the first, "too high" message is shown.
        If (QuesModCond And QUES_MODflags.FM_SENS_MAX) Then
            lblQuesModFm.Text = "SENSITIVITY TOO HIGH"
        ElseIf (QuesModCond And QUES_MODflags.FM_SENS_MIN) Then
            lblQuesModFm.Text = "SENSITIVITY TOO LOW"
        Else
            lblQuesModFm.Text = ""
        End If
        If (QuesModCond And QUES_MODflags.PM_SENS_MAX) Then
            lblQuesModPm.Text = "SENSITIVITY TOO HIGH"
        ElseIf (QuesModCond And QUES_MODflags.PM_SENS_MIN) Then
            lblQuesModPm.Text = "SENSITIVITY TOO LOW"
        Else
            lblQuesModPm.Text = ""
        End If
        If (QuesModCond And QUES_MODflags.AM_POW_MAX) Then
            lblQuesModAm.Text = "AM MODULATION" + System.Environment.NewLine + "DEPTH TOO HIGH" + System.Environment.NewLine + "Decrease depth or" + System.Environment.NewLine + "decrease output" + System.Environment.NewLine + "power"
        ElseIf (QuesModCond And QUES_MODflags.AM_POW_MIN) Then
            lblQuesModAm.Text = "AM MODULATION" + System.Environment.NewLine + "DEPTH TOO HIGH" + System.Environment.NewLine + "Decrease depth or" + System.Environment.NewLine + "increase output" + System.Environment.NewLine + "power"
        Else
            lblQuesModAm.Text = ""
        End If
    End Sub
    Private Sub handleRefLock(ByVal evRefState As Boolean) Handles apsinpoll.evRefLock
        If evRefState Then
            pblock.Image = My.Resources.Rectangle_Green
            lbllock.Text = "Locked"
        Else
            pblock.Image = My.Resources.Delete
            lbllock.Text = "Not Locked"
        End If
    End Sub

    ''' <summary>
    ''' The reference frequency display and source checkbox are updated first, and only then is
    ''' refchanged called.
    ''' </summary>
    Private Sub handleRefFreq(ByVal RefFreq As Integer, ByVal RefSour As Boolean) Handles apsinpoll.evRefFreq
        apfref.setf(APConv.ToStr(RefFreq), True)
        chbref.Checked = RefSour

        refchanged()
    End Sub
    Private Sub handleFreq(ByVal evFreq As String) Handles apsinpoll.evFreq
        Freq = evFreq
        Apfreq1.setf(evFreq, True)
    End Sub
    ''' <summary>
    ''' Pow is always stored. The display takes the power in tenths as an integer, so -12.34 becomes
    ''' -123. If the conversion overflows, for example on NaN, Int32.MinValue marks the failure and
    ''' the display is left unchanged.
    ''' </summary>
    Private Sub handlePow(ByVal evPow As Double) Handles apsinpoll.evPow
        Dim tmp As Integer
        Pow = evPow
        Try
            tmp = CInt(evPow * 10)
        Catch ex As Exception
            tmp = Int32.MinValue
        End Try
        If tmp <> Int32.MinValue Then
            Appwr1.setpwr(tmp, True)
        End If
    End Sub
    ''' <summary>
    ''' Readings are clamped to 0 through 16383, and the clamped value drives the progress bar and
    ''' is scaled linearly so that 16383 shows 5 V. For example, 8192 gives 8192 * 5 / 16383, which
    ''' displays as 2.5002 V.
    ''' </summary>
    Private Sub handleADCVal(ByVal ADCVal As Integer) Handles apsinpoll.evADCVal
        Dim voltage As Double
        If ADCVal < 0 Then ADCVal = 0
        If ADCVal > 16383 Then ADCVal = 16383
        pbADCVal.Value = ADCVal
        voltage = (ADCVal * 5) / (16383)
        lblADCVal.Text = voltage.ToString("0.0000") & " V"
    End Sub

    ''' <summary>
    ''' Queue entries are joined with no separator. Answering No unchecks cbPollSystErr.
    ''' </summary>
    Private Sub handleSystErr(ByVal SystErr() As String) Handles apsinpoll.evSystErr
        Dim errormsg As String = ""
        Dim i As String

        For Each i In SystErr
            errormsg &= i
        Next

        errormsg &= System.Environment.NewLine & "Continue SYST:ERR-polling?"
        If MsgBox(errormsg, MsgBoxStyle.YesNo, "Debug info: SCPI error queue") = MsgBoxResult.No Then
            cbPollSystErr.Checked = False
        End If
    End Sub
#End Region

#Region "SLMEnum"
    ''' <summary>
    ''' Each set flag adds its name followed by " and ", and the final five characters are then cut
    ''' off. For example, SWE_FREQ with AM_INT yields "Frequency Sweep and Internal AM". With no
    ''' listed flags set, the result is empty.
    ''' </summary>
    Private Function getSLMStr(ByVal slm As SLMEnum) As String
        Dim retstr As String = ""

        If slm And SLMEnum.SWE_FREQ Then retstr &= "Frequency Sweep" & " and "
        If slm And SLMEnum.SWE_POW Then retstr &= "Power Sweep" & " and "
        If slm And SLMEnum.LIST Then retstr &= "List Sweep" & " and "
        If slm And SLMEnum.PULSE_INT Then retstr &= "Internal Pulse Modulation" & " and "
        If slm And SLMEnum.AM_INT Then retstr &= "Internal AM" & " and "
        If slm And SLMEnum.PULSE_EXT Then retstr &= "External Pulse Modulation" & " and "
        If slm And SLMEnum.FM_EXT Then retstr &= "FM" & " and "
        If slm And SLMEnum.PM_EXT Then retstr &= "PM" & " and "
        If slm And SLMEnum.LFO Then retstr &= "LF Output" & " and "
        If slm And SLMEnum.FMPM_LFG Then retstr &= "LF Output for FM/PM" & " and "

        If retstr.Length > 5 Then
            retstr = retstr.Substring(0, Math.Max(0, retstr.Length - 5)) 'cuts off the last " and "
        Else
            retstr = ""
        End If
        Return retstr
    End Function
    ''' <summary>
    ''' The flags are ORed into SweListMod, so passing NONE leaves it unchanged but re-enables both
    ''' group boxes. Otherwise, the first matching flag in the order shown decides the enabled
    ''' state. Flags not tested here change only SweListMod.
    ''' </summary>
    Private Sub setSLM(ByVal slm As SLMEnum)
        SweListMod = SweListMod Or slm
        If slm = SLMEnum.NONE Then
            gbintam.Enabled = True
            gbextpulse.Enabled = True
        ElseIf slm And SLMEnum.SWE_FREQ Then
            gbintam.Enabled = False
            gbextpulse.Enabled = True
        ElseIf slm And SLMEnum.SWE_POW Then
            gbintam.Enabled = False
            gbextpulse.Enabled = True
        ElseIf slm And SLMEnum.LIST Then
            gbintam.Enabled = False
            gbextpulse.Enabled = True
        ElseIf slm And SLMEnum.PULSE_INT Then
            gbintam.Enabled = False
            gbextpulse.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' The given bits are cleared from SweListMod. When a tested flag is among them, both group
    ''' boxes are re-enabled, even if other active flags remain set. A zero argument changes
    ''' nothing.
    ''' </summary>
    Private Sub clearSLM(ByVal slm As SLMEnum)
        SweListMod = SweListMod And Not slm
        If slm Then
            If slm And SLMEnum.SWE_FREQ Then
                gbintam.Enabled = True
                gbextpulse.Enabled = True
            ElseIf slm And SLMEnum.SWE_POW Then
                gbintam.Enabled = True
                gbextpulse.Enabled = True
            ElseIf slm And SLMEnum.LIST Then
                gbintam.Enabled = True
                gbextpulse.Enabled = True
            ElseIf slm And SLMEnum.PULSE_INT Then
                gbintam.Enabled = True
                gbextpulse.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' True only when none of the given bits are active. isSLM is its exact negation, true when any
    ''' given bit is active.
    ''' </summary>
    Private Function isnotSLM(ByVal slm As SLMEnum) As Boolean
        Return (SweListMod And slm) = 0
    End Function
    Private Function isSLM(ByVal slm As SLMEnum) As Boolean
        Return (SweListMod And slm) <> 0
    End Function

    ''' <summary>
    '''  Error Message, Feature conflict SLM...
    ''' </summary>
    Private Sub msgSLMResourceConflict()
        ' Lists every feature currently active in SweListMod.
        MsgBox("Please stop " & getSLMStr(SweListMod) & " first", MsgBoxStyle.Information, "Settings Conflict")
    End Sub
    ''' <summary>
    '''  Error Message, Feature conflict SLM...
    ''' </summary>
    Private Sub msgSLMResourceConflict(ByVal slm As SLMEnum)
        ' The internal LF generator for FM/PM gets its own instruction. Every other flag set is
        ' named through getSLMStr.
        If slm = SLMEnum.FMPM_LFG Then
            MsgBox("Please uncheck the ""Internal LF Generator"" option in the FM/PM modulation menu", MsgBoxStyle.Information, "Settings Conflict")
        Else
            MsgBox("Please stop " & getSLMStr(slm) & " first", MsgBoxStyle.Information, "Settings Conflict")
        End If
    End Sub
#End Region

End Class
