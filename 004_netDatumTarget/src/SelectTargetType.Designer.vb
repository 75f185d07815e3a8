<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectTargetType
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.linebtn = New System.Windows.Forms.RadioButton()
        Me.pointbtn = New System.Windows.Forms.RadioButton()
        Me.circlebtn = New System.Windows.Forms.RadioButton()
        Me.nonebtn = New System.Windows.Forms.RadioButton()
        Me.rectanglebtn = New System.Windows.Forms.RadioButton()
        Me.attachbtn = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(4, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 28)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 119)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(302, 67)
        Me.Panel1.TabIndex = 8
        '
        'linebtn
        '
        Me.linebtn.AutoSize = True
        Me.linebtn.Location = New System.Drawing.Point(187, 52)
        Me.linebtn.Margin = New System.Windows.Forms.Padding(4)
        Me.linebtn.Name = "linebtn"
        Me.linebtn.Size = New System.Drawing.Size(56, 21)
        Me.linebtn.TabIndex = 4
        Me.linebtn.TabStop = True
        Me.linebtn.Text = "Line"
        Me.linebtn.UseVisualStyleBackColor = True
        '
        'pointbtn
        '
        Me.pointbtn.AutoSize = True
        Me.pointbtn.Location = New System.Drawing.Point(20, 52)
        Me.pointbtn.Margin = New System.Windows.Forms.Padding(4)
        Me.pointbtn.Name = "pointbtn"
        Me.pointbtn.Size = New System.Drawing.Size(61, 21)
        Me.pointbtn.TabIndex = 3
        Me.pointbtn.TabStop = True
        Me.pointbtn.Text = "Point"
        Me.pointbtn.UseVisualStyleBackColor = True
        '
        'circlebtn
        '
        Me.circlebtn.AutoSize = True
        Me.circlebtn.Location = New System.Drawing.Point(20, 81)
        Me.circlebtn.Margin = New System.Windows.Forms.Padding(4)
        Me.circlebtn.Name = "circlebtn"
        Me.circlebtn.Size = New System.Drawing.Size(64, 21)
        Me.circlebtn.TabIndex = 5
        Me.circlebtn.TabStop = True
        Me.circlebtn.Text = "Circle"
        Me.circlebtn.UseVisualStyleBackColor = True
        '
        'nonebtn
        '
        Me.nonebtn.AutoSize = True
        Me.nonebtn.Location = New System.Drawing.Point(187, 23)
        Me.nonebtn.Margin = New System.Windows.Forms.Padding(4)
        Me.nonebtn.Name = "nonebtn"
        Me.nonebtn.Size = New System.Drawing.Size(63, 21)
        Me.nonebtn.TabIndex = 2
        Me.nonebtn.TabStop = True
        Me.nonebtn.Text = "None"
        Me.nonebtn.UseVisualStyleBackColor = True
        '
        'rectanglebtn
        '
        Me.rectanglebtn.AutoSize = True
        Me.rectanglebtn.Location = New System.Drawing.Point(187, 81)
        Me.rectanglebtn.Margin = New System.Windows.Forms.Padding(4)
        Me.rectanglebtn.Name = "rectanglebtn"
        Me.rectanglebtn.Size = New System.Drawing.Size(93, 21)
        Me.rectanglebtn.TabIndex = 6
        Me.rectanglebtn.TabStop = True
        Me.rectanglebtn.Text = "Rectangle"
        Me.rectanglebtn.UseVisualStyleBackColor = True
        '
        'attachbtn
        '
        Me.attachbtn.AutoSize = True
        Me.attachbtn.Location = New System.Drawing.Point(20, 23)
        Me.attachbtn.Margin = New System.Windows.Forms.Padding(4)
        Me.attachbtn.Name = "attachbtn"
        Me.attachbtn.Size = New System.Drawing.Size(138, 21)
        Me.attachbtn.TabIndex = 1
        Me.attachbtn.TabStop = True
        Me.attachbtn.Text = "Attach to another"
        Me.attachbtn.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.Controls.Add(Me.attachbtn)
        Me.GroupBox1.Controls.Add(Me.rectanglebtn)
        Me.GroupBox1.Controls.Add(Me.nonebtn)
        Me.GroupBox1.Controls.Add(Me.circlebtn)
        Me.GroupBox1.Controls.Add(Me.pointbtn)
        Me.GroupBox1.Controls.Add(Me.linebtn)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox1.Size = New System.Drawing.Size(302, 125)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select a target type"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(101, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 28)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(55, 18)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(195, 36)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'SelectTargetType
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(302, 186)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SelectTargetType"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Termination type"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents linebtn As System.Windows.Forms.RadioButton
    Friend WithEvents pointbtn As System.Windows.Forms.RadioButton
    Friend WithEvents circlebtn As System.Windows.Forms.RadioButton
    Friend WithEvents nonebtn As System.Windows.Forms.RadioButton
    Friend WithEvents rectanglebtn As System.Windows.Forms.RadioButton
    Friend WithEvents attachbtn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
End Class
