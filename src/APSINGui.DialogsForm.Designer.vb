Partial Class APSINGui
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APSINGui))
        Me.toolnetconf.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolnetconf.Image = CType(resources.GetObject("toolnetconf.Image"), System.Drawing.Image)
        Me.toolnetconf.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolnetconf.Name = "toolnetconf"
        Me.toolnetconf.Size = New System.Drawing.Size(23, 22)
        Me.toolnetconf.Text = "Network Configuration"
        '
        'resettool
        '
        Me.resettool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.resettool.Image = CType(resources.GetObject("resettool.Image"), System.Drawing.Image)
        Me.resettool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.resettool.Name = "resettool"
        Me.resettool.Size = New System.Drawing.Size(23, 22)
        Me.resettool.Text = "Reset System"
        '
        'restarttool
        '
        Me.restarttool.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.restarttool.Image = CType(resources.GetObject("restarttool.Image"), System.Drawing.Image)
        Me.restarttool.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.restarttool.Name = "restarttool"
        Me.restarttool.Size = New System.Drawing.Size(23, 22)
        Me.restarttool.Text = "Restart Controller"
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "APSIN GUI Help:"
        '
        'btnrdcal
        '
        Me.btnrdcal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrdcal.Location = New System.Drawing.Point(127, 30)
        Me.btnrdcal.Name = "btnrdcal"
        Me.btnrdcal.Size = New System.Drawing.Size(137, 24)
        Me.btnrdcal.TabIndex = 5
        Me.btnrdcal.Text = "&Read Calibration Data"
        Me.ToolTip1.SetToolTip(Me.btnrdcal, "Reads calibration Data from APSIN.")
        Me.btnrdcal.UseVisualStyleBackColor = True
        '
        'btnreset
        '
        Me.btnreset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnreset.Location = New System.Drawing.Point(13, 30)
        Me.btnreset.Name = "btnreset"
        Me.btnreset.Size = New System.Drawing.Size(108, 24)
        Me.btnreset.TabIndex = 9
        Me.btnreset.Text = "R&eset System"
        Me.ToolTip1.SetToolTip(Me.btnreset, "Reset the APSIN System.")
        Me.btnreset.UseVisualStyleBackColor = True
        '
        'btnrestart
        '
        Me.btnrestart.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnrestart.Location = New System.Drawing.Point(13, 60)
        Me.btnrestart.Name = "btnrestart"
        Me.btnrestart.Size = New System.Drawing.Size(108, 24)
        Me.btnrestart.TabIndex = 11
        Me.btnrestart.Text = "Res&tart Controller"
        Me.ToolTip1.SetToolTip(Me.btnrestart, "Restart the APSIN Controller completely.")
        Me.btnrestart.UseVisualStyleBackColor = True
        '
        'btnsndcal
        '
        Me.btnsndcal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsndcal.Location = New System.Drawing.Point(127, 60)
        Me.btnsndcal.Name = "btnsndcal"
        Me.btnsndcal.Size = New System.Drawing.Size(137, 24)
        Me.btnsndcal.TabIndex = 6
        Me.btnsndcal.Text = "&Send Calibration Data"
        Me.ToolTip1.SetToolTip(Me.btnsndcal, "Sends Calibration Data to APSIN.")
        Me.btnsndcal.UseVisualStyleBackColor = True
        '
        'btnadread
        '
        Me.btnadread.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnadread.Location = New System.Drawing.Point(13, 90)
        Me.btnadread.Name = "btnadread"
        Me.btnadread.Size = New System.Drawing.Size(108, 24)
        Me.btnadread.TabIndex = 10
        Me.btnadread.Text = "&ADRead"
        Me.ToolTip1.SetToolTip(Me.btnadread, "Reads AD value.")
        Me.btnadread.UseVisualStyleBackColor = True
        '
        'btnddswrite
        '
        Me.btnddswrite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnddswrite.Location = New System.Drawing.Point(13, 120)
        Me.btnddswrite.Name = "btnddswrite"
        Me.btnddswrite.Size = New System.Drawing.Size(108, 24)
        Me.btnddswrite.TabIndex = 12
        Me.btnddswrite.Text = "DDS &write"
        Me.ToolTip1.SetToolTip(Me.btnddswrite, "Writes different DDS registers.")
        Me.btnddswrite.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(127, 90)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(137, 24)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Read Au&tocalibration"
        Me.ToolTip1.SetToolTip(Me.Button1, "Starts autocalibration.")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "C:\Dokumente und Einstellungen\OEM\Desktop\html help\apsin3000.chm"
        '
        'sfdconfig
        '
        Me.sfdconfig.DefaultExt = "reg"
        Me.sfdconfig.Filter = "REG files|*.reg|All files|*.*"
        '
        'opfconfig
        '
        Me.opfconfig.DefaultExt = "reg"
        Me.opfconfig.Filter = "REG files|*.reg|All files|*.*"
        '
        'opftable
        '
        Me.opftable.DefaultExt = "csv"
        Me.opftable.Filter = "CSV files|*.csv|Text files|*.txt|All files|*.*"
        '
        'opffirmware
        '
        Me.opffirmware.Filter = "FIR files|*.fir"
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Location = New System.Drawing.Point(91, 13)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton11.TabIndex = 12
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Table"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Location = New System.Drawing.Point(7, 13)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(54, 17)
        Me.RadioButton12.TabIndex = 9
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "Linear"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'txtserialsend
        '
        Me.txtserialsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtserialsend.Location = New System.Drawing.Point(13, 163)
        Me.txtserialsend.Name = "txtserialsend"
        Me.txtserialsend.Size = New System.Drawing.Size(182, 20)
        Me.txtserialsend.TabIndex = 13
        '
        'lblserialsend
        '
        Me.lblserialsend.AutoSize = True
        Me.lblserialsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblserialsend.Location = New System.Drawing.Point(10, 147)
        Me.lblserialsend.Name = "lblserialsend"
        Me.lblserialsend.Size = New System.Drawing.Size(74, 13)
        Me.lblserialsend.TabIndex = 14
        '
        'btnserialsend
        '
        Me.btnserialsend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnserialsend.Location = New System.Drawing.Point(201, 163)
        Me.btnserialsend.Name = "btnserialsend"
        Me.btnserialsend.Size = New System.Drawing.Size(54, 20)
        Me.btnserialsend.TabIndex = 15
        Me.btnserialsend.Text = "send"
        Me.btnserialsend.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(33, 62)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(59, 13)
        Me.Label37.TabIndex = 29
        Me.Label37.Text = "PE Version"
        '
        'tbPEVersion
        '
        Me.tbPEVersion.Location = New System.Drawing.Point(8, 57)
        Me.tbPEVersion.Name = "tbPEVersion"
        Me.tbPEVersion.Size = New System.Drawing.Size(23, 20)
        Me.tbPEVersion.TabIndex = 28
        Me.tbPEVersion.Text = "0"
        '
        'cbModelFmPm
        '
        Me.cbModelFmPm.AutoSize = True
        Me.cbModelFmPm.Enabled = False
        Me.cbModelFmPm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelFmPm.Location = New System.Drawing.Point(120, 40)
        Me.cbModelFmPm.Name = "cbModelFmPm"
        Me.cbModelFmPm.Size = New System.Drawing.Size(62, 17)
        Me.cbModelFmPm.TabIndex = 27
        Me.cbModelFmPm.Text = "FM/PM"
        Me.cbModelFmPm.UseVisualStyleBackColor = True
        '
        'cbModelLFO
        '
        Me.cbModelLFO.AutoSize = True
        Me.cbModelLFO.Enabled = False
        Me.cbModelLFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelLFO.Location = New System.Drawing.Point(64, 40)
        Me.cbModelLFO.Name = "cbModelLFO"
        Me.cbModelLFO.Size = New System.Drawing.Size(46, 17)
        Me.cbModelLFO.TabIndex = 26
        Me.cbModelLFO.Text = "LFO"
        Me.cbModelLFO.UseVisualStyleBackColor = True
        '
        'cbModelALC
        '
        Me.cbModelALC.AutoSize = True
        Me.cbModelALC.Enabled = False
        Me.cbModelALC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelALC.Location = New System.Drawing.Point(120, 24)
        Me.cbModelALC.Name = "cbModelALC"
        Me.cbModelALC.Size = New System.Drawing.Size(46, 17)
        Me.cbModelALC.TabIndex = 2
        Me.cbModelALC.Text = "ALC"
        Me.cbModelALC.UseVisualStyleBackColor = True
        '
        'cbModel6G
        '
        Me.cbModel6G.AutoSize = True
        Me.cbModel6G.Enabled = False
        Me.cbModel6G.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModel6G.Location = New System.Drawing.Point(64, 24)
        Me.cbModel6G.Name = "cbModel6G"
        Me.cbModel6G.Size = New System.Drawing.Size(53, 17)
        Me.cbModel6G.TabIndex = 1
        Me.cbModel6G.Text = "6GHz"
        Me.cbModel6G.UseVisualStyleBackColor = True
        '
        'cbModelPE
        '
        Me.cbModelPE.AutoSize = True
        Me.cbModelPE.Enabled = False
        Me.cbModelPE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelPE.Location = New System.Drawing.Point(8, 40)
        Me.cbModelPE.Name = "cbModelPE"
        Me.cbModelPE.Size = New System.Drawing.Size(40, 17)
        Me.cbModelPE.TabIndex = 24
        Me.cbModelPE.Text = "PE"
        Me.cbModelPE.UseVisualStyleBackColor = True
        '
        'cbModelAuto
        '
        Me.cbModelAuto.AutoSize = True
        Me.cbModelAuto.Checked = True
        Me.cbModelAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbModelAuto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbModelAuto.Location = New System.Drawing.Point(8, 24)
        Me.cbModelAuto.Name = "cbModelAuto"
        Me.cbModelAuto.Size = New System.Drawing.Size(48, 17)
        Me.cbModelAuto.TabIndex = 0
        Me.cbModelAuto.Text = "Auto"
        Me.cbModelAuto.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(0, 44)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(32, 13)
        Me.Label22.TabIndex = 22
        Me.Label22.Text = "Path:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label21.Location = New System.Drawing.Point(0, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(25, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "SN:"
        '
        'tbFWSerialNo
        '
        Me.tbFWSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbFWSerialNo.Location = New System.Drawing.Point(36, 15)
        Me.tbFWSerialNo.MaxLength = 14
        Me.tbFWSerialNo.Name = "tbFWSerialNo"
        Me.tbFWSerialNo.Size = New System.Drawing.Size(91, 20)
        Me.tbFWSerialNo.TabIndex = 20
        Me.tbFWSerialNo.Text = "00000000000000"
        '
        'btnFWGetFile
        '
        Me.btnFWGetFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFWGetFile.Location = New System.Drawing.Point(133, 15)
        Me.btnFWGetFile.Name = "btnFWGetFile"
        Me.btnFWGetFile.Size = New System.Drawing.Size(78, 21)
        Me.btnFWGetFile.TabIndex = 19
        Me.btnFWGetFile.Text = "get FW file"
        Me.btnFWGetFile.UseVisualStyleBackColor = True
        '
        'tbFWPath
        '
        Me.tbFWPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.tbFWPath.Location = New System.Drawing.Point(36, 41)
        Me.tbFWPath.Name = "tbFWPath"
        Me.tbFWPath.Size = New System.Drawing.Size(175, 20)
        Me.tbFWPath.TabIndex = 18
        Me.tbFWPath.Text = "Z:\Projects\APSIN3000\Software\Sine_Source_BETA\fw"
        '
        'btnSerialNo
        '
        Me.btnSerialNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnSerialNo.Location = New System.Drawing.Point(160, 49)
        Me.btnSerialNo.Name = "btnSerialNo"
        Me.btnSerialNo.Size = New System.Drawing.Size(44, 23)
        Me.btnSerialNo.TabIndex = 1
        Me.btnSerialNo.Text = "send"
        Me.btnSerialNo.UseVisualStyleBackColor = True
        '
        'debugAPSINComm
        '
        Me.debugAPSINComm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.debugAPSINComm.Location = New System.Drawing.Point(102, 20)
        Me.debugAPSINComm.Name = "debugAPSINComm"
        Me.debugAPSINComm.Size = New System.Drawing.Size(69, 21)
        Me.debugAPSINComm.TabIndex = 30
        Me.debugAPSINComm.Text = "debug"
        Me.debugAPSINComm.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(3, 86)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(91, 13)
        Me.Label38.TabIndex = 19
        Me.Label38.Text = "Command to AVR"
        '
        'btnAVRCmd
        '
        Me.btnAVRCmd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAVRCmd.Location = New System.Drawing.Point(177, 103)
        Me.btnAVRCmd.Name = "btnAVRCmd"
        Me.btnAVRCmd.Size = New System.Drawing.Size(38, 21)
        Me.btnAVRCmd.TabIndex = 18
        Me.btnAVRCmd.Text = "send"
        Me.btnAVRCmd.UseVisualStyleBackColor = True
        '
        'btnDebugSend
        '
        Me.btnDebugSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDebugSend.Location = New System.Drawing.Point(177, 62)
        Me.btnDebugSend.Name = "btnDebugSend"
        Me.btnDebugSend.Size = New System.Drawing.Size(38, 21)
        Me.btnDebugSend.TabIndex = 0
        Me.btnDebugSend.Text = "send"
        Me.btnDebugSend.UseVisualStyleBackColor = True
        '
        'tbAVRCmd
        '
        Me.tbAVRCmd.Location = New System.Drawing.Point(6, 102)
        Me.tbAVRCmd.Name = "tbAVRCmd"
        Me.tbAVRCmd.Size = New System.Drawing.Size(165, 20)
        Me.tbAVRCmd.TabIndex = 0
        '
        'btnDisablePolling
        '
        Me.btnDisablePolling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDisablePolling.Location = New System.Drawing.Point(6, 21)
        Me.btnDisablePolling.Name = "btnDisablePolling"
        Me.btnDisablePolling.Size = New System.Drawing.Size(90, 21)
        Me.btnDisablePolling.TabIndex = 11
        Me.btnDisablePolling.Text = "disable Polling"
        Me.btnDisablePolling.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(3, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "SCPI command"
        '
        'tbSCPICmd
        '
        Me.tbSCPICmd.Location = New System.Drawing.Point(7, 61)
        Me.tbSCPICmd.Name = "tbSCPICmd"
        Me.tbSCPICmd.Size = New System.Drawing.Size(164, 20)
        Me.tbSCPICmd.TabIndex = 4
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "Exit"
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Connect"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Network Configuration"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Find APSIN"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Connect"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Network Configuration"
        '
        'txtRecv
        '
        Me.txtRecv.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.txtRecv.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.txtRecv.Image = CType(resources.GetObject("txtRecv.Image"), System.Drawing.Image)
        Me.txtRecv.Name = "txtRecv"
        Me.txtRecv.Size = New System.Drawing.Size(20, 20)
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.ErrorImage = Nothing
        Me.PictureBox2.InitialImage = Nothing
        Me.PictureBox2.Location = New System.Drawing.Point(4, 14)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(144, 67)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'APSINGui
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(624, 477)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "APSINGui"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "APSIN GUI"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.toolstripcont.ResumeLayout(False)
        Me.networktool.ResumeLayout(False)
        Me.networktool.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.tabs.ResumeLayout(False)
        Me.tbctrl.ResumeLayout(False)
        Me.gbconfcal.ResumeLayout(False)
        Me.gblancon.ResumeLayout(False)
        Me.gblancon.PerformLayout()
        Me.tbCW.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.gbfrequency.ResumeLayout(False)
        Me.gbpower.ResumeLayout(False)
        Me.gbpower.PerformLayout()
        Me.tbsweep.ResumeLayout(False)
        Me.tbc2.ResumeLayout(False)
        Me.tbfsweep.ResumeLayout(False)
        Me.tbfsweep.PerformLayout()
        Me.gbAlcSweFreq.ResumeLayout(False)
        Me.gbAlcSweFreq.PerformLayout()
        Me.gbrepetitionmode.ResumeLayout(False)
        Me.gbrepetitionmode.PerformLayout()
        Me.gbsweepmode.ResumeLayout(False)
        Me.gbsweepmode.PerformLayout()
        Me.tbpsweep.ResumeLayout(False)
        Me.tbpsweep.PerformLayout()
        Me.gbAlcSwePow.ResumeLayout(False)
        Me.gbAlcSwePow.PerformLayout()
        Me.gbprepetitionmode.ResumeLayout(False)
        Me.gbprepetitionmode.PerformLayout()
        Me.gbpsweepmode.ResumeLayout(False)
        Me.gbpsweepmode.PerformLayout()
        Me.tblsweep.ResumeLayout(False)
        Me.tblsweep.PerformLayout()
        Me.gbAlcSweList.ResumeLayout(False)
        Me.gbAlcSweList.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.tbMod.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tbPulmAm.ResumeLayout(False)
        Me.tbPulmAm.PerformLayout()
        Me.gbintam.ResumeLayout(False)
        Me.gbintam.PerformLayout()
        Me.gbextpulse.ResumeLayout(False)
        Me.gbextpulse.PerformLayout()
        Me.gbpulse.ResumeLayout(False)
        Me.gbpulse.PerformLayout()
        Me.tbFmPm.ResumeLayout(False)
        Me.tbFmPm.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.pFmpmSourInt.ResumeLayout(False)
        Me.pFmpmSourInt.PerformLayout()
        Me.gbPm.ResumeLayout(False)
        Me.gbPm.PerformLayout()
        Me.gbextmod.ResumeLayout(False)
        Me.pFmSens.ResumeLayout(False)
        Me.pFmSens.PerformLayout()
        Me.tbreference.ResumeLayout(False)
        Me.tbreference.PerformLayout()
        Me.gbreference.ResumeLayout(False)
        Me.gbreference.PerformLayout()
        CType(Me.pblock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbTrigger.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tbLFO.ResumeLayout(False)
        Me.gbLfoSour.ResumeLayout(False)
        Me.gbLfoSour.PerformLayout()
        Me.gbLfoLfg.ResumeLayout(False)
        Me.gbLfoLfg.PerformLayout()
        Me.TabPageDebug.ResumeLayout(False)
        Me.tabsDebug.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.tbXDebug.ResumeLayout(False)
        Me.tbXDebug.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.tbXApem.ResumeLayout(False)
        Me.tbXApem.PerformLayout()
        CType(Me.pbaplogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Standard.ResumeLayout(False)
        Me.Standard.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
