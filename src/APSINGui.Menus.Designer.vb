Imports apcontrol.APControl
Imports APPath = System.IO.Path
Imports System.Threading
Imports System.ComponentModel

Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form

    'NOTE: The following Sub is required by the Windows Form Designer
    'Update using the form designer.  
    'Do not modify using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APSINGui))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.txtRecv1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.status_text = New System.Windows.Forms.ToolStripStatusLabel
        Me.conn_text = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.toolstripcont = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.StandardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.CalibrationToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SendCalibrationFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceiveCalibrationFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ControllerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.RFOnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.ADReadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DDSWriteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.UpdateFirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StandardToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTipHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoconnectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.CalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadCalibrationDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NetworkConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ControllerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RestartRabbitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.PowerONToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ADReadToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DDSWriteToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lbltitle = New System.Windows.Forms.Label
        Me.opf1 = New System.Windows.Forms.OpenFileDialog
        Me.sfd1 = New System.Windows.Forms.SaveFileDialog
        Me.networktool = New System.Windows.Forms.ToolStrip
        Me.ToolStripComboBox2 = New System.Windows.Forms.ToolStripComboBox
        Me.toolfind = New System.Windows.Forms.ToolStripButton
        Me.toolconnect2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer
        Me.tabs = New System.Windows.Forms.TabControl
        Me.tbctrl = New System.Windows.Forms.TabPage
        Me.gbconfcal = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.btnnetconf = New System.Windows.Forms.Button
        Me.gblancon = New System.Windows.Forms.GroupBox
        Me.tbIPAddr = New System.Windows.Forms.TextBox
        Me.btnConnectTo = New System.Windows.Forms.Button
        Me.btnConnect = New System.Windows.Forms.Button
        Me.lv1 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnfind = New System.Windows.Forms.Button
        Me.tbCW = New System.Windows.Forms.TabPage
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Apphase1 = New apcontrol.apphase
        Me.btnrfonoff = New System.Windows.Forms.Button
        Me.gbfrequency = New System.Windows.Forms.GroupBox
        Me.Apfreq1 = New apcontrol.apfreq_v2
        Me.gbpower = New System.Windows.Forms.GroupBox
        Me.lblQuesPow = New System.Windows.Forms.Label
        Me.Appwr1 = New apcontrol.appwr
        Me.tbsweep = New System.Windows.Forms.TabPage
        Me.tbc2 = New System.Windows.Forms.TabControl
        Me.tbfsweep = New System.Windows.Forms.TabPage
        Me.gbAlcSweFreq = New System.Windows.Forms.GroupBox
        Me.rbAlcOff_SweFreq = New System.Windows.Forms.RadioButton
        Me.rbAlcHold_SweFreq = New System.Windows.Forms.RadioButton
        Me.rbAlcOn_SweFreq = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff1 = New System.Windows.Forms.Button
        Me.cbSweDelAuto_tbFreq = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.FrSwOffT = New System.Windows.Forms.TextBox
        Me.apfstopfreq = New apcontrol.apfreq
        Me.apfstartfreq = New apcontrol.apfreq
        Me.lblstime_unit = New System.Windows.Forms.Label
        Me.lblsstep_unit = New System.Windows.Forms.Label
        Me.btnsweep = New System.Windows.Forms.Button
        Me.lblstepfsweep = New System.Windows.Forms.Label
        Me.lbltimesweep = New System.Windows.Forms.Label
        Me.lblstopfsweep = New System.Windows.Forms.Label
        Me.FrSwDwTi = New System.Windows.Forms.TextBox
        Me.FrSwPo = New System.Windows.Forms.TextBox
        Me.gbrepetitionmode = New System.Windows.Forms.GroupBox
        Me.FrSwInf = New System.Windows.Forms.CheckBox
        Me.FrSwRep = New System.Windows.Forms.TextBox
        Me.lblstartfsweep = New System.Windows.Forms.Label
        Me.gbsweepmode = New System.Windows.Forms.GroupBox
        Me.FrSwRand = New System.Windows.Forms.CheckBox
        Me.rblog = New System.Windows.Forms.RadioButton
        Me.rblinear = New System.Windows.Forms.RadioButton
        Me.tbpsweep = New System.Windows.Forms.TabPage
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.apPowStop = New apcontrol.apsmall
        Me.apPowStar = New apcontrol.apsmall
        Me.gbAlcSwePow = New System.Windows.Forms.GroupBox
        Me.rbAlcOff_SwePow = New System.Windows.Forms.RadioButton
        Me.rbAlcHold_SwePow = New System.Windows.Forms.RadioButton
        Me.rbAlcOn_SwePow = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff2 = New System.Windows.Forms.Button
        Me.cbSweDelAuto_tbPow = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PwSwOfTi = New System.Windows.Forms.TextBox
        Me.lblpt_unit = New System.Windows.Forms.Label
        Me.btnpsweep = New System.Windows.Forms.Button
        Me.lblpstep = New System.Windows.Forms.Label
        Me.lblpt = New System.Windows.Forms.Label
        Me.PwSwDwTi = New System.Windows.Forms.TextBox
        Me.lblpstop = New System.Windows.Forms.Label
        Me.gbprepetitionmode = New System.Windows.Forms.GroupBox
        Me.PwSwInf = New System.Windows.Forms.CheckBox
        Me.PwSwRep = New System.Windows.Forms.TextBox
        Me.PwSwPo = New System.Windows.Forms.TextBox
        Me.gbpsweepmode = New System.Windows.Forms.GroupBox
        Me.rbplinear = New System.Windows.Forms.RadioButton
        Me.lblpstart = New System.Windows.Forms.Label
        Me.tblsweep = New System.Windows.Forms.TabPage
        Me.gbAlcSweList = New System.Windows.Forms.GroupBox
        Me.rbAlcOff_SweList = New System.Windows.Forms.RadioButton
        Me.rbAlcHold_SweList = New System.Windows.Forms.RadioButton
        Me.rbAlcOn_SweList = New System.Windows.Forms.RadioButton
        Me.btnListEditor = New System.Windows.Forms.Button
        Me.btnRFOnOff3 = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cbLSweepDwelUseList = New System.Windows.Forms.CheckBox
        Me.cbLSweepDelUseList = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbLSweepRep = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.cbPowModeList = New System.Windows.Forms.CheckBox
        Me.cbFreqModeList = New System.Windows.Forms.CheckBox
        Me.cbLSweepRepInf = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.rbLsweepRand = New System.Windows.Forms.RadioButton
        Me.rbLsweepUp = New System.Windows.Forms.RadioButton
        Me.rbLsweepDown = New System.Windows.Forms.RadioButton
        Me.btnLsweepSend = New System.Windows.Forms.Button
        Me.btnLsweep = New System.Windows.Forms.Button
        Me.tbMod = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tbPulmAm = New System.Windows.Forms.TabPage
        Me.lblQuesModAm = New System.Windows.Forms.Label
        Me.btnRFOnOff4 = New System.Windows.Forms.Button
        Me.gbintam = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.rbAmIntShapSqu = New System.Windows.Forms.RadioButton
        Me.rbAmIntShapSine = New System.Windows.Forms.RadioButton
        Me.btnAmGetData = New System.Windows.Forms.Button
        Me.Label28 = New System.Windows.Forms.Label
        Me.apAMDept = New apcontrol.apsmall
        Me.btnAMStat = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.apAMIntFreq = New apcontrol.apsmall
        Me.Label23 = New System.Windows.Forms.Label
        Me.gbextpulse = New System.Windows.Forms.GroupBox
        Me.cbPulmPolExt = New System.Windows.Forms.CheckBox
        Me.lblpulsewait = New System.Windows.Forms.Label
        Me.chbextpulse = New System.Windows.Forms.CheckBox
        Me.gbpulse = New System.Windows.Forms.GroupBox
        Me.cbPulmPol = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.appwPulmIntPer = New apcontrol.appulsewidth
        Me.Appulsewidth1 = New apcontrol.appulsewidth
        Me.btnmod = New System.Windows.Forms.Button
        Me.tbFmPm = New System.Windows.Forms.TabPage
        Me.lblLfgDac = New System.Windows.Forms.Label
        Me.lblFmPmDac = New System.Windows.Forms.Label
        Me.lblLfgDacTitle = New System.Windows.Forms.Label
        Me.lblFmPmDacTitle = New System.Windows.Forms.Label
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.pFmpmSourInt = New System.Windows.Forms.Panel
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.apFmpmFreq = New apcontrol.apsmall
        Me.lblFmpmSourInt = New System.Windows.Forms.Label
        Me.rbFmpmSourInt = New System.Windows.Forms.RadioButton
        Me.rbFmpmSourExt = New System.Windows.Forms.RadioButton
        Me.btnRFOnOff5 = New System.Windows.Forms.Button
        Me.gbPm = New System.Windows.Forms.GroupBox
        Me.lblQuesModPm = New System.Windows.Forms.Label
        Me.lblPmValueUnit = New System.Windows.Forms.Label
        Me.lblPmValue = New System.Windows.Forms.Label
        Me.apPmSens = New apcontrol.apsmall
        Me.btnPmStat = New System.Windows.Forms.Button
        Me.gbextmod = New System.Windows.Forms.GroupBox
        Me.pFmSens = New System.Windows.Forms.Panel
        Me.lblQuesModFm = New System.Windows.Forms.Label
        Me.lblFmValueUnit = New System.Windows.Forms.Label
        Me.lblFmValue = New System.Windows.Forms.Label
        Me.apFmSens = New apcontrol.apsmall
        Me.btnFmStat = New System.Windows.Forms.Button
        Me.tbreference = New System.Windows.Forms.TabPage
        Me.chbref = New System.Windows.Forms.CheckBox
        Me.gbreference = New System.Windows.Forms.GroupBox
        Me.apfref = New apcontrol.apfreq_v4
        Me.lbllock = New System.Windows.Forms.Label
        Me.pblock = New System.Windows.Forms.PictureBox
        Me.tbTrigger = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbTrigTypeGate = New System.Windows.Forms.RadioButton
        Me.btnTrigApply = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbTrigDel = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.rbTrigTypePoin = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.rbTrigTypeNorm = New System.Windows.Forms.RadioButton
        Me.tbTrigECO = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnTrig = New System.Windows.Forms.Button
        Me.rbTrigSourBus = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rbTrigSlopNeg = New System.Windows.Forms.RadioButton
        Me.rbTrigSlopPos = New System.Windows.Forms.RadioButton
        Me.rbTrigSourImm = New System.Windows.Forms.RadioButton
        Me.rbTrigSourExt1 = New System.Windows.Forms.RadioButton
        Me.rbTrigSourExt2 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnInitImm = New System.Windows.Forms.Button
        Me.rbTrigContOn = New System.Windows.Forms.RadioButton
        Me.rbTrigContOff = New System.Windows.Forms.RadioButton
        Me.tbLFO = New System.Windows.Forms.TabPage
        Me.gbLfoSour = New System.Windows.Forms.GroupBox
        Me.btnLfoStat = New System.Windows.Forms.Button
        Me.rbLfoSourLfg = New System.Windows.Forms.RadioButton
        Me.rbLfoSourTrig = New System.Windows.Forms.RadioButton
        Me.rbLfoSourPulm = New System.Windows.Forms.RadioButton
        Me.gbLfoLfg = New System.Windows.Forms.GroupBox
        Me.rbLfoShapSqu = New System.Windows.Forms.RadioButton
        Me.rbLfoShapTri = New System.Windows.Forms.RadioButton
        Me.rbLfoShapSine = New System.Windows.Forms.RadioButton
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.apLfoFreq = New apcontrol.apsmall
        Me.Label29 = New System.Windows.Forms.Label
        Me.apLfoAmpl = New apcontrol.apsmall
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.TabPageDebug = New System.Windows.Forms.TabPage
        Me.tabsDebug = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.btnCalUpload = New System.Windows.Forms.Button
        Me.btnAttCalUpload = New System.Windows.Forms.Button
        Me.btnSynthlutUpload = New System.Windows.Forms.Button
        Me.tbXDebug = New System.Windows.Forms.TabPage
        Me.btnSendBinary = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnDbgSendSerialno = New System.Windows.Forms.Button
        Me.tbSerialNo = New System.Windows.Forms.TextBox
        Me.btnSynthlutDownload = New System.Windows.Forms.Button
        Me.btnCalDownload = New System.Windows.Forms.Button
        Me.cbPollSystErr = New System.Windows.Forms.CheckBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.cbEattImm = New System.Windows.Forms.CheckBox
        Me.cbEattD = New System.Windows.Forms.CheckBox
        Me.btnEattApply = New System.Windows.Forms.Button
        Me.cbEattC = New System.Windows.Forms.CheckBox
        Me.cbEattB = New System.Windows.Forms.CheckBox
        Me.cbEattA = New System.Windows.Forms.CheckBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.btnPowAlcDebug = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.CheckBox9 = New System.Windows.Forms.CheckBox
        Me.CheckBox10 = New System.Windows.Forms.CheckBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.lblADCVal = New System.Windows.Forms.Label
        Me.Label126 = New System.Windows.Forms.Label
        Me.Label127 = New System.Windows.Forms.Label
        Me.Label128 = New System.Windows.Forms.Label
        Me.pbADCVal = New System.Windows.Forms.ProgressBar
        Me.btnFWPackage = New System.Windows.Forms.Button
        Me.btnRcmFwUpload = New System.Windows.Forms.Button
        Me.btnAvrFwUpload = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label129 = New System.Windows.Forms.Label
        Me.Button9 = New System.Windows.Forms.Button
        Me.btnDebugSendCmd = New System.Windows.Forms.Button
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label130 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.tbXApem = New System.Windows.Forms.TabPage
        Me.btnAdfSend = New System.Windows.Forms.Button
        Me.Label124 = New System.Windows.Forms.Label
        Me.tbAdfCmd = New System.Windows.Forms.TextBox
        Me.Label123 = New System.Windows.Forms.Label
        Me.Label121 = New System.Windows.Forms.Label
        Me.Label120 = New System.Windows.Forms.Label
        Me.Label119 = New System.Windows.Forms.Label
        Me.Label118 = New System.Windows.Forms.Label
        Me.Label117 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.btnAdfApply = New System.Windows.Forms.Button
        Me.Label116 = New System.Windows.Forms.Label
        Me.tbBand = New System.Windows.Forms.TextBox
        Me.Label115 = New System.Windows.Forms.Label
        Me.tbAdfR5 = New System.Windows.Forms.TextBox
        Me.Label122 = New System.Windows.Forms.Label
        Me.Label125 = New System.Windows.Forms.Label
        Me.tbAdfR4 = New System.Windows.Forms.TextBox
        Me.Label114 = New System.Windows.Forms.Label
        Me.Label112 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.Label111 = New System.Windows.Forms.Label
        Me.Label110 = New System.Windows.Forms.Label
        Me.Label109 = New System.Windows.Forms.Label
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.tbAdfR3 = New System.Windows.Forms.TextBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.tbAdfR2 = New System.Windows.Forms.TextBox
        Me.Label105 = New System.Windows.Forms.Label
        Me.Label104 = New System.Windows.Forms.Label
        Me.Label103 = New System.Windows.Forms.Label
        Me.Label102 = New System.Windows.Forms.Label
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.tbAdfR1 = New System.Windows.Forms.TextBox
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.tbAdfR0 = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.pbaplogo = New System.Windows.Forms.PictureBox
        Me.Standard = New System.Windows.Forms.ToolStrip
        Me.Toolexit = New System.Windows.Forms.ToolStripButton
        Me.toolconnect = New System.Windows.Forms.ToolStripButton
        Me.toolsave = New System.Windows.Forms.ToolStripButton
        Me.toolnetconf = New System.Windows.Forms.ToolStripButton
        Me.resettool = New System.Windows.Forms.ToolStripButton
        Me.restarttool = New System.Windows.Forms.ToolStripButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnrdcal = New System.Windows.Forms.Button
        Me.btnreset = New System.Windows.Forms.Button
        Me.btnrestart = New System.Windows.Forms.Button
        Me.btnsndcal = New System.Windows.Forms.Button
        Me.btnadread = New System.Windows.Forms.Button
        Me.btnddswrite = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
        Me.sfdconfig = New System.Windows.Forms.SaveFileDialog
        Me.opfconfig = New System.Windows.Forms.OpenFileDialog
        Me.opftable = New System.Windows.Forms.OpenFileDialog
        Me.opffirmware = New System.Windows.Forms.OpenFileDialog
        Me.RadioButton11 = New System.Windows.Forms.RadioButton
        Me.RadioButton12 = New System.Windows.Forms.RadioButton
        Me.txtserialsend = New System.Windows.Forms.TextBox
        Me.lblserialsend = New System.Windows.Forms.Label
        Me.btnserialsend = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.DirectoryEntry1 = New System.DirectoryServices.DirectoryEntry
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HelpProvider2 = New System.Windows.Forms.HelpProvider
        Me.Label37 = New System.Windows.Forms.Label
        Me.tbPEVersion = New System.Windows.Forms.TextBox
        Me.cbModelFmPm = New System.Windows.Forms.CheckBox
        Me.cbModelLFO = New System.Windows.Forms.CheckBox
        Me.cbModelALC = New System.Windows.Forms.CheckBox
        Me.cbModel6G = New System.Windows.Forms.CheckBox
        Me.cbModelPE = New System.Windows.Forms.CheckBox
        Me.cbModelAuto = New System.Windows.Forms.CheckBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.tbFWSerialNo = New System.Windows.Forms.TextBox
        Me.btnFWGetFile = New System.Windows.Forms.Button
        Me.tbFWPath = New System.Windows.Forms.TextBox
        Me.btnSerialNo = New System.Windows.Forms.Button
        Me.debugAPSINComm = New System.Windows.Forms.Button
        Me.Label38 = New System.Windows.Forms.Label
        Me.btnAVRCmd = New System.Windows.Forms.Button
        Me.btnDebugSend = New System.Windows.Forms.Button
        Me.tbAVRCmd = New System.Windows.Forms.TextBox
        Me.btnDisablePolling = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.tbSCPICmd = New System.Windows.Forms.TextBox
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.txtRecv = New System.Windows.Forms.ToolStripStatusLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.toolstripcont.SuspendLayout()
        Me.networktool.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.tabs.SuspendLayout()
        Me.tbctrl.SuspendLayout()
        Me.gbconfcal.SuspendLayout()
        Me.gblancon.SuspendLayout()
        Me.tbCW.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbfrequency.SuspendLayout()
        Me.gbpower.SuspendLayout()
        Me.tbsweep.SuspendLayout()
        Me.tbc2.SuspendLayout()
        Me.tbfsweep.SuspendLayout()
        Me.gbAlcSweFreq.SuspendLayout()
        Me.gbrepetitionmode.SuspendLayout()
        Me.gbsweepmode.SuspendLayout()
        Me.tbpsweep.SuspendLayout()
        Me.gbAlcSwePow.SuspendLayout()
        Me.gbprepetitionmode.SuspendLayout()
        Me.gbpsweepmode.SuspendLayout()
        Me.tblsweep.SuspendLayout()
        Me.gbAlcSweList.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tbMod.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tbPulmAm.SuspendLayout()
        Me.gbintam.SuspendLayout()
        Me.gbextpulse.SuspendLayout()
        Me.gbpulse.SuspendLayout()
        Me.tbFmPm.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.pFmpmSourInt.SuspendLayout()
        Me.gbPm.SuspendLayout()
        Me.gbextmod.SuspendLayout()
        Me.pFmSens.SuspendLayout()
        Me.tbreference.SuspendLayout()
        Me.gbreference.SuspendLayout()
        CType(Me.pblock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbTrigger.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tbLFO.SuspendLayout()
        Me.gbLfoSour.SuspendLayout()
        Me.gbLfoLfg.SuspendLayout()
        Me.TabPageDebug.SuspendLayout()
        Me.tabsDebug.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.tbXDebug.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tbXApem.SuspendLayout()
        CType(Me.pbaplogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Standard.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtRecv1, Me.status_text})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 406)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(624, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 31
        '
        'txtRecv1
        '
        Me.txtRecv1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtRecv1.Image = CType(resources.GetObject("txtRecv1.Image"), System.Drawing.Image)
        Me.txtRecv1.Name = "txtRecv1"
        Me.txtRecv1.Size = New System.Drawing.Size(16, 17)
        '
        'status_text
        '
        Me.status_text.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.status_text.Name = "status_text"
        Me.status_text.Size = New System.Drawing.Size(85, 17)
        Me.status_text.Text = "DISCONNECTED"
        '
        'conn_text
        '
        Me.conn_text.BackColor = System.Drawing.SystemColors.Control
        Me.conn_text.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.conn_text.Name = "conn_text"
        Me.conn_text.Size = New System.Drawing.Size(89, 20)
        Me.conn_text.Text = "DISCONNECTED"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ContextMenuStrip = Me.toolstripcont
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.ControllerToolStripMenuItem1, Me.ViewToolStripMenuItem, Me.InfoToolStripMenuItem2})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(624, 24)
        Me.MenuStrip1.TabIndex = 32
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'toolstripcont
        '
        Me.toolstripcont.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StandardToolStripMenuItem, Me.NetworkToolStripMenuItem})
        Me.toolstripcont.Name = "toolstripcont"
        Me.toolstripcont.Size = New System.Drawing.Size(130, 48)
        '
        'StandardToolStripMenuItem
        '
        Me.StandardToolStripMenuItem.Checked = True
        Me.StandardToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StandardToolStripMenuItem.Name = "StandardToolStripMenuItem"
        Me.StandardToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.StandardToolStripMenuItem.Text = "Standard"
        '
        'NetworkToolStripMenuItem
        '
        Me.NetworkToolStripMenuItem.Name = "NetworkToolStripMenuItem"
        Me.NetworkToolStripMenuItem.Size = New System.Drawing.Size(129, 22)
        Me.NetworkToolStripMenuItem.Text = "Network"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToolStripMenuItem, Me.ToolStripMenuItem2, Me.CalibrationToolStripMenuItem1, Me.NetworkSettingsToolStripMenuItem, Me.ToolStripMenuItem3, Me.ExitToolStripMenuItem2})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'ConnectToolStripMenuItem
        '
        Me.ConnectToolStripMenuItem.Name = "ConnectToolStripMenuItem"
        Me.ConnectToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ConnectToolStripMenuItem.Text = "&Connect"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(190, 6)
        '
        'CalibrationToolStripMenuItem1
        '
        Me.CalibrationToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendCalibrationFileToolStripMenuItem, Me.ReceiveCalibrationFileToolStripMenuItem})
        Me.CalibrationToolStripMenuItem1.Name = "CalibrationToolStripMenuItem1"
        Me.CalibrationToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CalibrationToolStripMenuItem1.Text = "C&alibration"
        '
        'SendCalibrationFileToolStripMenuItem
        '
        Me.SendCalibrationFileToolStripMenuItem.Name = "SendCalibrationFileToolStripMenuItem"
        Me.SendCalibrationFileToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SendCalibrationFileToolStripMenuItem.Text = "&Send Calibration File"
        '
        'ReceiveCalibrationFileToolStripMenuItem
        '
        Me.ReceiveCalibrationFileToolStripMenuItem.Name = "ReceiveCalibrationFileToolStripMenuItem"
        Me.ReceiveCalibrationFileToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ReceiveCalibrationFileToolStripMenuItem.Text = "&Read Calibration File"
        '
        'NetworkSettingsToolStripMenuItem
        '
        Me.NetworkSettingsToolStripMenuItem.Name = "NetworkSettingsToolStripMenuItem"
        Me.NetworkSettingsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.NetworkSettingsToolStripMenuItem.Text = "&Network Configuration"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(190, 6)
        '
        'ExitToolStripMenuItem2
        '
        Me.ExitToolStripMenuItem2.Name = "ExitToolStripMenuItem2"
        Me.ExitToolStripMenuItem2.Size = New System.Drawing.Size(193, 22)
        Me.ExitToolStripMenuItem2.Text = "&Exit"
        '
        'ControllerToolStripMenuItem1
        '
        Me.ControllerToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetSystemToolStripMenuItem, Me.ToolStripMenuItem4, Me.RFOnToolStripMenuItem, Me.ToolStripMenuItem5, Me.ADReadToolStripMenuItem, Me.DDSWriteToolStripMenuItem, Me.ToolStripMenuItem6, Me.UpdateFirmwareToolStripMenuItem})
        Me.ControllerToolStripMenuItem1.Name = "ControllerToolStripMenuItem1"
        Me.ControllerToolStripMenuItem1.Size = New System.Drawing.Size(66, 20)
        Me.ControllerToolStripMenuItem1.Text = "&Controller"
        '
        'ResetSystemToolStripMenuItem
        '
        Me.ResetSystemToolStripMenuItem.Name = "ResetSystemToolStripMenuItem"
        Me.ResetSystemToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ResetSystemToolStripMenuItem.Text = "&Reset System"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(164, 6)
        '
        'RFOnToolStripMenuItem
        '
        Me.RFOnToolStripMenuItem.Name = "RFOnToolStripMenuItem"
        Me.RFOnToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.RFOnToolStripMenuItem.Text = "RF ON/OFF"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(164, 6)
        '
        'ADReadToolStripMenuItem
        '
        Me.ADReadToolStripMenuItem.Name = "ADReadToolStripMenuItem"
        Me.ADReadToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ADReadToolStripMenuItem.Text = "ADRead"
        '
        'DDSWriteToolStripMenuItem
        '
        Me.DDSWriteToolStripMenuItem.Name = "DDSWriteToolStripMenuItem"
        Me.DDSWriteToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.DDSWriteToolStripMenuItem.Text = "DDS write"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(164, 6)
        '
        'UpdateFirmwareToolStripMenuItem
        '
        Me.UpdateFirmwareToolStripMenuItem.Name = "UpdateFirmwareToolStripMenuItem"
        Me.UpdateFirmwareToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.UpdateFirmwareToolStripMenuItem.Text = "&Update Firmware"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StandardToolStripMenuItem1, Me.NetworkToolStripMenuItem1})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'StandardToolStripMenuItem1
        '
        Me.StandardToolStripMenuItem1.Checked = True
        Me.StandardToolStripMenuItem1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.StandardToolStripMenuItem1.Name = "StandardToolStripMenuItem1"
        Me.StandardToolStripMenuItem1.Size = New System.Drawing.Size(129, 22)
        Me.StandardToolStripMenuItem1.Text = "Standard"
        '
        'NetworkToolStripMenuItem1
        '
        Me.NetworkToolStripMenuItem1.Name = "NetworkToolStripMenuItem1"
        Me.NetworkToolStripMenuItem1.Size = New System.Drawing.Size(129, 22)
        Me.NetworkToolStripMenuItem1.Text = "Network"
        '
        'InfoToolStripMenuItem2
        '
        Me.InfoToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolTipHelpToolStripMenuItem, Me.AutoconnectToolStripMenuItem, Me.ToolStripSeparator6, Me.ExportConfigToolStripMenuItem, Me.ImportConfigToolStripMenuItem, Me.ToolStripSeparator5, Me.HelpToolStripMenuItem, Me.ToolStripSeparator2, Me.AboutToolStripMenuItem1})
        Me.InfoToolStripMenuItem2.Name = "InfoToolStripMenuItem2"
        Me.InfoToolStripMenuItem2.Size = New System.Drawing.Size(39, 20)
        Me.InfoToolStripMenuItem2.Text = "&Info"
        '
        'ToolTipHelpToolStripMenuItem
        '
        Me.ToolTipHelpToolStripMenuItem.Checked = True
        Me.ToolTipHelpToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolTipHelpToolStripMenuItem.Name = "ToolTipHelpToolStripMenuItem"
        Me.ToolTipHelpToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ToolTipHelpToolStripMenuItem.Text = "Tool Tip Help"
        '
        'AutoconnectToolStripMenuItem
        '
        Me.AutoconnectToolStripMenuItem.Checked = True
        Me.AutoconnectToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoconnectToolStripMenuItem.Name = "AutoconnectToolStripMenuItem"
        Me.AutoconnectToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AutoconnectToolStripMenuItem.Text = "&Autoconnect"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(148, 6)
        '
        'ExportConfigToolStripMenuItem
        '
        Me.ExportConfigToolStripMenuItem.Name = "ExportConfigToolStripMenuItem"
        Me.ExportConfigToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ExportConfigToolStripMenuItem.Text = "Export Config"
        '
        'ImportConfigToolStripMenuItem
        '
        Me.ImportConfigToolStripMenuItem.Name = "ImportConfigToolStripMenuItem"
        Me.ImportConfigToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ImportConfigToolStripMenuItem.Text = "Import Config"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(148, 6)
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(148, 6)
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.AboutToolStripMenuItem1.Text = "&About"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem, Me.ToolStripSeparator1, Me.CalibrationToolStripMenuItem, Me.NetworkConfigurationToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.ExitToolStripMenuItem.Text = "&Connect"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(190, 6)
        '
        'CalibrationToolStripMenuItem
        '
        Me.CalibrationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DdToolStripMenuItem, Me.ReadCalibrationDataToolStripMenuItem})
        Me.CalibrationToolStripMenuItem.Name = "CalibrationToolStripMenuItem"
        Me.CalibrationToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CalibrationToolStripMenuItem.Text = "Calibration"
        '
        'DdToolStripMenuItem
        '
        Me.DdToolStripMenuItem.Name = "DdToolStripMenuItem"
        Me.DdToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DdToolStripMenuItem.Text = "&Send Calibration Data"
        '
        'ReadCalibrationDataToolStripMenuItem
        '
        Me.ReadCalibrationDataToolStripMenuItem.Name = "ReadCalibrationDataToolStripMenuItem"
        Me.ReadCalibrationDataToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.ReadCalibrationDataToolStripMenuItem.Text = "&Read Calibration Data"
        '
        'NetworkConfigurationToolStripMenuItem
        '
        Me.NetworkConfigurationToolStripMenuItem.Name = "NetworkConfigurationToolStripMenuItem"
        Me.NetworkConfigurationToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.NetworkConfigurationToolStripMenuItem.Text = "&Network Configuration"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(190, 6)
        '
        'ExitToolStripMenuItem1
        '
        Me.ExitToolStripMenuItem1.Name = "ExitToolStripMenuItem1"
        Me.ExitToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.ExitToolStripMenuItem1.Text = "&Exit"
        '
        'ControllerToolStripMenuItem
        '
        Me.ControllerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem, Me.RestartRabbitToolStripMenuItem, Me.ToolStripSeparator3, Me.PowerONToolStripMenuItem, Me.ToolStripSeparator4, Me.ADReadToolStripMenuItem1, Me.DDSWriteToolStripMenuItem1})
        Me.ControllerToolStripMenuItem.Name = "ControllerToolStripMenuItem"
        Me.ControllerToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ControllerToolStripMenuItem.Text = "&Controller"
        '
        'ResetToolStripMenuItem
        '
        Me.ResetToolStripMenuItem.Name = "ResetToolStripMenuItem"
        Me.ResetToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ResetToolStripMenuItem.Text = "&Reset System"
        '
        'RestartRabbitToolStripMenuItem
        '
        Me.RestartRabbitToolStripMenuItem.Name = "RestartRabbitToolStripMenuItem"
        Me.RestartRabbitToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RestartRabbitToolStripMenuItem.Text = "&Restart Controller"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(168, 6)
        '
        'PowerONToolStripMenuItem
        '
        Me.PowerONToolStripMenuItem.Name = "PowerONToolStripMenuItem"
        Me.PowerONToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.PowerONToolStripMenuItem.Text = "RF ON"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(168, 6)
        '
        'ADReadToolStripMenuItem1
        '
        Me.ADReadToolStripMenuItem1.Name = "ADReadToolStripMenuItem1"
        Me.ADReadToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.ADReadToolStripMenuItem1.Text = "ADRead"
        '
        'DDSWriteToolStripMenuItem1
        '
        Me.DDSWriteToolStripMenuItem1.Name = "DDSWriteToolStripMenuItem1"
        Me.DDSWriteToolStripMenuItem1.Size = New System.Drawing.Size(171, 22)
        Me.DDSWriteToolStripMenuItem1.Text = "DDS write"
        '
        'InfoToolStripMenuItem1
        '
        Me.InfoToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.InfoToolStripMenuItem1.Name = "InfoToolStripMenuItem1"
        Me.InfoToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.InfoToolStripMenuItem1.Text = "&Info"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(32, 19)
        Me.InfoToolStripMenuItem.Text = "&Info"
        '
        'lbltitle
        '
        Me.lbltitle.AutoSize = True
        Me.lbltitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbltitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(2, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbltitle.Location = New System.Drawing.Point(86, 3)
        Me.lbltitle.Name = "lbltitle"
        Me.lbltitle.Size = New System.Drawing.Size(170, 33)
        Me.lbltitle.TabIndex = 58
        Me.lbltitle.Text = "APSIN GUI"
        '
        'opf1
        '
        Me.opf1.DefaultExt = "csv"
        Me.opf1.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        '
        'sfd1
        '
        Me.sfd1.DefaultExt = "csv"
        Me.sfd1.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        '
        'networktool
        '
        Me.networktool.Dock = System.Windows.Forms.DockStyle.None
        Me.networktool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox2, Me.toolfind, Me.toolconnect2, Me.ToolStripButton7})
        Me.networktool.Location = New System.Drawing.Point(153, 0)
        Me.networktool.Name = "networktool"
        Me.networktool.Size = New System.Drawing.Size(283, 25)
        Me.networktool.TabIndex = 69
        Me.networktool.Visible = False
        '
        'ToolStripComboBox2
        '
        Me.ToolStripComboBox2.Name = "ToolStripComboBox2"
        Me.ToolStripComboBox2.Size = New System.Drawing.Size(200, 25)
        '
        'toolfind
        '
        Me.toolfind.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolfind.Image = CType(resources.GetObject("toolfind.Image"), System.Drawing.Image)
        Me.toolfind.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolfind.Name = "toolfind"
        Me.toolfind.Size = New System.Drawing.Size(23, 22)
        Me.toolfind.Text = "Find APSIN"
        '
        'toolconnect2
        '
        Me.toolconnect2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolconnect2.Image = CType(resources.GetObject("toolconnect2.Image"), System.Drawing.Image)
        Me.toolconnect2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolconnect2.Name = "toolconnect2"
        Me.toolconnect2.Size = New System.Drawing.Size(23, 22)
        Me.toolconnect2.Text = "Connect"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "Network Configuration"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(200, 21)
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.tabs)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.lbltitle)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.StatusStrip1)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.pbaplogo)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(624, 428)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(624, 453)
        Me.ToolStripContainer1.TabIndex = 70
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.ContextMenuStrip = Me.toolstripcont
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.Standard)
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.networktool)
        Me.ToolStripContainer1.TopToolStripPanel.MaximumSize = New System.Drawing.Size(0, 25)
        '
        'tabs
        '
        Me.tabs.Controls.Add(Me.tbctrl)
        Me.tabs.Controls.Add(Me.tbCW)
        Me.tabs.Controls.Add(Me.tbsweep)
        Me.tabs.Controls.Add(Me.tbMod)
        Me.tabs.Controls.Add(Me.tbreference)
        Me.tabs.Controls.Add(Me.tbTrigger)
        Me.tabs.Controls.Add(Me.tbLFO)
        Me.tabs.Controls.Add(Me.TabPageDebug)
        Me.tabs.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabs.HotTrack = True
        Me.tabs.ItemSize = New System.Drawing.Size(84, 21)
        Me.tabs.Location = New System.Drawing.Point(0, 37)
        Me.tabs.Name = "tabs"
        Me.tabs.SelectedIndex = 0
        Me.tabs.Size = New System.Drawing.Size(624, 369)
        Me.tabs.TabIndex = 2
        '
        'tbctrl
        '
        Me.tbctrl.BackColor = System.Drawing.Color.Transparent
        Me.tbctrl.Controls.Add(Me.gbconfcal)
        Me.tbctrl.Controls.Add(Me.gblancon)
        Me.tbctrl.Location = New System.Drawing.Point(4, 25)
        Me.tbctrl.Name = "tbctrl"
        Me.tbctrl.Size = New System.Drawing.Size(616, 340)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub

End Class
