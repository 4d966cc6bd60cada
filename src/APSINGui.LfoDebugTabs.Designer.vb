Imports System
Imports System.IO
Imports System.Math
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
'For serial port
Imports System.IO.Ports

Partial Public Class APSINGui
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APSINGui))
        Me.rbTrigContOff.Text = "Single (INIT:CONT OFF)"
        Me.rbTrigContOff.UseVisualStyleBackColor = True
        '
        'tbLFO
        '
        Me.tbLFO.Controls.Add(Me.gbLfoSour)
        Me.tbLFO.Controls.Add(Me.gbLfoLfg)
        Me.tbLFO.Location = New System.Drawing.Point(4, 25)
        Me.tbLFO.Name = "tbLFO"
        Me.tbLFO.Padding = New System.Windows.Forms.Padding(3)
        Me.tbLFO.Size = New System.Drawing.Size(616, 340)
        Me.tbLFO.TabIndex = 8
        Me.tbLFO.Text = "LF OUT"
        Me.tbLFO.UseVisualStyleBackColor = True
        '
        'gbLfoSour
        '
        Me.gbLfoSour.Controls.Add(Me.btnLfoStat)
        Me.gbLfoSour.Controls.Add(Me.rbLfoSourLfg)
        Me.gbLfoSour.Controls.Add(Me.rbLfoSourTrig)
        Me.gbLfoSour.Controls.Add(Me.rbLfoSourPulm)
        Me.gbLfoSour.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbLfoSour.Location = New System.Drawing.Point(6, 6)
        Me.gbLfoSour.Name = "gbLfoSour"
        Me.gbLfoSour.Size = New System.Drawing.Size(274, 192)
        Me.gbLfoSour.TabIndex = 7
        Me.gbLfoSour.TabStop = False
        Me.gbLfoSour.Text = "LF Output"
        '
        'btnLfoStat
        '
        Me.btnLfoStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnLfoStat.Location = New System.Drawing.Point(151, 144)
        Me.btnLfoStat.Name = "btnLfoStat"
        Me.btnLfoStat.Size = New System.Drawing.Size(117, 42)
        Me.btnLfoStat.TabIndex = 119
        Me.btnLfoStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnLfoStat, "Start/Stop Pulse Modulation.")
        Me.btnLfoStat.UseVisualStyleBackColor = False
        '
        'rbLfoSourLfg
        '
        Me.rbLfoSourLfg.AutoSize = True
        Me.rbLfoSourLfg.Checked = True
        Me.rbLfoSourLfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoSourLfg.Location = New System.Drawing.Point(6, 76)
        Me.rbLfoSourLfg.Name = "rbLfoSourLfg"
        Me.rbLfoSourLfg.Size = New System.Drawing.Size(87, 17)
        Me.rbLfoSourLfg.TabIndex = 2
        Me.rbLfoSourLfg.TabStop = True
        Me.rbLfoSourLfg.Text = "LF Generator"
        Me.rbLfoSourLfg.UseVisualStyleBackColor = True
        '
        'rbLfoSourTrig
        '
        Me.rbLfoSourTrig.AutoSize = True
        Me.rbLfoSourTrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoSourTrig.Location = New System.Drawing.Point(6, 53)
        Me.rbLfoSourTrig.Name = "rbLfoSourTrig"
        Me.rbLfoSourTrig.Size = New System.Drawing.Size(71, 17)
        Me.rbLfoSourTrig.TabIndex = 1
        Me.rbLfoSourTrig.Text = "TRIG Out"
        Me.rbLfoSourTrig.UseVisualStyleBackColor = True
        '
        'rbLfoSourPulm
        '
        Me.rbLfoSourPulm.AutoSize = True
        Me.rbLfoSourPulm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoSourPulm.Location = New System.Drawing.Point(6, 30)
        Me.rbLfoSourPulm.Name = "rbLfoSourPulm"
        Me.rbLfoSourPulm.Size = New System.Drawing.Size(105, 17)
        Me.rbLfoSourPulm.TabIndex = 0
        Me.rbLfoSourPulm.Text = "PULM Video Out"
        Me.rbLfoSourPulm.UseVisualStyleBackColor = True
        '
        'gbLfoLfg
        '
        Me.gbLfoLfg.Controls.Add(Me.rbLfoShapSqu)
        Me.gbLfoLfg.Controls.Add(Me.rbLfoShapTri)
        Me.gbLfoLfg.Controls.Add(Me.rbLfoShapSine)
        Me.gbLfoLfg.Controls.Add(Me.Label31)
        Me.gbLfoLfg.Controls.Add(Me.Label30)
        Me.gbLfoLfg.Controls.Add(Me.apLfoFreq)
        Me.gbLfoLfg.Controls.Add(Me.Label29)
        Me.gbLfoLfg.Controls.Add(Me.apLfoAmpl)
        Me.gbLfoLfg.Controls.Add(Me.Label16)
        Me.gbLfoLfg.Controls.Add(Me.Label14)
        Me.gbLfoLfg.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbLfoLfg.Location = New System.Drawing.Point(286, 6)
        Me.gbLfoLfg.Name = "gbLfoLfg"
        Me.gbLfoLfg.Size = New System.Drawing.Size(236, 328)
        Me.gbLfoLfg.TabIndex = 6
        Me.gbLfoLfg.TabStop = False
        Me.gbLfoLfg.Text = "LF Generator"
        '
        'rbLfoShapSqu
        '
        Me.rbLfoShapSqu.AutoSize = True
        Me.rbLfoShapSqu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoShapSqu.Location = New System.Drawing.Point(9, 301)
        Me.rbLfoShapSqu.Name = "rbLfoShapSqu"
        Me.rbLfoShapSqu.Size = New System.Drawing.Size(96, 17)
        Me.rbLfoShapSqu.TabIndex = 10
        Me.rbLfoShapSqu.TabStop = True
        Me.rbLfoShapSqu.Text = "Square (5 Vpp)"
        Me.rbLfoShapSqu.UseVisualStyleBackColor = True
        '
        'rbLfoShapTri
        '
        Me.rbLfoShapTri.AutoSize = True
        Me.rbLfoShapTri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoShapTri.Location = New System.Drawing.Point(9, 278)
        Me.rbLfoShapTri.Name = "rbLfoShapTri"
        Me.rbLfoShapTri.Size = New System.Drawing.Size(63, 17)
        Me.rbLfoShapTri.TabIndex = 9
        Me.rbLfoShapTri.TabStop = True
        Me.rbLfoShapTri.Text = "Triangle"
        Me.rbLfoShapTri.UseVisualStyleBackColor = True
        '
        'rbLfoShapSine
        '
        Me.rbLfoShapSine.AutoSize = True
        Me.rbLfoShapSine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbLfoShapSine.Location = New System.Drawing.Point(9, 255)
        Me.rbLfoShapSine.Name = "rbLfoShapSine"
        Me.rbLfoShapSine.Size = New System.Drawing.Size(46, 17)
        Me.rbLfoShapSine.TabIndex = 8
        Me.rbLfoShapSine.TabStop = True
        Me.rbLfoShapSine.Text = "Sine"
        Me.rbLfoShapSine.UseVisualStyleBackColor = True
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label31.Location = New System.Drawing.Point(137, 179)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(20, 13)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "Vp"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label30.Location = New System.Drawing.Point(213, 73)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(20, 13)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Hz"
        '
        'apLfoFreq
        '
        Me.apLfoFreq.AutoSize = True
        Me.apLfoFreq.DigitGroup = True
        Me.apLfoFreq.DigitsInt = 7
        Me.apLfoFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apLfoFreq.Location = New System.Drawing.Point(6, 40)
        Me.apLfoFreq.Margin = New System.Windows.Forms.Padding(4)
        Me.apLfoFreq.MaxVal = 5000000.0R
        Me.apLfoFreq.MinStep = 0.0R
        Me.apLfoFreq.MinVal = 10.0R
        Me.apLfoFreq.Name = "apLfoFreq"
        Me.apLfoFreq.Size = New System.Drawing.Size(204, 82)
        Me.apLfoFreq.TabIndex = 0
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label29.Location = New System.Drawing.Point(6, 239)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 13)
        Me.Label29.TabIndex = 5
        Me.Label29.Text = "Shape"
        '
        'apLfoAmpl
        '
        Me.apLfoAmpl.AutoSize = True
        Me.apLfoAmpl.DigitGroup = True
        Me.apLfoAmpl.DigitsFrac = 3
        Me.apLfoAmpl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apLfoAmpl.Location = New System.Drawing.Point(6, 146)
        Me.apLfoAmpl.Margin = New System.Windows.Forms.Padding(4)
        Me.apLfoAmpl.MaxVal = 2.5R
        Me.apLfoAmpl.MinStep = 0.0R
        Me.apLfoAmpl.MinVal = 0.001R
        Me.apLfoAmpl.Name = "apLfoAmpl"
        Me.apLfoAmpl.Size = New System.Drawing.Size(128, 82)
        Me.apLfoAmpl.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label16.Location = New System.Drawing.Point(6, 133)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Amplitude"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label14.Location = New System.Drawing.Point(6, 27)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(57, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "Frequency"
        '
        'TabPageDebug
        '
        Me.TabPageDebug.Controls.Add(Me.tabsDebug)
        Me.TabPageDebug.Location = New System.Drawing.Point(4, 25)
        Me.TabPageDebug.Name = "TabPageDebug"
        Me.TabPageDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDebug.Size = New System.Drawing.Size(616, 340)
        Me.TabPageDebug.TabIndex = 7
        Me.TabPageDebug.Text = "X"
        Me.TabPageDebug.UseVisualStyleBackColor = True
        '
        'tabsDebug
        '
        Me.tabsDebug.Controls.Add(Me.TabPage1)
        Me.tabsDebug.Controls.Add(Me.tbXDebug)
        Me.tabsDebug.Controls.Add(Me.tbXApem)
        Me.tabsDebug.Location = New System.Drawing.Point(0, 0)
        Me.tabsDebug.Name = "tabsDebug"
        Me.tabsDebug.SelectedIndex = 0
        Me.tabsDebug.Size = New System.Drawing.Size(620, 344)
        Me.tabsDebug.TabIndex = 32
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.GroupBox14)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(612, 315)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "X"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.btnCalUpload)
        Me.GroupBox14.Controls.Add(Me.btnAttCalUpload)
        Me.GroupBox14.Controls.Add(Me.btnSynthlutUpload)
        Me.GroupBox14.Location = New System.Drawing.Point(4, 17)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(158, 102)
        Me.GroupBox14.TabIndex = 30
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Advanced Settings"
        '
        'btnCalUpload
        '
        Me.btnCalUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCalUpload.Location = New System.Drawing.Point(6, 21)
        Me.btnCalUpload.Name = "btnCalUpload"
        Me.btnCalUpload.Size = New System.Drawing.Size(146, 21)
        Me.btnCalUpload.TabIndex = 7
        Me.btnCalUpload.Text = "Upload Calibration Table"
        Me.btnCalUpload.UseVisualStyleBackColor = True
        '
        'btnAttCalUpload
        '
        Me.btnAttCalUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAttCalUpload.Location = New System.Drawing.Point(6, 48)
        Me.btnAttCalUpload.Name = "btnAttCalUpload"
        Me.btnAttCalUpload.Size = New System.Drawing.Size(146, 21)
        Me.btnAttCalUpload.TabIndex = 24
        Me.btnAttCalUpload.Text = "Upload Attenuation Table"
        Me.btnAttCalUpload.UseVisualStyleBackColor = True
        '
        'btnSynthlutUpload
        '
        Me.btnSynthlutUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSynthlutUpload.Location = New System.Drawing.Point(6, 75)
        Me.btnSynthlutUpload.Name = "btnSynthlutUpload"
        Me.btnSynthlutUpload.Size = New System.Drawing.Size(146, 21)
        Me.btnSynthlutUpload.TabIndex = 6
        Me.btnSynthlutUpload.Text = "Upload Synthesizer LUT"
        Me.btnSynthlutUpload.UseVisualStyleBackColor = True
        '
        'tbXDebug
        '
        Me.tbXDebug.Controls.Add(Me.btnSendBinary)
        Me.tbXDebug.Controls.Add(Me.GroupBox9)
        Me.tbXDebug.Controls.Add(Me.btnSynthlutDownload)
        Me.tbXDebug.Controls.Add(Me.btnCalDownload)
        Me.tbXDebug.Controls.Add(Me.cbPollSystErr)
        Me.tbXDebug.Controls.Add(Me.GroupBox13)
        Me.tbXDebug.Controls.Add(Me.Button5)
        Me.tbXDebug.Controls.Add(Me.btnPowAlcDebug)
        Me.tbXDebug.Controls.Add(Me.GroupBox12)
        Me.tbXDebug.Controls.Add(Me.GroupBox11)
        Me.tbXDebug.Controls.Add(Me.lblADCVal)
        Me.tbXDebug.Controls.Add(Me.Label126)
        Me.tbXDebug.Controls.Add(Me.Label127)
        Me.tbXDebug.Controls.Add(Me.Label128)
        Me.tbXDebug.Controls.Add(Me.pbADCVal)
        Me.tbXDebug.Controls.Add(Me.btnFWPackage)
        Me.tbXDebug.Controls.Add(Me.btnRcmFwUpload)
        Me.tbXDebug.Controls.Add(Me.btnAvrFwUpload)
        Me.tbXDebug.Controls.Add(Me.GroupBox8)
        Me.tbXDebug.Location = New System.Drawing.Point(4, 25)
        Me.tbXDebug.Name = "tbXDebug"
        Me.tbXDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tbXDebug.Size = New System.Drawing.Size(612, 315)
        Me.tbXDebug.TabIndex = 2
        Me.tbXDebug.Text = "DEBUG"
        Me.tbXDebug.UseVisualStyleBackColor = True
        '
        'btnSendBinary
        '
        Me.btnSendBinary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSendBinary.Location = New System.Drawing.Point(255, 247)
        Me.btnSendBinary.Name = "btnSendBinary"
        Me.btnSendBinary.Size = New System.Drawing.Size(119, 21)
        Me.btnSendBinary.TabIndex = 48
        Me.btnSendBinary.Text = "send binary (ARM)"
        Me.btnSendBinary.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.PictureBox1)
        Me.GroupBox9.Controls.Add(Me.btnDbgSendSerialno)
        Me.GroupBox9.Controls.Add(Me.tbSerialNo)
        Me.GroupBox9.Location = New System.Drawing.Point(396, 203)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(210, 106)
        Me.GroupBox9.TabIndex = 35
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Serial Number"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(4, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(144, 67)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'btnDbgSendSerialno
        '
        Me.btnDbgSendSerialno.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDbgSendSerialno.Location = New System.Drawing.Point(160, 49)
        Me.btnDbgSendSerialno.Name = "btnDbgSendSerialno"
        Me.btnDbgSendSerialno.Size = New System.Drawing.Size(44, 23)
        Me.btnDbgSendSerialno.TabIndex = 1
        Me.btnDbgSendSerialno.Text = "send"
        Me.btnDbgSendSerialno.UseVisualStyleBackColor = True
        '
        'tbSerialNo
        '
        Me.tbSerialNo.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSerialNo.Location = New System.Drawing.Point(2, 78)
        Me.tbSerialNo.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.tbSerialNo.MaxLength = 14
        Me.tbSerialNo.Name = "tbSerialNo"
        Me.tbSerialNo.Size = New System.Drawing.Size(206, 35)
        Me.tbSerialNo.TabIndex = 0
        Me.tbSerialNo.Text = "00000000000000"
        '
        'btnSynthlutDownload
        '
        Me.btnSynthlutDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSynthlutDownload.Location = New System.Drawing.Point(108, 33)
        Me.btnSynthlutDownload.Name = "btnSynthlutDownload"
        Me.btnSynthlutDownload.Size = New System.Drawing.Size(115, 21)
        Me.btnSynthlutDownload.TabIndex = 47
        Me.btnSynthlutDownload.Text = "Synth LUT download"
        Me.btnSynthlutDownload.UseVisualStyleBackColor = True
        '
        'btnCalDownload
        '
        Me.btnCalDownload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnCalDownload.Location = New System.Drawing.Point(108, 6)
        Me.btnCalDownload.Name = "btnCalDownload"
        Me.btnCalDownload.Size = New System.Drawing.Size(115, 21)
        Me.btnCalDownload.TabIndex = 34
        Me.btnCalDownload.Text = "Cal Table download"
        Me.btnCalDownload.UseVisualStyleBackColor = True
        '
        'cbPollSystErr
        '
        Me.cbPollSystErr.AutoSize = True
        Me.cbPollSystErr.Checked = True
        Me.cbPollSystErr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPollSystErr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbPollSystErr.Location = New System.Drawing.Point(6, 147)
        Me.cbPollSystErr.Name = "cbPollSystErr"
        Me.cbPollSystErr.Size = New System.Drawing.Size(100, 17)
        Me.cbPollSystErr.TabIndex = 46
        Me.cbPollSystErr.Text = "Poll SYST:ERR"
        Me.cbPollSystErr.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.cbEattImm)
        Me.GroupBox13.Controls.Add(Me.cbEattD)
        Me.GroupBox13.Controls.Add(Me.btnEattApply)
        Me.GroupBox13.Controls.Add(Me.cbEattC)
        Me.GroupBox13.Controls.Add(Me.cbEattB)
        Me.GroupBox13.Controls.Add(Me.cbEattA)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 7)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(94, 138)
        Me.GroupBox13.TabIndex = 45
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Ext Att"
        '
        'cbEattImm
        '
        Me.cbEattImm.AutoSize = True
        Me.cbEattImm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattImm.Location = New System.Drawing.Point(42, 116)
        Me.cbEattImm.Name = "cbEattImm"
        Me.cbEattImm.Size = New System.Drawing.Size(97, 17)
        Me.cbEattImm.TabIndex = 48
        Me.cbEattImm.Text = "set immediately"
        Me.cbEattImm.UseVisualStyleBackColor = True
        '
        'cbEattD
        '
        Me.cbEattD.AutoSize = True
        Me.cbEattD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattD.Location = New System.Drawing.Point(6, 90)
        Me.cbEattD.Name = "cbEattD"
        Me.cbEattD.Size = New System.Drawing.Size(34, 17)
        Me.cbEattD.TabIndex = 29
        Me.cbEattD.Text = "D"
        Me.cbEattD.UseVisualStyleBackColor = True
        '
        'btnEattApply
        '
        Me.btnEattApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnEattApply.Location = New System.Drawing.Point(6, 113)
        Me.btnEattApply.Name = "btnEattApply"
        Me.btnEattApply.Size = New System.Drawing.Size(30, 21)
        Me.btnEattApply.TabIndex = 28
        Me.btnEattApply.Text = "set"
        Me.btnEattApply.UseVisualStyleBackColor = True
        '
        'cbEattC
        '
        Me.cbEattC.AutoSize = True
        Me.cbEattC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattC.Location = New System.Drawing.Point(6, 67)
        Me.cbEattC.Name = "cbEattC"
        Me.cbEattC.Size = New System.Drawing.Size(33, 17)
        Me.cbEattC.TabIndex = 2
        Me.cbEattC.Text = "C"
        Me.cbEattC.UseVisualStyleBackColor = True
        '
        'cbEattB
        '
        Me.cbEattB.AutoSize = True
        Me.cbEattB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattB.Location = New System.Drawing.Point(6, 44)
        Me.cbEattB.Name = "cbEattB"
        Me.cbEattB.Size = New System.Drawing.Size(33, 17)
        Me.cbEattB.TabIndex = 1
        Me.cbEattB.Text = "B"
        Me.cbEattB.UseVisualStyleBackColor = True
        '
        'cbEattA
        '
        Me.cbEattA.AutoSize = True
        Me.cbEattA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbEattA.Location = New System.Drawing.Point(6, 21)
        Me.cbEattA.Name = "cbEattA"
        Me.cbEattA.Size = New System.Drawing.Size(33, 17)
        Me.cbEattA.TabIndex = 0
        Me.cbEattA.Text = "A"
        Me.cbEattA.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button5.Location = New System.Drawing.Point(108, 114)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(115, 21)
        Me.Button5.TabIndex = 44
        Me.Button5.Text = "PM/FM calibration"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btnPowAlcDebug
        '
        Me.btnPowAlcDebug.BackColor = System.Drawing.Color.LawnGreen
        Me.btnPowAlcDebug.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnPowAlcDebug.Location = New System.Drawing.Point(141, 168)
        Me.btnPowAlcDebug.Name = "btnPowAlcDebug"
        Me.btnPowAlcDebug.Size = New System.Drawing.Size(82, 21)
        Me.btnPowAlcDebug.TabIndex = 43
        Me.btnPowAlcDebug.Text = "ALC"
        Me.btnPowAlcDebug.UseVisualStyleBackColor = False
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label17)
        Me.GroupBox12.Controls.Add(Me.tbPEVersion)
        Me.GroupBox12.Controls.Add(Me.cbModelFmPm)
        Me.GroupBox12.Controls.Add(Me.cbModelLFO)
        Me.GroupBox12.Controls.Add(Me.cbModelALC)
        Me.GroupBox12.Controls.Add(Me.cbModel6G)
        Me.GroupBox12.Controls.Add(Me.cbModelPE)
        Me.GroupBox12.Controls.Add(Me.cbModelAuto)
        Me.GroupBox12.Location = New System.Drawing.Point(422, 78)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(182, 80)
        Me.GroupBox12.TabIndex = 42
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Model Selection"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(33, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "PE Version"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 57)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(23, 22)
        Me.TextBox3.TabIndex = 28
        Me.TextBox3.Text = "0"
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Enabled = False
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox5.Location = New System.Drawing.Point(120, 40)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(62, 17)
        Me.CheckBox5.TabIndex = 27
        Me.CheckBox5.Text = "FM/PM"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Enabled = False
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox6.Location = New System.Drawing.Point(64, 40)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(46, 17)
        Me.CheckBox6.TabIndex = 26
        Me.CheckBox6.Text = "LFO"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Enabled = False
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox7.Location = New System.Drawing.Point(120, 24)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(46, 17)
        Me.CheckBox7.TabIndex = 2
        Me.CheckBox7.Text = "ALC"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Enabled = False
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox8.Location = New System.Drawing.Point(64, 24)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(53, 17)
        Me.CheckBox8.TabIndex = 1
        Me.CheckBox8.Text = "6GHz"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Enabled = False
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox9.Location = New System.Drawing.Point(8, 40)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(40, 17)
        Me.CheckBox9.TabIndex = 24
        Me.CheckBox9.Text = "PE"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Checked = True
        Me.CheckBox10.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.CheckBox10.Location = New System.Drawing.Point(8, 24)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(48, 17)
        Me.CheckBox10.TabIndex = 0
        Me.CheckBox10.Text = "Auto"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label18)
        Me.GroupBox11.Controls.Add(Me.Label19)
        Me.GroupBox11.Controls.Add(Me.tbFWSerialNo)
        Me.GroupBox11.Controls.Add(Me.btnFWGetFile)
        Me.GroupBox11.Controls.Add(Me.tbFWPath)
        Me.GroupBox11.Location = New System.Drawing.Point(389, 3)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(217, 69)
        Me.GroupBox11.TabIndex = 41
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = " "
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label18.Location = New System.Drawing.Point(0, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Path:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label19.Location = New System.Drawing.Point(0, 18)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "SN:"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox4.Location = New System.Drawing.Point(36, 15)
        Me.TextBox4.MaxLength = 14
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(91, 20)
        Me.TextBox4.TabIndex = 20
        Me.TextBox4.Text = "00000000000000"
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button6.Location = New System.Drawing.Point(133, 15)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 21)
        Me.Button6.TabIndex = 19
        Me.Button6.Text = "get FW file"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.TextBox6.Location = New System.Drawing.Point(36, 41)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(175, 20)
        Me.TextBox6.TabIndex = 18
        Me.TextBox6.Text = "Z:\Projects\APSIN3000\Software\Sine_Source_BETA\fw"
        '
        'lblADCVal
        '
        Me.lblADCVal.AutoSize = True
        Me.lblADCVal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblADCVal.Location = New System.Drawing.Point(550, 168)
        Me.lblADCVal.Name = "lblADCVal"
        Me.lblADCVal.Size = New System.Drawing.Size(20, 13)
        Me.lblADCVal.TabIndex = 40
        Me.lblADCVal.Text = "0V"
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label126.Location = New System.Drawing.Point(404, 168)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(140, 13)
        Me.Label126.TabIndex = 39
        Me.Label126.Text = "Attenuator/Detector voltage"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label127.Location = New System.Drawing.Point(576, 168)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(23, 13)
        Me.Label127.TabIndex = 38
        Me.Label127.Text = "5 V"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label128.Location = New System.Drawing.Point(383, 168)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(23, 13)
        Me.Label128.TabIndex = 37
        Me.Label128.Text = "0 V"
        '
        'pbADCVal
        '
        Me.pbADCVal.Location = New System.Drawing.Point(386, 184)
        Me.pbADCVal.MarqueeAnimationSpeed = 0
        Me.pbADCVal.Maximum = 16383
        Me.pbADCVal.Name = "pbADCVal"
        Me.pbADCVal.Size = New System.Drawing.Size(212, 10)
        Me.pbADCVal.Step = 1
        Me.pbADCVal.TabIndex = 36
        '
        'btnFWPackage
        '
        Me.btnFWPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFWPackage.Location = New System.Drawing.Point(108, 141)
        Me.btnFWPackage.Name = "btnFWPackage"
        Me.btnFWPackage.Size = New System.Drawing.Size(115, 21)
        Me.btnFWPackage.TabIndex = 31
        Me.btnFWPackage.Text = "Create FW Package"
        Me.btnFWPackage.UseVisualStyleBackColor = True
        '
        'btnRcmFwUpload
        '
        Me.btnRcmFwUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnRcmFwUpload.Location = New System.Drawing.Point(108, 87)
        Me.btnRcmFwUpload.Name = "btnRcmFwUpload"
        Me.btnRcmFwUpload.Size = New System.Drawing.Size(115, 21)
        Me.btnRcmFwUpload.TabIndex = 33
        Me.btnRcmFwUpload.Text = "RCM FW upload"
        Me.btnRcmFwUpload.UseVisualStyleBackColor = True
        '
        'btnAvrFwUpload
        '
        Me.btnAvrFwUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAvrFwUpload.Location = New System.Drawing.Point(108, 60)
        Me.btnAvrFwUpload.Name = "btnAvrFwUpload"
        Me.btnAvrFwUpload.Size = New System.Drawing.Size(115, 21)
        Me.btnAvrFwUpload.TabIndex = 32
        Me.btnAvrFwUpload.Text = "AVR FW upload"
        Me.btnAvrFwUpload.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.debugAPSINComm)
        Me.GroupBox8.Controls.Add(Me.Label129)
        Me.GroupBox8.Controls.Add(Me.btnAVRCmd)
        Me.GroupBox8.Controls.Add(Me.btnDebugSendCmd)
        Me.GroupBox8.Controls.Add(Me.tbAVRCmd)
        Me.GroupBox8.Controls.Add(Me.btnDisablePolling)
        Me.GroupBox8.Controls.Add(Me.Label130)
        Me.GroupBox8.Controls.Add(Me.TextBox9)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 185)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(221, 126)
        Me.GroupBox8.TabIndex = 30
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Direct Communication"
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button8.Location = New System.Drawing.Point(102, 20)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(69, 21)
        Me.Button8.TabIndex = 30
        Me.Button8.Text = "debug"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label129.Location = New System.Drawing.Point(3, 86)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(91, 13)
        Me.Label129.TabIndex = 19
        Me.Label129.Text = "Command to AVR"
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button9.Location = New System.Drawing.Point(177, 103)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(38, 21)
        Me.Button9.TabIndex = 18
        Me.Button9.Text = "send"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'btnDebugSendCmd
        '
        Me.btnDebugSendCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDebugSendCmd.Location = New System.Drawing.Point(177, 62)
        Me.btnDebugSendCmd.Name = "btnDebugSendCmd"
        Me.btnDebugSendCmd.Size = New System.Drawing.Size(38, 21)
        Me.btnDebugSendCmd.TabIndex = 0
        Me.btnDebugSendCmd.Text = "send"
        Me.btnDebugSendCmd.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(6, 102)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(165, 22)
        Me.TextBox8.TabIndex = 0
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button11.Location = New System.Drawing.Point(6, 21)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 21)
        Me.Button11.TabIndex = 11
        Me.Button11.Text = "disable Polling"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label130.Location = New System.Drawing.Point(3, 45)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(80, 13)
        Me.Label130.TabIndex = 7
        Me.Label130.Text = "SCPI command"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(7, 61)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(164, 22)
        Me.TextBox9.TabIndex = 4
        '
        'tbXApem
        '
        Me.tbXApem.Controls.Add(Me.btnAdfSend)
        Me.tbXApem.Controls.Add(Me.Label124)
        Me.tbXApem.Controls.Add(Me.tbAdfCmd)
        Me.tbXApem.Controls.Add(Me.Label123)
        Me.tbXApem.Controls.Add(Me.Label121)
        Me.tbXApem.Controls.Add(Me.Label120)
        Me.tbXApem.Controls.Add(Me.Label119)
        Me.tbXApem.Controls.Add(Me.Label118)
        Me.tbXApem.Controls.Add(Me.Label117)
        Me.tbXApem.Controls.Add(Me.TextBox2)
        Me.tbXApem.Controls.Add(Me.btnAdfApply)
        Me.tbXApem.Controls.Add(Me.Label116)
        Me.tbXApem.Controls.Add(Me.tbBand)
        Me.tbXApem.Controls.Add(Me.Label115)
        Me.tbXApem.Controls.Add(Me.tbAdfR5)
        Me.tbXApem.Controls.Add(Me.Label122)
        Me.tbXApem.Controls.Add(Me.Label125)
        Me.tbXApem.Controls.Add(Me.tbAdfR4)
        Me.tbXApem.Controls.Add(Me.Label114)
        Me.tbXApem.Controls.Add(Me.Label112)
        Me.tbXApem.Controls.Add(Me.Label113)
        Me.tbXApem.Controls.Add(Me.Label111)
        Me.tbXApem.Controls.Add(Me.Label110)
        Me.tbXApem.Controls.Add(Me.Label109)
        Me.tbXApem.Controls.Add(Me.Label108)
        Me.tbXApem.Controls.Add(Me.Label106)
        Me.tbXApem.Controls.Add(Me.tbAdfR3)
        Me.tbXApem.Controls.Add(Me.Label107)
        Me.tbXApem.Controls.Add(Me.tbAdfR2)
        Me.tbXApem.Controls.Add(Me.Label105)
        Me.tbXApem.Controls.Add(Me.Label104)
        Me.tbXApem.Controls.Add(Me.Label103)
        Me.tbXApem.Controls.Add(Me.Label102)
        Me.tbXApem.Controls.Add(Me.Label101)
        Me.tbXApem.Controls.Add(Me.Label100)
        Me.tbXApem.Controls.Add(Me.Label99)
        Me.tbXApem.Controls.Add(Me.Label98)
        Me.tbXApem.Controls.Add(Me.Label97)
        Me.tbXApem.Controls.Add(Me.Label96)
        Me.tbXApem.Controls.Add(Me.Label93)
        Me.tbXApem.Controls.Add(Me.Label90)
        Me.tbXApem.Controls.Add(Me.Label91)
        Me.tbXApem.Controls.Add(Me.Label92)
        Me.tbXApem.Controls.Add(Me.Label87)
        Me.tbXApem.Controls.Add(Me.Label88)
        Me.tbXApem.Controls.Add(Me.Label89)
        Me.tbXApem.Controls.Add(Me.Label84)
        Me.tbXApem.Controls.Add(Me.Label85)
        Me.tbXApem.Controls.Add(Me.Label86)
        Me.tbXApem.Controls.Add(Me.tbAdfR1)
        Me.tbXApem.Controls.Add(Me.Label81)
        Me.tbXApem.Controls.Add(Me.Label82)
        Me.tbXApem.Controls.Add(Me.Label83)
        Me.tbXApem.Controls.Add(Me.Label70)
        Me.tbXApem.Controls.Add(Me.Label71)
        Me.tbXApem.Controls.Add(Me.Label72)
        Me.tbXApem.Controls.Add(Me.Label73)
        Me.tbXApem.Controls.Add(Me.Label74)
        Me.tbXApem.Controls.Add(Me.Label75)
        Me.tbXApem.Controls.Add(Me.Label76)
        Me.tbXApem.Controls.Add(Me.Label77)
        Me.tbXApem.Controls.Add(Me.Label78)
        Me.tbXApem.Controls.Add(Me.Label79)
        Me.tbXApem.Controls.Add(Me.Label60)
        Me.tbXApem.Controls.Add(Me.Label61)
        Me.tbXApem.Controls.Add(Me.Label62)
        Me.tbXApem.Controls.Add(Me.Label63)
        Me.tbXApem.Controls.Add(Me.Label64)
        Me.tbXApem.Controls.Add(Me.Label65)
        Me.tbXApem.Controls.Add(Me.Label66)
        Me.tbXApem.Controls.Add(Me.Label67)
        Me.tbXApem.Controls.Add(Me.Label68)
        Me.tbXApem.Controls.Add(Me.Label69)
        Me.tbXApem.Controls.Add(Me.Label50)
        Me.tbXApem.Controls.Add(Me.Label51)
        Me.tbXApem.Controls.Add(Me.Label52)
        Me.tbXApem.Controls.Add(Me.Label53)
        Me.tbXApem.Controls.Add(Me.Label54)
        Me.tbXApem.Controls.Add(Me.Label55)
        Me.tbXApem.Controls.Add(Me.Label56)
        Me.tbXApem.Controls.Add(Me.Label57)
        Me.tbXApem.Controls.Add(Me.Label58)
        Me.tbXApem.Controls.Add(Me.Label59)
        Me.tbXApem.Controls.Add(Me.Label49)
        Me.tbXApem.Controls.Add(Me.Label43)
        Me.tbXApem.Controls.Add(Me.Label42)
        Me.tbXApem.Controls.Add(Me.Label48)
        Me.tbXApem.Controls.Add(Me.Label47)
        Me.tbXApem.Controls.Add(Me.Label46)
        Me.tbXApem.Controls.Add(Me.Label45)
        Me.tbXApem.Controls.Add(Me.Label44)
        Me.tbXApem.Controls.Add(Me.Label40)
        Me.tbXApem.Controls.Add(Me.Label41)
        Me.tbXApem.Controls.Add(Me.tbAdfR0)
        Me.tbXApem.Controls.Add(Me.Label39)
        Me.tbXApem.Controls.Add(Me.Label35)
        Me.tbXApem.Controls.Add(Me.Label80)
        Me.tbXApem.Controls.Add(Me.Label94)
        Me.tbXApem.Controls.Add(Me.Label95)
        Me.tbXApem.Location = New System.Drawing.Point(4, 25)
        Me.tbXApem.Name = "tbXApem"
        Me.tbXApem.Padding = New System.Windows.Forms.Padding(3)
        Me.tbXApem.Size = New System.Drawing.Size(612, 315)
        Me.tbXApem.TabIndex = 1
        Me.tbXApem.Text = "APEM"
        Me.tbXApem.UseVisualStyleBackColor = True
        '
        'btnAdfSend
        '
        Me.btnAdfSend.Location = New System.Drawing.Point(7, 199)
        Me.btnAdfSend.Name = "btnAdfSend"
        Me.btnAdfSend.Size = New System.Drawing.Size(75, 23)
        Me.btnAdfSend.TabIndex = 105
        Me.btnAdfSend.Text = "Send"
        Me.btnAdfSend.UseVisualStyleBackColor = True
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(3, 55)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(85, 16)
        Me.Label124.TabIndex = 104
        Me.Label124.Text = "Commands"
        '
        'tbAdfCmd
        '
        Me.tbAdfCmd.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAdfCmd.Location = New System.Drawing.Point(0, 74)
        Me.tbAdfCmd.Multiline = True
        Me.tbAdfCmd.Name = "tbAdfCmd"
        Me.tbAdfCmd.Size = New System.Drawing.Size(235, 124)
        Me.tbAdfCmd.TabIndex = 103
        Me.tbAdfCmd.Text = "POW:ALC 0"
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label123.Location = New System.Drawing.Point(166, 257)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(69, 13)
        Me.Label123.TabIndex = 102
        Me.Label123.Text = "ADF4350 R5"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label121.Location = New System.Drawing.Point(166, 69)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(69, 13)
        Me.Label121.TabIndex = 101
        Me.Label121.Text = "ADF4350 R1"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label120.Location = New System.Drawing.Point(166, 210)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(69, 13)
        Me.Label120.TabIndex = 100
        Me.Label120.Text = "ADF4350 R4"
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label119.Location = New System.Drawing.Point(166, 163)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(69, 13)
        Me.Label119.TabIndex = 99
        Me.Label119.Text = "ADF4350 R3"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label118.Location = New System.Drawing.Point(166, 116)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(69, 13)
        Me.Label118.TabIndex = 98
        Me.Label118.Text = "ADF4350 R2"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label117.Location = New System.Drawing.Point(166, 22)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(69, 13)
        Me.Label117.TabIndex = 97
        Me.Label117.Text = "ADF4350 R0"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(504, 48)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(105, 150)
        Me.TextBox2.TabIndex = 96
        Me.TextBox2.Text = "Bands" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0: >= 2.2 GHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1: >= 1.5 GHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2: >= 900 " & _
            "MHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "3: not used" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "4: >= 650 MHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5:" & _
            " >= 350 MHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "6: >= 200 MHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "7: >= 0 (137.5) MHz" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "10: IF" & _
            " 9 kHz to < 137.5 MHz"
        '
        'btnAdfApply
        '
        Me.btnAdfApply.Location = New System.Drawing.Point(529, 267)
        Me.btnAdfApply.Name = "btnAdfApply"
        Me.btnAdfApply.Size = New System.Drawing.Size(75, 23)
        Me.btnAdfApply.TabIndex = 95
        Me.btnAdfApply.Text = "Apply"
        Me.btnAdfApply.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(501, 1)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(44, 16)
        Me.Label116.TabIndex = 94
        Me.Label116.Text = "Band"
        '
        'tbBand
        '
        Me.tbBand.Location = New System.Drawing.Point(504, 20)
        Me.tbBand.Name = "tbBand"
        Me.tbBand.Size = New System.Drawing.Size(47, 22)
        Me.tbBand.TabIndex = 93
        Me.tbBand.Text = "0"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label115.Location = New System.Drawing.Point(223, 240)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(77, 13)
        Me.Label115.TabIndex = 92
        Me.Label115.Text = "LD PIN MODE"
        '
        'tbAdfR5
        '
        Me.tbAdfR5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbAdfR5.Location = New System.Drawing.Point(241, 254)
        Me.tbAdfR5.Name = "tbAdfR5"
        Me.tbAdfR5.Size = New System.Drawing.Size(255, 20)
        Me.tbAdfR5.TabIndex = 87
        Me.tbAdfR5.Text = "00000000000000000000000000000101"
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.Color.Transparent
        Me.Label122.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
