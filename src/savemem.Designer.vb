<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class savemem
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
        Me.lblmem = New System.Windows.Forms.Label
        Me.cbmem = New System.Windows.Forms.ComboBox
        Me.lblfreq = New System.Windows.Forms.Label
        Me.lblfreqval = New System.Windows.Forms.Label
        Me.lblpwr = New System.Windows.Forms.Label
        Me.lblpwrval = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblmem
        '
        Me.lblmem.AutoSize = True
        Me.lblmem.Location = New System.Drawing.Point(12, 15)
        Me.lblmem.Name = "lblmem"
        Me.lblmem.Size = New System.Drawing.Size(60, 13)
        Me.lblmem.Text = "Memory"
        '
        'cbmem
        '
        Me.cbmem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbmem.Items.AddRange(New Object() {"#1", "#2", "#3", "#4", "#5", "#6", "#7", "#8", "#9", "#10"})
        Me.cbmem.Location = New System.Drawing.Point(90, 12)
        Me.cbmem.Name = "cbmem"
        Me.cbmem.Size = New System.Drawing.Size(80, 21)
        Me.cbmem.TabIndex = 0
        '
        'lblfreq
        '
        Me.lblfreq.AutoSize = True
        Me.lblfreq.Location = New System.Drawing.Point(12, 45)
        Me.lblfreq.Name = "lblfreq"
        Me.lblfreq.Size = New System.Drawing.Size(60, 13)
        Me.lblfreq.Text = "Frequency"
        '
        'lblfreqval
        '
        Me.lblfreqval.AutoSize = True
        Me.lblfreqval.Location = New System.Drawing.Point(90, 45)
        Me.lblfreqval.Name = "lblfreqval"
        Me.lblfreqval.Size = New System.Drawing.Size(60, 13)
        Me.lblfreqval.Text = ""
        '
        'lblpwr
        '
        Me.lblpwr.AutoSize = True
        Me.lblpwr.Location = New System.Drawing.Point(12, 70)
        Me.lblpwr.Name = "lblpwr"
        Me.lblpwr.Size = New System.Drawing.Size(60, 13)
        Me.lblpwr.Text = "Power"
        '
        'lblpwrval
        '
        Me.lblpwrval.AutoSize = True
        Me.lblpwrval.Location = New System.Drawing.Point(90, 70)
        Me.lblpwrval.Name = "lblpwrval"
        Me.lblpwrval.Size = New System.Drawing.Size(60, 13)
        Me.lblpwrval.Text = ""
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 100)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(110, 100)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'savemem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 135)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblpwrval)
        Me.Controls.Add(Me.lblpwr)
        Me.Controls.Add(Me.lblfreqval)
        Me.Controls.Add(Me.lblfreq)
        Me.Controls.Add(Me.cbmem)
        Me.Controls.Add(Me.lblmem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "savemem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Save to Memory"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblmem As System.Windows.Forms.Label
    Friend WithEvents cbmem As System.Windows.Forms.ComboBox
    Friend WithEvents lblfreq As System.Windows.Forms.Label
    Friend WithEvents lblfreqval As System.Windows.Forms.Label
    Friend WithEvents lblpwr As System.Windows.Forms.Label
    Friend WithEvents lblpwrval As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
