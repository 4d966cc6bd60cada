Partial Class APSINGui
    Inherits System.Windows.Forms.Form

    'WICHTIG: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APSINGui))
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 11)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(120, 88)
        Me.GroupBox7.TabIndex = 99
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Swept Parameter"
        '
        'cbPowModeList
        '
        Me.cbPowModeList.AutoSize = True
        Me.cbPowModeList.Checked = True
        Me.cbPowModeList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbPowModeList.Location = New System.Drawing.Point(6, 42)
        Me.cbPowModeList.Name = "cbPowModeList"
        Me.cbPowModeList.Size = New System.Drawing.Size(56, 17)
        Me.cbPowModeList.TabIndex = 1
        Me.cbPowModeList.Text = "Power"
        Me.cbPowModeList.UseVisualStyleBackColor = True
        '
        'cbFreqModeList
        '
        Me.cbFreqModeList.AutoSize = True
        Me.cbFreqModeList.Checked = True
        Me.cbFreqModeList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbFreqModeList.Location = New System.Drawing.Point(6, 19)
        Me.cbFreqModeList.Name = "cbFreqModeList"
        Me.cbFreqModeList.Size = New System.Drawing.Size(76, 17)
        Me.cbFreqModeList.TabIndex = 0
        Me.cbFreqModeList.Text = "Frequency"
        Me.cbFreqModeList.UseVisualStyleBackColor = True
        '
        'cbLSweepRepInf
        '
        Me.cbLSweepRepInf.AutoSize = True
        Me.cbLSweepRepInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbLSweepRepInf.Location = New System.Drawing.Point(169, 174)
        Me.cbLSweepRepInf.Name = "cbLSweepRepInf"
        Me.cbLSweepRepInf.Size = New System.Drawing.Size(57, 17)
        Me.cbLSweepRepInf.TabIndex = 98
        Me.cbLSweepRepInf.Text = "Infinite"
        Me.cbLSweepRepInf.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(18, 173)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Repetitions"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.rbLsweepRand)
        Me.GroupBox6.Controls.Add(Me.rbLsweepUp)
        Me.GroupBox6.Controls.Add(Me.rbLsweepDown)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GroupBox6.Location = New System.Drawing.Point(135, 11)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(119, 88)
        Me.GroupBox6.TabIndex = 86
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Indexing"
        '
        'rbLsweepRand
        '
        Me.rbLsweepRand.AutoSize = True
        Me.rbLsweepRand.Location = New System.Drawing.Point(6, 65)
        Me.rbLsweepRand.Name = "rbLsweepRand"
        Me.rbLsweepRand.Size = New System.Drawing.Size(65, 17)
        Me.rbLsweepRand.TabIndex = 87
        Me.rbLsweepRand.TabStop = True
        Me.rbLsweepRand.Text = "Random"
        Me.rbLsweepRand.UseVisualStyleBackColor = True
        '
        'rbLsweepUp
        '
        Me.rbLsweepUp.AutoSize = True
        Me.rbLsweepUp.Checked = True
        Me.rbLsweepUp.Location = New System.Drawing.Point(6, 19)
        Me.rbLsweepUp.Name = "rbLsweepUp"
        Me.rbLsweepUp.Size = New System.Drawing.Size(39, 17)
        Me.rbLsweepUp.TabIndex = 9
        Me.rbLsweepUp.TabStop = True
        Me.rbLsweepUp.Text = "Up"
        Me.rbLsweepUp.UseVisualStyleBackColor = True
        '
        'rbLsweepDown
        '
        Me.rbLsweepDown.AutoSize = True
        Me.rbLsweepDown.Location = New System.Drawing.Point(6, 42)
        Me.rbLsweepDown.Name = "rbLsweepDown"
        Me.rbLsweepDown.Size = New System.Drawing.Size(53, 17)
        Me.rbLsweepDown.TabIndex = 12
        Me.rbLsweepDown.TabStop = True
        Me.rbLsweepDown.Text = "Down"
        Me.rbLsweepDown.UseVisualStyleBackColor = True
        '
        'btnLsweepSend
        '
        Me.btnLsweepSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnLsweepSend.Location = New System.Drawing.Point(324, 41)
        Me.btnLsweepSend.Name = "btnLsweepSend"
        Me.btnLsweepSend.Size = New System.Drawing.Size(128, 29)
        Me.btnLsweepSend.TabIndex = 85
        Me.btnLsweepSend.Text = "Send List to RAM"
        Me.ToolTip1.SetToolTip(Me.btnLsweepSend, "Send a .csv list file to the device RAM.")
        Me.btnLsweepSend.UseVisualStyleBackColor = True
        '
        'btnLsweep
        '
        Me.btnLsweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnLsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLsweep.Location = New System.Drawing.Point(9, 227)
        Me.btnLsweep.Name = "btnLsweep"
        Me.btnLsweep.Size = New System.Drawing.Size(128, 65)
        Me.btnLsweep.TabIndex = 84
        Me.btnLsweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnLsweep, "Start/Stop Power Sweep.")
        Me.btnLsweep.UseVisualStyleBackColor = False
        '
        'tbMod
        '
        Me.tbMod.Controls.Add(Me.TabControl1)
        Me.tbMod.Location = New System.Drawing.Point(4, 25)
        Me.tbMod.Name = "tbMod"
        Me.tbMod.Size = New System.Drawing.Size(616, 340)
        Me.tbMod.TabIndex = 9
        Me.tbMod.Text = "MODULATION"
        Me.tbMod.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tbPulmAm)
        Me.TabControl1.Controls.Add(Me.tbFmPm)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(610, 334)
        Me.TabControl1.TabIndex = 0
        '
        'tbPulmAm
        '
        Me.tbPulmAm.Controls.Add(Me.lblQuesModAm)
        Me.tbPulmAm.Controls.Add(Me.btnRFOnOff4)
        Me.tbPulmAm.Controls.Add(Me.gbintam)
        Me.tbPulmAm.Controls.Add(Me.gbextpulse)
        Me.tbPulmAm.Controls.Add(Me.gbpulse)
        Me.tbPulmAm.Location = New System.Drawing.Point(4, 25)
        Me.tbPulmAm.Name = "tbPulmAm"
        Me.tbPulmAm.Padding = New System.Windows.Forms.Padding(3)
        Me.tbPulmAm.Size = New System.Drawing.Size(602, 305)
        Me.tbPulmAm.TabIndex = 0
        Me.tbPulmAm.Text = "PULSE / AM"
        Me.tbPulmAm.UseVisualStyleBackColor = True
        '
        'lblQuesModAm
        '
        Me.lblQuesModAm.AutoSize = True
        Me.lblQuesModAm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuesModAm.Location = New System.Drawing.Point(445, 126)
        Me.lblQuesModAm.Name = "lblQuesModAm"
        Me.lblQuesModAm.Size = New System.Drawing.Size(148, 64)
        Me.lblQuesModAm.TabIndex = 125
        Me.lblQuesModAm.Text = "AM MODULATION" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DEPTH TOO HIGH" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Reduce depth" & _
            " or" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "reduce output power"
        '
        'btnRFOnOff4
        '
        Me.btnRFOnOff4.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff4.Location = New System.Drawing.Point(460, 230)
        Me.btnRFOnOff4.Name = "btnRFOnOff4"
        Me.btnRFOnOff4.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff4.TabIndex = 115
        Me.btnRFOnOff4.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff4, "Turns RF ON/OFF.")
        Me.btnRFOnOff4.UseVisualStyleBackColor = False
        '
        'gbintam
        '
        Me.gbintam.Controls.Add(Me.Label34)
        Me.gbintam.Controls.Add(Me.rbAmIntShapSqu)
        Me.gbintam.Controls.Add(Me.rbAmIntShapSine)
        Me.gbintam.Controls.Add(Me.btnAmGetData)
        Me.gbintam.Controls.Add(Me.Label28)
        Me.gbintam.Controls.Add(Me.apAMDept)
        Me.gbintam.Controls.Add(Me.btnAMStat)
        Me.gbintam.Controls.Add(Me.Label27)
        Me.gbintam.Controls.Add(Me.Label26)
        Me.gbintam.Controls.Add(Me.apAMIntFreq)
        Me.gbintam.Controls.Add(Me.Label23)
        Me.gbintam.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbintam.Location = New System.Drawing.Point(275, 6)
        Me.gbintam.Name = "gbintam"
        Me.gbintam.Size = New System.Drawing.Size(167, 293)
        Me.gbintam.TabIndex = 114
        Me.gbintam.TabStop = False
        Me.gbintam.Text = "int. AM"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label34.Location = New System.Drawing.Point(99, 172)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(38, 13)
        Me.Label34.TabIndex = 124
        Me.Label34.Text = "Shape"
        '
        'rbAmIntShapSqu
        '
        Me.rbAmIntShapSqu.AutoSize = True
        Me.rbAmIntShapSqu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbAmIntShapSqu.Location = New System.Drawing.Point(102, 211)
        Me.rbAmIntShapSqu.Name = "rbAmIntShapSqu"
        Me.rbAmIntShapSqu.Size = New System.Drawing.Size(59, 17)
        Me.rbAmIntShapSqu.TabIndex = 123
        Me.rbAmIntShapSqu.TabStop = True
        Me.rbAmIntShapSqu.Text = "Square"
        Me.rbAmIntShapSqu.UseVisualStyleBackColor = True
        '
        'rbAmIntShapSine
        '
        Me.rbAmIntShapSine.AutoSize = True
        Me.rbAmIntShapSine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbAmIntShapSine.Location = New System.Drawing.Point(102, 188)
        Me.rbAmIntShapSine.Name = "rbAmIntShapSine"
        Me.rbAmIntShapSine.Size = New System.Drawing.Size(46, 17)
        Me.rbAmIntShapSine.TabIndex = 122
        Me.rbAmIntShapSine.TabStop = True
        Me.rbAmIntShapSine.Text = "Sine"
        Me.rbAmIntShapSine.UseVisualStyleBackColor = True
        '
        'btnAmGetData
        '
        Me.btnAmGetData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAmGetData.Location = New System.Drawing.Point(105, 15)
        Me.btnAmGetData.Name = "btnAmGetData"
        Me.btnAmGetData.Size = New System.Drawing.Size(59, 21)
        Me.btnAmGetData.TabIndex = 121
        Me.btnAmGetData.Text = "Get Data"
        Me.btnAmGetData.UseVisualStyleBackColor = True
        Me.btnAmGetData.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label28.Location = New System.Drawing.Point(60, 179)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(15, 13)
        Me.Label28.TabIndex = 120
        Me.Label28.Text = "%"
        '
        'apAMDept
        '
        Me.apAMDept.AutoSize = True
        Me.apAMDept.DigitsInt = 2
        Me.apAMDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apAMDept.Location = New System.Drawing.Point(5, 146)
        Me.apAMDept.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.apAMDept.MaxVal = 99.0R
        Me.apAMDept.MinStep = 0.0R
        Me.apAMDept.MinVal = 1.0R
        Me.apAMDept.Name = "apAMDept"
        Me.apAMDept.Size = New System.Drawing.Size(56, 82)
        Me.apAMDept.TabIndex = 119
        '
        'btnAMStat
        '
        Me.btnAMStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnAMStat.Location = New System.Drawing.Point(44, 245)
        Me.btnAMStat.Name = "btnAMStat"
        Me.btnAMStat.Size = New System.Drawing.Size(117, 42)
        Me.btnAMStat.TabIndex = 118
        Me.btnAMStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnAMStat, "Start/Stop Amplitude Modulation.")
        Me.btnAMStat.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label27.Location = New System.Drawing.Point(5, 32)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(112, 13)
        Me.Label27.TabIndex = 117
        Me.Label27.Text = "Modulation Frequency"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label26.Location = New System.Drawing.Point(144, 78)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(20, 13)
        Me.Label26.TabIndex = 116
        Me.Label26.Text = "Hz"
        '
        'apAMIntFreq
        '
        Me.apAMIntFreq.AutoSize = True
        Me.apAMIntFreq.DigitsInt = 5
        Me.apAMIntFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apAMIntFreq.Location = New System.Drawing.Point(5, 45)
        Me.apAMIntFreq.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.apAMIntFreq.MaxVal = 10000.0R
        Me.apAMIntFreq.MinStep = 0.0R
        Me.apAMIntFreq.MinVal = 1.0R
        Me.apAMIntFreq.Name = "apAMIntFreq"
        Me.apAMIntFreq.Size = New System.Drawing.Size(140, 82)
        Me.apAMIntFreq.TabIndex = 115
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label23.Location = New System.Drawing.Point(5, 133)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(91, 13)
        Me.Label23.TabIndex = 114
        Me.Label23.Text = "Modulation Depth"
        '
        'gbextpulse
        '
        Me.gbextpulse.Controls.Add(Me.cbPulmPolExt)
        Me.gbextpulse.Controls.Add(Me.lblpulsewait)
        Me.gbextpulse.Controls.Add(Me.chbextpulse)
        Me.gbextpulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbextpulse.Location = New System.Drawing.Point(448, 6)
        Me.gbextpulse.Name = "gbextpulse"
        Me.gbextpulse.Size = New System.Drawing.Size(148, 76)
        Me.gbextpulse.TabIndex = 113
        Me.gbextpulse.TabStop = False
        Me.gbextpulse.Text = "ext. Pulse"
        '
        'cbPulmPolExt
        '
        Me.cbPulmPolExt.AutoSize = True
        Me.cbPulmPolExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbPulmPolExt.Location = New System.Drawing.Point(9, 51)
        Me.cbPulmPolExt.Name = "cbPulmPolExt"
        Me.cbPulmPolExt.Size = New System.Drawing.Size(98, 17)
        Me.cbPulmPolExt.TabIndex = 111
        Me.cbPulmPolExt.Text = "Inverse Polarity"
        Me.cbPulmPolExt.UseVisualStyleBackColor = True
        '
        'lblpulsewait
        '
        Me.lblpulsewait.AutoSize = True
        Me.lblpulsewait.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblpulsewait.Location = New System.Drawing.Point(80, 32)
        Me.lblpulsewait.Name = "lblpulsewait"
        Me.lblpulsewait.Size = New System.Drawing.Size(0, 13)
        Me.lblpulsewait.TabIndex = 1
        '
        'chbextpulse
        '
        Me.chbextpulse.AutoSize = True
        Me.chbextpulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chbextpulse.Location = New System.Drawing.Point(9, 28)
        Me.chbextpulse.Name = "chbextpulse"
        Me.chbextpulse.Size = New System.Drawing.Size(59, 17)
        Me.chbextpulse.TabIndex = 0
        Me.chbextpulse.Text = "Enable"
        Me.chbextpulse.UseVisualStyleBackColor = True
        '
        'gbpulse
        '
        Me.gbpulse.Controls.Add(Me.cbPulmPol)
        Me.gbpulse.Controls.Add(Me.Label25)
        Me.gbpulse.Controls.Add(Me.Label24)
        Me.gbpulse.Controls.Add(Me.appwPulmIntPer)
        Me.gbpulse.Controls.Add(Me.Appulsewidth1)
        Me.gbpulse.Controls.Add(Me.btnmod)
        Me.gbpulse.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbpulse.Location = New System.Drawing.Point(6, 6)
        Me.gbpulse.Name = "gbpulse"
        Me.gbpulse.Size = New System.Drawing.Size(263, 293)
        Me.gbpulse.TabIndex = 111
        Me.gbpulse.TabStop = False
        Me.gbpulse.Text = "int. Pulse Modulation"
        '
        'cbPulmPol
        '
        Me.cbPulmPol.AutoSize = True
        Me.cbPulmPol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbPulmPol.Location = New System.Drawing.Point(12, 241)
        Me.cbPulmPol.Name = "cbPulmPol"
        Me.cbPulmPol.Size = New System.Drawing.Size(98, 17)
        Me.cbPulmPol.TabIndex = 16
        Me.cbPulmPol.Text = "Inverse Polarity"
        Me.cbPulmPol.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label25.Location = New System.Drawing.Point(5, 32)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 13)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "Pulse Width"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label24.Location = New System.Drawing.Point(4, 133)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(117, 13)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Pulse Repetition Period"
        '
        'appwPulmIntPer
        '
        Me.appwPulmIntPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.appwPulmIntPer.Location = New System.Drawing.Point(-5, 130)
        Me.appwPulmIntPer.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.appwPulmIntPer.maxtime = 9999.9999R
        Me.appwPulmIntPer.mintime = 0.0001R
        Me.appwPulmIntPer.Name = "appwPulmIntPer"
        Me.appwPulmIntPer.Size = New System.Drawing.Size(265, 107)
        Me.appwPulmIntPer.TabIndex = 12
        '
        'Appulsewidth1
        '
        Me.Appulsewidth1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Appulsewidth1.Location = New System.Drawing.Point(-4, 29)
        Me.Appulsewidth1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Appulsewidth1.maxtime = 9999.9999R
        Me.Appulsewidth1.mintime = 0.0001R
        Me.Appulsewidth1.Name = "Appulsewidth1"
        Me.Appulsewidth1.Size = New System.Drawing.Size(281, 107)
        Me.Appulsewidth1.TabIndex = 5
        '
        'btnmod
        '
        Me.btnmod.BackColor = System.Drawing.Color.OrangeRed
        Me.btnmod.Location = New System.Drawing.Point(140, 245)
        Me.btnmod.Name = "btnmod"
        Me.btnmod.Size = New System.Drawing.Size(117, 42)
        Me.btnmod.TabIndex = 11
        Me.btnmod.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnmod, "Start/Stop Pulse Modulation.")
        Me.btnmod.UseVisualStyleBackColor = False
        '
        'tbFmPm
        '
        Me.tbFmPm.Controls.Add(Me.lblLfgDac)
        Me.tbFmPm.Controls.Add(Me.lblFmPmDac)
        Me.tbFmPm.Controls.Add(Me.lblLfgDacTitle)
        Me.tbFmPm.Controls.Add(Me.lblFmPmDacTitle)
        Me.tbFmPm.Controls.Add(Me.GroupBox10)
        Me.tbFmPm.Controls.Add(Me.btnRFOnOff5)
        Me.tbFmPm.Controls.Add(Me.gbPm)
        Me.tbFmPm.Controls.Add(Me.gbextmod)
        Me.tbFmPm.Location = New System.Drawing.Point(4, 25)
        Me.tbFmPm.Name = "tbFmPm"
        Me.tbFmPm.Padding = New System.Windows.Forms.Padding(3)
        Me.tbFmPm.Size = New System.Drawing.Size(602, 305)
        Me.tbFmPm.TabIndex = 1
        Me.tbFmPm.Text = "FM / PM"
        Me.tbFmPm.UseVisualStyleBackColor = True
        '
        'lblLfgDac
        '
        Me.lblLfgDac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLfgDac.Location = New System.Drawing.Point(344, 239)
        Me.lblLfgDac.Name = "lblLfgDac"
        Me.lblLfgDac.Size = New System.Drawing.Size(46, 13)
        Me.lblLfgDac.TabIndex = 121
        Me.lblLfgDac.Text = "0"
        Me.lblLfgDac.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblLfgDac.Visible = False
        '
        'lblFmPmDac
        '
        Me.lblFmPmDac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFmPmDac.Location = New System.Drawing.Point(344, 217)
        Me.lblFmPmDac.Name = "lblFmPmDac"
        Me.lblFmPmDac.Size = New System.Drawing.Size(46, 13)
        Me.lblFmPmDac.TabIndex = 120
        Me.lblFmPmDac.Text = "0"
        Me.lblFmPmDac.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblFmPmDac.Visible = False
        '
        'lblLfgDacTitle
        '
        Me.lblLfgDacTitle.AutoSize = True
        Me.lblLfgDacTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLfgDacTitle.Location = New System.Drawing.Point(215, 239)
        Me.lblLfgDacTitle.Name = "lblLfgDacTitle"
        Me.lblLfgDacTitle.Size = New System.Drawing.Size(107, 13)
        Me.lblLfgDacTitle.TabIndex = 119
        Me.lblLfgDacTitle.Text = "LFG Multiplying DAC:"
        Me.lblLfgDacTitle.Visible = False
        '
        'lblFmPmDacTitle
        '
        Me.lblFmPmDacTitle.AutoSize = True
        Me.lblFmPmDacTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFmPmDacTitle.Location = New System.Drawing.Point(215, 217)
        Me.lblFmPmDacTitle.Name = "lblFmPmDacTitle"
        Me.lblFmPmDacTitle.Size = New System.Drawing.Size(123, 13)
        Me.lblFmPmDacTitle.TabIndex = 118
        Me.lblFmPmDacTitle.Text = "FM/PM Multiplying DAC:"
        Me.lblFmPmDacTitle.Visible = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.pFmpmSourInt)
        Me.GroupBox10.Controls.Add(Me.rbFmpmSourInt)
        Me.GroupBox10.Controls.Add(Me.rbFmpmSourExt)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox10.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(203, 230)
        Me.GroupBox10.TabIndex = 117
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Source"
        '
        'pFmpmSourInt
        '
        Me.pFmpmSourInt.Controls.Add(Me.Label33)
        Me.pFmpmSourInt.Controls.Add(Me.Label32)
        Me.pFmpmSourInt.Controls.Add(Me.apFmpmFreq)
        Me.pFmpmSourInt.Controls.Add(Me.lblFmpmSourInt)
        Me.pFmpmSourInt.Location = New System.Drawing.Point(3, 78)
        Me.pFmpmSourInt.Name = "pFmpmSourInt"
        Me.pFmpmSourInt.Size = New System.Drawing.Size(199, 151)
        Me.pFmpmSourInt.TabIndex = 121
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label33.Location = New System.Drawing.Point(173, 97)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(20, 13)
        Me.Label33.TabIndex = 120
        Me.Label33.Text = "Hz"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label32.Location = New System.Drawing.Point(3, 51)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(112, 13)
        Me.Label32.TabIndex = 119
        Me.Label32.Text = "Modulation Frequency"
        '
        'apFmpmFreq
        '
        Me.apFmpmFreq.AutoSize = True
        Me.apFmpmFreq.DigitGroup = True
        Me.apFmpmFreq.DigitsInt = 6
        Me.apFmpmFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apFmpmFreq.Location = New System.Drawing.Point(3, 64)
        Me.apFmpmFreq.Margin = New System.Windows.Forms.Padding(4)
        Me.apFmpmFreq.MaxVal = 500000.0R
        Me.apFmpmFreq.MinStep = 0.0R
        Me.apFmpmFreq.MinVal = 10.0R
        Me.apFmpmFreq.Name = "apFmpmFreq"
        Me.apFmpmFreq.Size = New System.Drawing.Size(172, 82)
        Me.apFmpmFreq.TabIndex = 118
        '
        'lblFmpmSourInt
        '
        Me.lblFmpmSourInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFmpmSourInt.Location = New System.Drawing.Point(1, 3)
        Me.lblFmpmSourInt.Name = "lblFmpmSourInt"
        Me.lblFmpmSourInt.Size = New System.Drawing.Size(164, 78)
        Me.lblFmpmSourInt.TabIndex = 2
        Me.lblFmpmSourInt.Text = "Please connect the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & """FUNCT OUT"" and ""FM/PM"" plugs at the rear panel"
        '
        'rbFmpmSourInt
        '
        Me.rbFmpmSourInt.AutoSize = True
        Me.rbFmpmSourInt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbFmpmSourInt.Location = New System.Drawing.Point(6, 51)
        Me.rbFmpmSourInt.Name = "rbFmpmSourInt"
        Me.rbFmpmSourInt.Size = New System.Drawing.Size(155, 17)
        Me.rbFmpmSourInt.TabIndex = 1
        Me.rbFmpmSourInt.Text = "Internal LF Generator (Sine)"
        Me.rbFmpmSourInt.UseVisualStyleBackColor = True
        '
        'rbFmpmSourExt
        '
        Me.rbFmpmSourExt.AutoSize = True
        Me.rbFmpmSourExt.Checked = True
        Me.rbFmpmSourExt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbFmpmSourExt.Location = New System.Drawing.Point(6, 28)
        Me.rbFmpmSourExt.Name = "rbFmpmSourExt"
        Me.rbFmpmSourExt.Size = New System.Drawing.Size(63, 17)
        Me.rbFmpmSourExt.TabIndex = 0
        Me.rbFmpmSourExt.TabStop = True
        Me.rbFmpmSourExt.Text = "External"
        Me.rbFmpmSourExt.UseVisualStyleBackColor = True
        '
        'btnRFOnOff5
        '
        Me.btnRFOnOff5.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff5.Location = New System.Drawing.Point(460, 230)
        Me.btnRFOnOff5.Name = "btnRFOnOff5"
        Me.btnRFOnOff5.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff5.TabIndex = 116
        Me.btnRFOnOff5.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff5, "Turns RF ON/OFF.")
        Me.btnRFOnOff5.UseVisualStyleBackColor = False
        '
        'gbPm
        '
        Me.gbPm.Controls.Add(Me.lblQuesModPm)
        Me.gbPm.Controls.Add(Me.lblPmValueUnit)
        Me.gbPm.Controls.Add(Me.lblPmValue)
        Me.gbPm.Controls.Add(Me.apPmSens)
        Me.gbPm.Controls.Add(Me.btnPmStat)
        Me.gbPm.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbPm.Location = New System.Drawing.Point(431, 6)
        Me.gbPm.Name = "gbPm"
        Me.gbPm.Size = New System.Drawing.Size(168, 190)
        Me.gbPm.TabIndex = 114
        Me.gbPm.TabStop = False
        Me.gbPm.Text = "PM"
        '
        'lblQuesModPm
        '
        Me.lblQuesModPm.AutoSize = True
        Me.lblQuesModPm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuesModPm.Location = New System.Drawing.Point(-3, 123)
        Me.lblQuesModPm.Name = "lblQuesModPm"
        Me.lblQuesModPm.Size = New System.Drawing.Size(178, 16)
        Me.lblQuesModPm.TabIndex = 119
        Me.lblQuesModPm.Text = "SENSITIVITY TOO HIGH"
        '
        'lblPmValueUnit
        '
        Me.lblPmValueUnit.AutoSize = True
        Me.lblPmValueUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPmValueUnit.Location = New System.Drawing.Point(132, 71)
        Me.lblPmValueUnit.Name = "lblPmValueUnit"
        Me.lblPmValueUnit.Size = New System.Drawing.Size(34, 13)
        Me.lblPmValueUnit.TabIndex = 117
        Me.lblPmValueUnit.Text = "rad/V"
        '
        'lblPmValue
        '
        Me.lblPmValue.AutoSize = True
        Me.lblPmValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblPmValue.Location = New System.Drawing.Point(6, 25)
        Me.lblPmValue.Name = "lblPmValue"
        Me.lblPmValue.Size = New System.Drawing.Size(54, 13)
        Me.lblPmValue.TabIndex = 116
        Me.lblPmValue.Text = "Sensitivity"
        '
        'apPmSens
        '
        Me.apPmSens.AutoSize = True
        Me.apPmSens.DigitGroup = True
        Me.apPmSens.DigitsFrac = 2
        Me.apPmSens.DigitsInt = 2
        Me.apPmSens.Location = New System.Drawing.Point(6, 38)
        Me.apPmSens.MaxVal = 99.99R
        Me.apPmSens.MinStep = 0.0R
        Me.apPmSens.MinVal = 0.0R
        Me.apPmSens.Name = "apPmSens"
        Me.apPmSens.Size = New System.Drawing.Size(128, 82)
        Me.apPmSens.TabIndex = 13
        '
        'btnPmStat
        '
        Me.btnPmStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnPmStat.Location = New System.Drawing.Point(46, 142)
        Me.btnPmStat.Name = "btnPmStat"
        Me.btnPmStat.Size = New System.Drawing.Size(117, 42)
        Me.btnPmStat.TabIndex = 12
        Me.btnPmStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnPmStat, "Start/Stop Phase Modulation.")
        Me.btnPmStat.UseVisualStyleBackColor = False
        '
        'gbextmod
        '
        Me.gbextmod.Controls.Add(Me.pFmSens)
        Me.gbextmod.Controls.Add(Me.btnFmStat)
        Me.gbextmod.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbextmod.Location = New System.Drawing.Point(215, 6)
        Me.gbextmod.Name = "gbextmod"
        Me.gbextmod.Size = New System.Drawing.Size(210, 190)
        Me.gbextmod.TabIndex = 113
        Me.gbextmod.TabStop = False
        Me.gbextmod.Text = "FM"
        '
        'pFmSens
        '
        Me.pFmSens.Controls.Add(Me.lblQuesModFm)
        Me.pFmSens.Controls.Add(Me.lblFmValueUnit)
        Me.pFmSens.Controls.Add(Me.lblFmValue)
        Me.pFmSens.Controls.Add(Me.apFmSens)
        Me.pFmSens.Location = New System.Drawing.Point(3, 25)
        Me.pFmSens.Name = "pFmSens"
        Me.pFmSens.Size = New System.Drawing.Size(207, 117)
        Me.pFmSens.TabIndex = 119
        '
        'lblQuesModFm
        '
        Me.lblQuesModFm.AutoSize = True
        Me.lblQuesModFm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuesModFm.Location = New System.Drawing.Point(3, 98)
        Me.lblQuesModFm.Name = "lblQuesModFm"
        Me.lblQuesModFm.Size = New System.Drawing.Size(178, 16)
        Me.lblQuesModFm.TabIndex = 118
        Me.lblQuesModFm.Text = "SENSITIVITY TOO HIGH"
        '
        'lblFmValueUnit
        '
        Me.lblFmValueUnit.AutoSize = True
        Me.lblFmValueUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFmValueUnit.Location = New System.Drawing.Point(173, 46)
        Me.lblFmValueUnit.Name = "lblFmValueUnit"
        Me.lblFmValueUnit.Size = New System.Drawing.Size(32, 13)
        Me.lblFmValueUnit.TabIndex = 117
        Me.lblFmValueUnit.Text = "Hz/V"
        '
        'lblFmValue
        '
        Me.lblFmValue.AutoSize = True
        Me.lblFmValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblFmValue.Location = New System.Drawing.Point(3, 0)
        Me.lblFmValue.Name = "lblFmValue"
        Me.lblFmValue.Size = New System.Drawing.Size(54, 13)
        Me.lblFmValue.TabIndex = 115
        Me.lblFmValue.Text = "Sensitivity"
        '
        'apFmSens
        '
        Me.apFmSens.AutoSize = True
        Me.apFmSens.DigitGroup = True
        Me.apFmSens.DigitsInt = 6
        Me.apFmSens.Location = New System.Drawing.Point(3, 13)
        Me.apFmSens.MaxVal = 999999.0R
        Me.apFmSens.MinStep = 0.0R
        Me.apFmSens.MinVal = 0.0R
        Me.apFmSens.Name = "apFmSens"
        Me.apFmSens.Size = New System.Drawing.Size(172, 82)
        Me.apFmSens.TabIndex = 13
        '
        'btnFmStat
        '
        Me.btnFmStat.BackColor = System.Drawing.Color.OrangeRed
        Me.btnFmStat.Location = New System.Drawing.Point(87, 142)
        Me.btnFmStat.Name = "btnFmStat"
        Me.btnFmStat.Size = New System.Drawing.Size(117, 42)
        Me.btnFmStat.TabIndex = 12
        Me.btnFmStat.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnFmStat, "Start/Stop Frequency Modulation.")
        Me.btnFmStat.UseVisualStyleBackColor = False
        '
        'tbreference
        '
        Me.tbreference.BackColor = System.Drawing.Color.Transparent
        Me.tbreference.Controls.Add(Me.chbref)
        Me.tbreference.Controls.Add(Me.gbreference)
        Me.tbreference.Location = New System.Drawing.Point(4, 25)
        Me.tbreference.Name = "tbreference"
        Me.tbreference.Padding = New System.Windows.Forms.Padding(3)
        Me.tbreference.Size = New System.Drawing.Size(616, 340)
        Me.tbreference.TabIndex = 2
        Me.tbreference.Text = "REFERENCE"
        Me.tbreference.UseVisualStyleBackColor = True
        '
        'chbref
        '
        Me.chbref.AutoSize = True
        Me.chbref.Location = New System.Drawing.Point(13, 9)
        Me.chbref.Name = "chbref"
        Me.chbref.Size = New System.Drawing.Size(159, 20)
        Me.chbref.TabIndex = 1
        Me.chbref.Text = "Use ext. Reference"
        Me.chbref.UseVisualStyleBackColor = True
        '
        'gbreference
        '
        Me.gbreference.Controls.Add(Me.apfref)
        Me.gbreference.Controls.Add(Me.lbllock)
        Me.gbreference.Controls.Add(Me.pblock)
        Me.gbreference.Enabled = False
        Me.gbreference.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbreference.Location = New System.Drawing.Point(13, 32)
        Me.gbreference.Name = "gbreference"
        Me.gbreference.Size = New System.Drawing.Size(205, 152)
        Me.gbreference.TabIndex = 2
        Me.gbreference.TabStop = False
        Me.gbreference.Text = "Ext. Reference"
        '
        'apfref
        '
        Me.apfref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.apfref.Location = New System.Drawing.Point(8, 27)
        Me.apfref.Margin = New System.Windows.Forms.Padding(5)
        Me.apfref.maxfreq = 100.0R
        Me.apfref.minfreq = 1.0R
        Me.apfref.Name = "apfref"
        Me.apfref.Size = New System.Drawing.Size(166, 85)
        Me.apfref.TabIndex = 2
        '
        'lbllock
        '
        Me.lbllock.AutoSize = True
        Me.lbllock.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllock.Location = New System.Drawing.Point(6, 117)
        Me.lbllock.Name = "lbllock"
        Me.lbllock.Size = New System.Drawing.Size(85, 18)
        Me.lbllock.TabIndex = 1
        Me.lbllock.Text = "Not Locked"
        '
        'pblock
        '
        Me.pblock.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pblock.Image = CType(resources.GetObject("pblock.Image"), System.Drawing.Image)
        Me.pblock.Location = New System.Drawing.Point(97, 114)
        Me.pblock.Name = "pblock"
        Me.pblock.Size = New System.Drawing.Size(34, 25)
        Me.pblock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pblock.TabIndex = 0
        Me.pblock.TabStop = False
        '
        'tbTrigger
        '
        Me.tbTrigger.Controls.Add(Me.GroupBox5)
        Me.tbTrigger.Controls.Add(Me.GroupBox3)
        Me.tbTrigger.Controls.Add(Me.GroupBox1)
        Me.tbTrigger.Location = New System.Drawing.Point(4, 25)
        Me.tbTrigger.Name = "tbTrigger"
        Me.tbTrigger.Size = New System.Drawing.Size(616, 340)
        Me.tbTrigger.TabIndex = 6
        Me.tbTrigger.Text = "TRIGGER"
        Me.tbTrigger.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbTrigTypeGate)
        Me.GroupBox5.Controls.Add(Me.btnTrigApply)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.tbTrigDel)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.rbTrigTypePoin)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.rbTrigTypeNorm)
        Me.GroupBox5.Controls.Add(Me.tbTrigECO)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Location = New System.Drawing.Point(256, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(305, 268)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Trigger Parameter"
        '
        'rbTrigTypeGate
        '
        Me.rbTrigTypeGate.AutoSize = True
        Me.rbTrigTypeGate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigTypeGate.Location = New System.Drawing.Point(6, 74)
        Me.rbTrigTypeGate.Name = "rbTrigTypeGate"
        Me.rbTrigTypeGate.Size = New System.Drawing.Size(152, 17)
        Me.rbTrigTypeGate.TabIndex = 11
        Me.rbTrigTypeGate.Text = "Gated (TRIG:TYPE GATE)"
        Me.rbTrigTypeGate.UseVisualStyleBackColor = True
        '
        'btnTrigApply
        '
        Me.btnTrigApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnTrigApply.Location = New System.Drawing.Point(9, 159)
        Me.btnTrigApply.Name = "btnTrigApply"
        Me.btnTrigApply.Size = New System.Drawing.Size(75, 23)
        Me.btnTrigApply.TabIndex = 10
        Me.btnTrigApply.Text = "Apply"
        Me.btnTrigApply.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(194, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "us"
        '
        'tbTrigDel
        '
        Me.tbTrigDel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbTrigDel.Location = New System.Drawing.Point(87, 133)
        Me.tbTrigDel.Name = "tbTrigDel"
        Me.tbTrigDel.Size = New System.Drawing.Size(101, 20)
        Me.tbTrigDel.TabIndex = 8
        Me.tbTrigDel.Text = "0"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(6, 136)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "delay trigger by"
        '
        'rbTrigTypePoin
        '
        Me.rbTrigTypePoin.AutoSize = True
        Me.rbTrigTypePoin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigTypePoin.Location = New System.Drawing.Point(6, 51)
        Me.rbTrigTypePoin.Name = "rbTrigTypePoin"
        Me.rbTrigTypePoin.Size = New System.Drawing.Size(215, 17)
        Me.rbTrigTypePoin.TabIndex = 1
        Me.rbTrigTypePoin.Text = "Execute single entry (TRIG:TYPE POIN)"
        Me.rbTrigTypePoin.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(133, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "(1...255) event"
        '
        'rbTrigTypeNorm
        '
        Me.rbTrigTypeNorm.AutoSize = True
        Me.rbTrigTypeNorm.Checked = True
        Me.rbTrigTypeNorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigTypeNorm.Location = New System.Drawing.Point(6, 28)
        Me.rbTrigTypeNorm.Name = "rbTrigTypeNorm"
        Me.rbTrigTypeNorm.Size = New System.Drawing.Size(227, 17)
        Me.rbTrigTypeNorm.TabIndex = 0
        Me.rbTrigTypeNorm.TabStop = True
        Me.rbTrigTypeNorm.Text = "Execute complete list (TRIG:TYPE NORM)"
        Me.rbTrigTypeNorm.UseVisualStyleBackColor = True
        '
        'tbTrigECO
        '
        Me.tbTrigECO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbTrigECO.Location = New System.Drawing.Point(87, 107)
        Me.tbTrigECO.Name = "tbTrigECO"
        Me.tbTrigECO.Size = New System.Drawing.Size(40, 20)
        Me.tbTrigECO.TabIndex = 5
        Me.tbTrigECO.Text = "1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.Location = New System.Drawing.Point(6, 110)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(55, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Use every"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnTrig)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourBus)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourImm)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourExt1)
        Me.GroupBox3.Controls.Add(Me.rbTrigSourExt2)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 103)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(242, 180)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Trigger Source"
        '
        'btnTrig
        '
        Me.btnTrig.Enabled = False
        Me.btnTrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnTrig.Location = New System.Drawing.Point(161, 61)
        Me.btnTrig.Name = "btnTrig"
        Me.btnTrig.Size = New System.Drawing.Size(75, 23)
        Me.btnTrig.TabIndex = 8
        Me.btnTrig.Text = "Trigger"
        Me.btnTrig.UseVisualStyleBackColor = True
        '
        'rbTrigSourBus
        '
        Me.rbTrigSourBus.AutoSize = True
        Me.rbTrigSourBus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourBus.Location = New System.Drawing.Point(6, 64)
        Me.rbTrigSourBus.Name = "rbTrigSourBus"
        Me.rbTrigSourBus.Size = New System.Drawing.Size(113, 17)
        Me.rbTrigSourBus.TabIndex = 7
        Me.rbTrigSourBus.Text = "LAN Trigger (BUS)"
        Me.rbTrigSourBus.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbTrigSlopNeg)
        Me.GroupBox4.Controls.Add(Me.rbTrigSlopPos)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 109)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(93, 65)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        'rbTrigSlopNeg
        '
        Me.rbTrigSlopNeg.AutoSize = True
        Me.rbTrigSlopNeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSlopNeg.Location = New System.Drawing.Point(6, 39)
        Me.rbTrigSlopNeg.Name = "rbTrigSlopNeg"
        Me.rbTrigSlopNeg.Size = New System.Drawing.Size(79, 17)
        Me.rbTrigSlopNeg.TabIndex = 5
        Me.rbTrigSlopNeg.Text = "falling edge"
        Me.rbTrigSlopNeg.UseVisualStyleBackColor = True
        '
        'rbTrigSlopPos
        '
        Me.rbTrigSlopPos.AutoSize = True
        Me.rbTrigSlopPos.Checked = True
        Me.rbTrigSlopPos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSlopPos.Location = New System.Drawing.Point(6, 16)
        Me.rbTrigSlopPos.Name = "rbTrigSlopPos"
        Me.rbTrigSlopPos.Size = New System.Drawing.Size(76, 17)
        Me.rbTrigSlopPos.TabIndex = 4
        Me.rbTrigSlopPos.TabStop = True
        Me.rbTrigSlopPos.Text = "rising edge"
        Me.rbTrigSlopPos.UseVisualStyleBackColor = True
        '
        'rbTrigSourImm
        '
        Me.rbTrigSourImm.AutoSize = True
        Me.rbTrigSourImm.Checked = True
        Me.rbTrigSourImm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourImm.Location = New System.Drawing.Point(6, 21)
        Me.rbTrigSourImm.Name = "rbTrigSourImm"
        Me.rbTrigSourImm.Size = New System.Drawing.Size(98, 17)
        Me.rbTrigSourImm.TabIndex = 4
        Me.rbTrigSourImm.TabStop = True
        Me.rbTrigSourImm.Text = "Off (IMMediate)"
        Me.rbTrigSourImm.UseVisualStyleBackColor = True
        '
        'rbTrigSourExt1
        '
        Me.rbTrigSourExt1.AutoSize = True
        Me.rbTrigSourExt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourExt1.Location = New System.Drawing.Point(6, 87)
        Me.rbTrigSourExt1.Name = "rbTrigSourExt1"
        Me.rbTrigSourExt1.Size = New System.Drawing.Size(152, 17)
        Me.rbTrigSourExt1.TabIndex = 3
        Me.rbTrigSourExt1.Text = "External Trigger (EXTernal)"
        Me.rbTrigSourExt1.UseVisualStyleBackColor = True
        '
        'rbTrigSourExt2
        '
        Me.rbTrigSourExt2.AutoSize = True
        Me.rbTrigSourExt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigSourExt2.Location = New System.Drawing.Point(6, 44)
        Me.rbTrigSourExt2.Name = "rbTrigSourExt2"
        Me.rbTrigSourExt2.Size = New System.Drawing.Size(157, 17)
        Me.rbTrigSourExt2.TabIndex = 0
        Me.rbTrigSourExt2.Text = "RF on/off pushbutton (KEY)"
        Me.rbTrigSourExt2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnInitImm)
        Me.GroupBox1.Controls.Add(Me.rbTrigContOn)
        Me.GroupBox1.Controls.Add(Me.rbTrigContOff)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(242, 82)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Trigger Mode"
        '
        'btnInitImm
        '
        Me.btnInitImm.Enabled = False
        Me.btnInitImm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnInitImm.Location = New System.Drawing.Point(161, 18)
        Me.btnInitImm.Name = "btnInitImm"
        Me.btnInitImm.Size = New System.Drawing.Size(75, 23)
        Me.btnInitImm.TabIndex = 7
        Me.btnInitImm.Text = "Arm"
        Me.btnInitImm.UseVisualStyleBackColor = True
        '
        'rbTrigContOn
        '
        Me.rbTrigContOn.AutoSize = True
        Me.rbTrigContOn.Checked = True
        Me.rbTrigContOn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigContOn.Location = New System.Drawing.Point(6, 51)
        Me.rbTrigContOn.Name = "rbTrigContOn"
        Me.rbTrigContOn.Size = New System.Drawing.Size(142, 17)
        Me.rbTrigContOn.TabIndex = 6
        Me.rbTrigContOn.TabStop = True
        Me.rbTrigContOn.Text = "Repeat (INIT:CONT ON)"
        Me.rbTrigContOn.UseVisualStyleBackColor = True
        '
        'rbTrigContOff
        '
        Me.rbTrigContOff.AutoSize = True
        Me.rbTrigContOff.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.rbTrigContOff.Location = New System.Drawing.Point(6, 21)
        Me.rbTrigContOff.Name = "rbTrigContOff"
        Me.rbTrigContOff.Size = New System.Drawing.Size(140, 17)
        Me.rbTrigContOff.TabIndex = 5
        Me.rbTrigContOff.TabStop = True
    End Sub
End Class
