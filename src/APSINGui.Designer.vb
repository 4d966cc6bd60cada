Partial Class APSINGui
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'tbctrl
        '
        Me.tbctrl.TabIndex = 3
        Me.tbctrl.Text = "CONTROL"
        Me.tbctrl.UseVisualStyleBackColor = True
        '
        'gbconfcal
        '
        Me.gbconfcal.Controls.Add(Me.Button3)
        Me.gbconfcal.Controls.Add(Me.btnnetconf)
        Me.gbconfcal.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbconfcal.Location = New System.Drawing.Point(8, 228)
        Me.gbconfcal.Name = "gbconfcal"
        Me.gbconfcal.Size = New System.Drawing.Size(600, 94)
        Me.gbconfcal.TabIndex = 4
        Me.gbconfcal.TabStop = False
        Me.gbconfcal.Text = "LAN Configuration && Memory Settings"
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Button3.Location = New System.Drawing.Point(145, 31)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(119, 49)
        Me.Button3.TabIndex = 10
        Me.Button3.Text = "&Memory Settings"
        Me.ToolTip1.SetToolTip(Me.Button3, "Edit the device's memory.")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'btnnetconf
        '
        Me.btnnetconf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnnetconf.Location = New System.Drawing.Point(13, 31)
        Me.btnnetconf.Name = "btnnetconf"
        Me.btnnetconf.Size = New System.Drawing.Size(126, 48)
        Me.btnnetconf.TabIndex = 4
        Me.btnnetconf.Text = "&Network Configuration"
        Me.ToolTip1.SetToolTip(Me.btnnetconf, "Changes the Network settings of the connected device.")
        Me.btnnetconf.UseVisualStyleBackColor = True
        '
        'gblancon
        '
        Me.gblancon.Controls.Add(Me.tbIPAddr)
        Me.gblancon.Controls.Add(Me.btnConnectTo)
        Me.gblancon.Controls.Add(Me.btnConnect)
        Me.gblancon.Controls.Add(Me.lv1)
        Me.gblancon.Controls.Add(Me.btnfind)
        Me.gblancon.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gblancon.Location = New System.Drawing.Point(8, 3)
        Me.gblancon.Name = "gblancon"
        Me.gblancon.Size = New System.Drawing.Size(600, 219)
        Me.gblancon.TabIndex = 1
        Me.gblancon.TabStop = False
        Me.gblancon.Text = "Detected Devices"
        '
        'tbIPAddr
        '
        Me.tbIPAddr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbIPAddr.Location = New System.Drawing.Point(420, 183)
        Me.tbIPAddr.Name = "tbIPAddr"
        Me.tbIPAddr.Size = New System.Drawing.Size(97, 20)
        Me.tbIPAddr.TabIndex = 5
        '
        'btnConnectTo
        '
        Me.btnConnectTo.BackColor = System.Drawing.Color.Transparent
        Me.btnConnectTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnectTo.Location = New System.Drawing.Point(420, 146)
        Me.btnConnectTo.Name = "btnConnectTo"
        Me.btnConnectTo.Size = New System.Drawing.Size(97, 31)
        Me.btnConnectTo.TabIndex = 4
        Me.btnConnectTo.Text = "Connect &to..."
        Me.ToolTip1.SetToolTip(Me.btnConnectTo, "Connects to the device at the IP address entered below.")
        Me.btnConnectTo.UseVisualStyleBackColor = False
        '
        'btnConnect
        '
        Me.btnConnect.BackColor = System.Drawing.Color.Transparent
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.Location = New System.Drawing.Point(420, 67)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(97, 31)
        Me.btnConnect.TabIndex = 3
        Me.btnConnect.Text = "C&onnect"
        Me.ToolTip1.SetToolTip(Me.btnConnect, "Connects to the selected device.")
        Me.btnConnect.UseVisualStyleBackColor = False
        '
        'lv1
        '
        Me.lv1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lv1.FullRowSelect = True
        Me.lv1.GridLines = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.Location = New System.Drawing.Point(6, 30)
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.ShowGroups = False
        Me.lv1.Size = New System.Drawing.Size(408, 173)
        Me.lv1.TabIndex = 1
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Device Name"
        Me.ColumnHeader2.Width = 160
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "IP"
        Me.ColumnHeader3.Width = 160
        '
        'btnfind
        '
        Me.btnfind.BackColor = System.Drawing.Color.Transparent
        Me.btnfind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnfind.Location = New System.Drawing.Point(420, 30)
        Me.btnfind.Name = "btnfind"
        Me.btnfind.Size = New System.Drawing.Size(97, 31)
        Me.btnfind.TabIndex = 2
        Me.btnfind.Text = "&Refresh"
        Me.ToolTip1.SetToolTip(Me.btnfind, "Finds all devices in your Network.")
        Me.btnfind.UseVisualStyleBackColor = False
        '
        'tbCW
        '
        Me.tbCW.BackColor = System.Drawing.Color.Transparent
        Me.tbCW.Controls.Add(Me.Button4)
        Me.tbCW.Controls.Add(Me.GroupBox2)
        Me.tbCW.Controls.Add(Me.btnrfonoff)
        Me.tbCW.Controls.Add(Me.gbfrequency)
        Me.tbCW.Controls.Add(Me.gbpower)
        Me.tbCW.Location = New System.Drawing.Point(4, 25)
        Me.tbCW.Name = "tbCW"
        Me.tbCW.Padding = New System.Windows.Forms.Padding(3)
        Me.tbCW.Size = New System.Drawing.Size(616, 340)
        Me.tbCW.TabIndex = 0
        Me.tbCW.Text = "CW"
        Me.tbCW.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(467, 205)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(134, 29)
        Me.Button4.TabIndex = 18
        Me.Button4.Text = "Save to Memory"
        Me.ToolTip1.SetToolTip(Me.Button4, "Save current settings on device memory.")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Apphase1)
        Me.GroupBox2.Location = New System.Drawing.Point(295, 177)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(166, 152)
        Me.GroupBox2.TabIndex = 17
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Phase"
        '
        'Apphase1
        '
        Me.Apphase1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apphase1.Location = New System.Drawing.Point(1, 40)
        Me.Apphase1.Margin = New System.Windows.Forms.Padding(4)
        Me.Apphase1.Name = "Apphase1"
        Me.Apphase1.Size = New System.Drawing.Size(174, 82)
        Me.Apphase1.TabIndex = 0
        '
        'btnrfonoff
        '
        Me.btnrfonoff.BackColor = System.Drawing.Color.LawnGreen
        Me.btnrfonoff.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrfonoff.Location = New System.Drawing.Point(467, 258)
        Me.btnrfonoff.Name = "btnrfonoff"
        Me.btnrfonoff.Size = New System.Drawing.Size(134, 62)
        Me.btnrfonoff.TabIndex = 3
        Me.btnrfonoff.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnrfonoff, "Turns RF ON/OFF.")
        Me.btnrfonoff.UseVisualStyleBackColor = False
        '
        'gbfrequency
        '
        Me.gbfrequency.Controls.Add(Me.Apfreq1)
        Me.gbfrequency.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbfrequency.Location = New System.Drawing.Point(3, 0)
        Me.gbfrequency.Name = "gbfrequency"
        Me.gbfrequency.Size = New System.Drawing.Size(595, 169)
        Me.gbfrequency.TabIndex = 1
        Me.gbfrequency.TabStop = False
        Me.gbfrequency.Text = "Frequency"
        '
        'Apfreq1
        '
        Me.Apfreq1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Apfreq1.Location = New System.Drawing.Point(9, 23)
        Me.Apfreq1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Apfreq1.maxfreq = 3500000000.0R
        Me.Apfreq1.minfreq = 1000.0R
        Me.Apfreq1.Name = "Apfreq1"
        Me.Apfreq1.Size = New System.Drawing.Size(584, 140)
        Me.Apfreq1.TabIndex = 2
        '
        'gbpower
        '
        Me.gbpower.Controls.Add(Me.lblQuesPow)
        Me.gbpower.Controls.Add(Me.Appwr1)
        Me.gbpower.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbpower.Location = New System.Drawing.Point(6, 172)
        Me.gbpower.Name = "gbpower"
        Me.gbpower.Size = New System.Drawing.Size(283, 157)
        Me.gbpower.TabIndex = 2
        Me.gbpower.TabStop = False
        Me.gbpower.Text = "Power"
        '
        'lblQuesPow
        '
        Me.lblQuesPow.AutoSize = True
        Me.lblQuesPow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuesPow.Location = New System.Drawing.Point(153, 15)
        Me.lblQuesPow.Name = "lblQuesPow"
        Me.lblQuesPow.Size = New System.Drawing.Size(97, 16)
        Me.lblQuesPow.TabIndex = 3
        Me.lblQuesPow.Text = "UNLEVELED"
        '
        'Appwr1
        '
        Me.Appwr1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Appwr1.Location = New System.Drawing.Point(1, 31)
        Me.Appwr1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Appwr1.maxpwr = 250.0R
        Me.Appwr1.minpwr = -1600.0R
        Me.Appwr1.Name = "Appwr1"
        Me.Appwr1.Size = New System.Drawing.Size(283, 117)
        Me.Appwr1.TabIndex = 2
        '
        'tbsweep
        '
        Me.tbsweep.BackColor = System.Drawing.Color.Transparent
        Me.tbsweep.Controls.Add(Me.tbc2)
        Me.tbsweep.Location = New System.Drawing.Point(4, 25)
        Me.tbsweep.Name = "tbsweep"
        Me.tbsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbsweep.Size = New System.Drawing.Size(616, 340)
        Me.tbsweep.TabIndex = 1
        Me.tbsweep.Text = "SWEEP"
        Me.tbsweep.UseVisualStyleBackColor = True
        '
        'tbc2
        '
        Me.tbc2.Controls.Add(Me.tbfsweep)
        Me.tbc2.Controls.Add(Me.tbpsweep)
        Me.tbc2.Controls.Add(Me.tblsweep)
        Me.tbc2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbc2.Location = New System.Drawing.Point(3, 3)
        Me.tbc2.Name = "tbc2"
        Me.tbc2.SelectedIndex = 0
        Me.tbc2.Size = New System.Drawing.Size(610, 334)
        Me.tbc2.TabIndex = 79
        '
        'tbfsweep
        '
        Me.tbfsweep.Controls.Add(Me.gbAlcSweFreq)
        Me.tbfsweep.Controls.Add(Me.btnRFOnOff1)
        Me.tbfsweep.Controls.Add(Me.cbSweDelAuto_tbFreq)
        Me.tbfsweep.Controls.Add(Me.Label5)
        Me.tbfsweep.Controls.Add(Me.Label6)
        Me.tbfsweep.Controls.Add(Me.FrSwOffT)
        Me.tbfsweep.Controls.Add(Me.apfstopfreq)
        Me.tbfsweep.Controls.Add(Me.apfstartfreq)
        Me.tbfsweep.Controls.Add(Me.lblstime_unit)
        Me.tbfsweep.Controls.Add(Me.lblsstep_unit)
        Me.tbfsweep.Controls.Add(Me.btnsweep)
        Me.tbfsweep.Controls.Add(Me.lblstepfsweep)
        Me.tbfsweep.Controls.Add(Me.lbltimesweep)
        Me.tbfsweep.Controls.Add(Me.lblstopfsweep)
        Me.tbfsweep.Controls.Add(Me.FrSwDwTi)
        Me.tbfsweep.Controls.Add(Me.FrSwPo)
        Me.tbfsweep.Controls.Add(Me.gbrepetitionmode)
        Me.tbfsweep.Controls.Add(Me.lblstartfsweep)
        Me.tbfsweep.Controls.Add(Me.gbsweepmode)
        Me.tbfsweep.Location = New System.Drawing.Point(4, 25)
        Me.tbfsweep.Name = "tbfsweep"
        Me.tbfsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbfsweep.Size = New System.Drawing.Size(602, 305)
        Me.tbfsweep.TabIndex = 0
        Me.tbfsweep.Text = "FREQ. SWEEP"
        Me.tbfsweep.UseVisualStyleBackColor = True
        '
        'gbAlcSweFreq
        '
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcOff_SweFreq)
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcHold_SweFreq)
        Me.gbAlcSweFreq.Controls.Add(Me.rbAlcOn_SweFreq)
        Me.gbAlcSweFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbAlcSweFreq.Location = New System.Drawing.Point(521, 118)
        Me.gbAlcSweFreq.Name = "gbAlcSweFreq"
        Me.gbAlcSweFreq.Size = New System.Drawing.Size(73, 86)
        Me.gbAlcSweFreq.TabIndex = 113
        Me.gbAlcSweFreq.TabStop = False
        Me.gbAlcSweFreq.Text = "ALC Mode"
        '
        'rbAlcOff_SweFreq
        '
        Me.rbAlcOff_SweFreq.AutoSize = True
        Me.rbAlcOff_SweFreq.Location = New System.Drawing.Point(6, 65)
        Me.rbAlcOff_SweFreq.Name = "rbAlcOff_SweFreq"
        Me.rbAlcOff_SweFreq.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOff_SweFreq.TabIndex = 2
        Me.rbAlcOff_SweFreq.Text = "Off"
        Me.rbAlcOff_SweFreq.UseVisualStyleBackColor = True
        '
        'rbAlcHold_SweFreq
        '
        Me.rbAlcHold_SweFreq.AutoSize = True
        Me.rbAlcHold_SweFreq.Location = New System.Drawing.Point(6, 42)
        Me.rbAlcHold_SweFreq.Name = "rbAlcHold_SweFreq"
        Me.rbAlcHold_SweFreq.Size = New System.Drawing.Size(47, 17)
        Me.rbAlcHold_SweFreq.TabIndex = 1
        Me.rbAlcHold_SweFreq.Text = "Hold"
        Me.rbAlcHold_SweFreq.UseVisualStyleBackColor = True
        '
        'rbAlcOn_SweFreq
        '
        Me.rbAlcOn_SweFreq.AutoSize = True
        Me.rbAlcOn_SweFreq.Checked = True
        Me.rbAlcOn_SweFreq.Location = New System.Drawing.Point(6, 19)
        Me.rbAlcOn_SweFreq.Name = "rbAlcOn_SweFreq"
        Me.rbAlcOn_SweFreq.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SweFreq.TabIndex = 0
        Me.rbAlcOn_SweFreq.TabStop = True
        Me.rbAlcOn_SweFreq.Text = "On"
        Me.rbAlcOn_SweFreq.UseVisualStyleBackColor = True
        '
        'btnRFOnOff1
        '
        Me.btnRFOnOff1.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff1.Location = New System.Drawing.Point(460, 230)
        Me.btnRFOnOff1.Name = "btnRFOnOff1"
        Me.btnRFOnOff1.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff1.TabIndex = 83
        Me.btnRFOnOff1.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff1, "Turns RF ON/OFF.")
        Me.btnRFOnOff1.UseVisualStyleBackColor = False
        '
        'cbSweDelAuto_tbFreq
        '
        Me.cbSweDelAuto_tbFreq.AutoSize = True
        Me.cbSweDelAuto_tbFreq.Checked = True
        Me.cbSweDelAuto_tbFreq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSweDelAuto_tbFreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbSweDelAuto_tbFreq.Location = New System.Drawing.Point(470, 186)
        Me.cbSweDelAuto_tbFreq.Name = "cbSweDelAuto_tbFreq"
        Me.cbSweDelAuto_tbFreq.Size = New System.Drawing.Size(48, 17)
        Me.cbSweDelAuto_tbFreq.TabIndex = 82
        Me.cbSweDelAuto_tbFreq.Text = "Auto"
        Me.cbSweDelAuto_tbFreq.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label5.Location = New System.Drawing.Point(444, 187)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "ms"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(342, 187)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(47, 13)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Off Time"
        '
        'FrSwOffT
        '
        Me.FrSwOffT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwOffT.Location = New System.Drawing.Point(395, 184)
        Me.FrSwOffT.Name = "FrSwOffT"
        Me.FrSwOffT.ReadOnly = True
        Me.FrSwOffT.Size = New System.Drawing.Size(43, 20)
        Me.FrSwOffT.TabIndex = 79
        Me.FrSwOffT.Text = "0"
        '
        'apfstopfreq
        '
        Me.apfstopfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apfstopfreq.Location = New System.Drawing.Point(9, 118)
        Me.apfstopfreq.maxfreq = 3500000000.0R
        Me.apfstopfreq.minfreq = 1000.0R
        Me.apfstopfreq.Name = "apfstopfreq"
        Me.apfstopfreq.Size = New System.Drawing.Size(318, 80)
        Me.apfstopfreq.TabIndex = 78
        '
        'apfstartfreq
        '
        Me.apfstartfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.apfstartfreq.Location = New System.Drawing.Point(9, 19)
        Me.apfstartfreq.maxfreq = 3500000000.0R
        Me.apfstartfreq.minfreq = 1000.0R
        Me.apfstartfreq.Name = "apfstartfreq"
        Me.apfstartfreq.Size = New System.Drawing.Size(318, 80)
        Me.apfstartfreq.TabIndex = 77
        '
        'lblstime_unit
        '
        Me.lblstime_unit.AutoSize = True
        Me.lblstime_unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblstime_unit.Location = New System.Drawing.Point(444, 161)
        Me.lblstime_unit.Name = "lblstime_unit"
        Me.lblstime_unit.Size = New System.Drawing.Size(20, 13)
        Me.lblstime_unit.TabIndex = 76
        Me.lblstime_unit.Text = "ms"
        '
        'lblsstep_unit
        '
        Me.lblsstep_unit.AutoSize = True
        Me.lblsstep_unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblsstep_unit.Location = New System.Drawing.Point(444, 135)
        Me.lblsstep_unit.Name = "lblsstep_unit"
        Me.lblsstep_unit.Size = New System.Drawing.Size(54, 13)
        Me.lblsstep_unit.TabIndex = 75
        Me.lblsstep_unit.Text = "over span"
        '
        'btnsweep
        '
        Me.btnsweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsweep.Location = New System.Drawing.Point(9, 227)
        Me.btnsweep.Name = "btnsweep"
        Me.btnsweep.Size = New System.Drawing.Size(128, 65)
        Me.btnsweep.TabIndex = 7
        Me.btnsweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnsweep, "Start/Stop Frequency Sweep.")
        Me.btnsweep.UseVisualStyleBackColor = False
        '
        'lblstepfsweep
        '
        Me.lblstepfsweep.AutoSize = True
        Me.lblstepfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstepfsweep.Location = New System.Drawing.Point(353, 135)
        Me.lblstepfsweep.Name = "lblstepfsweep"
        Me.lblstepfsweep.Size = New System.Drawing.Size(36, 13)
        Me.lblstepfsweep.TabIndex = 29
        Me.lblstepfsweep.Text = "Points"
        '
        'lbltimesweep
        '
        Me.lbltimesweep.AutoSize = True
        Me.lbltimesweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lbltimesweep.Location = New System.Drawing.Point(330, 161)
        Me.lbltimesweep.Name = "lbltimesweep"
        Me.lbltimesweep.Size = New System.Drawing.Size(59, 13)
        Me.lbltimesweep.TabIndex = 72
        Me.lbltimesweep.Text = "Dwell Time"
        '
        'lblstopfsweep
        '
        Me.lblstopfsweep.AutoSize = True
        Me.lblstopfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstopfsweep.Location = New System.Drawing.Point(6, 102)
        Me.lblstopfsweep.Name = "lblstopfsweep"
        Me.lblstopfsweep.Size = New System.Drawing.Size(82, 13)
        Me.lblstopfsweep.TabIndex = 30
        Me.lblstopfsweep.Text = "Stop Frequency"
        '
        'FrSwDwTi
        '
        Me.FrSwDwTi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwDwTi.Location = New System.Drawing.Point(395, 158)
        Me.FrSwDwTi.Name = "FrSwDwTi"
        Me.FrSwDwTi.Size = New System.Drawing.Size(43, 20)
        Me.FrSwDwTi.TabIndex = 4
        Me.FrSwDwTi.Text = "1"
        '
        'FrSwPo
        '
        Me.FrSwPo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwPo.Location = New System.Drawing.Point(395, 132)
        Me.FrSwPo.Name = "FrSwPo"
        Me.FrSwPo.Size = New System.Drawing.Size(43, 20)
        Me.FrSwPo.TabIndex = 3
        Me.FrSwPo.Text = "10"
        '
        'gbrepetitionmode
        '
        Me.gbrepetitionmode.Controls.Add(Me.FrSwInf)
        Me.gbrepetitionmode.Controls.Add(Me.FrSwRep)
        Me.gbrepetitionmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbrepetitionmode.Location = New System.Drawing.Point(333, 63)
        Me.gbrepetitionmode.Name = "gbrepetitionmode"
        Me.gbrepetitionmode.Size = New System.Drawing.Size(263, 44)
        Me.gbrepetitionmode.TabIndex = 6
        Me.gbrepetitionmode.TabStop = False
        Me.gbrepetitionmode.Text = "Repetitions"
        '
        'FrSwInf
        '
        Me.FrSwInf.AutoSize = True
        Me.FrSwInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwInf.Location = New System.Drawing.Point(59, 20)
        Me.FrSwInf.Name = "FrSwInf"
        Me.FrSwInf.Size = New System.Drawing.Size(57, 17)
        Me.FrSwInf.TabIndex = 104
        Me.FrSwInf.Text = "Infinite"
        Me.FrSwInf.UseVisualStyleBackColor = True
        '
        'FrSwRep
        '
        Me.FrSwRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrSwRep.Location = New System.Drawing.Point(7, 18)
        Me.FrSwRep.Name = "FrSwRep"
        Me.FrSwRep.Size = New System.Drawing.Size(46, 20)
        Me.FrSwRep.TabIndex = 103
        Me.FrSwRep.Text = "1"
        '
        'lblstartfsweep
        '
        Me.lblstartfsweep.AutoSize = True
        Me.lblstartfsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstartfsweep.Location = New System.Drawing.Point(6, 3)
        Me.lblstartfsweep.Name = "lblstartfsweep"
        Me.lblstartfsweep.Size = New System.Drawing.Size(82, 13)
        Me.lblstartfsweep.TabIndex = 64
        Me.lblstartfsweep.Text = "Start Frequency"
        '
        'gbsweepmode
        '
        Me.gbsweepmode.Controls.Add(Me.FrSwRand)
        Me.gbsweepmode.Controls.Add(Me.rblog)
        Me.gbsweepmode.Controls.Add(Me.rblinear)
        Me.gbsweepmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbsweepmode.Location = New System.Drawing.Point(333, 19)
        Me.gbsweepmode.Name = "gbsweepmode"
        Me.gbsweepmode.Size = New System.Drawing.Size(263, 38)
        Me.gbsweepmode.TabIndex = 5
        Me.gbsweepmode.TabStop = False
        Me.gbsweepmode.Text = "Sweep Mode"
        '
        'FrSwRand
        '
        Me.FrSwRand.AutoSize = True
        Me.FrSwRand.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.FrSwRand.Location = New System.Drawing.Point(165, 13)
        Me.FrSwRand.Name = "FrSwRand"
        Me.FrSwRand.Size = New System.Drawing.Size(66, 17)
        Me.FrSwRand.TabIndex = 105
        Me.FrSwRand.Text = "Random"
        Me.FrSwRand.UseVisualStyleBackColor = True
        '
        'rblog
        '
        Me.rblog.AutoSize = True
        Me.rblog.Location = New System.Drawing.Point(67, 13)
        Me.rblog.Name = "rblog"
        Me.rblog.Size = New System.Drawing.Size(43, 17)
        Me.rblog.TabIndex = 10
        Me.rblog.TabStop = True
        Me.rblog.Text = "Log"
        Me.rblog.UseVisualStyleBackColor = True
        '
        'rblinear
        '
        Me.rblinear.AutoSize = True
        Me.rblinear.Checked = True
        Me.rblinear.Location = New System.Drawing.Point(7, 13)
        Me.rblinear.Name = "rblinear"
        Me.rblinear.Size = New System.Drawing.Size(54, 17)
        Me.rblinear.TabIndex = 9
        Me.rblinear.TabStop = True
        Me.rblinear.Text = "Linear"
        Me.rblinear.UseVisualStyleBackColor = True
        '
        'tbpsweep
        '
        Me.tbpsweep.Controls.Add(Me.Label36)
        Me.tbpsweep.Controls.Add(Me.Label20)
        Me.tbpsweep.Controls.Add(Me.apPowStop)
        Me.tbpsweep.Controls.Add(Me.apPowStar)
        Me.tbpsweep.Controls.Add(Me.gbAlcSwePow)
        Me.tbpsweep.Controls.Add(Me.btnRFOnOff2)
        Me.tbpsweep.Controls.Add(Me.cbSweDelAuto_tbPow)
        Me.tbpsweep.Controls.Add(Me.Label7)
        Me.tbpsweep.Controls.Add(Me.Label8)
        Me.tbpsweep.Controls.Add(Me.PwSwOfTi)
        Me.tbpsweep.Controls.Add(Me.lblpt_unit)
        Me.tbpsweep.Controls.Add(Me.btnpsweep)
        Me.tbpsweep.Controls.Add(Me.lblpstep)
        Me.tbpsweep.Controls.Add(Me.lblpt)
        Me.tbpsweep.Controls.Add(Me.PwSwDwTi)
        Me.tbpsweep.Controls.Add(Me.lblpstop)
        Me.tbpsweep.Controls.Add(Me.gbprepetitionmode)
        Me.tbpsweep.Controls.Add(Me.PwSwPo)
        Me.tbpsweep.Controls.Add(Me.gbpsweepmode)
        Me.tbpsweep.Controls.Add(Me.lblpstart)
        Me.tbpsweep.Location = New System.Drawing.Point(4, 25)
        Me.tbpsweep.Name = "tbpsweep"
        Me.tbpsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpsweep.Size = New System.Drawing.Size(602, 305)
        Me.tbpsweep.TabIndex = 1
        Me.tbpsweep.Text = "POWER SWEEP"
        Me.tbpsweep.UseVisualStyleBackColor = True
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(164, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(28, 13)
        Me.Label36.TabIndex = 117
        Me.Label36.Text = "dBm"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(164, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 13)
        Me.Label20.TabIndex = 117
        Me.Label20.Text = "dBm"
        '
        'apPowStop
        '
        Me.apPowStop.AutoSize = True
        Me.apPowStop.DigitsFrac = 1
        Me.apPowStop.DigitsInt = 3
        Me.apPowStop.Location = New System.Drawing.Point(9, 119)
        Me.apPowStop.MaxVal = 0R
        Me.apPowStop.MinStep = 0R
        Me.apPowStop.MinVal = 0R
        Me.apPowStop.Name = "apPowStop"
        Me.apPowStop.Size = New System.Drawing.Size(156, 82)
        Me.apPowStop.TabIndex = 116
        Me.apPowStop.UseSign = True
        '
        'apPowStar
        '
        Me.apPowStar.AutoSize = True
        Me.apPowStar.DigitsFrac = 1
        Me.apPowStar.DigitsInt = 3
        Me.apPowStar.Location = New System.Drawing.Point(9, 19)
        Me.apPowStar.MaxVal = 0R
        Me.apPowStar.MinStep = 0R
        Me.apPowStar.MinVal = 0R
        Me.apPowStar.Name = "apPowStar"
        Me.apPowStar.Size = New System.Drawing.Size(156, 82)
        Me.apPowStar.TabIndex = 115
        Me.apPowStar.UseSign = True
        '
        'gbAlcSwePow
        '
        Me.gbAlcSwePow.Controls.Add(Me.rbAlcOff_SwePow)
        Me.gbAlcSwePow.Controls.Add(Me.rbAlcHold_SwePow)
        Me.gbAlcSwePow.Controls.Add(Me.rbAlcOn_SwePow)
        Me.gbAlcSwePow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbAlcSwePow.Location = New System.Drawing.Point(521, 118)
        Me.gbAlcSwePow.Name = "gbAlcSwePow"
        Me.gbAlcSwePow.Size = New System.Drawing.Size(73, 86)
        Me.gbAlcSwePow.TabIndex = 114
        Me.gbAlcSwePow.TabStop = False
        Me.gbAlcSwePow.Text = "ALC Mode"
        '
        'rbAlcOff_SwePow
        '
        Me.rbAlcOff_SwePow.AutoSize = True
        Me.rbAlcOff_SwePow.Location = New System.Drawing.Point(6, 65)
        Me.rbAlcOff_SwePow.Name = "rbAlcOff_SwePow"
        Me.rbAlcOff_SwePow.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOff_SwePow.TabIndex = 2
        Me.rbAlcOff_SwePow.Text = "Off"
        Me.rbAlcOff_SwePow.UseVisualStyleBackColor = True
        '
        'rbAlcHold_SwePow
        '
        Me.rbAlcHold_SwePow.AutoSize = True
        Me.rbAlcHold_SwePow.Location = New System.Drawing.Point(6, 42)
        Me.rbAlcHold_SwePow.Name = "rbAlcHold_SwePow"
        Me.rbAlcHold_SwePow.Size = New System.Drawing.Size(47, 17)
        Me.rbAlcHold_SwePow.TabIndex = 1
        Me.rbAlcHold_SwePow.Text = "Hold"
        Me.rbAlcHold_SwePow.UseVisualStyleBackColor = True
        '
        'rbAlcOn_SwePow
        '
        Me.rbAlcOn_SwePow.AutoSize = True
        Me.rbAlcOn_SwePow.Checked = True
        Me.rbAlcOn_SwePow.Location = New System.Drawing.Point(6, 19)
        Me.rbAlcOn_SwePow.Name = "rbAlcOn_SwePow"
        Me.rbAlcOn_SwePow.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SwePow.TabIndex = 0
        Me.rbAlcOn_SwePow.TabStop = True
        Me.rbAlcOn_SwePow.Text = "On"
        Me.rbAlcOn_SwePow.UseVisualStyleBackColor = True
        '
        'btnRFOnOff2
        '
        Me.btnRFOnOff2.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff2.Location = New System.Drawing.Point(460, 230)
        Me.btnRFOnOff2.Name = "btnRFOnOff2"
        Me.btnRFOnOff2.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff2.TabIndex = 98
        Me.btnRFOnOff2.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff2, "Turns RF ON/OFF.")
        Me.btnRFOnOff2.UseVisualStyleBackColor = False
        '
        'cbSweDelAuto_tbPow
        '
        Me.cbSweDelAuto_tbPow.AutoSize = True
        Me.cbSweDelAuto_tbPow.Checked = True
        Me.cbSweDelAuto_tbPow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSweDelAuto_tbPow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbSweDelAuto_tbPow.Location = New System.Drawing.Point(470, 186)
        Me.cbSweDelAuto_tbPow.Name = "cbSweDelAuto_tbPow"
        Me.cbSweDelAuto_tbPow.Size = New System.Drawing.Size(48, 17)
        Me.cbSweDelAuto_tbPow.TabIndex = 97
        Me.cbSweDelAuto_tbPow.Text = "Auto"
        Me.cbSweDelAuto_tbPow.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(444, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 96
        Me.Label7.Text = "ms"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(342, 187)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 95
        Me.Label8.Text = "Off Time"
        '
        'PwSwOfTi
        '
        Me.PwSwOfTi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PwSwOfTi.Location = New System.Drawing.Point(395, 184)
        Me.PwSwOfTi.Name = "PwSwOfTi"
        Me.PwSwOfTi.ReadOnly = True
        Me.PwSwOfTi.Size = New System.Drawing.Size(43, 20)
        Me.PwSwOfTi.TabIndex = 94
        Me.PwSwOfTi.Text = "0"
        Me.ToolTip1.SetToolTip(Me.PwSwOfTi, "Off time between sweep points. The total time spent on a sweep point is Dwell tim" & _
                "e + Off time.")
        '
        'lblpt_unit
        '
        Me.lblpt_unit.AutoSize = True
        Me.lblpt_unit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblpt_unit.Location = New System.Drawing.Point(444, 161)
        Me.lblpt_unit.Name = "lblpt_unit"
        Me.lblpt_unit.Size = New System.Drawing.Size(20, 13)
        Me.lblpt_unit.TabIndex = 91
        Me.lblpt_unit.Text = "ms"
        '
        'btnpsweep
        '
        Me.btnpsweep.BackColor = System.Drawing.Color.OrangeRed
        Me.btnpsweep.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnpsweep.Location = New System.Drawing.Point(9, 227)
        Me.btnpsweep.Name = "btnpsweep"
        Me.btnpsweep.Size = New System.Drawing.Size(128, 65)
        Me.btnpsweep.TabIndex = 83
        Me.btnpsweep.Text = "OFF"
        Me.ToolTip1.SetToolTip(Me.btnpsweep, "Start/Stop Power Sweep.")
        Me.btnpsweep.UseVisualStyleBackColor = False
        '
        'lblpstep
        '
        Me.lblpstep.AutoSize = True
        Me.lblpstep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpstep.Location = New System.Drawing.Point(353, 135)
        Me.lblpstep.Name = "lblpstep"
        Me.lblpstep.Size = New System.Drawing.Size(36, 13)
        Me.lblpstep.TabIndex = 84
        Me.lblpstep.Text = "Points"
        '
        'lblpt
        '
        Me.lblpt.AutoSize = True
        Me.lblpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblpt.Location = New System.Drawing.Point(330, 161)
        Me.lblpt.Name = "lblpt"
        Me.lblpt.Size = New System.Drawing.Size(59, 13)
        Me.lblpt.TabIndex = 87
        Me.lblpt.Text = "Dwell Time"
        '
        'PwSwDwTi
        '
        Me.PwSwDwTi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PwSwDwTi.Location = New System.Drawing.Point(395, 158)
        Me.PwSwDwTi.Name = "PwSwDwTi"
        Me.PwSwDwTi.Size = New System.Drawing.Size(43, 20)
        Me.PwSwDwTi.TabIndex = 80
        Me.PwSwDwTi.Text = "1"
        '
        'lblpstop
        '
        Me.lblpstop.AutoSize = True
        Me.lblpstop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpstop.Location = New System.Drawing.Point(6, 103)
        Me.lblpstop.Name = "lblpstop"
        Me.lblpstop.Size = New System.Drawing.Size(62, 13)
        Me.lblpstop.TabIndex = 85
        Me.lblpstop.Text = "Stop Power"
        '
        'gbprepetitionmode
        '
        Me.gbprepetitionmode.Controls.Add(Me.PwSwInf)
        Me.gbprepetitionmode.Controls.Add(Me.PwSwRep)
        Me.gbprepetitionmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbprepetitionmode.Location = New System.Drawing.Point(333, 63)
        Me.gbprepetitionmode.Name = "gbprepetitionmode"
        Me.gbprepetitionmode.Size = New System.Drawing.Size(263, 44)
        Me.gbprepetitionmode.TabIndex = 82
        Me.gbprepetitionmode.TabStop = False
        Me.gbprepetitionmode.Text = "Repetitions"
        '
        'PwSwInf
        '
        Me.PwSwInf.AutoSize = True
        Me.PwSwInf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PwSwInf.Location = New System.Drawing.Point(59, 20)
        Me.PwSwInf.Name = "PwSwInf"
        Me.PwSwInf.Size = New System.Drawing.Size(57, 17)
        Me.PwSwInf.TabIndex = 103
        Me.PwSwInf.Text = "Infinite"
        Me.PwSwInf.UseVisualStyleBackColor = True
        '
        'PwSwRep
        '
        Me.PwSwRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PwSwRep.Location = New System.Drawing.Point(7, 18)
        Me.PwSwRep.Name = "PwSwRep"
        Me.PwSwRep.Size = New System.Drawing.Size(46, 20)
        Me.PwSwRep.TabIndex = 102
        Me.PwSwRep.Text = "1"
        '
        'PwSwPo
        '
        Me.PwSwPo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PwSwPo.Location = New System.Drawing.Point(395, 132)
        Me.PwSwPo.Name = "PwSwPo"
        Me.PwSwPo.Size = New System.Drawing.Size(43, 20)
        Me.PwSwPo.TabIndex = 79
        Me.PwSwPo.Text = "10"
        '
        'gbpsweepmode
        '
        Me.gbpsweepmode.Controls.Add(Me.rbplinear)
        Me.gbpsweepmode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbpsweepmode.Location = New System.Drawing.Point(333, 19)
        Me.gbpsweepmode.Name = "gbpsweepmode"
        Me.gbpsweepmode.Size = New System.Drawing.Size(263, 38)
        Me.gbpsweepmode.TabIndex = 81
        Me.gbpsweepmode.TabStop = False
        Me.gbpsweepmode.Text = "Sweep Mode"
        '
        'rbplinear
        '
        Me.rbplinear.AutoSize = True
        Me.rbplinear.Checked = True
        Me.rbplinear.Location = New System.Drawing.Point(7, 13)
        Me.rbplinear.Name = "rbplinear"
        Me.rbplinear.Size = New System.Drawing.Size(54, 17)
        Me.rbplinear.TabIndex = 9
        Me.rbplinear.TabStop = True
        Me.rbplinear.Text = "Linear"
        Me.rbplinear.UseVisualStyleBackColor = True
        '
        'lblpstart
        '
        Me.lblpstart.AutoSize = True
        Me.lblpstart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpstart.Location = New System.Drawing.Point(6, 3)
        Me.lblpstart.Name = "lblpstart"
        Me.lblpstart.Size = New System.Drawing.Size(62, 13)
        Me.lblpstart.TabIndex = 86
        Me.lblpstart.Text = "Start Power"
        '
        'tblsweep
        '
        Me.tblsweep.Controls.Add(Me.gbAlcSweList)
        Me.tblsweep.Controls.Add(Me.btnListEditor)
        Me.tblsweep.Controls.Add(Me.btnRFOnOff3)
        Me.tblsweep.Controls.Add(Me.Label13)
        Me.tblsweep.Controls.Add(Me.Label12)
        Me.tblsweep.Controls.Add(Me.cbLSweepDwelUseList)
        Me.tblsweep.Controls.Add(Me.cbLSweepDelUseList)
        Me.tblsweep.Controls.Add(Me.Label11)
        Me.tblsweep.Controls.Add(Me.TextBox5)
        Me.tblsweep.Controls.Add(Me.Label10)
        Me.tblsweep.Controls.Add(Me.tbLSweepRep)
        Me.tblsweep.Controls.Add(Me.TextBox1)
        Me.tblsweep.Controls.Add(Me.GroupBox7)
        Me.tblsweep.Controls.Add(Me.cbLSweepRepInf)
        Me.tblsweep.Controls.Add(Me.Label9)
        Me.tblsweep.Controls.Add(Me.GroupBox6)
        Me.tblsweep.Controls.Add(Me.btnLsweepSend)
        Me.tblsweep.Controls.Add(Me.btnLsweep)
        Me.tblsweep.Location = New System.Drawing.Point(4, 25)
        Me.tblsweep.Name = "tblsweep"
        Me.tblsweep.Padding = New System.Windows.Forms.Padding(3)
        Me.tblsweep.Size = New System.Drawing.Size(602, 305)
        Me.tblsweep.TabIndex = 2
        Me.tblsweep.Text = "LIST SWEEP"
        Me.tblsweep.UseVisualStyleBackColor = True
        '
        'gbAlcSweList
        '
        Me.gbAlcSweList.Controls.Add(Me.rbAlcOff_SweList)
        Me.gbAlcSweList.Controls.Add(Me.rbAlcHold_SweList)
        Me.gbAlcSweList.Controls.Add(Me.rbAlcOn_SweList)
        Me.gbAlcSweList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.gbAlcSweList.Location = New System.Drawing.Point(521, 118)
        Me.gbAlcSweList.Name = "gbAlcSweList"
        Me.gbAlcSweList.Size = New System.Drawing.Size(73, 86)
        Me.gbAlcSweList.TabIndex = 112
        Me.gbAlcSweList.TabStop = False
        Me.gbAlcSweList.Text = "ALC Mode"
        '
        'rbAlcOff_SweList
        '
        Me.rbAlcOff_SweList.AutoSize = True
        Me.rbAlcOff_SweList.Location = New System.Drawing.Point(6, 65)
        Me.rbAlcOff_SweList.Name = "rbAlcOff_SweList"
        Me.rbAlcOff_SweList.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOff_SweList.TabIndex = 2
        Me.rbAlcOff_SweList.Text = "Off"
        Me.rbAlcOff_SweList.UseVisualStyleBackColor = True
        '
        'rbAlcHold_SweList
        '
        Me.rbAlcHold_SweList.AutoSize = True
        Me.rbAlcHold_SweList.Location = New System.Drawing.Point(6, 42)
        Me.rbAlcHold_SweList.Name = "rbAlcHold_SweList"
        Me.rbAlcHold_SweList.Size = New System.Drawing.Size(47, 17)
        Me.rbAlcHold_SweList.TabIndex = 1
        Me.rbAlcHold_SweList.Text = "Hold"
        Me.rbAlcHold_SweList.UseVisualStyleBackColor = True
        '
        'rbAlcOn_SweList
        '
        Me.rbAlcOn_SweList.AutoSize = True
        Me.rbAlcOn_SweList.Checked = True
        Me.rbAlcOn_SweList.Location = New System.Drawing.Point(6, 19)
        Me.rbAlcOn_SweList.Name = "rbAlcOn_SweList"
        Me.rbAlcOn_SweList.Size = New System.Drawing.Size(39, 17)
        Me.rbAlcOn_SweList.TabIndex = 0
        Me.rbAlcOn_SweList.TabStop = True
        Me.rbAlcOn_SweList.Text = "On"
        Me.rbAlcOn_SweList.UseVisualStyleBackColor = True
        '
        'btnListEditor
        '
        Me.btnListEditor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnListEditor.Location = New System.Drawing.Point(324, 76)
        Me.btnListEditor.Name = "btnListEditor"
        Me.btnListEditor.Size = New System.Drawing.Size(128, 29)
        Me.btnListEditor.TabIndex = 111
        Me.btnListEditor.Text = "List Memory"
        Me.ToolTip1.SetToolTip(Me.btnListEditor, "Edit a list.")
        Me.btnListEditor.UseVisualStyleBackColor = True
        '
        'btnRFOnOff3
        '
        Me.btnRFOnOff3.BackColor = System.Drawing.Color.LawnGreen
        Me.btnRFOnOff3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRFOnOff3.Location = New System.Drawing.Point(460, 230)
        Me.btnRFOnOff3.Name = "btnRFOnOff3"
        Me.btnRFOnOff3.Size = New System.Drawing.Size(134, 62)
        Me.btnRFOnOff3.TabIndex = 109
        Me.btnRFOnOff3.Text = "RF ON"
        Me.ToolTip1.SetToolTip(Me.btnRFOnOff3, "Turns RF ON/OFF.")
        Me.btnRFOnOff3.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(143, 147)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(20, 13)
        Me.Label13.TabIndex = 108
        Me.Label13.Text = "ms"
        Me.Label13.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(143, 119)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(20, 13)
        Me.Label12.TabIndex = 107
        Me.Label12.Text = "ms"
        Me.Label12.Visible = False
        '
        'cbLSweepDwelUseList
        '
        Me.cbLSweepDwelUseList.AutoSize = True
        Me.cbLSweepDwelUseList.Checked = True
        Me.cbLSweepDwelUseList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbLSweepDwelUseList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbLSweepDwelUseList.Location = New System.Drawing.Point(169, 118)
        Me.cbLSweepDwelUseList.Name = "cbLSweepDwelUseList"
        Me.cbLSweepDwelUseList.Size = New System.Drawing.Size(64, 17)
        Me.cbLSweepDwelUseList.TabIndex = 106
        Me.cbLSweepDwelUseList.Text = "Use List"
        Me.cbLSweepDwelUseList.UseVisualStyleBackColor = True
        Me.cbLSweepDwelUseList.Visible = False
        '
        'cbLSweepDelUseList
        '
        Me.cbLSweepDelUseList.AutoSize = True
        Me.cbLSweepDelUseList.Checked = True
        Me.cbLSweepDelUseList.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbLSweepDelUseList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbLSweepDelUseList.Location = New System.Drawing.Point(169, 146)
        Me.cbLSweepDelUseList.Name = "cbLSweepDelUseList"
        Me.cbLSweepDelUseList.Size = New System.Drawing.Size(64, 17)
        Me.cbLSweepDelUseList.TabIndex = 105
        Me.cbLSweepDelUseList.Text = "Use List"
        Me.cbLSweepDelUseList.UseVisualStyleBackColor = True
        Me.cbLSweepDelUseList.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(18, 119)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 104
        Me.Label11.Text = "Dwell Time"
        Me.Label11.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(84, 114)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(53, 20)
        Me.TextBox5.TabIndex = 103
        Me.TextBox5.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(18, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 102
        Me.Label10.Text = "Off Time"
        Me.Label10.Visible = False
        '
        'tbLSweepRep
        '
        Me.tbLSweepRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLSweepRep.Location = New System.Drawing.Point(84, 170)
        Me.tbLSweepRep.Name = "tbLSweepRep"
        Me.tbLSweepRep.Size = New System.Drawing.Size(53, 20)
        Me.tbLSweepRep.TabIndex = 101
        Me.tbLSweepRep.Text = "1"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(84, 142)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(53, 20)
        Me.TextBox1.TabIndex = 100
        Me.TextBox1.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.cbPowModeList)
        Me.GroupBox7.Controls.Add(Me.cbFreqModeList)
    End Sub

End Class
