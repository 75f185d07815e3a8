<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSeparator = New System.Windows.Forms.TextBox()
        Me.lbSeparator = New System.Windows.Forms.Label()
        Me.cbFormat = New System.Windows.Forms.ComboBox()
        Me.lbFormat = New System.Windows.Forms.Label()
        Me.btnPercentage = New System.Windows.Forms.RadioButton()
        Me.btnRatio = New System.Windows.Forms.RadioButton()
        Me.btnSettingsOk = New System.Windows.Forms.Button()
        Me.btnSettingsCancel = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSeparator)
        Me.GroupBox1.Controls.Add(Me.lbSeparator)
        Me.GroupBox1.Controls.Add(Me.cbFormat)
        Me.GroupBox1.Controls.Add(Me.lbFormat)
        Me.GroupBox1.Controls.Add(Me.btnPercentage)
        Me.GroupBox1.Controls.Add(Me.btnRatio)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(508, 96)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Preferred dimension type"
        '
        'txtSeparator
        '
        Me.txtSeparator.Location = New System.Drawing.Point(392, 29)
        Me.txtSeparator.Name = "txtSeparator"
        Me.txtSeparator.Size = New System.Drawing.Size(100, 20)
        Me.txtSeparator.TabIndex = 5
        '
        'lbSeparator
        '
        Me.lbSeparator.AutoSize = True
        Me.lbSeparator.Location = New System.Drawing.Point(317, 33)
        Me.lbSeparator.Name = "lbSeparator"
        Me.lbSeparator.Size = New System.Drawing.Size(56, 13)
        Me.lbSeparator.TabIndex = 4
        Me.lbSeparator.Text = "Separator:"
        '
        'cbFormat
        '
        Me.cbFormat.FormattingEnabled = True
        Me.cbFormat.Items.AddRange(New Object() {"1:X", "X:1", "X"})
        Me.cbFormat.Location = New System.Drawing.Point(172, 29)
        Me.cbFormat.Name = "cbFormat"
        Me.cbFormat.Size = New System.Drawing.Size(121, 21)
        Me.cbFormat.TabIndex = 3
        '
        'lbFormat
        '
        Me.lbFormat.AutoSize = True
        Me.lbFormat.Location = New System.Drawing.Point(115, 29)
        Me.lbFormat.Name = "lbFormat"
        Me.lbFormat.Size = New System.Drawing.Size(42, 13)
        Me.lbFormat.TabIndex = 2
        Me.lbFormat.Text = "Format:"
        '
        'btnPercentage
        '
        Me.btnPercentage.AutoSize = True
        Me.btnPercentage.Location = New System.Drawing.Point(17, 66)
        Me.btnPercentage.Name = "btnPercentage"
        Me.btnPercentage.Size = New System.Drawing.Size(80, 17)
        Me.btnPercentage.TabIndex = 1
        Me.btnPercentage.TabStop = True
        Me.btnPercentage.Text = "Percentage"
        Me.btnPercentage.UseVisualStyleBackColor = True
        '
        'btnRatio
        '
        Me.btnRatio.AutoSize = True
        Me.btnRatio.Location = New System.Drawing.Point(17, 29)
        Me.btnRatio.Name = "btnRatio"
        Me.btnRatio.Size = New System.Drawing.Size(50, 17)
        Me.btnRatio.TabIndex = 0
        Me.btnRatio.TabStop = True
        Me.btnRatio.Text = "Ratio"
        Me.btnRatio.UseVisualStyleBackColor = True
        '
        'btnSettingsOk
        '
        Me.btnSettingsOk.Location = New System.Drawing.Point(122, 115)
        Me.btnSettingsOk.Name = "btnSettingsOk"
        Me.btnSettingsOk.Size = New System.Drawing.Size(75, 23)
        Me.btnSettingsOk.TabIndex = 1
        Me.btnSettingsOk.Text = "Ok"
        Me.btnSettingsOk.UseVisualStyleBackColor = True
        '
        'btnSettingsCancel
        '
        Me.btnSettingsCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnSettingsCancel.Location = New System.Drawing.Point(320, 115)
        Me.btnSettingsCancel.Name = "btnSettingsCancel"
        Me.btnSettingsCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnSettingsCancel.TabIndex = 2
        Me.btnSettingsCancel.Text = "Cancel"
        Me.btnSettingsCancel.UseVisualStyleBackColor = True
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnSettingsCancel
        Me.ClientSize = New System.Drawing.Size(532, 148)
        Me.Controls.Add(Me.btnSettingsCancel)
        Me.Controls.Add(Me.btnSettingsOk)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tape and Slope Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSettingsOk As System.Windows.Forms.Button
    Friend WithEvents btnSettingsCancel As System.Windows.Forms.Button
    Friend WithEvents txtSeparator As System.Windows.Forms.TextBox
    Friend WithEvents lbSeparator As System.Windows.Forms.Label
    Friend WithEvents cbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents lbFormat As System.Windows.Forms.Label
    Friend WithEvents btnPercentage As System.Windows.Forms.RadioButton
    Friend WithEvents btnRatio As System.Windows.Forms.RadioButton
End Class
