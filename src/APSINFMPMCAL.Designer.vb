<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class APSINFMPMCAL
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
        Me.lblLfgTitle = New System.Windows.Forms.Label
        Me.lblLfg = New System.Windows.Forms.Label
        Me.lblFmPmTitle = New System.Windows.Forms.Label
        Me.lblFmPm = New System.Windows.Forms.Label
        Me.btnRead = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblLfgTitle
        '
        Me.lblLfgTitle.AutoSize = True
        Me.lblLfgTitle.Location = New System.Drawing.Point(12, 15)
        Me.lblLfgTitle.Name = "lblLfgTitle"
        Me.lblLfgTitle.Size = New System.Drawing.Size(60, 13)
        Me.lblLfgTitle.Text = "LFG DAC:"
        '
        'lblLfg
        '
        Me.lblLfg.AutoSize = True
        Me.lblLfg.Location = New System.Drawing.Point(110, 15)
        Me.lblLfg.Name = "lblLfg"
        Me.lblLfg.Size = New System.Drawing.Size(60, 13)
        Me.lblLfg.Text = "---"
        '
        'lblFmPmTitle
        '
        Me.lblFmPmTitle.AutoSize = True
        Me.lblFmPmTitle.Location = New System.Drawing.Point(12, 40)
        Me.lblFmPmTitle.Name = "lblFmPmTitle"
        Me.lblFmPmTitle.Size = New System.Drawing.Size(60, 13)
        Me.lblFmPmTitle.Text = "FM/PM DAC:"
        '
        'lblFmPm
        '
        Me.lblFmPm.AutoSize = True
        Me.lblFmPm.Location = New System.Drawing.Point(110, 40)
        Me.lblFmPm.Name = "lblFmPm"
        Me.lblFmPm.Size = New System.Drawing.Size(60, 13)
        Me.lblFmPm.Text = "---"
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(12, 70)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(75, 23)
        Me.btnRead.Text = "Read"
        Me.btnRead.UseVisualStyleBackColor = True
        '
        'APSINFMPMCAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(220, 105)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.lblFmPm)
        Me.Controls.Add(Me.lblFmPmTitle)
        Me.Controls.Add(Me.lblLfg)
        Me.Controls.Add(Me.lblLfgTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "APSINFMPMCAL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PM/FM calibration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLfgTitle As System.Windows.Forms.Label
    Friend WithEvents lblLfg As System.Windows.Forms.Label
    Friend WithEvents lblFmPmTitle As System.Windows.Forms.Label
    Friend WithEvents lblFmPm As System.Windows.Forms.Label
    Friend WithEvents btnRead As System.Windows.Forms.Button
End Class
