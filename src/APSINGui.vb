' Holds the designer half of a device-control form, with every control declared as a Friend
' WithEvents field so that handlers with Handles clauses can bind to it. The remaining fields hold
' connection state, device lookup lists, model flags, list-mode state and debug switches that the
' form's handlers share. Construction runs in a fixed order. Field initializers first read the
' release, supplier and polling settings from the application config. New then builds the busy
' window, the communication object and the poller that wraps it, lets InitializeComponent create
' the controls, sizes the device lookup arrays, creates the helper windows and forces the window
' handle.
Imports System.ComponentModel
Imports System.Math
Imports Microsoft.Win32
Imports System.IO
Imports System.Threading
Imports apcontrol.apsmall
Imports System.Security
Imports System.Net.Sockets

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is WithEvents, so assigning a new instance to it moves every
    ''' Handles-bound handler to that instance. Each field stays Nothing until InitializeComponent
    ''' assigns it.
    ''' </summary>
    Friend WithEvents Toolexit As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolconnect As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolnetconf As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripComboBox2 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents toolfind As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolconnect2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These are status-strip labels despite the txt prefix, and whatever their Text holds is what
    ''' appears in the strip.
    ''' </summary>
    Friend WithEvents txtRecv1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents status_text As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NetworkToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents resettool As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolsave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTipHelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoconnectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExportConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportConfigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' sfdconfig is a save dialog, and opfconfig, opftable and opffirmware are open dialogs. These
    ''' instances live as long as the form, so properties such as Filter and FileName set on one of
    ''' them persist between ShowDialog calls.
    ''' </summary>
    Friend WithEvents sfdconfig As System.Windows.Forms.SaveFileDialog
    Friend WithEvents opfconfig As System.Windows.Forms.OpenFileDialog
    Friend WithEvents opftable As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pbaplogo As System.Windows.Forms.PictureBox
    Friend WithEvents UpdateFirmwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opffirmware As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents btnrdcal As System.Windows.Forms.Button
    Friend WithEvents btnreset As System.Windows.Forms.Button
    Friend WithEvents btnrestart As System.Windows.Forms.Button
    Friend WithEvents btnsndcal As System.Windows.Forms.Button
    Friend WithEvents btnadread As System.Windows.Forms.Button
    Friend WithEvents btnddswrite As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents txtserialsend As System.Windows.Forms.TextBox
    Friend WithEvents lblserialsend As System.Windows.Forms.Label
    Friend WithEvents btnserialsend As System.Windows.Forms.Button
    ''' <summary>
    ''' tabs is the outer TabControl, and tabsLastSelectedIndex below starts at 0, the index of its
    ''' first page.
    ''' </summary>
    Friend WithEvents tabs As System.Windows.Forms.TabControl
    Friend WithEvents tbctrl As System.Windows.Forms.TabPage
    Friend WithEvents gbconfcal As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents btnnetconf As System.Windows.Forms.Button
    Friend WithEvents gblancon As System.Windows.Forms.GroupBox
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents lv1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents rbLsweepDown As System.Windows.Forms.RadioButton
    Friend WithEvents btnLsweepSend As System.Windows.Forms.Button
    Friend WithEvents btnLsweep As System.Windows.Forms.Button
    Friend WithEvents tbreference As System.Windows.Forms.TabPage
    Friend WithEvents chbref As System.Windows.Forms.CheckBox
    Friend WithEvents gbreference As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' apfref is an apcontrol.apfreq_v4 control, a different type from the apcontrol.apsmall entry
    ''' controls used on the other tabs.
    ''' </summary>
    Friend WithEvents apfref As apcontrol.apfreq_v4
    Friend WithEvents lbllock As System.Windows.Forms.Label
    Friend WithEvents pblock As System.Windows.Forms.PictureBox
    Friend WithEvents tbTrigger As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTrigTypeGate As System.Windows.Forms.RadioButton
    Friend WithEvents btnTrigApply As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbTrigDel As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbTrigTypePoin As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbTrigTypeNorm As System.Windows.Forms.RadioButton
    Friend WithEvents tbTrigECO As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTrigSourBus As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbTrigSlopNeg As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrigSlopPos As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrigSourImm As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrigSourExt1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrigSourExt2 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnInitImm As System.Windows.Forms.Button
    Friend WithEvents rbTrigContOn As System.Windows.Forms.RadioButton
    Friend WithEvents rbTrigContOff As System.Windows.Forms.RadioButton
    Friend WithEvents TabPageDebug As System.Windows.Forms.TabPage
    Friend WithEvents btnCalUpload As System.Windows.Forms.Button
    Friend WithEvents btnSynthlutUpload As System.Windows.Forms.Button
    Friend WithEvents PwSwRep As System.Windows.Forms.TextBox
    Friend WithEvents PwSwInf As System.Windows.Forms.CheckBox
    Friend WithEvents FrSwRep As System.Windows.Forms.TextBox
    Friend WithEvents FrSwRand As System.Windows.Forms.CheckBox
    Friend WithEvents FrSwInf As System.Windows.Forms.CheckBox
    Friend WithEvents btnTrig As System.Windows.Forms.Button
    Friend WithEvents btnRFOnOff1 As System.Windows.Forms.Button
    Friend WithEvents btnRFOnOff2 As System.Windows.Forms.Button
    Friend WithEvents btnRFOnOff3 As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' DirectoryEntry comes from System.DirectoryServices, so the project needs a reference to that
    ''' assembly for the form to compile.
    ''' </summary>
    Friend WithEvents DirectoryEntry1 As System.DirectoryServices.DirectoryEntry
    Friend WithEvents btnAttCalUpload As System.Windows.Forms.Button
    Friend WithEvents restarttool As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnListEditor As System.Windows.Forms.Button
    Friend WithEvents tbLFO As System.Windows.Forms.TabPage
    ''' <summary>
    ''' apLfoFreq, apLfoAmpl and the other apsmall fields are all instances of the same
    ''' apcontrol.apsmall type whose shared members the Imports at the top brings into scope.
    ''' </summary>
    Friend WithEvents apLfoFreq As apcontrol.apsmall
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly but blocks the form for as long as it runs.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents apLfoAmpl As apcontrol.apsmall
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents gbLfoLfg As System.Windows.Forms.GroupBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents gbLfoSour As System.Windows.Forms.GroupBox
    Friend WithEvents rbLfoShapSqu As System.Windows.Forms.RadioButton
    Friend WithEvents rbLfoShapTri As System.Windows.Forms.RadioButton
    Friend WithEvents rbLfoShapSine As System.Windows.Forms.RadioButton
    Friend WithEvents rbLfoSourLfg As System.Windows.Forms.RadioButton
    Friend WithEvents rbLfoSourTrig As System.Windows.Forms.RadioButton
    Friend WithEvents rbLfoSourPulm As System.Windows.Forms.RadioButton
    Friend WithEvents btnLfoStat As System.Windows.Forms.Button
    Friend WithEvents lblQuesPow As System.Windows.Forms.Label
    Friend WithEvents tbMod As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tbPulmAm As System.Windows.Forms.TabPage
    Friend WithEvents tbFmPm As System.Windows.Forms.TabPage
    Friend WithEvents btnRFOnOff4 As System.Windows.Forms.Button
    Friend WithEvents gbintam As System.Windows.Forms.GroupBox
    Friend WithEvents btnAmGetData As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents apAMDept As apcontrol.apsmall
    Friend WithEvents btnAMStat As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents apAMIntFreq As apcontrol.apsmall
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents gbextpulse As System.Windows.Forms.GroupBox
    Friend WithEvents cbPulmPolExt As System.Windows.Forms.CheckBox
    Friend WithEvents lblpulsewait As System.Windows.Forms.Label
    Friend WithEvents chbextpulse As System.Windows.Forms.CheckBox
    Friend WithEvents gbpulse As System.Windows.Forms.GroupBox
    Friend WithEvents cbPulmPol As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    ''' <summary>
    ''' appwPulmIntPer and Appulsewidth1 share the apcontrol.appulsewidth type, but they are
    ''' separate instances with separate values.
    ''' </summary>
    Friend WithEvents appwPulmIntPer As apcontrol.appulsewidth
    Friend WithEvents Appulsewidth1 As apcontrol.appulsewidth
    Friend WithEvents btnmod As System.Windows.Forms.Button
    Friend WithEvents gbextmod As System.Windows.Forms.GroupBox
    Friend WithEvents gbPm As System.Windows.Forms.GroupBox
    Friend WithEvents apPmSens As apcontrol.apsmall
    Friend WithEvents btnPmStat As System.Windows.Forms.Button
    Friend WithEvents btnFmStat As System.Windows.Forms.Button
    Friend WithEvents btnRFOnOff5 As System.Windows.Forms.Button
    Friend WithEvents lblPmValueUnit As System.Windows.Forms.Label
    Friend WithEvents lblPmValue As System.Windows.Forms.Label
    Friend WithEvents lblQuesModPm As System.Windows.Forms.Label
    Friend WithEvents gbAlcSweList As System.Windows.Forms.GroupBox
    Friend WithEvents rbAlcOff_SweList As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlcHold_SweList As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlcOn_SweList As System.Windows.Forms.RadioButton
    Friend WithEvents gbAlcSweFreq As System.Windows.Forms.GroupBox
    Friend WithEvents rbAlcOff_SweFreq As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlcHold_SweFreq As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlcOn_SweFreq As System.Windows.Forms.RadioButton
    Friend WithEvents gbAlcSwePow As System.Windows.Forms.GroupBox
    Friend WithEvents rbAlcOff_SwePow As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlcHold_SwePow As System.Windows.Forms.RadioButton
    Friend WithEvents rbAlcOn_SwePow As System.Windows.Forms.RadioButton
    Friend WithEvents apPowStar As apcontrol.apsmall
    Friend WithEvents apPowStop As apcontrol.apsmall
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents lblFmpmSourInt As System.Windows.Forms.Label
    Friend WithEvents rbFmpmSourInt As System.Windows.Forms.RadioButton
    Friend WithEvents rbFmpmSourExt As System.Windows.Forms.RadioButton
    Friend WithEvents HelpProvider2 As System.Windows.Forms.HelpProvider
    Friend WithEvents apFmpmFreq As apcontrol.apsmall
    Friend WithEvents lblQuesModFm As System.Windows.Forms.Label
    Friend WithEvents apFmSens As apcontrol.apsmall
    Friend WithEvents lblFmValueUnit As System.Windows.Forms.Label
    Friend WithEvents lblFmValue As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents pFmSens As System.Windows.Forms.Panel
    Friend WithEvents pFmpmSourInt As System.Windows.Forms.Panel
    Friend WithEvents lblFmPmDac As System.Windows.Forms.Label
    Friend WithEvents lblLfgDacTitle As System.Windows.Forms.Label
    Friend WithEvents lblFmPmDacTitle As System.Windows.Forms.Label
    Friend WithEvents lblLfgDac As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents rbAmIntShapSqu As System.Windows.Forms.RadioButton
    Friend WithEvents rbAmIntShapSine As System.Windows.Forms.RadioButton
    Friend WithEvents tbIPAddr As System.Windows.Forms.TextBox
    Friend WithEvents btnConnectTo As System.Windows.Forms.Button
    ''' <summary>
    ''' tabsDebug is a TabControl nested inside the debug page, so its SelectedIndex is independent
    ''' of the outer tabs control.
    ''' </summary>
    Friend WithEvents tabsDebug As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tbXApem As System.Windows.Forms.TabPage
    ''' <summary>
    ''' tbAdfR0 through tbAdfR5 are six independent text boxes scattered among their labels. No
    ''' array groups them, so each one is reached only through its own field.
    ''' </summary>
    Friend WithEvents tbAdfR0 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents tbAdfR4 As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents tbAdfR3 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents tbAdfR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents tbAdfR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents tbAdfR5 As System.Windows.Forms.TextBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    ''' <summary>
    ''' btnAdfApply and btnAdfSend are separate buttons, and each raises its own Click event.
    ''' </summary>
    Friend WithEvents btnAdfApply As System.Windows.Forms.Button
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents tbBand As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents tbAdfCmd As System.Windows.Forms.TextBox
    Friend WithEvents btnAdfSend As System.Windows.Forms.Button
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents tbXDebug As System.Windows.Forms.TabPage
    Friend WithEvents btnSynthlutDownload As System.Windows.Forms.Button
    Friend WithEvents btnCalDownload As System.Windows.Forms.Button
    Friend WithEvents cbPollSystErr As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents cbEattD As System.Windows.Forms.CheckBox
    Friend WithEvents btnEattApply As System.Windows.Forms.Button
    Friend WithEvents cbEattC As System.Windows.Forms.CheckBox
    Friend WithEvents cbEattB As System.Windows.Forms.CheckBox
    Friend WithEvents cbEattA As System.Windows.Forms.CheckBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents btnPowAlcDebug As System.Windows.Forms.Button
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents lblADCVal As System.Windows.Forms.Label
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents pbADCVal As System.Windows.Forms.ProgressBar
    Friend WithEvents btnFWPackage As System.Windows.Forms.Button
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDbgSendSerialno As System.Windows.Forms.Button
    Friend WithEvents tbSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents btnRcmFwUpload As System.Windows.Forms.Button
    Friend WithEvents btnAvrFwUpload As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents btnDebugSendCmd As System.Windows.Forms.Button
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents tbPEVersion As System.Windows.Forms.TextBox
    Friend WithEvents cbModelFmPm As System.Windows.Forms.CheckBox
    Friend WithEvents cbModelLFO As System.Windows.Forms.CheckBox
    Friend WithEvents cbModelALC As System.Windows.Forms.CheckBox
    Friend WithEvents cbModel6G As System.Windows.Forms.CheckBox
    Friend WithEvents cbModelPE As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The cbModel check boxes are ordinary controls and are distinct from the ModelALC, Model6000,
    ''' ModelPE, ModelLFO and ModelFMPM Boolean fields declared further down.
    ''' </summary>
    Friend WithEvents cbModelAuto As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tbFWSerialNo As System.Windows.Forms.TextBox
    Friend WithEvents btnFWGetFile As System.Windows.Forms.Button
    Friend WithEvents tbFWPath As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSerialNo As System.Windows.Forms.Button
    Friend WithEvents debugAPSINComm As System.Windows.Forms.Button
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents btnAVRCmd As System.Windows.Forms.Button
    Friend WithEvents btnDebugSend As System.Windows.Forms.Button
    Friend WithEvents tbAVRCmd As System.Windows.Forms.TextBox
    Friend WithEvents btnDisablePolling As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tbSCPICmd As System.Windows.Forms.TextBox
    Friend WithEvents lblQuesModAm As System.Windows.Forms.Label
    Friend WithEvents cbEattImm As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' btnSendBinary is the last designer control field. The fields after it are plain state that
    ''' InitializeComponent does not touch.
    ''' </summary>
    Friend WithEvents btnSendBinary As System.Windows.Forms.Button

    ''' <summary>
    ''' This field has no initializer, so it holds Nothing until first assigned. VB's = operator
    ''' treats Nothing as equal to an empty string, but calling a method on it throws
    ''' NullReferenceException.
    ''' </summary>
    Private DebugLastPuts As String
    Private tabsLastSelectedIndex As Integer
    ''' <summary>
    ''' Starts False, because Boolean fields default to False.
    ''' </summary>
    Private WasValidatedOnce As Boolean
    ''' <summary>
    ''' RecvString is Public, so any class holding a reference to the form can read or overwrite it.
    ''' It is Nothing until first assigned.
    ''' </summary>
    Public RecvString As String
    ''' <summary>
    ''' i_stepSize and i_stopFreq are Public Doubles that start at 0.0. Dividing by the default 0.0
    ''' gives Infinity or NaN rather than raising an exception.
    ''' </summary>
    Public i_stepSize As Double
    Public i_stopFreq As Double
    ''' <summary>
    ''' Freq is held as a String and Pow as a Double, so using Freq as a number needs an explicit
    ''' conversion.
    ''' </summary>
    Private Freq As String
    Private Pow As Double
    ''' <summary>
    ''' These eight arrays are Nothing until New runs ReDim on them, which gives each indices 0 to
    ''' 127, that is 128 slots. Index 128 throws IndexOutOfRangeException. All eight share the same
    ''' bound, so any index valid in one is valid in all of them.
    ''' </summary>
    Public ip() As String
    Public mac() As String
    Public mask() As String
    Public gate() As String
    Public id() As String
    Public dhcp() As String
    Public SN() As String
    Public version() As String
    ''' <summary>
    ''' ethc is created once in New and kept for the form's lifetime rather than being rebuilt for
    ''' each use.
    ''' </summary>
    Private ethc As ethconf
    ''' <summary>
    ''' busyWin is Public so that other classes holding the form can reach it, and it is the first
    ''' object New creates.
    ''' </summary>
    Public busyWin As APSINBusyWin

    'Declares an instance of the list editor form
    Dim ListEdit As APSINListEditor

    'Instance of auto calibration window
    Private autocalwin As autocal

    ''' <summary>
    ''' sweepwin and upfww share the sweeptbl type but are two distinct instances, so the sweep
    ''' table and the upload progress view keep separate state.
    ''' </summary>
    Public sweepwin As sweeptbl
    'Progress window of the firmware uploads
    Public upfww As sweeptbl

    'Instance of form related to file transfer to the data card
    Dim frd As fread
    ''' <summary>
    ''' At class level Dim means Private, so fsd and frd, like ListEdit and aboutwin, are visible
    ''' only within this class.
    ''' </summary>
    Dim fsd As fsend

    'Variable used to keep track of and view RF on/off
    Private rfbool As Boolean
    'Variable used to keep track of and view Ref in mode
    Private refmode As Boolean 'True: ref in  False: Ref out
    'Variable used to keep track of whether or not the current list is valid
    Private ListValid As Boolean
    'Variable used to keep track of the last confirmed point the user tabbed from
    Private ListPoin As Integer
    'Variable used to tell the DebugPoll not to run
    Private DebugPollSusp As Boolean

    'Keeps track of whether or not this is an alc model
    Private ModelALC As Boolean
    'Keeps track of whether or not this is a >6GHz model
    Private Model6000 As Boolean
    'Keeps track of whether or not this is a PE-enable model
    Private ModelPE As Boolean
    'Keeps track of the version of PE-enable model
    Private PEVersion As PEVERS
    'Keeps track of whether or not this is an LFO model
    Private ModelLFO As Boolean
    'Keeps track of whether or not this is an FMPM model
    Private ModelFMPM As Boolean
    'Keeps track of whether ALC is on; on at start, as the device and the green ALC button
    Private PowAlc As Boolean = True

    'Delegate variable for completion callback for model info
    Dim GetApsinModelCompletedCb As DelGetApsinModelCompletedCb

    ''' <summary>
    ''' ApModelConst has no initializer, so it holds its type's default until assigned: a zeroed
    ''' value if AP_MODEL_CONST is a structure, otherwise Nothing.
    ''' </summary>
    Public ApModelConst As AP_MODEL_CONST

#Region "global"
    'Defines an instance of the about window
    Dim aboutwin As about
    ''' <summary>
    ''' CType lets a number with no named member be stored as an SLMEnum. 224 is &amp;HE0, whose
    ''' highest byte bit is set. Because the field is Const, its value is fixed at compile time.
    ''' </summary>
    Private Const SLMExt As SLMEnum = CType(224, SLMEnum) 'Just a flag to set msb for extended state
    'Variable that keeps track of which list mode the GUI is set to
    Private SweListMod As SLMEnum

    'Timer for sending RCM FW updates
    Dim WithEvents RCMFWDebugTimer As System.Windows.Forms.Timer
    Dim RCMFWDebugState As Integer
    ''' <summary>
    ''' DebugVersion is a Public Boolean that starts False. Unlike the settings below it is not read
    ''' from the config, so any change has to come from code.
    ''' </summary>
    Public DebugVersion As Boolean     'Set true for special gui release
    'Release, supplier and polling switch, read from the program's config file (appSettings)
    Public GuiVersion As GUIVERSIONS = CType([Enum].Parse(GetType(GUIVERSIONS), If(System.Configuration.ConfigurationManager.AppSettings("GuiVersion"), "STANDARD"), True), GUIVERSIONS)
    ''' <summary>
    ''' GuiSupplier is Shared, so it is read once when the class's shared fields initialize and is
    ''' common to every instance. A missing key yields an empty string, not Nothing.
    ''' </summary>
    Public Shared GuiSupplier As String = If(System.Configuration.ConfigurationManager.AppSettings("GuiSupplier"), "")
    ''' <summary>
    ''' GuiSupplierTitle is Shared and has no initializer, so it is Nothing for all instances until
    ''' some code assigns it.
    ''' </summary>
    Public Shared GuiSupplierTitle As String
    ''' <summary>
    ''' The setting is read per instance, and a missing key is replaced by the text "False" before
    ''' it is passed to APConv.StrToB.
    ''' </summary>
    Public DebugInhibitPoll As Boolean = APConv.StrToB(If(System.Configuration.ConfigurationManager.AppSettings("DebugInhibitPoll"), "False"))
    'Defines a sendpulmdata timer
    Dim PulmSendTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' autoref and autosend are Private Booleans that start False.
    ''' </summary>
    Dim autoref As Boolean
    Dim autosend As Boolean

    ''' <summary>
    ''' pg is an Integer that starts at 0 until assigned.
    ''' </summary>
    Dim pg As Integer 'position in gui

    ''' <summary>
    ''' con is Public and not WithEvents, so events raised by connection can only be handled through
    ''' AddHandler. It is Nothing until assigned.
    ''' </summary>
    Public con As connection

    Dim selc As Boolean

    ''' <summary>
    ''' zero_count starts at 0, and EnableAutoSend starts False because no initializer sets it.
    ''' </summary>
    Dim zero_count As Integer
    Dim EnableAutoSend As Boolean
#End Region

#Region "linking"
    ''' <summary>
    ''' apc and apsinpoll are WithEvents, so Handles clauses bind to whichever instances New
    ''' assigns. Both are assigned before InitializeComponent runs.
    ''' </summary>
    Friend WithEvents apc As APSINcomm
    ''' <summary>
    ''' apsinpoll is built around apc, so polling and direct commands go through the same APSINcomm
    ''' instance.
    ''' </summary>
    Friend WithEvents apsinpoll As APSINpoll
#End Region

    ''' <summary>
    ''' By the time this body runs, the instance field initializers above have already read
    ''' GuiVersion, GuiSupplier and DebugInhibitPoll from the config.
    ''' </summary>
    Public Sub New()
        ' The busy window must exist before the form can raise LocationChanged, and apc before
        ' the designer's settings raise handlers that send.
        busyWin = New APSINBusyWin
        ' apc receives Me before InitializeComponent runs. Anything its constructor reads through
        ' the form therefore finds the control fields still Nothing.
        apc = New APSINcomm(Me)
        ' apsinpoll must follow apc because it takes apc as its argument. Swapping these two lines
        ' would hand it Nothing.
        apsinpoll = New APSINpoll(apc)
        InitializeComponent()

        ' Device lists that search_r fills
        ReDim ip(127), mac(127), mask(127), gate(127), id(127), dhcp(127), SN(127), version(127)

        ' ethc and the four windows below are created after InitializeComponent. Any handler
        ' raised while the designer sets properties therefore sees these fields as Nothing.
        ethc = New ethconf
        ' sweepwin and upfww get two separate New calls, so the sweep table and the firmware
        ' upload progress window are distinct windows.
        sweepwin = New sweeptbl
        upfww = New sweeptbl
        ' fsd and frd are each created once here and reused for the form's lifetime.
        fsd = New fsend
        frd = New fread
        ' Mono raises Load (which connects) inside the handle's creation, before the form knows its
        ' thread, so Invoke from the comm worker would not marshal; a handle made here first does.
        CreateHandle()
    End Sub

    ''' <summary>
    ''' Field placement after New does not affect initialization order. ProgressObj and apFmPmCal
    ''' hold Nothing until assigned.
    ''' </summary>
    Private ProgressObj As Progress
    Private apFmPmCal As APSINFMPMCAL
    ''' <summary>
    ''' ForceQuiet starts False because no initializer sets it.
    ''' </summary>
    Private ForceQuiet As Boolean
End Class
