<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class APSINListEditor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(APSINListEditor))
        Me.dgvListEdit = New System.Windows.Forms.DataGridView()
        Me.Freq = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pow = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dwel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Del = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnListSave = New System.Windows.Forms.Button()
        Me.btnListOpen = New System.Windows.Forms.Button()
        Me.btnListDel = New System.Windows.Forms.Button()
        Me.BtnListDelAll = New System.Windows.Forms.Button()
        Me.lbMemList = New System.Windows.Forms.ListBox()
        Me.tbListRAM = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnListRecv = New System.Windows.Forms.Button()
        Me.btnListSend = New System.Windows.Forms.Button()
        Me.btnListLoad = New System.Windows.Forms.Button()
        Me.btnListStor = New System.Windows.Forms.Button()
        CType(Me.dgvListEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvListEdit
        '
        Me.dgvListEdit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.NullValue = """0"""
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvListEdit.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvListEdit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvListEdit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Freq, Me.Pow, Me.Dwel, Me.Del})
        Me.dgvListEdit.Location = New System.Drawing.Point(6, 19)
        Me.dgvListEdit.Name = "dgvListEdit"
        Me.dgvListEdit.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvListEdit.RowHeadersWidth = 60
        Me.dgvListEdit.RowTemplate.Height = 18
        Me.dgvListEdit.Size = New System.Drawing.Size(383, 363)
        Me.dgvListEdit.TabIndex = 4
        '
        'Freq
        '
        Me.Freq.HeaderText = "Frequency [Hz]"
        Me.Freq.Name = "Freq"
        Me.Freq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Freq.Width = 80
        '
        'Pow
        '
        Me.Pow.HeaderText = "Power [dBm]"
        Me.Pow.Name = "Pow"
        Me.Pow.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Pow.Width = 80
        '
        'Dwel
        '
        Me.Dwel.HeaderText = "Dwell (On) Time [s]"
        Me.Dwel.Name = "Dwel"
        Me.Dwel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Dwel.Width = 80
        '
        'Del
        '
        Me.Del.HeaderText = "Delay (Off) Time [s]"
        Me.Del.Name = "Del"
        Me.Del.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Del.Width = 80
        '
        'btnListSave
        '
        Me.btnListSave.Location = New System.Drawing.Point(121, 388)
        Me.btnListSave.Name = "btnListSave"
        Me.btnListSave.Size = New System.Drawing.Size(109, 23)
        Me.btnListSave.TabIndex = 5
        Me.btnListSave.Text = "Save list file (*.csv)"
        Me.btnListSave.UseVisualStyleBackColor = True
        '
        'btnListOpen
        '
        Me.btnListOpen.Location = New System.Drawing.Point(6, 388)
        Me.btnListOpen.Name = "btnListOpen"
        Me.btnListOpen.Size = New System.Drawing.Size(109, 23)
        Me.btnListOpen.TabIndex = 6
        Me.btnListOpen.Text = "Open list file (*.csv)"
        Me.btnListOpen.UseVisualStyleBackColor = True
        '
        'btnListDel
        '
        Me.btnListDel.Location = New System.Drawing.Point(6, 211)
        Me.btnListDel.Name = "btnListDel"
        Me.btnListDel.Size = New System.Drawing.Size(109, 23)
        Me.btnListDel.TabIndex = 10
        Me.btnListDel.Text = "Delete selected"
        Me.btnListDel.UseVisualStyleBackColor = True
        '
        'BtnListDelAll
        '
        Me.BtnListDelAll.Location = New System.Drawing.Point(6, 240)
        Me.BtnListDelAll.Name = "BtnListDelAll"
        Me.BtnListDelAll.Size = New System.Drawing.Size(109, 23)
        Me.BtnListDelAll.TabIndex = 11
        Me.BtnListDelAll.Text = "Delete all"
        Me.BtnListDelAll.UseVisualStyleBackColor = True
        '
        'lbMemList
        '
        Me.lbMemList.FormattingEnabled = True
        Me.lbMemList.Items.AddRange(New Object() {"List 0 - empty", "List 1 - empty", "List 2 - empty", "List 3 - empty", "List 4 - empty", "List 5 - empty", "List 6 - empty", "List 7 - empty", "List 8 - empty", "List 9 - empty", "List 10 - empty", "List 11 - empty", "List 12 - empty", "List 13 - empty"})
        Me.lbMemList.Location = New System.Drawing.Point(6, 19)
        Me.lbMemList.Name = "lbMemList"
        Me.lbMemList.Size = New System.Drawing.Size(109, 186)
        Me.lbMemList.TabIndex = 12
        '
        'tbListRAM
        '
        Me.tbListRAM.BackColor = System.Drawing.Color.White
        Me.tbListRAM.Location = New System.Drawing.Point(6, 19)
        Me.tbListRAM.Name = "tbListRAM"
        Me.tbListRAM.ReadOnly = True
        Me.tbListRAM.Size = New System.Drawing.Size(109, 20)
        Me.tbListRAM.TabIndex = 13
        Me.tbListRAM.Text = "empty"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tbListRAM)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(121, 57)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Device List RAM"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbMemList)
        Me.GroupBox2.Controls.Add(Me.btnListDel)
        Me.GroupBox2.Controls.Add(Me.BtnListDelAll)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 104)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(121, 269)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Device List Memory"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgvListEdit)
        Me.GroupBox3.Controls.Add(Me.btnListSave)
        Me.GroupBox3.Controls.Add(Me.btnListOpen)
        Me.GroupBox3.Location = New System.Drawing.Point(202, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(395, 417)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "List Editor"
        '
        'btnListRecv
        '
        Me.btnListRecv.Image = Global.APSINGui.My.Resources.Resources.arrowright
        Me.btnListRecv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnListRecv.Location = New System.Drawing.Point(139, 46)
        Me.btnListRecv.Name = "btnListRecv"
        Me.btnListRecv.Size = New System.Drawing.Size(57, 23)
        Me.btnListRecv.TabIndex = 18
        Me.btnListRecv.Text = "Get"
        Me.btnListRecv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnListRecv.UseVisualStyleBackColor = True
        '
        'btnListSend
        '
        Me.btnListSend.Image = Global.APSINGui.My.Resources.Resources.arrowleft
        Me.btnListSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnListSend.Location = New System.Drawing.Point(139, 17)
        Me.btnListSend.Name = "btnListSend"
        Me.btnListSend.Size = New System.Drawing.Size(57, 23)
        Me.btnListSend.TabIndex = 17
        Me.btnListSend.Text = "Send"
        Me.btnListSend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnListSend.UseVisualStyleBackColor = True
        '
        'btnListLoad
        '
        Me.btnListLoad.Image = Global.APSINGui.My.Resources.Resources.arrowup
        Me.btnListLoad.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnListLoad.Location = New System.Drawing.Point(76, 75)
        Me.btnListLoad.Name = "btnListLoad"
        Me.btnListLoad.Size = New System.Drawing.Size(57, 23)
        Me.btnListLoad.TabIndex = 9
        Me.btnListLoad.Text = "Load"
        Me.btnListLoad.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnListLoad.UseVisualStyleBackColor = True
        '
        'btnListStor
        '
        Me.btnListStor.Image = Global.APSINGui.My.Resources.Resources.arrowdown1
        Me.btnListStor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnListStor.Location = New System.Drawing.Point(12, 75)
        Me.btnListStor.Name = "btnListStor"
        Me.btnListStor.Size = New System.Drawing.Size(57, 23)
        Me.btnListStor.TabIndex = 8
        Me.btnListStor.Text = "Store"
        Me.btnListStor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnListStor.UseVisualStyleBackColor = True
        '
        'APSINListEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 441)
        Me.Controls.Add(Me.btnListRecv)
        Me.Controls.Add(Me.btnListSend)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnListLoad)
        Me.Controls.Add(Me.btnListStor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "APSINListEditor"
        Me.Text = "List Editor"
        CType(Me.dgvListEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvListEdit As System.Windows.Forms.DataGridView
    Friend WithEvents btnListSave As System.Windows.Forms.Button
    Friend WithEvents btnListOpen As System.Windows.Forms.Button
    Friend WithEvents btnListStor As System.Windows.Forms.Button
    Friend WithEvents btnListLoad As System.Windows.Forms.Button
    Friend WithEvents btnListDel As System.Windows.Forms.Button
    Friend WithEvents BtnListDelAll As System.Windows.Forms.Button
    Friend WithEvents lbMemList As System.Windows.Forms.ListBox
    Friend WithEvents tbListRAM As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnListSend As System.Windows.Forms.Button
    Friend WithEvents btnListRecv As System.Windows.Forms.Button
    Friend WithEvents Freq As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Pow As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dwel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Del As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
