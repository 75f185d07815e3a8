<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEdge
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbBur = New System.Windows.Forms.ComboBox()
        Me.txtMinValue = New System.Windows.Forms.TextBox()
        Me.txtMaxValue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckMajority = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ckStandardNumber = New System.Windows.Forms.CheckBox()
        Me.ckAllAround = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRevision = New System.Windows.Forms.TextBox()
        Me.Standard = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rbFullList = New System.Windows.Forms.RadioButton()
        Me.rbSimplified = New System.Windows.Forms.RadioButton()
        Me.cbUndefSizeDirection = New System.Windows.Forms.ComboBox()
        Me.ckDirection = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Standard.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.cbBur)
        Me.GroupBox1.Controls.Add(Me.cbUndefSizeDirection)
        Me.GroupBox1.Controls.Add(Me.txtMinValue)
        Me.GroupBox1.Controls.Add(Me.txtMaxValue)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(210, 180)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Symbol Requirements"
        '
        'cbBur
        '
        Me.cbBur.FormattingEnabled = True
        Me.cbBur.Items.AddRange(New Object() {"None", "With bur", "Without bur"})
        Me.cbBur.Location = New System.Drawing.Point(101, 25)
        Me.cbBur.Margin = New System.Windows.Forms.Padding(2)
        Me.cbBur.Name = "cbBur"
        Me.cbBur.Size = New System.Drawing.Size(100, 21)
        Me.cbBur.TabIndex = 6
        '
        'txtMinValue
        '
        Me.txtMinValue.Location = New System.Drawing.Point(101, 107)
        Me.txtMinValue.Name = "txtMinValue"
        Me.txtMinValue.Size = New System.Drawing.Size(100, 20)
        Me.txtMinValue.TabIndex = 4
        '
        'txtMaxValue
        '
        Me.txtMaxValue.Location = New System.Drawing.Point(101, 67)
        Me.txtMaxValue.Name = "txtMaxValue"
        Me.txtMaxValue.Size = New System.Drawing.Size(100, 20)
        Me.txtMaxValue.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(26, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Bur:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Lower boundary:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Upper boundary:"
        '
        'ckMajority
        '
        Me.ckMajority.AutoSize = True
        Me.ckMajority.Location = New System.Drawing.Point(17, 27)
        Me.ckMajority.Name = "ckMajority"
        Me.ckMajority.Size = New System.Drawing.Size(62, 17)
        Me.ckMajority.TabIndex = 4
        Me.ckMajority.Text = "Majority"
        Me.ckMajority.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ckDirection)
        Me.GroupBox2.Controls.Add(Me.ckStandardNumber)
        Me.GroupBox2.Controls.Add(Me.ckAllAround)
        Me.GroupBox2.Controls.Add(Me.ckMajority)
        Me.GroupBox2.Location = New System.Drawing.Point(221, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(146, 179)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Symbol Options"
        '
        'ckStandardNumber
        '
        Me.ckStandardNumber.AutoSize = True
        Me.ckStandardNumber.Location = New System.Drawing.Point(17, 106)
        Me.ckStandardNumber.Name = "ckStandardNumber"
        Me.ckStandardNumber.Size = New System.Drawing.Size(122, 17)
        Me.ckStandardNumber.TabIndex = 8
        Me.ckStandardNumber.Text = "Show standard label"
        Me.ckStandardNumber.UseVisualStyleBackColor = True
        '
        'ckAllAround
        '
        Me.ckAllAround.AutoSize = True
        Me.ckAllAround.Location = New System.Drawing.Point(17, 66)
        Me.ckAllAround.Name = "ckAllAround"
        Me.ckAllAround.Size = New System.Drawing.Size(74, 17)
        Me.ckAllAround.TabIndex = 6
        Me.ckAllAround.Text = "All Around"
        Me.ckAllAround.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(95, 291)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(207, 291)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Revision:"
        '
        'txtRevision
        '
        Me.txtRevision.Location = New System.Drawing.Point(61, 23)
        Me.txtRevision.Name = "txtRevision"
        Me.txtRevision.ReadOnly = True
        Me.txtRevision.Size = New System.Drawing.Size(138, 20)
        Me.txtRevision.TabIndex = 14
        '
        'Standard
        '
        Me.Standard.Controls.Add(Me.Label5)
        Me.Standard.Controls.Add(Me.rbFullList)
        Me.Standard.Controls.Add(Me.rbSimplified)
        Me.Standard.Controls.Add(Me.Label4)
        Me.Standard.Controls.Add(Me.txtRevision)
        Me.Standard.Location = New System.Drawing.Point(5, 11)
        Me.Standard.Margin = New System.Windows.Forms.Padding(2)
        Me.Standard.Name = "Standard"
        Me.Standard.Padding = New System.Windows.Forms.Padding(2)
        Me.Standard.Size = New System.Drawing.Size(362, 72)
        Me.Standard.TabIndex = 15
        Me.Standard.TabStop = False
        Me.Standard.Text = "Standard"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(231, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Majority:"
        '
        'rbFullList
        '
        Me.rbFullList.AutoSize = True
        Me.rbFullList.Location = New System.Drawing.Point(285, 43)
        Me.rbFullList.Margin = New System.Windows.Forms.Padding(2)
        Me.rbFullList.Name = "rbFullList"
        Me.rbFullList.Size = New System.Drawing.Size(56, 17)
        Me.rbFullList.TabIndex = 16
        Me.rbFullList.TabStop = True
        Me.rbFullList.Text = "Full list"
        Me.rbFullList.UseVisualStyleBackColor = True
        '
        'rbSimplified
        '
        Me.rbSimplified.AutoSize = True
        Me.rbSimplified.Location = New System.Drawing.Point(285, 21)
        Me.rbSimplified.Margin = New System.Windows.Forms.Padding(2)
        Me.rbSimplified.Name = "rbSimplified"
        Me.rbSimplified.Size = New System.Drawing.Size(69, 17)
        Me.rbSimplified.TabIndex = 15
        Me.rbSimplified.TabStop = True
        Me.rbSimplified.Text = "Simplified"
        Me.rbSimplified.UseVisualStyleBackColor = True
        '
        'cbUndefSizeDirection
        '
        Me.cbUndefSizeDirection.DropDownWidth = 100
        Me.cbUndefSizeDirection.FormattingEnabled = True
        Me.cbUndefSizeDirection.Items.AddRange(New Object() {"At top", "At side"})
        Me.cbUndefSizeDirection.Location = New System.Drawing.Point(101, 147)
        Me.cbUndefSizeDirection.Name = "cbUndefSizeDirection"
        Me.cbUndefSizeDirection.Size = New System.Drawing.Size(100, 21)
        Me.cbUndefSizeDirection.TabIndex = 16
        '
        'ckDirection
        '
        Me.ckDirection.AutoSize = True
        Me.ckDirection.Location = New System.Drawing.Point(17, 146)
        Me.ckDirection.Name = "ckDirection"
        Me.ckDirection.Size = New System.Drawing.Size(102, 17)
        Me.ckDirection.TabIndex = 9
        Me.ckDirection.Text = "Define Direction"
        Me.ckDirection.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 150)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Direction:"
        '
        'frmEdge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 340)
        Me.Controls.Add(Me.Standard)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "frmEdge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Edge"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Standard.ResumeLayout(False)
        Me.Standard.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtMinValue As TextBox
    Friend WithEvents txtMaxValue As TextBox
    Friend WithEvents ckMajority As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ckAllAround As CheckBox
    Friend WithEvents ckStandardNumber As CheckBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtRevision As TextBox
    Friend WithEvents Standard As GroupBox
    Friend WithEvents rbFullList As RadioButton
    Friend WithEvents rbSimplified As RadioButton
    Friend WithEvents cbBur As ComboBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cbUndefSizeDirection As ComboBox
    Friend WithEvents ckDirection As CheckBox
    Friend WithEvents Label6 As Label
End Class
