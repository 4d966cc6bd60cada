' Covers the form's model and debug-tab logic: calibration and lookup-table uploads and downloads,
' raw command sending, manual model overrides, and register and attenuator test controls. Most
' actions pass a job to apc.AJob along with a callback that later receives the status. The
' callback then closes the progress window, sweepwin, with Done on success or Hide on failure.
' Handlers that suspend polling and raise the communication timeout depend on their callback to
' resume polling and restore DEFAULT_TMO. apsin_puts is the common write path: it records the
' command and sends failures through apsinPutsCallback to handleTimeout or handleConnError, and
' both of those close the connection.
Option Strict On

Imports apcontrol

Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form
    '----------------------------------------------------------------------------
    ' MODUL APSINGui
    '----------------------------------------------------------------------------
    ' This modul implements form functionality
    '----------------------------------------------------------------------------

    '----------------------------------------------------------------------------
    ' Public constants
    '----------------------------------------------------------------------------
    Public Enum GUIVERSIONS
        ''' <summary>
        ''' Numbering starts at 1, so ADVANCED is 2 and DEBUG is 3.
        ''' </summary>
        STANDARD = 1
        ADVANCED
        DEBUG
    End Enum

    '----------------------------------------------------------------------------
    ' internal types
    '----------------------------------------------------------------------------
    Private Enum SLMEnum
        ''' <summary>
        ''' Each basic member is one bit, so composites are built with Or and tested with And; for
        ''' example FREQ is 2 Or 4 = 6 and POW1_FREQ0 is 1 Or 2 Or 4 = 7.
        ''' </summary>
        NONE = 0
        SWE_POW = &H1
        SWE_FREQ = &H2
        LIST = &H4
        AM_INT = &H8
        PULSE_INT = &H10
        PULSE_EXT = &H20
        FM_EXT = &H40
        PM_EXT = &H80
        LFO = &H100
        FMPM_LFG = &H200
        FREQ = SWE_FREQ Or LIST
        POW1_FREQ0 = SWE_POW Or SWE_FREQ Or LIST
        ''' <summary>
        ''' AM_EXT and PHAS_EXT reuse the bits of AM_INT and FM_EXT, so a mask test cannot tell the
        ''' aliases from the originals.
        ''' </summary>
        AM_EXT = AM_INT
        PHAS_EXT = FM_EXT
        ''' <summary>
        ''' Same value, 3, as SWE_FREQ Or SWE_POW.
        ''' </summary>
        RAMP_SWEEP_REPEAT = SWE_FREQ Or SWE_POW
        ''' <summary>
        ''' Every single bit is included except PULSE_INT (&amp;H10) and LFO (&amp;H100), which
        ''' gives &amp;H2EF.
        ''' </summary>
        ALLEXCEPTPULM = SWE_POW Or SWE_FREQ Or LIST Or AM_INT Or PULSE_EXT Or FM_EXT Or PM_EXT Or FMPM_LFG
    End Enum

    Private Enum PEVERS
        ''' <summary>
        ''' PE1 to PE4 take the values 1 to 4, so a number typed into tbPEVersion casts straight
        ''' onto a version; any other number matches no member.
        ''' </summary>
        NONE = 0
        PE1
        PE2
        PE3
        PE4
    End Enum

    Public Structure AP_MODEL_CONST
        Dim FREQ_MIN As Double
        Dim FREQ_MAX As Double

        Dim POW_MIN As Double
        Dim POW_MAX As Double
        Dim POW_STEP As Double

        Dim DWEL_DEL_MIN As Double  ' Defaultvalues
        Dim DWEL_MIN As Double
        Dim DWEL_MAX As Double

        Dim DEL_MIN As Double
        Dim DEL_MAX As Double
    End Structure

    Public Structure connection
        Dim ip As String
        Dim mac As String
        Dim mask As String
        Dim gate As String
        Dim id As String
        Dim dhcp As String
        Dim SN As String
        Dim version As String
    End Structure

    Private Delegate Sub DelGetApsinModelCompletedCb()
    ''' <summary>
    ''' icsthread, recvcalthread and sendcalthread are the filename delegates that ic, rsnd and csnd
    ''' call below.
    ''' </summary>
    Private Delegate Sub icsthread(ByVal filename As String)
    Private Delegate Sub impconf(ByVal id As Int32)
    Private Delegate Sub readtempd(ByVal id As Int32, ByVal temp As Double)
    Private Delegate Sub recvcal1(ByVal id As Int32, ByVal i As Int32)
    Private Delegate Sub recvcalthread(ByVal filename As String)
    Private Delegate Sub sendcal1(ByVal id As Int32, ByVal i As Int32)
    Private Delegate Sub sendcalthread(ByVal filename As String)

    '---------------------------------------------------------------------------
    ' Public Functions
    '---------------------------------------------------------------------------

    Public Function Pow_ExtAttCrossing(ByVal PowA As Double, ByVal PowB As Double) As Boolean
        ' -------------------------------------------------------------------------------
        ' It is necessary to check the power falures occureing if crossing
        ' non virtual attenuator steps, WHEN and ONLY WHEN power range Independent
        ' attenuator (PEx) is present.
        ' -------------------------------------------------------------------------------
        Dim lowPow As Double
        Dim pow_zeroatt As Double

        ' A unit without PE never reports a crossing, whatever the two levels are.
        If Not ModelPE Then
            Return False
        End If

        ' Only the lower of the two levels is compared, so the order of PowA and PowB makes no
        ' difference.
        lowPow = Math.Min(PowA, PowB)

        ' Each PE version maps to its own zero-attenuation level; NONE and any number outside 1 to
        ' 4 return False.
        Select Case PEVersion
            Case PEVERS.PE1
                pow_zeroatt = APSINConst.POW_ZEROATT_PE1
            Case PEVERS.PE2
                pow_zeroatt = APSINConst.POW_ZEROATT_PE2
            Case PEVERS.PE3
                pow_zeroatt = APSINConst.POW_ZEROATT_PE3
            Case PEVERS.PE4
                pow_zeroatt = APSINConst.POW_ZEROATT_PE4
            Case Else
                Return False
        End Select

        ' The comparison is strict and does not require PowB to be above the threshold. With PE1
        ' (-30), the pair -10/-30 gives False, -10/-31 gives True, and -35/-40 also gives True.
        If lowPow < pow_zeroatt Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' The order is: suspend polling, show progress, raise the timeout to 6000 ms, then queue the
    ''' write with the "tcs/" prefix. sendCalCallback undoes the first and third steps. A cancelled
    ''' dialog or an empty name does nothing further.
    ''' </summary>
    Private Sub btnCalUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalUpload.Click
        ProgressObj = New Progress
        If apc.connected Then
            If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim cfg As String = opf1.FileName
                If cfg <> "" Then
                    apsinpoll.susp()
                    sweepwin.Show(ProgressObj, FILEDIR.SEND)
                    APSINcomm.setVI_ATTR_TMO_VALUE(6000)
                    apc.AJob(New WRITEFROMFILERABBIT("tcs/", cfg, ProgressObj, AddressOf sendCalCallback))
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Timeout and polling are restored before any branch, so every outcome undoes what
    ''' btnCalUpload_Click set. Success needs the reply to start with the expected text; a timeout
    ''' status closes the window with no message box here.
    ''' </summary>
    Private Sub sendCalCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        APSINcomm.setVI_ATTR_TMO_VALUE(APSINConst.DEFAULT_TMO)
        apsinpoll.resu()
        If status = ViStatus.VI_SUCCESS Then
            If IsMsg(rcvBuf, "Rabbit: calibration table updated") Then
                sweepwin.Done()
            Else
                sweepwin.Hide()
                MsgBox("Error sending table - probably invalid format", MsgBoxStyle.Critical, "APSIN error")
            End If
        Else
            sweepwin.Hide()
            If status <> ViStatus.VI_ERROR_TMO Then
                MsgBox("Error sending table - unknown cause", MsgBoxStyle.Critical, "APSIN error")
            End If
        End If
    End Sub


    ''' <summary>
    ''' This handler blocks until done: it calls assemble_command directly instead of queuing a job.
    ''' Polling is suspended before the connection check and resumed at the end on every path,
    ''' including cancel and not connected.
    ''' </summary>
    Private Sub btnCalDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalDownload.Click
        apsinpoll.susp()
        ProgressObj = New Progress
        If apc.connected Then
            If sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim fnm As String

                fnm = sfd1.FileName
                If fnm <> "" Then

                    Dim rcvstr As String = ""
                    APSINcomm.assemble_command(apc.sock_id, fnm, rcvstr, fnm.Length, 0, &H9, 1, False)

                    ' The box appears once assemble_command returns.
                    MsgBox("done")
                End If
            End If
        End If
        apsinpoll.resu()
    End Sub

    ''' <summary>
    ''' Same pattern as the calibration upload, but polling and the timeout are left alone, so
    ''' sendSynthlutCallback has nothing to restore.
    ''' </summary>
    Private Sub btnSynthlutUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSynthlutUpload.Click
        ProgressObj = New Progress
        If apc.connected Then
            If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim cfg As String = ""

                cfg = opf1.FileName
                If cfg <> "" Then
                    sweepwin.Show(ProgressObj, FILEDIR.SEND)
                    apc.AJob(New WRITEFROMFILERABBIT("flutwr/", cfg, ProgressObj, AddressOf sendSynthlutCallback))
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub

    Private Sub sendSynthlutCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        ' The reply must start with this text, and the entry count follows it. For example, a
        ' reply ending in "new len = 512" is parsed as 512.
        Dim ret As String = "Rabbit: synth_lut updated, new len = "
        Dim len As Int32

        If status = ViStatus.VI_SUCCESS Then
            If IsMsg(rcvBuf, ret) Then
                sweepwin.Done()
                ' If the text after the prefix is not a number, the count shown is 0 and the
                ' upload still counts as done.
                Try
                    len = APConv.StrToI32(rcvBuf.Substring(ret.Length))
                Catch ex As Exception
                    len = 0
                End Try
                MsgBox("Rabbit acknowledged receipt of " & APConv.ToStr(len) & " entries Synthesizer LUT")
            Else
                sweepwin.Hide()
                MsgBox("Error sending table - probably invalid format", MsgBoxStyle.Critical, "APSIN error")
            End If
        Else
            sweepwin.Hide()
            If status <> ViStatus.VI_ERROR_TMO Then
                MsgBox("Error sending table - unknown cause", MsgBoxStyle.Critical, "APSIN error")
            End If
        End If
    End Sub

    Private Sub btnSynthlutDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSynthlutDownload.Click
        ProgressObj = New Progress
        If apc.connected Then
            If sfd1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim cfg As String = ""

                cfg = sfd1.FileName
                If cfg <> "" Then
                    sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
                    apc.AJob(New READTOFILERABBIT("flutrd/", cfg, ProgressObj, AddressOf getSynthlutCallback))
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub

    ''' <summary>
    ''' Any status other than success, timeout included, shows the error box, unlike the upload
    ''' callbacks.
    ''' </summary>
    Private Sub getSynthlutCallback(ByVal status As ViStatus)
        If status = ViStatus.VI_SUCCESS Then
            sweepwin.Done()
        Else
            sweepwin.Hide()
            MsgBox("Error receiving LUT", MsgBoxStyle.Critical, "APSIN error")
        End If
    End Sub

    ''' <summary>
    ''' Identical to btnCalUpload_Click apart from the "tcas/" prefix and its callback, which makes
    ''' the same restore of timeout and polling.
    ''' </summary>
    Private Sub btnAttCal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttCalUpload.Click
        ProgressObj = New Progress
        If apc.connected Then
            If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim cfg As String

                cfg = opf1.FileName
                If cfg <> "" Then
                    apsinpoll.susp()
                    sweepwin.Show(ProgressObj, FILEDIR.SEND)
                    APSINcomm.setVI_ATTR_TMO_VALUE(6000)
                    apc.AJob(New WRITEFROMFILERABBIT("tcas/", cfg, ProgressObj, AddressOf sendAttCalCallback))
                End If
            End If
        Else
            connectionerror()
        End If
    End Sub
    Private Sub sendAttCalCallback(ByVal status As ViStatus, ByVal rcvBuf As String)
        APSINcomm.setVI_ATTR_TMO_VALUE(APSINConst.DEFAULT_TMO)
        apsinpoll.resu()

        If status = ViStatus.VI_SUCCESS Then
            If IsMsg(rcvBuf, "Rabbit: ext/int att updated") Then
                sweepwin.Done()
            Else
                sweepwin.Hide()
                MsgBox("Error sending table - probably invalid format", MsgBoxStyle.Critical, "APSIN error")
            End If
        Else
            sweepwin.Hide()
            If status <> ViStatus.VI_ERROR_TMO Then
                MsgBox("Error sending table - unknown cause", MsgBoxStyle.Critical, "APSIN error")
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    ' Private Methods
    '----------------------------------------------------------------------------

    '*********************************************************************
    ' This method will be called by the apsinpoll object 
    ' if a communication timeout is indicated.
    '*********************************************************************
    Private Sub handleTimeout() Handles apc.evTimeout
        ' This runs both on apc's evTimeout event and when apsinPutsCallback calls it directly;
        ' either way the connection is closed after the box is dismissed.
        MsgBox("Communication timeout. Check LAN Connection and reconnect.", MsgBoxStyle.Critical, "Timeout")

        CloseConnection()
    End Sub

    '*********************************************************************
    ' This method will be called by methods if an invalid VISA status is returned,
    ' but NO LAN Timeout is reported
    '
    '*********************************************************************
    Private Sub handleConnError(ByVal Reason As Int32)

        ' The guard means a second failure after the connection is already closed shows no further
        ' box. Reason is -1 or -3 from apsinPutsCallback, and DebugLastPuts adds the last command
        ' written.
        If apc.connected = True Then
            MsgBox("Communication error. Check LAN Connection and reconnect. " + APConv.ToStr(Reason) + " <" + DebugLastPuts + ">", MsgBoxStyle.Critical, "Error")
            CloseConnection()
        End If
    End Sub

    '----------------------------------------------------------------------------
    '*********************************************************************
    ' apsin_puts(command, repl) 
    ' apsin_puts(command) 
    ' This method replaces the apc.ajob apwrite calls. It ensures 
    ' correct error handling. 
    '*********************************************************************
    Public Sub apsin_puts(ByVal command As String)
        ' In quiet mode the command is dropped completely: nothing is queued, no callback runs,
        ' and DebugLastPuts keeps its old value.
        If ForceQuiet Then
            Exit Sub
        End If
        ' Recorded before queuing so that a later error message names this command.
        DebugLastPuts = command
        apc.AJob(New APWRITE(command, AddressOf apsinPutsCallback, ReplaceID.NONE))
    End Sub

    '----------------------------------------------------------------------------
    Public Sub apsin_puts(ByVal command As String, ByVal repl As ReplaceID)
        ' Same path as the single-argument overload; only the ReplaceID passed to APWRITE differs.
        If ForceQuiet Then
            Exit Sub
        End If
        DebugLastPuts = command
        apc.AJob(New APWRITE(command, AddressOf apsinPutsCallback, repl))
    End Sub

    '----------------------------------------------------------------------------
    Private Sub apsinPutsCallback(ByVal Result As ViStatus)
        ' A timeout goes to handleTimeout. A lost connection reports -3, but only while still
        ' connected. Every other failure reports -1, which handleConnError ignores once
        ' disconnected.
        If Result <> ViStatus.VI_SUCCESS Then
            If Result = ViStatus.VI_ERROR_TMO Then
                handleTimeout()
            ElseIf Result = ViStatus.VI_ERROR_CONN_LOST Then
                If apc.connected Then
                    handleConnError(-3)
                End If
            Else
                handleConnError(-1)
            End If
        End If

    End Sub

    '----------------------------------------------------------------------------
    Public Shared Function IsMsg(ByVal buf As String, ByVal msg As String) As Boolean
        ' This is a case-insensitive prefix test. A buffer shorter than msg returns False first,
        ' which also keeps Substring from going past the end. For example, buf "OK done" with msg
        ' "ok" gives True.
        If buf.Length < msg.Length Then
            Return False
        End If

        If StrComp(msg.ToLower, buf.ToLower.Substring(0, msg.Length)) = 0 Then
            Return True
        End If
        Return False
    End Function

    '----------------------------------------------------------------------------
    Private Sub btnDisablePolling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisablePolling.Click
        ' DebugPollSusp tracks the toggle, and the button text names the action the next click
        ' will take.
        If DebugPollSusp Then
            apsinpoll.resu()
            DebugPollSusp = False
            btnDisablePolling.Text = "disable Polling"
        Else
            apsinpoll.susp()
            DebugPollSusp = True
            btnDisablePolling.Text = "enable Polling"
        End If
    End Sub

    '----------------------------------------------------------------------------
    Private Sub btnDebugSendCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebugSendCmd.Click
        ' Sent through apsin_puts, so ForceQuiet and the error handling apply to typed commands
        ' too.
        apsin_puts(TextBox9.Text)
    End Sub

    '----------------------------------------------------------------------------
    Private Sub btnDbgSendSerialno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDbgSendSerialno.Click
        ' The typed serial number is placed between "mserial-no=" and "/".
        apc.aJob(New APQUERY("mserial-no=" + tbSerialNo.Text + "/", AddressOf SerialNoCallback))
    End Sub

    '----------------------------------------------------------------------------
    Private Sub SerialNoCallback(ByVal result As ViStatus, ByVal rcvstring As String)
        ' The confirmation appears whatever result holds.
        MsgBox("Serial No. updated")
    End Sub
    '----------------------------------------------------------------------------
    Private Sub btnAVRCmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAVRCmd.Click
        apsin_puts("debugavr=" + tbAVRCmd.Text + "/")
    End Sub

    '----------------------------------------------------------------------------
    Private Sub btnFWGetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFWGetFile.Click
        Dim HCfile As String = ""
        Dim RCMfile As String = ""

        ' Both names are shown in angle brackets so that an empty result is visible.
        FWUPLOAD.SelectFWBinaries(tbFWPath.Text, tbFWSerialNo.Text, RCMfile, HCfile)
        MsgBox("RCMfile: <" + RCMfile + ">  HCfile: <" + HCfile + ">")
    End Sub

    '----------------------------------------------------------------------------
    Private Sub cbModelAuto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbModelAuto.CheckedChanged

        ' Auto mode disables the manual controls and asks GetAPSINModel to fill the model. Manual
        ' mode re-enables them, copies all six settings and applies them once.
        If cbModelAuto.Checked Then
            cbModel6G.Enabled = False
            cbModelALC.Enabled = False
            cbModelPE.Enabled = False
            cbModelLFO.Enabled = False
            cbModelFmPm.Enabled = False
            tbPEVersion.Enabled = False

            GetAPSINModel(Nothing)
        Else
            cbModel6G.Enabled = True
            cbModelALC.Enabled = True
            cbModelPE.Enabled = True
            cbModelLFO.Enabled = True
            cbModelFmPm.Enabled = True
            tbPEVersion.Enabled = True

            Model6000 = cbModel6G.Checked
            ModelALC = cbModelALC.Checked
            ModelPE = cbModelPE.Checked
            ModelLFO = cbModelLFO.Checked
            ModelFMPM = cbModelFmPm.Checked
            ' A number outside 0 to 4 stays as an unnamed PEVERS value, which Pow_ExtAttCrossing
            ' treats as no version.
            PEVersion = CType(APConv.StrToI32(tbPEVersion.Text), PEVERS)
            ApplyAPSINModel()
        End If

    End Sub

    '----------------------------------------------------------------------------
    Private Sub cbModel6G_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbModel6G.CheckedChanged
        ' Each manual handler returns while auto mode is on, so changes to the box then leave the
        ' model flag untouched.
        If cbModelAuto.Checked Then
            Return
        End If

        Model6000 = cbModel6G.Checked
        ApplyAPSINModel()
    End Sub

    '----------------------------------------------------------------------------
    Private Sub cbModelLFO_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbModelLFO.CheckedChanged
        If cbModelAuto.Checked Then
            Return
        End If

        ModelLFO = cbModelLFO.Checked
        ApplyAPSINModel()
    End Sub

    '----------------------------------------------------------------------------
    Private Sub cbModelALC_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbModelALC.CheckedChanged
        If cbModelAuto.Checked Then
            Return
        End If

        ModelALC = cbModelALC.Checked
        ApplyAPSINModel()
    End Sub

    '----------------------------------------------------------------------------
    Private Sub cbModelPE_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbModelPE.CheckedChanged
        If cbModelAuto.Checked Then
            Return
        End If

        ModelPE = cbModelPE.Checked
        ApplyAPSINModel()
    End Sub

    '----------------------------------------------------------------------------
    Private Sub cbModelFmPm_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbModelFmPm.CheckedChanged
        If cbModelAuto.Checked Then
            Return
        End If

        ModelFMPM = cbModelFmPm.Checked
        ApplyAPSINModel()
    End Sub
    '----------------------------------------------------------------------------
    Private Sub tbPEVersion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPEVersion.TextChanged
        If cbModelAuto.Checked Then
            Return
        End If

        ' This runs on every keystroke, so partly typed text is parsed and applied at once.
        PEVersion = CType(APConv.StrToI32(tbPEVersion.Text), PEVERS)
        ApplyAPSINModel()
    End Sub

    '----------------------------------------------------------------------------
    Private Sub btnPowAlcDebug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPowAlcDebug.Click
        ' The local flag flips and the colour changes as soon as the command is queued, without
        ' waiting for the device to confirm.
        If PowAlc Then
            PowAlc = False
            apsin_puts("POW:ALC OFF")
            btnPowAlcDebug.BackColor = Color.OrangeRed
        Else
            PowAlc = True
            apsin_puts("POW:ALC ON")
            btnPowAlcDebug.BackColor = Color.LawnGreen
        End If
    End Sub

    '----------------------------------------------------------------------------
    Private Sub btnAmGetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAmGetData.Click
        ' The file is chosen first; ProgressObj is replaced only after OK, and the connection is
        ' checked afterward.
        If sfd1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim fnm As String = sfd1.FileName

            ProgressObj = New Progress
            If apc.connected Then
                sweepwin.Show(ProgressObj, FILEDIR.RECEIVE)
                apc.AJob(New READTOFILERABBIT("DIOD", fnm, ProgressObj, AddressOf AmDataRecvCb))
            Else
                connectionerror()
            End If

        End If
    End Sub

    '----------------------------------------------------------------------------
    Private Sub AmDataRecvCb(ByVal result As ViStatus)
        If result = ViStatus.VI_SUCCESS Then
            sweepwin.Done()
        Else
            sweepwin.Hide()
            If result <> ViStatus.VI_ERROR_TMO Then
                ' The failing status is shown as its number.
                MsgBox("Error receiving AM data - " + APConv.ToStr(CInt(result)), MsgBoxStyle.Critical, "APSIN error")
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Each click creates a new window bound to this form and replaces the apFmPmCal reference.
        apFmPmCal = New APSINFMPMCAL(Me)
        apFmPmCal.Show()
    End Sub

    '----------------------------------------------------------------------------
    Private Sub btnEattApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEattApply.Click


        ' A=1, B=2, C=4, D=8. For example, A and C checked gives 5, which is sent as "tae=5/" with
        ' no callback, so the result is not handled.
        Dim Attval As Int32 = 0

        If (cbEattA.Checked) Then
            Attval += 1
        End If
        If (cbEattB.Checked) Then
            Attval += 2
        End If
        If (cbEattC.Checked) Then
            Attval += 4
        End If
        If (cbEattD.Checked) Then
            Attval += 8
        End If

        apc.AJob(New APQUERY("tae=" + APConv.ToStr(Attval) + "/", Nothing))

    End Sub

    Private Sub cbEattA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEattA.CheckedChanged
        ' With immediate mode on, each box change sends the whole combined value. The Nothing
        ' arguments are not read by btnEattApply_Click.
        If cbEattImm.Checked Then
            btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattB_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEattB.CheckedChanged
        If cbEattImm.Checked Then
            btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEattC.CheckedChanged
        If cbEattImm.Checked Then
            btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbEattD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbEattD.CheckedChanged
        If cbEattImm.Checked Then
            btnEattApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub cbPollSystErr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPollSystErr.CheckedChanged
        apsinpoll.PollSystErr = cbPollSystErr.Checked
    End Sub

    Private Sub debugAPSINComm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles debugAPSINComm.Click
        apc.DebugOpen()
    End Sub

    Private Sub btnAdfApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdfApply.Click
        ' The six registers are queued in the order R5 down to R0, followed by the band command.
        apsin_puts("DIAG:SPIW 131,4," + AdfBin2HexString(tbAdfR5.Text))
        apsin_puts("DIAG:SPIW 131,4," + AdfBin2HexString(tbAdfR4.Text))
        apsin_puts("DIAG:SPIW 131,4," + AdfBin2HexString(tbAdfR3.Text))
        apsin_puts("DIAG:SPIW 131,4," + AdfBin2HexString(tbAdfR2.Text))
        apsin_puts("DIAG:SPIW 131,4," + AdfBin2HexString(tbAdfR1.Text))
        apsin_puts("DIAG:SPIW 131,4," + AdfBin2HexString(tbAdfR0.Text))
        apsin_puts("DIAG:BAND " + tbBand.Text)
    End Sub

    ''' <summary>
    ''' Characters 31 down to 0 are read, with character 31 as the least significant bit; any
    ''' character other than '0' counts as 1. For example, 29 zeros followed by "101" gives 5,
    ''' returned as "00000005".
    ''' </summary>
    Private Function AdfBin2HexString(ByVal binarystr As String) As String
        Dim binaryval As UInt32 = 0
        Dim binarydigit As UInt32 = 1

        Dim i As Int32 = 31

        ' A string shorter than 32 characters fails on its first read at index 31, which the empty
        ' Catch swallows. i stays 31, so the message appears and "00000000" is returned.
        ' Characters past 32 are ignored.
        Try

            While i >= 0
                If binarystr.Chars(i) <> "0"c Then
                    binaryval += binarydigit
                End If
                binarydigit *= 2UI

                i -= 1
            End While
        Catch
        End Try
        If i > 0 Then
            MsgBox("Enter all 32 bits!")
        End If

        Return binaryval.ToString("X8")
    End Function


    Private Sub btnAdfSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdfSend.Click
        ' Each line of the text box becomes its own command, empty lines included.
        For Each Line As String In tbAdfCmd.Lines
            apsin_puts(Line)
        Next
    End Sub

    Private Sub btnSendBinary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendBinary.Click

        If opf1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim cfg As String = opf1.FileName
            If cfg <> "" Then
                apc.AJob(New SENDBINARY("DIAG:FW:DATA", cfg, AddressOf sendBinaryCallback))
            End If
        End If
    End Sub

    Private Sub sendBinaryCallback(ByVal result As ViStatus, ByVal rcvstr As String)
        ' The message appears whatever result holds.
        MsgBox("Binary send done!!!")
    End Sub

#Region "classes for thread invocation"

    ''' <summary>
    ''' The parameterless dothread calls the stored delegate with the stored file name, so it fits a
    ''' start routine that takes no argument.
    ''' </summary>
    Private Class csnd
        Public filename As String
        Public cstart As sendcalthread
        Public Sub dothread()
            cstart.Invoke(filename)
        End Sub
    End Class

    ''' <summary>
    ''' Same wrapper pattern as csnd, for recvcalthread.
    ''' </summary>
    Private Class rsnd
        Public filename As String
        Public rstart As recvcalthread
        Public Sub dothread()
            rstart.Invoke(filename)
        End Sub
    End Class

    ''' <summary>
    ''' Same wrapper pattern as csnd, for icsthread.
    ''' </summary>
    Private Class ic
        Public filename As String
        Public ics As icsthread
        Public Sub dothread()
            ics.Invoke(filename)
        End Sub
    End Class

#End Region

End Class
