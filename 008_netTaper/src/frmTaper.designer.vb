<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaper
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
        Me.cbSubType = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDisplayStr = New System.Windows.Forms.TextBox()
        Me.btnSettings = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ckFrame = New System.Windows.Forms.CheckBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.gbOptions = New System.Windows.Forms.GroupBox()
        Me.gbRequirements = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cbDirection = New System.Windows.Forms.ComboBox()
        Me.gbOptions.SuspendLayout()
        Me.gbRequirements.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbSubType
        '
        Me.cbSubType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSubType.FormattingEnabled = True
        Me.cbSubType.Location = New System.Drawing.Point(103, 19)
        Me.cbSubType.Name = "cbSubType"
        Me.cbSubType.Size = New System.Drawing.Size(194, 21)
        Me.cbSubType.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Symbol: "
        '
        'txtDisplayStr
        '
        Me.txtDisplayStr.Location = New System.Drawing.Point(103, 60)
        Me.txtDisplayStr.Name = "txtDisplayStr"
        Me.txtDisplayStr.Size = New System.Drawing.Size(194, 20)
        Me.txtDisplayStr.TabIndex = 2
        '
        'btnSettings
        '
        Me.btnSettings.Location = New System.Drawing.Point(12, 231)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(75, 23)
        Me.btnSettings.TabIndex = 7
        Me.btnSettings.Text = "Settings..."
        Me.btnSettings.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(175, 231)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(256, 231)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Dimension:"
        '
        'ckFrame
        '
        Me.ckFrame.AutoSize = True
        Me.ckFrame.Location = New System.Drawing.Point(48, 30)
        Me.ckFrame.Margin = New System.Windows.Forms.Padding(2)
        Me.ckFrame.Name = "ckFrame"
        Me.ckFrame.Size = New System.Drawing.Size(144, 17)
        Me.ckFrame.TabIndex = 17
        Me.ckFrame.Text = "Theoretically exact value"
        Me.ckFrame.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(95, 231)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(2)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 18
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'gbOptions
        '
        Me.gbOptions.Controls.Add(Me.ckFrame)
        Me.gbOptions.Location = New System.Drawing.Point(12, 13)
        Me.gbOptions.Name = "gbOptions"
        Me.gbOptions.Size = New System.Drawing.Size(312, 67)
        Me.gbOptions.TabIndex = 19
        Me.gbOptions.TabStop = False
        Me.gbOptions.Text = "Options"
        '
        'gbRequirements
        '
        Me.gbRequirements.Controls.Add(Me.cbDirection)
        Me.gbRequirements.Controls.Add(Me.Label2)
        Me.gbRequirements.Controls.Add(Me.Label1)
        Me.gbRequirements.Controls.Add(Me.cbSubType)
        Me.gbRequirements.Controls.Add(Me.Label7)
        Me.gbRequirements.Controls.Add(Me.txtDisplayStr)
        Me.gbRequirements.Location = New System.Drawing.Point(12, 86)
        Me.gbRequirements.Name = "gbRequirements"
        Me.gbRequirements.Size = New System.Drawing.Size(312, 139)
        Me.gbRequirements.TabIndex = 20
        Me.gbRequirements.TabStop = False
        Me.gbRequirements.Text = "Requirements"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 97)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Direction:"
        '
        'cbDirection
        '
        Me.cbDirection.FormattingEnabled = True
        Me.cbDirection.Items.AddRange(New Object() {"Left", "Right"})
        Me.cbDirection.Location = New System.Drawing.Point(103, 97)
        Me.cbDirection.Name = "cbDirection"
        Me.cbDirection.Size = New System.Drawing.Size(194, 21)
        Me.cbDirection.TabIndex = 18
        '
        'frmTaper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(340, 262)
        Me.Controls.Add(Me.gbRequirements)
        Me.Controls.Add(Me.gbOptions)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmTaper"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Taper and Slope"
        Me.gbOptions.ResumeLayout(False)
        Me.gbOptions.PerformLayout()
        Me.gbRequirements.ResumeLayout(False)
        Me.gbRequirements.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbSubType As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDisplayStr As TextBox
    Friend WithEvents btnSettings As Button
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents ckFrame As CheckBox
    Friend WithEvents btnApply As Button
    Friend WithEvents gbOptions As GroupBox
    Friend WithEvents gbRequirements As GroupBox
    Friend WithEvents cbDirection As ComboBox
    Friend WithEvents Label2 As Label
End Class
