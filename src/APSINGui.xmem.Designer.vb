<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xmem
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#1", "", ""}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#2", "", ""}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#3", "", ""}, -1)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#4", "", ""}, -1)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#5", "", ""}, -1)
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#6", "", ""}, -1)
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#7", "", ""}, -1)
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#8", "", ""}, -1)
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#9", "", ""}, -1)
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"#10", "", ""}, -1)
        Me.lswmem = New System.Windows.Forms.ListView
        Me.MEMORY = New System.Windows.Forms.ColumnHeader
        Me.Frequency = New System.Windows.Forms.ColumnHeader
        Me.Power = New System.Windows.Forms.ColumnHeader
        Me.lblmemfreq = New System.Windows.Forms.Label
        Me.txtmemfreq = New System.Windows.Forms.TextBox
        Me.lblmempwr = New System.Windows.Forms.Label
        Me.txtmempwr = New System.Windows.Forms.TextBox
        Me.gbmem = New System.Windows.Forms.GroupBox
        Me.lblmempwrunit = New System.Windows.Forms.Label
        Me.lblmemfrequnit = New System.Windows.Forms.Label
        Me.btnAdd = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnmemdelsel = New System.Windows.Forms.Button
        Me.btnmemdelall = New System.Windows.Forms.Button
        Me.gbmem.SuspendLayout()
        Me.SuspendLayout()
        '
        'lswmem
        '
        Me.lswmem.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.lswmem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.MEMORY, Me.Frequency, Me.Power})
        Me.lswmem.FullRowSelect = True
        Me.lswmem.GridLines = True
        Me.lswmem.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lswmem.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22})
        Me.lswmem.Location = New System.Drawing.Point(12, 12)
        Me.lswmem.MultiSelect = False
        Me.lswmem.Name = "lswmem"
        Me.lswmem.Size = New System.Drawing.Size(334, 164)
        Me.lswmem.TabIndex = 0
        Me.lswmem.UseCompatibleStateImageBehavior = False
        Me.lswmem.View = System.Windows.Forms.View.Details
        '
        'MEMORY
        '
        Me.MEMORY.Text = "MEMORY"
        Me.MEMORY.Width = 70
        '
        'Frequency
        '
        Me.Frequency.Text = "Frequency [Hz]"
        Me.Frequency.Width = 170
        '
        'Power
        '
        Me.Power.Text = "Power [dBm]"
        Me.Power.Width = 90
        '
        'lblmemfreq
        '
        Me.lblmemfreq.AutoSize = True
        Me.lblmemfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblmemfreq.Location = New System.Drawing.Point(9, 33)
        Me.lblmemfreq.Name = "lblmemfreq"
        Me.lblmemfreq.Size = New System.Drawing.Size(60, 13)
        Me.lblmemfreq.TabIndex = 2
        Me.lblmemfreq.Text = "Frequency:"
        '
        'txtmemfreq
        '
        Me.txtmemfreq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtmemfreq.Location = New System.Drawing.Point(75, 30)
        Me.txtmemfreq.Name = "txtmemfreq"
        Me.txtmemfreq.Size = New System.Drawing.Size(131, 20)
        Me.txtmemfreq.TabIndex = 3
        '
        'lblmempwr
        '
        Me.lblmempwr.AutoSize = True
        Me.lblmempwr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblmempwr.Location = New System.Drawing.Point(9, 59)
        Me.lblmempwr.Name = "lblmempwr"
        Me.lblmempwr.Size = New System.Drawing.Size(40, 13)
        Me.lblmempwr.TabIndex = 4
        Me.lblmempwr.Text = "Power:"
        '
        'txtmempwr
        '
        Me.txtmempwr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txtmempwr.Location = New System.Drawing.Point(75, 56)
        Me.txtmempwr.Name = "txtmempwr"
        Me.txtmempwr.Size = New System.Drawing.Size(131, 20)
        Me.txtmempwr.TabIndex = 5
        '
        'gbmem
        '
        Me.gbmem.Controls.Add(Me.lblmempwrunit)
        Me.gbmem.Controls.Add(Me.lblmemfrequnit)
        Me.gbmem.Controls.Add(Me.btnAdd)
        Me.gbmem.Controls.Add(Me.txtmempwr)
        Me.gbmem.Controls.Add(Me.lblmempwr)
        Me.gbmem.Controls.Add(Me.txtmemfreq)
        Me.gbmem.Controls.Add(Me.lblmemfreq)
        Me.gbmem.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold)
        Me.gbmem.Location = New System.Drawing.Point(9, 182)
        Me.gbmem.Name = "gbmem"
        Me.gbmem.Size = New System.Drawing.Size(337, 91)
        Me.gbmem.TabIndex = 6
        Me.gbmem.TabStop = False
        Me.gbmem.Text = "#1"
        '
        'lblmempwrunit
        '
        Me.lblmempwrunit.AutoSize = True
        Me.lblmempwrunit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblmempwrunit.Location = New System.Drawing.Point(212, 59)
        Me.lblmempwrunit.Name = "lblmempwrunit"
        Me.lblmempwrunit.Size = New System.Drawing.Size(28, 13)
        Me.lblmempwrunit.TabIndex = 9
        Me.lblmempwrunit.Text = "dBm"
        '
        'lblmemfrequnit
        '
        Me.lblmemfrequnit.AutoSize = True
        Me.lblmemfrequnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblmemfrequnit.Location = New System.Drawing.Point(212, 33)
        Me.lblmemfrequnit.Name = "lblmemfrequnit"
        Me.lblmemfrequnit.Size = New System.Drawing.Size(20, 13)
        Me.lblmemfrequnit.TabIndex = 8
        Me.lblmemfrequnit.Text = "Hz"
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAdd.Location = New System.Drawing.Point(247, 30)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 46)
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "Add / Change"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(352, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(77, 26)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(352, 44)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(77, 26)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnmemdelsel
        '
        Me.btnmemdelsel.Location = New System.Drawing.Point(351, 76)
        Me.btnmemdelsel.Name = "btnmemdelsel"
        Me.btnmemdelsel.Size = New System.Drawing.Size(77, 41)
        Me.btnmemdelsel.TabIndex = 9
        Me.btnmemdelsel.Text = "Delete Selected"
        Me.btnmemdelsel.UseVisualStyleBackColor = True
        '
        'btnmemdelall
        '
        Me.btnmemdelall.Location = New System.Drawing.Point(351, 123)
        Me.btnmemdelall.Name = "btnmemdelall"
        Me.btnmemdelall.Size = New System.Drawing.Size(77, 26)
        Me.btnmemdelall.TabIndex = 10
        Me.btnmemdelall.Text = "Delete All"
        Me.btnmemdelall.UseVisualStyleBackColor = True
        '
        'xmem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 292)
        Me.Controls.Add(Me.btnmemdelall)
        Me.Controls.Add(Me.btnmemdelsel)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbmem)
        Me.Controls.Add(Me.lswmem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "xmem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Memory Organisation"
        Me.gbmem.ResumeLayout(False)
        Me.gbmem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lswmem As System.Windows.Forms.ListView
    Friend WithEvents MEMORY As System.Windows.Forms.ColumnHeader
    Friend WithEvents Frequency As System.Windows.Forms.ColumnHeader
    Friend WithEvents Power As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblmemfreq As System.Windows.Forms.Label
    Friend WithEvents txtmemfreq As System.Windows.Forms.TextBox
    Friend WithEvents lblmempwr As System.Windows.Forms.Label
    Friend WithEvents txtmempwr As System.Windows.Forms.TextBox
    Friend WithEvents gbmem As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblmempwrunit As System.Windows.Forms.Label
    Friend WithEvents lblmemfrequnit As System.Windows.Forms.Label
    Friend WithEvents btnmemdelsel As System.Windows.Forms.Button
    Friend WithEvents btnmemdelall As System.Windows.Forms.Button
End Class
