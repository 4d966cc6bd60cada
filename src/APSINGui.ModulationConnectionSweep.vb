' Drives the signal generator's modulation, low-frequency output, connection and sweep controls
' from the form's event handlers, turning each user action into text commands sent through
' apsin_puts or into jobs queued on apc. The bit set SweListMod records which modulations and
' sweeps are running. Before a mode starts, its handler tests SweListMod for clashing bits and
' either reports the clash or sends its commands and sets its own bit; stopping clears that bit.
' Connecting goes through OpenConnectionTo, which opens the link, records the device in the
' registry and calls SetAndGetAPSINSettings. That method queries the model and, from a callback,
' sends default settings and starts polling. Disconnecting halts polling, closes the link and
' resets the controls and flags through SetGUIDefaults.
Imports apcontrol
Imports ZipHelper
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Data.SqlClient
Imports Ionic.Zip

Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the external radio button is wired here, so this handler also runs when the internal
    ''' button is picked, because that unchecks the external one. FM and PM share one source setting
    ''' ("FM:SOUR"). In internal mode the FM/PM tone uses the same generator as the LF output, which
    ''' is why the two cannot run together.
    ''' </summary>
    Private Sub rbFmpmSour_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbFmpmSourExt.CheckedChanged
        If rbFmpmSourExt.Checked Then
            pFmpmSourInt.Visible = False
            lblFmValue.Text = "Sensitivity"
            lblFmValueUnit.Text = "Hz/V"
            lblPmValue.Text = "Sensitivity"
            lblPmValueUnit.Text = "rad/V"
            apsin_puts("FM:SOUR EXT")
            ' The generator is switched off unless the LF output runs on it (this branch also runs
            ' when internal FM/PM is refused below because the LF output is on).
            If isnotSLM(SLMEnum.LFO) Then apsin_puts("LFO:STAT OFF")
            ' apFmpmFreq and apLfoFreq both send "LFO:FREQ". Leaving internal FM/PM therefore
            ' resends the LF output's own frequency, so the generator no longer holds the FM/PM
            ' tone frequency.
            apLfoFreq_ValueChanged()
            clearSLM(SLMEnum.FMPM_LFG)
        Else
            ' This refuses internal FM/PM while the LF output is on. Setting the external button
            ' back re-enters this handler through its first branch, so the labels and source are
            ' restored by that second call.
            If isSLM(SLMEnum.LFO) Then
                msgSLMResourceConflict(SLMEnum.LFO)
                rbFmpmSourExt.Checked = True
            Else
                pFmpmSourInt.Visible = True
                lblFmValue.Text = "Deviation"
                lblFmValueUnit.Text = "Hz"
                lblPmValue.Text = "Deviation"
                lblPmValueUnit.Text = "rad"
                apsin_puts("FM:SOUR LFG")
                ' An active FM or PM is resent, because the value field now means deviation
                ' instead of sensitivity and must go out with the matching "DEV" command.
                If SweListMod And (SLMEnum.FM_EXT) Then
                    apFmSens_ValueChanged()
                ElseIf SweListMod And (SLMEnum.PM_EXT) Then
                    apPmSens_ValueChanged()
                End If
                apFmpmFreq_ValueChanged()
                setSLM(SLMEnum.FMPM_LFG)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles FM on or off. FM is refused while POW1_FREQ0 or AM_EXT is set. The conflict message
    ''' is given only the bits that are actually set, so it names the real cause.
    ''' </summary>
    Private Sub btnFmStat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFmStat.Click
        If apc.connected Then
            If SweListMod And SLMEnum.FM_EXT Then
                apsin_puts("FM:STAT OFF")
                clearSLM(SLMEnum.FM_EXT)
                setBtnOff(btnFmStat)
            Else
                If isnotSLM(SLMEnum.POW1_FREQ0 Or SLMEnum.AM_EXT) Then
                    apsin_puts("FM:STAT ON")
                    setSLM(SLMEnum.FM_EXT)
                    setBtnOn(btnFmStat)
                    ' Sends the current value right after switching on; apFmSens_ValueChanged
                    ' sends nothing until the FM_EXT bit is set, so setSLM must come first.
                    apFmSens_ValueChanged()
                Else
                    msgSLMResourceConflict(SweListMod And (SLMEnum.POW1_FREQ0 Or SLMEnum.AM_EXT))
                End If
            End If
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' The FM_EXT bit marks FM as on whatever the source is. The one value field is sent as
    ''' sensitivity (Hz/V) for the external source or as deviation (Hz) for the internal one. While
    ''' FM is off, changes are kept in the control only.
    ''' </summary>
    Private Sub apFmSens_ValueChanged() Handles apFmSens.ValueChanged
        If apc.connected Then
            If isSLM(SLMEnum.FM_EXT) Then
                If rbFmpmSourExt.Checked Then
                    apsin_puts("FM:SENS " & APConv.ToStr(apFmSens.GetVal()))
                Else
                    apsin_puts("FM:DEV " & APConv.ToStr(apFmSens.GetVal()))
                End If
                FmPmGetDACValues()
            End If
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Works like btnFmStat_Click for PM, but here the clashing bits are POW1_FREQ0 and PHAS_EXT.
    ''' </summary>
    Private Sub btnPmStat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPmStat.Click
        If apc.connected Then
            If SweListMod And SLMEnum.PM_EXT Then
                apsin_puts("PM:STAT OFF")
                clearSLM(SLMEnum.PM_EXT)
                setBtnOff(btnPmStat)
            Else
                If isnotSLM(SLMEnum.POW1_FREQ0 Or SLMEnum.PHAS_EXT) Then
                    apsin_puts("PM:STAT ON")
                    setSLM(SLMEnum.PM_EXT)
                    setBtnOn(btnPmStat)
                    apPmSens_ValueChanged()
                Else
                    msgSLMResourceConflict(SweListMod And (SLMEnum.POW1_FREQ0 Or SLMEnum.PHAS_EXT))
                End If
            End If
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Works like apFmSens_ValueChanged: sensitivity in rad/V for the external source, deviation in
    ''' rad for the internal one, and nothing is sent while the PM_EXT bit is clear.
    ''' </summary>
    Private Sub apPmSens_ValueChanged() Handles apPmSens.ValueChanged
        If apc.connected Then
            If isSLM(SLMEnum.PM_EXT) Then
                If rbFmpmSourExt.Checked Then
                    apsin_puts("PM:SENS " & APConv.ToStr(apPmSens.GetVal()))
                Else
                    apsin_puts("PM:DEV " & APConv.ToStr(apPmSens.GetVal()))
                End If
                FmPmGetDACValues()
            End If
        Else : connectionerror()
        End If
    End Sub

    Private Sub FmPmGetDACValues()
        ' The DAC readout is requested only in the DEBUG GUI version; otherwise its labels stay as
        ' they are.
        If GuiVersion = GUIVERSIONS.DEBUG Then
            apc.AJob(New APQUERY("fmpmset/", AddressOf FmPmGetDACValues_Cb))
        End If
    End Sub
    ''' <summary>
    ''' Expects a reply holding a colon, a comma, then a second colon, with one separator character
    ''' after each colon. For example, with "x: 12,y: 34", sInd1 = 1+2 = 3 and eInd1 = 5, giving
    ''' "12"; the second colon is at 7, so sInd2 = 9 and eInd2 = 11, giving "34". A failed query
    ''' leaves the labels unchanged.
    ''' </summary>
    Public Sub FmPmGetDACValues_Cb(ByVal result As ViStatus, ByVal rcvStr As String)
        Dim sInd1, sInd2, eInd1, eInd2 As Integer

        If result = ViStatus.VI_SUCCESS Then
            sInd1 = rcvStr.IndexOf(":"c) + 2
            eInd1 = rcvStr.IndexOf(","c)
            sInd2 = rcvStr.IndexOf(":"c, eInd1) + 2
            eInd2 = rcvStr.Length
            lblLfgDac.Text = rcvStr.Substring(sInd1, eInd1 - sInd1)
            lblFmPmDac.Text = rcvStr.Substring(sInd2, eInd2 - sInd2)
            lblLfgDac.Visible = True
            lblFmPmDac.Visible = True
            lblLfgDacTitle.Visible = True
            lblFmPmDacTitle.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Sets the shared low-frequency generator, which also drives the LF output, to the FM/PM tone
    ''' frequency.
    ''' </summary>
    Public Sub apFmpmFreq_ValueChanged() Handles apFmpmFreq.ValueChanged
        apsin_puts("LFO:FREQ " & APConv.ToStr(apFmpmFreq.GetVal()))
    End Sub

    ''' <summary>
    ''' Marks the PM button with the "off" colour only while its group can be used.
    ''' </summary>
    Private Sub gbPm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gbPm.EnabledChanged
        If gbPm.Enabled = True Then
            btnPmStat.BackColor = Color.OrangeRed
        Else
            btnPmStat.BackColor = gbPm.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Toggles internal pulse modulation. It is refused while any bit in ALLEXCEPTPULM or PULSE_INT
    ''' is set. The conflict message is given every set bit except LFO.
    ''' </summary>
    Private Sub btnmod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnmod.Click
        If apc.connected Then
            If SweListMod And SLMEnum.PULSE_INT Then
                apsin_puts("PULM:STAT OFF")
                clearSLM(SLMEnum.PULSE_INT)
                btnmod.Text = "OFF"
                btnmod.BackColor = Color.OrangeRed
            Else
                If isnotSLM(SLMEnum.ALLEXCEPTPULM Or SLMEnum.PULSE_INT) Then
                    ' The pulse width and period are compared as numbers parsed from the time
                    ' controls' text. A width equal to or larger than the period is refused, and
                    ' nothing is sent.
                    If APConv.StrToD(Appulsewidth1.gettime()) < APConv.StrToD(appwPulmIntPer.gettime()) Then
                        If APConv.StrToD(Appulsewidth1.gettime()) = 0 Then
                            Appulsewidth1.sett("0.0001") 'set to at least 100ns
                        End If
                        ' The polarity handler also copies the state to the external-pulse
                        ' polarity box. The period is sent before the width, and the state goes
                        ' out last, so the pulse starts with the new timing.
                        cbPulmPol_CheckedChanged(Nothing, Nothing) 'first set polarity
                        apsin_puts("PULM:SOUR INT")
                        apsin_puts("PULM:INT:PER " & appwPulmIntPer.gettime() & " MS")
                        apsin_puts("PULM:INT:WIDT " & Appulsewidth1.gettime() & " MS")
                        apsin_puts("PULM:STAT ON")
                        setSLM(SLMEnum.PULSE_INT)
                        btnmod.Text = "ON"
                        btnmod.BackColor = Color.LawnGreen
                    Else
                        MsgBox("Pulse width must be smaller than repetition period! " & Appulsewidth1.gettime() & " : " & appwPulmIntPer.gettime(), MsgBoxStyle.Information, "Problem")
                    End If
                Else
                    msgSLMResourceConflict(SweListMod And (Not (SLMEnum.LFO)))
                End If
            End If
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' cbPulmPol and cbPulmPolExt copy each other's state. Setting Checked to the value it already
    ''' has raises no CheckedChanged event, so the copying stops after one round. The copy runs even
    ''' when EnableAutoSend is False, as it is during SetGUIDefaults, so the boxes stay in step
    ''' without sending anything.
    ''' </summary>
    Private Sub cbPulmPol_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPulmPol.CheckedChanged
        If EnableAutoSend Then
            If apc.connected Then
                If cbPulmPol.Checked Then
                    apsin_puts("PULM:POL INV")
                Else
                    apsin_puts("PULM:POL NORM")
                End If
            Else
                connectionerror()
            End If
        End If
        cbPulmPolExt.Checked = cbPulmPol.Checked
    End Sub
    Private Sub cbPulmPolExt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbPulmPolExt.CheckedChanged
        cbPulmPol.Checked = cbPulmPolExt.Checked
    End Sub

    ''' <summary>
    ''' External pulse modulation sets or clears the PULSE_EXT bit itself. The bit changes only when
    ''' sending is enabled and the device is connected.
    ''' </summary>
    Private Sub chbExtPulse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbextpulse.CheckedChanged
        If isnotSLM(SLMEnum.AM_INT) Then
            If EnableAutoSend Then
                If apc.connected Then
                    If chbextpulse.Checked Then
                        SweListMod = SweListMod Or SLMEnum.PULSE_EXT
                        apsin_puts("PULM:SOUR EXT")
                        apsin_puts("PULM:STAT ON")
                    Else
                        SweListMod = SweListMod And (Not SLMEnum.PULSE_EXT)
                        apsin_puts("PULM:STAT OFF")
                    End If
                Else : connectionerror()
                End If
            End If
        Else 'error. cannot pulse modulate when already in AM mode
            ' When AM is on, the box is unchecked again. That raises this handler once more with
            ' Checked False, which shows no message and changes nothing, so the message appears
            ' once.
            If chbextpulse.Checked Then
                msgSLMResourceConflict(SLMEnum.AM_INT)
            End If
            chbextpulse.Checked = False
        End If
    End Sub
    Public Sub appulsewidth1_ValueChanged() Handles Appulsewidth1.timechange
        ' The width and period are sent in ms as soon as they change, even while pulse modulation
        ' is off. The values are therefore already set when it starts.
        apsin_puts("PULM:INT:WIDT " & Appulsewidth1.gettime() & " MS", ReplaceID.PULM_INT_WIDT)
    End Sub

    Private Sub appwPulmIntPer_timechange() Handles appwPulmIntPer.timechange
        apsin_puts("PULM:INT:PER " & appwPulmIntPer.gettime() & " MS", ReplaceID.PULM_INT_PER)
    End Sub

    ''' <summary>
    ''' A parse failure jumps to err1 and clears the box. A count above 3855 only shows a warning
    ''' and keeps the text.
    ''' </summary>
    Private Sub PwSwPo_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PwSwPo.Leave
        On Error GoTo err1
        If APConv.StrToI32(PwSwPo.Text) > 3855 Then
            MsgBox("Max number of steps is " & APConv.ToStr(3855), MsgBoxStyle.Critical, "Error")
        End If
        Exit Sub
err1:
        MsgBox("Enter correct settings.", MsgBoxStyle.Critical, "Error")
        PwSwPo.Text = ""
    End Sub

    ''' <summary>
    ''' Opens a new window each time, given this form as its owner; nothing opens without a
    ''' connection.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If apc.connected Then
            Dim xmemwin As New xmem(Me)
            xmemwin.Show()
        Else : connectionerror()
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If apc.connected Then
            Dim svmm As New savemem(Me)
            svmm.Show()
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Phase is refused while the FREQ bit is set. Otherwise a raw command "&lt;phase&gt;?0/" is
    ''' queued on apc, tagged with ReplaceID.PHAS_PHAS.
    ''' </summary>
    Private Sub Apphase1_phasechange() Handles Apphase1.phasechange
        If isnotSLM(SLMEnum.FREQ) Then
            Dim cmdstr As String
            cmdstr = CStr(Apphase1.getphase()) & "?0/"
            apc.AJob(New ASSEMBLE_COMMAND(cmdstr, "", cmdstr.Length, 0, ReplaceID.PHAS_PHAS, 1, Nothing))
        Else
            msgSLMResourceConflict()
        End If
    End Sub

    ''' <summary>
    ''' The button text holds the on/off state. AM may start only if no bits are set other than
    ''' AM_INT and the three sweep bits, and PULSE_EXT is clear. For example, with only SWE_FREQ
    ''' set, AM starts; with FM_EXT set, it is refused.
    ''' </summary>
    Private Sub btnAMStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAMStat.Click
        If btnAMStat.Text = "OFF" Then
            If (SweListMod And (Not SLMEnum.AM_INT) And (Not (SLMEnum.RAMP_SWEEP_REPEAT Or SLMEnum.SWE_FREQ Or SLMEnum.SWE_POW))) = 0 And (SweListMod And SLMEnum.PULSE_EXT) = 0 Then
                If rbAmIntShapSine.Checked Then
                    apsin_puts("AM:INT:SHAP SINE")
                Else
                    apsin_puts("AM:INT:SHAP SQU")
                End If
                ' CInt rounds the control values to whole numbers, so 1000.6 Hz is sent as 1001.
                ' Shape, frequency and depth all go out before "AM:STAT ON".
                apsin_puts("AM:INT:FREQ " & APConv.ToStr(CInt(apAMIntFreq.GetVal())))
                apsin_puts("AM:DEPT " & APConv.ToStr(CInt(apAMDept.GetVal())) & "PCT")
                apsin_puts("AM:STAT ON")
                ' The AM handlers change SweListMod directly instead of calling setSLM and
                ' clearSLM.
                SweListMod = SweListMod Or SLMEnum.AM_INT
                btnAMStat.Text = "ON"
                btnAMStat.BackColor = Color.LawnGreen
            Else
                msgSLMResourceConflict()
            End If
        Else
            apsin_puts("AM:STAT OFF")
            SweListMod = SweListMod And (Not SLMEnum.AM_INT)
            btnAMStat.Text = "OFF"
            btnAMStat.BackColor = Color.OrangeRed
        End If
    End Sub

    ''' <summary>
    ''' The rate and depth are sent on every change, even while AM is off, so they are current when
    ''' AM starts.
    ''' </summary>
    Private Sub apAMIntFreq_ValueChanged() Handles apAMIntFreq.ValueChanged
        apsin_puts("AM:INT:FREQ " & APConv.ToStr(CInt(apAMIntFreq.GetVal())))
    End Sub
    Private Sub apAMDept_ValueChanged() Handles apAMDept.ValueChanged
        apsin_puts("AM:DEPT " & APConv.ToStr(CInt(apAMDept.GetVal())) & "PCT", ReplaceID.AM_DEPT)
    End Sub

    ''' <summary>
    ''' Each source button sends only when it becomes checked. The button being unchecked also
    ''' raises its event, and that call sends nothing.
    ''' </summary>
    Private Sub rbLfoSourPulm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoSourPulm.CheckedChanged
        If rbLfoSourPulm.Checked Then
            apsin_puts("LFO:SOUR PULM")
        End If
    End Sub

    Private Sub rbLfoSourTrig_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoSourTrig.CheckedChanged
        If rbLfoSourTrig.Checked Then
            apsin_puts("LFO:SOUR TRIG")
        End If
    End Sub

    ''' <summary>
    ''' The generator settings can be edited only while the LF output uses the generator as its
    ''' source.
    ''' </summary>
    Private Sub rbLfoSourLfg_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoSourLfg.CheckedChanged
        If rbLfoSourLfg.Checked Then
            apsin_puts("LFO:SOUR LFG")
            gbLfoLfg.Enabled = True
        Else
            gbLfoLfg.Enabled = False
        End If
    End Sub

    Private Sub apLfoFreq_ValueChanged() Handles apLfoFreq.ValueChanged
        apsin_puts("LFO:FREQ " & APConv.ToStr(apLfoFreq.GetVal()))
    End Sub

    Private Sub apLfoAmpl_ValueChanged() Handles apLfoAmpl.ValueChanged
        apsin_puts("LFO:AMPL " & APConv.ToStr(apLfoAmpl.GetVal()))
    End Sub

    Private Sub rbLfoShapSine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoShapSine.CheckedChanged
        If rbLfoShapSine.Checked Then
            apsin_puts("LFO:SHAP SINE")
            apLfoAmpl.Enabled = True
        End If
    End Sub

    Private Sub rbLfoShapTri_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoShapTri.CheckedChanged
        If rbLfoShapTri.Checked Then
            apsin_puts("LFO:SHAP TRI")
            apLfoAmpl.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A square wave has no amplitude setting, so the amplitude control is disabled. The sine and
    ''' triangle handlers enable it again.
    ''' </summary>
    Private Sub rbLfoShapSqu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbLfoShapSqu.CheckedChanged
        If rbLfoShapSqu.Checked Then
            apsin_puts("LFO:SHAP SQU")
            apLfoAmpl.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Toggles the LF output using the button text as its state. It is refused while internal FM/PM
    ''' holds the shared generator (the FMPM_LFG bit).
    ''' </summary>
    Private Sub btnLfoStat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLfoStat.Click
        If btnLfoStat.Text = "OFF" Then
            If isSLM(SLMEnum.FMPM_LFG) Then
                msgSLMResourceConflict(SLMEnum.FMPM_LFG)
            Else
                apsin_puts("LFO:STAT ON")
                btnLfoStat.Text = "ON"
                btnLfoStat.BackColor = Color.LawnGreen
                setSLM(SLMEnum.LFO)
            End If
        Else
            apsin_puts("LFO:STAT OFF")
            btnLfoStat.Text = "OFF"
            btnLfoStat.BackColor = Color.OrangeRed
            clearSLM(SLMEnum.LFO)
        End If
    End Sub
    Private Sub btnListEditor_Click() Handles btnListEditor.Click
        ' The list editor hides itself when closed, so the same window is shown again.
        ListEdit.Show()
    End Sub

    ''' <summary>
    ''' Queues the serial-number command "mserial-no=&lt;text&gt;" tagged with ReplaceID.MSERIAL_NO.
    ''' An empty box sends nothing.
    ''' </summary>
    Private Sub btnserialsend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnserialsend.Click
        If txtserialsend.Text <> "" Then
            Dim str As String
            str = "mserial-no=" & txtserialsend.Text
            apc.AJob(New ASSEMBLE_COMMAND(str, "", str.Length, 0, ReplaceID.MSERIAL_NO, 1, Nothing))
        End If
    End Sub

    Private Sub UpdateFirmwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateFirmwareToolStripMenuItem.Click
        updatefw(0, 0)
    End Sub


    'global function for connecting/disconnecting to first APSIN found
    Private Sub ToggleConnection() Handles btnConnect.Click, toolconnect.Click, toolconnect2.Click, ConnectToolStripMenuItem.Click
        ' With the device list empty, search_r fills it first. OpenConnectionTo then connects only
        ' if exactly one row is selected afterwards.
        If apc.connected() Then
            CloseConnection()
        Else
            If lv1.Items.Count = 0 Then
                search_r()
            End If
            OpenConnectionTo(False)
        End If
    End Sub

    Private Sub btnConnectTo_Click() Handles btnConnectTo.Click
        ' Connects to the typed address instead of the selected row; OpenConnectionTo checks the
        ' text is a valid IP address.
        OpenConnectionTo(False, tbIPAddr.Text)
    End Sub

    Private Sub lv1_SelectedIndexChanged() Handles lv1.SelectedIndexChanged, lv1.Click
        ' search_r and GUI_Shown hold selc False while they select rows themselves.
        If selc And lv1.SelectedItems.Count = 1 Then
            OpenConnectionTo(False)
        End If
    End Sub

    Private Sub ToolStripComboBox2_SelectedIndexChanged() Handles ToolStripComboBox2.SelectedIndexChanged
        ' search_r fills the box and the list view in the same order.
        Dim i As Integer = ToolStripComboBox2.SelectedIndex
        ' A negative index means nothing is selected, so this check keeps the list view access in
        ' range.
        If i >= 0 And i < lv1.Items.Count Then
            lv1.Items(i).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Opens a connection to the APSIN specified by the GUI's list view or by the IPAddr parameter
    ''' </summary>
    ''' <param name="ShortTimeout">Use a short timeout, this allows the GUI to catch exceptions thrown during
    ''' VISA communication. Use a short timeout by default, but long timeouts are used for Scope Compruns.</param>
    ''' <param name="IPAddr">Optional parameter. If specified try to connect to the specified IP address.</param>
    ''' <remarks></remarks>
    Private Sub OpenConnectionTo(ByVal ShortTimeout As Boolean, _
                                 Optional ByVal IPAddr As String = Nothing)
        Dim i, con_count As Integer
        Dim conStr As String
        Dim SelItem As Integer = -1
        Dim reg_err As String
        Dim found_mac As Boolean
        Dim item_temp As String
        Dim ipadr As IPAddress

        'get IP address and ID from list view of connected APSINs
        If IPAddr Is Nothing Then
            ' Without an address argument, the target comes from the single selected row: column 2
            ' holds the IP, column 1 the ID, and mac() holds the unique ID at the same index.
            If lv1.SelectedItems.Count <> 1 Then 'only one item may be selected
                Exit Sub
            End If
            SelItem = lv1.SelectedItems(0).Index
            con.ip = lv1.Items(SelItem).SubItems(2).Text
            con.id = lv1.Items(SelItem).SubItems(1).Text
            con.mac = mac(SelItem)
        Else 'get the IP address and ID from the specified parameter
            ' A manual address deselects the current row, so the list view shows no other device
            ' while this one is tried.
            If lv1.SelectedItems.Count = 1 Then 'empty list view
                i = lv1.SelectedItems(0).Index
                lv1.Items(i).Selected = False
            End If
            ipadr = New IPAddress(0)
            If Not IPAddress.TryParse(IPAddr, ipadr) Then
                MsgBox(IPAddr & " is not a valid IP address", MsgBoxStyle.Critical, "Error")
                Exit Sub
            End If
            ipadr = Nothing
            con.ip = IPAddr
            con.id = ""
            con.mac = ""
            'And add it to the list view below
        End If

        ' Connecting to the address already open changes nothing. Any other open link is closed
        ' first, because apc holds one connection at a time.
        If apc.connected Then
            If APSINcomm.IPCmp(con.ip, apc.ConnectedIP) Then 'if connection already open then abort
                Exit Sub
            Else
                CloseConnection() 'otherwise close this connection
            End If
        End If

        found_mac = False
        reg_err = ""
        'open the new connection
        txtRecv1.Text = "trying to connect to: " & con.ip
        ' Forces a repaint so the "trying to connect" text shows before apc.open blocks the UI
        ' thread.
        StatusStrip1.Update()
        lv1.Focus()
        lv1.Update()
        If (apc.open(con.ip) <> ViStatus.VI_SUCCESS) Then
            txtRecv1.Image = My.Resources.RecordHS
            txtRecv1.Text = "could not open connection to: " & con.ip
            If (SelItem >= 0) Then 'empty list view
                lv1.Items(SelItem).Selected = False
            End If
            If IPAddr IsNot Nothing Then 'Display an error message in case the connection was opened manually
                MsgBox("Could not open connection to: " & IPAddr, MsgBoxStyle.Critical, "Error")
            End If
            Exit Sub
        Else
            'add the manually entered IP address manually (and select it)
            If IPAddr IsNot Nothing Then
                ' On success, a manually entered address is found in the list or added to it, and
                ' that row is then selected.
                SelItem = FindOrAddToLv(IPAddr)
                If SelItem >= 0 Then
                    lv1.Items(SelItem).Selected = True
                End If
            End If
        End If

        'store the unique id (MAC address) of the apsin in the last connection position
        writereg("connections", "last", con.mac)

        'find out if it was already stored in the registry
        conStr = readreg("connections", "nr", reg_err)
        'parameters: section, key  returns value
        If (reg_err = "") Then  'is the number of stored connections still 0 (first time)?
            'no
            con_count = APConv.StrToI32(conStr)
            ' Each stored ID is compared with the current one, so a device is recorded only once.
            ' For example, with "nr" = 3 and no match in keys "1" to "3", "nr" becomes 4 and key
            ' "4" gets the ID.
            For i = 1 To con_count
                item_temp = readreg("connections", CStr(i), reg_err)
                If con.mac = item_temp Then 'already in the list?
                    found_mac = True
                    Exit For
                End If
            Next
            If found_mac = False Then
                con_count = con_count + 1
                writereg("connections", "nr", CStr(con_count))
                writereg("connections", CStr(con_count), con.mac) 'write the id of the apsin with this number
            End If
        Else 'yes
            ' A read error on "nr" is taken as an empty store, so this becomes the first entry.
            writereg("connections", "nr", "1")
            writereg("connections", "1", con.mac) 'write the id of the apsin with this number
        End If
        '*****Finished storing unique id in registry ******

        txtRecv1.Image = My.Resources.PlayHS
        txtRecv1.Text = "Connection established to " & con.ip
        status_text.Text = "Ready"
        btnConnect.Text = "&Disconnect"
        btnConnectTo.Enabled = False
        tbIPAddr.Text = con.ip
        ConnectToolStripMenuItem.Text = "&Disconnect"
        toolconnect.Image = My.Resources.landisconnect
        toolconnect.Text = "Disconnect"
        toolconnect2.Image = My.Resources.landisconnect
        toolconnect2.Text = "Disconnect"
        ' Device setup runs only after the GUI shows the connected state. On a failed open the
        ' method leaves earlier, so setup never runs.
        SetAndGetAPSINSettings()
    End Sub

    Public Sub CloseConnection()
        If apc.connected Then
            ' Polling is halted before the link closes, so no poll is left using a closed
            ' connection. The GUI is reset only if the close succeeds.
            apsinpoll.Halt()
            If apc.close = ViStatus.VI_SUCCESS Then
                SetGUIDefaults()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Try to find an IP address in the list view, otherwise add it manually. Note that
    ''' the list view can not contain invalid IP addresses.
    ''' </summary>
    ''' <param name="IPAddrStr">The IP address as string e.g. 192.168.1.101 (no leading zeroes).</param>
    ''' <returns>The index of the list view item that matches the specified IP address. 
    ''' If the index equals -1 then cannot find this list view item.</returns>
    ''' <remarks>If the list view already contains an item with the specified IP address,
    ''' then do not create a new entry, instead return the existing ListViewItem's index.</remarks>
    Private Function FindOrAddToLv(ByVal IPAddrStr As String) As Integer
        ' Addresses are compared after parsing, not as text. A new row is added only when no row's
        ' column 2 parses to an equal address. For example, with three rows and no match, a row
        ' labelled "4" is added at index 3, and 3 is returned. -1 comes back only when IPAddrStr
        ' itself does not parse.
        Dim max_ind, i As Integer
        Dim itemIPaddr, specIPAddr As IPAddress

        max_ind = lv1.Items.Count
        specIPAddr = New IPAddress(0)
        If Not IPAddress.TryParse(IPAddrStr, specIPAddr) Then
            Return -1
        End If

        For i = 0 To max_ind - 1
            itemIPaddr = New IPAddress(0)
            If (IPAddress.TryParse(lv1.Items(i).SubItems(2).Text, itemIPaddr)) Then
                If (itemIPaddr.Equals(specIPAddr)) Then
                    Return i
                End If
            End If
        Next

        'The item was not found in the list view, so we must add it manually:
        i = max_ind
        lv1.Items.Add(APConv.ToStr(i + 1))
        lv1.Items(i).SubItems.Add("(not auto-detected)")
        lv1.Items(i).SubItems.Add(IPAddrStr)
        Return i
    End Function

    ''' <summary>
    ''' This function sets the GUI back to its default state. (after closing a connection, etc)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetGUIDefaults()
        ' Auto-send is off during the reset, so the box changes below raise their handlers without
        ' sending commands to the device. It is turned on again at the end.
        EnableAutoSend = False
        lblQuesPow.Text = ""
        lblQuesModFm.Text = ""
        lblQuesModPm.Text = ""
        lblQuesModAm.Text = ""
        txtRecv1.Image = My.Resources.RecordHS
        txtRecv1.Text = "DISCONNECTED"
        status_text.Text = "Ready"
        btnConnect.Text = "C&onnect"
        btnConnectTo.Enabled = True
        ConnectToolStripMenuItem.Text = "&Connect"
        toolconnect.Image = My.Resources.vpnnetres
        toolconnect.Text = "Connect"
        toolconnect2.Image = My.Resources.vpnnetres
        toolconnect2.Text = "Connect"
        ' The buttons are reset before SweListMod is cleared, because each check reads a bit that
        ' the clear removes.
        If isSLM(SLMEnum.SWE_FREQ) Then
            setBtnOff(btnsweep)
        End If
        If isSLM(SLMEnum.SWE_POW) Then
            setBtnOff(btnpsweep)
        End If
        If isSLM(SLMEnum.LIST) Then
            setBtnOff(btnLsweep)
        End If

        If isSLM(SLMEnum.PULSE_INT) Then
            setBtnOff(btnmod)
        End If
        If isSLM(SLMEnum.AM_INT) Then
            setBtnOff(btnAMStat)
        End If
        If isSLM(SLMEnum.FM_EXT) Then
            setBtnOff(btnFmStat)
        End If
        If isSLM(SLMEnum.PM_EXT) Then
            setBtnOff(btnPmStat)
        End If
        SweListMod = SLMEnum.NONE
        chbextpulse.Checked = False
        cbPulmPol.Checked = False
        cbPulmPolExt.Checked = False
        handleRFOnOff(False)
        EnableAutoSend = True
    End Sub

    ''' <summary>
    ''' The receive buffer is flushed and the default timeout set before any command. The rest of
    ''' the setup runs in SetAndGetAPSINSettingsCallback, once the model is known.
    ''' </summary>
    Private Sub SetAndGetAPSINSettings()
        APSINcomm.clearbuf(apc.sock_id)
        APSINcomm.setVI_ATTR_TMO_VALUE(APSINConst.DEFAULT_TMO)
        setSLM(SLMEnum.NONE)
        apsin_puts("SYST:COMM:SOCK:ECHO OFF")
        GetAPSINModel(AddressOf SetAndGetAPSINSettingsCallback)
    End Sub

    Private Sub SetAndGetAPSINSettingsCallback()
        ' In the DEBUG version ForceQuiet is set for the rest of this method and cleared at its
        ' end.
        If GuiVersion = GUIVERSIONS.DEBUG Then
            ForceQuiet = True
            MsgBox("Not sending any default settings!")
        End If
        apsin_puts("FREQ:MODE FIX")
        apsin_puts("POW:MODE FIX")
        apsin_puts("PULM:STAT OFF")
        apsin_puts("AM:STAT OFF")
        apsin_puts("FM:STAT OFF")
        apsin_puts("POW:ALC ON")

        ' Setting these radio buttons runs their handlers, which send the matching commands when
        ' the value changes. Setting the FM/PM source to external also sends "FM:SOUR EXT".
        rbTrigSourImm.Checked = True
        rbTrigContOn.Checked = True
        rbTrigSlopPos.Checked = True
        rbFmpmSourExt.Checked = True
        rbAmIntShapSine.Checked = True
        'set the default frequency and amplitude for LFO and swept stuff
        If ModelLFO Then
            apFmpmFreq.SetVal(400, False)
            apLfoFreq.SetVal(400.0, False)
            apLfoAmpl.SetVal(1.0, False)
            rbLfoShapSine.Checked = True
            apsin_puts("LFO:STAT OFF")
            btnLfoStat.Text = "OFF"
            btnLfoStat.BackColor = Color.OrangeRed
        End If
        rbTrigTypeNorm.Checked = True
        tbTrigECO.Text = "1"
        tbTrigDel.Text = "0"
        apsin_puts("TRIG:TYPE NORM")
        apsin_puts("TRIG:ECO 1")
        apsin_puts("TRIG:DEL 0")
        ListValid = False
        apsinpoll.PollRFOnOff = True
        apsinpoll.PollQuesCond = True
        apsinpoll.PollRefFreq = True
        apsinpoll.PollFreq = True
        apsinpoll.PollPow = True
        ' Polling of ADC values and system errors is switched on only in the debug version. The
        ' other five polls are always enabled.
        If DebugVersion Then
            apsinpoll.PollADCVal = True
            apsinpoll.PollSystErr = cbPollSystErr.Checked
        Else
            apsinpoll.PollADCVal = False
            apsinpoll.PollSystErr = False
        End If
        ' Polling starts unless this is the debug version and polling is inhibited.
        If (Not DebugVersion) Or Not DebugInhibitPoll Then
            apsinpoll.Start()
        Else
            MsgBox("Polling Inhibited")
        End If
        ForceQuiet = False
    End Sub
    ''' <summary>
    ''' Sends the *IDN? command. 
    ''' </summary>
    ''' <param name="CompletedCallback">Callback that is stored for when the model has been determined.</param>
    ''' <remarks></remarks>
    Private Sub GetAPSINModel(Optional ByVal CompletedCallback As DelGetApsinModelCompletedCb = Nothing)
        ' Exits when there is no socket, leaving the callback unstored.
        If apc.sock_id = -1 Then
            Exit Sub
        End If

        GetApsinModelCompletedCb = CompletedCallback
        ' With automatic detection, the model comes from the *IDN? reply in GetAPSINModelCallback.
        ' Otherwise it is read from the option checkboxes, and ApplyAPSINModel runs at once.
        If cbModelAuto.Checked Then
            apc.AJob(New APQUERY("*IDN?", AddressOf GetAPSINModelCallback))
        Else
            Model6000 = cbModel6G.Checked
            ModelALC = cbModelALC.Checked
            ModelPE = cbModelPE.Checked
            ModelLFO = cbModelLFO.Checked
            ModelFMPM = cbModelFmPm.Checked
            PEVersion = CType(APConv.StrToI32(tbPEVersion.Text), PEVERS)
            ApplyAPSINModel()
        End If
    End Sub

    ''' <summary>
    ''' The reply must split on commas into exactly four fields, and the third field must be 14
    ''' characters long. That field is the serial number, and the fourth is the version. Single
    ''' digits of the serial number then pick the options. A failed query or a bad string leaves the
    ''' model flags and checkboxes unchanged, and ApplyAPSINModel does not run.
    ''' </summary>
    Private Sub GetAPSINModelCallback(ByVal vi As ViStatus, ByVal RcvStr As String)
        Dim DelimChar As Char() = CType(",", Char())
        If vi <> ViStatus.VI_SUCCESS Then
            Exit Sub
        End If
        'extract serial number of APSIN from the *IDN string
        Dim sn_ID() As String = RcvStr.Split(DelimChar)
        If sn_ID.Length <> 4 Then 'string invalid
            MsgBox("Invalid *IDN? response string, firmware update recommended")
            Exit Sub
        Else
            If (sn_ID(2).Length <> 14) Then
                MsgBox("Invalid SN in *IDN? response string")
                Exit Sub
            End If
            con.SN = sn_ID(2) 'save the serial number
            con.version = sn_ID(3)

            'modify the options according to serial number
            If (APConv.StrToI32(sn_ID(2)(0)) = 6) Then
                ModelALC = True
                Model6000 = True 'we are using an APSIN6010
            ElseIf (APConv.StrToI32(sn_ID(2)(5)) >= 3) Then
                ModelALC = True
                Model6000 = False 'we are using an APSIN1010-1020
            Else
                ModelALC = False
                Model6000 = False
            End If
            ' Index 8 gives both the PE flag and the PE version. A 0 there means no PE.
            If (APConv.StrToI32(sn_ID(2)(8)) >= 1) Then
                ModelPE = True
                PEVersion = CType(APConv.StrToI32(sn_ID(2).Substring(8, 1)), PEVERS)
            Else
                ModelPE = False
                PEVersion = PEVERS.NONE
            End If
            If APConv.StrToI32(sn_ID(2)(3)) >= 4 Then
                ModelLFO = True
            Else
                ModelLFO = False
            End If
            ' FM/PM needs index 4 ≥ 3 and index 3 ≥ 5, so it always implies the LF output (index 3
            ' ≥ 4). For example, index 3 = 4 gives LFO without FM/PM.
            If (APConv.StrToI32(sn_ID(2)(4)) >= 3) And (APConv.StrToI32(sn_ID(2)(3)) >= 5) Then
                ModelFMPM = True
            Else
                ModelFMPM = False
            End If
        End If
        'update the checkbox settings
        cbModel6G.Checked = Model6000
        cbModelALC.Checked = ModelALC
        cbModelPE.Checked = ModelPE
        cbModelLFO.Checked = ModelLFO
        cbModelFmPm.Checked = ModelFMPM
        tbPEVersion.Text = APConv.ToStr(CInt(PEVersion))

        ApplyAPSINModel()
    End Sub

#Region "CW and Sweep"
    ' Modes that a sweep cannot run beside; each of them refuses to start during a sweep as well.
    Private Const SLMSweepConflict As SLMEnum = SLMEnum.POW1_FREQ0 Or SLMEnum.FM_EXT Or SLMEnum.PM_EXT Or SLMEnum.PULSE_INT

    ''' <summary>
    ''' Every frequency change is sent tagged with ReplaceID.FREQ.
    ''' </summary>
    Private Sub Apfreq1_freqchange() Handles Apfreq1.freqchange
        If apc.connected Then
            apsin_puts("FREQ " & Apfreq1.getfreq(), ReplaceID.FREQ)
        Else : connectionerror()
        End If
    End Sub

    Private Sub Appwr1_pwrchange() Handles Appwr1.pwrchange
        If apc.connected Then
            ' getpwr is in tenths of a dB
            apsin_puts("POW " & APConv.ToStr(Appwr1.getpwr() / 10), ReplaceID.POW)
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Three radio buttons set the ALC mode: "on", "hold", and "off" when neither of the first two
    ''' is checked.
    ''' </summary>
    Private Sub SendAlcMode(ByVal rbOn As RadioButton, ByVal rbHold As RadioButton)
        If rbOn.Checked Then
            apsin_puts("POW:ALC ON")
        ElseIf rbHold.Checked Then
            apsin_puts("POW:ALC HOLD")
        Else
            apsin_puts("POW:ALC OFF")
        End If
    End Sub

    ''' <summary>
    ''' Starts or stops the frequency sweep. Stopping returns the frequency mode to fixed. Starting
    ''' is refused while any SLMSweepConflict bit is set.
    ''' </summary>
    Private Sub btnsweep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsweep.Click
        If apc.connected Then
            If isSLM(SLMEnum.SWE_FREQ) Then
                apsin_puts("FREQ:MODE FIX")
                clearSLM(SLMEnum.SWE_FREQ)
                setBtnOff(btnsweep)
            ElseIf isnotSLM(SLMSweepConflict) Then
                ' The settings go out before the mode, so the sweep starts with them. Times are in ms.
                apsin_puts("FREQ:STAR " & apfstartfreq.getfreq())
                apsin_puts("FREQ:STOP " & apfstopfreq.getfreq())
                apsin_puts("SWE:POIN " & FrSwPo.Text)
                apsin_puts("SWE:DWEL " & FrSwDwTi.Text & " MS")
                If cbSweDelAuto_tbFreq.Checked Then
                    ' The auto delay constant is multiplied by 1000, so it goes out in ms like the
                    ' typed value.
                    apsin_puts("SWE:DEL " & APConv.ToStr(APSINConst.TIME_DEL_DEF * 1000) & " MS")
                Else
                    apsin_puts("SWE:DEL " & FrSwOffT.Text & " MS")
                End If
                If rblog.Checked Then
                    apsin_puts("SWE:SPAC LOG")
                Else
                    apsin_puts("SWE:SPAC LIN")
                End If
                If FrSwRand.Checked Then
                    apsin_puts("SWE:DIR RAND")
                Else
                    apsin_puts("SWE:DIR UP")
                End If
                If FrSwInf.Checked Then
                    apsin_puts("SWE:COUN INF")
                Else
                    apsin_puts("SWE:COUN " & FrSwRep.Text)
                End If
                SendAlcMode(rbAlcOn_SweFreq, rbAlcHold_SweFreq)
                apsin_puts("FREQ:MODE SWE")
                setSLM(SLMEnum.SWE_FREQ)
                setBtnOn(btnsweep)
            Else
                msgSLMResourceConflict(SweListMod And SLMSweepConflict)
            End If
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Works like the frequency sweep, but always with linear spacing, and stopping returns the
    ''' power mode to fixed.
    ''' </summary>
    Private Sub btnpsweep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnpsweep.Click
        If apc.connected Then
            If isSLM(SLMEnum.SWE_POW) Then
                apsin_puts("POW:MODE FIX")
                clearSLM(SLMEnum.SWE_POW)
                setBtnOff(btnpsweep)
            ElseIf isnotSLM(SLMSweepConflict) Then
                apsin_puts("POW:STAR " & APConv.ToStr(apPowStar.GetVal()))
                apsin_puts("POW:STOP " & APConv.ToStr(apPowStop.GetVal()))
                apsin_puts("SWE:POIN " & PwSwPo.Text)
                apsin_puts("SWE:DWEL " & PwSwDwTi.Text & " MS")
                If cbSweDelAuto_tbPow.Checked Then
                    apsin_puts("SWE:DEL " & APConv.ToStr(APSINConst.TIME_DEL_POW_DEF * 1000) & " MS")
                Else
                    apsin_puts("SWE:DEL " & PwSwOfTi.Text & " MS")
                End If
                apsin_puts("SWE:SPAC LIN")
                If PwSwInf.Checked Then
                    apsin_puts("SWE:COUN INF")
                Else
                    apsin_puts("SWE:COUN " & PwSwRep.Text)
                End If
                SendAlcMode(rbAlcOn_SwePow, rbAlcHold_SwePow)
                apsin_puts("POW:MODE SWE")
                setSLM(SLMEnum.SWE_POW)
                setBtnOn(btnpsweep)
            Else
                msgSLMResourceConflict(SweListMod And SLMSweepConflict)
            End If
        Else : connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' The list sweep is also refused during AM. Stopping sets both the frequency and power modes
    ''' to fixed, whichever of them the sweep used.
    ''' </summary>
    Private Sub btnLsweep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLsweep.Click
        If apc.connected Then
            If isSLM(SLMEnum.LIST) Then
                apsin_puts("FREQ:MODE FIX")
                apsin_puts("POW:MODE FIX")
                clearSLM(SLMEnum.LIST)
                setBtnOff(btnLsweep)
            ElseIf isnotSLM(SLMSweepConflict Or SLMEnum.AM_INT) Then
                ' With neither mode ticked, nothing is sent and the sweep stays off.
                If Not (cbFreqModeList.Checked Or cbPowModeList.Checked) Then
                    MsgBox("Please select Frequency and/or Power for the list sweep.", MsgBoxStyle.Information, "List Sweep")
                    Exit Sub
                End If
                If rbLsweepDown.Checked Then
                    apsin_puts("LIST:DIR DOWN")
                ElseIf rbLsweepRand.Checked Then
                    apsin_puts("LIST:DIR RAND")
                Else
                    apsin_puts("LIST:DIR UP")
                End If
                If cbLSweepRepInf.Checked Then
                    apsin_puts("LIST:COUN INF")
                Else
                    apsin_puts("LIST:COUN " & tbLSweepRep.Text)
                End If
                ' Dwell and off times come from the list, or one time for every point.
                If cbLSweepDwelUseList.Checked Then
                    apsin_puts("LIST:DWEL:TYPE LIST")
                Else
                    apsin_puts("LIST:DWEL:TYPE STEP")
                    apsin_puts("SWE:DWEL " & TextBox5.Text & " MS")
                End If
                If cbLSweepDelUseList.Checked Then
                    apsin_puts("LIST:DEL:TYPE LIST")
                Else
                    apsin_puts("LIST:DEL:TYPE STEP")
                    apsin_puts("SWE:DEL " & TextBox1.Text & " MS")
                End If
                SendAlcMode(rbAlcOn_SweList, rbAlcHold_SweList)
                ' The mode commands go last, after direction, count, timing and ALC. Ticking both
                ' checkboxes sweeps frequency and power from the same list.
                If cbFreqModeList.Checked Then apsin_puts("FREQ:MODE LIST")
                If cbPowModeList.Checked Then apsin_puts("POW:MODE LIST")
                setSLM(SLMEnum.LIST)
                setBtnOn(btnLsweep)
            Else
                msgSLMResourceConflict(SweListMod And (SLMSweepConflict Or SLMEnum.AM_INT))
            End If
        Else : connectionerror()
        End If
    End Sub

    Private Sub btnLsweepSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLsweepSend.Click
        If opftable.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only a confirmed file choice is passed to the list editor to load into device
            ' memory.
            ListEdit.ListSendFileToRam(opftable.FileName)
        End If
    End Sub

    ''' <summary>
    ''' An infinite count disables the repeat box, since its value is then not sent.
    ''' </summary>
    Private Sub FrSwInf_CheckedChanged() Handles FrSwInf.CheckedChanged
        FrSwRep.Enabled = Not FrSwInf.Checked
    End Sub

    Private Sub PwSwInf_CheckedChanged() Handles PwSwInf.CheckedChanged
        PwSwRep.Enabled = Not PwSwInf.Checked
    End Sub

    Private Sub cbLSweepRepInf_Click() Handles cbLSweepRepInf.Click
        tbLSweepRep.Enabled = Not cbLSweepRepInf.Checked
    End Sub

    ''' <summary>
    ''' The auto delay makes the off-time box read-only, because the sweep then sends the default
    ''' delay instead.
    ''' </summary>
    Private Sub cbSweDelAuto_tbFreq_CheckedChanged() Handles cbSweDelAuto_tbFreq.CheckedChanged
        FrSwOffT.ReadOnly = cbSweDelAuto_tbFreq.Checked
    End Sub

    Private Sub cbSweDelAuto_tbPow_CheckedChanged() Handles cbSweDelAuto_tbPow.CheckedChanged
        PwSwOfTi.ReadOnly = cbSweDelAuto_tbPow.Checked
    End Sub

    Private Sub rblinear_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rblinear.CheckedChanged, rblog.CheckedChanged
        ' Both buttons raise this on a switch; only the one being checked sends.
        If isSLM(SLMEnum.SWE_FREQ) And CType(sender, RadioButton).Checked Then
            If rblog.Checked Then
                apsin_puts("SWE:SPAC LOG")
            Else
                apsin_puts("SWE:SPAC LIN")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list sweep page hides the list editor window.
    ''' </summary>
    Private Sub tblsweep_Leave() Handles tblsweep.Leave
        ListEdit.Hide()
    End Sub
#End Region

End Class 'APSINGui
