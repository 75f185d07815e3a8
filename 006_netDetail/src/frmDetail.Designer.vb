<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetail
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Dim Ok As System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDetailScale = New System.Windows.Forms.TextBox()
        Me.txtLabelName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckAnnoLeader = New System.Windows.Forms.CheckBox()
        Me.txtLabelPattern = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Ok = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Ok
        '
        Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Ok.Location = New System.Drawing.Point(112, 181)
        Ok.Name = "Ok"
        Ok.Size = New System.Drawing.Size(75, 23)
        Ok.TabIndex = 0
        Ok.Text = "OK"
        Ok.UseVisualStyleBackColor = True
        AddHandler Ok.Click, AddressOf Me.Ok_Click
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cancel.Location = New System.Drawing.Point(227, 181)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 3
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Detail scale:"
        '
        'txtDetailScale
        '
        Me.txtDetailScale.Location = New System.Drawing.Point(112, 123)
        Me.txtDetailScale.Name = "txtDetailScale"
        Me.txtDetailScale.Size = New System.Drawing.Size(84, 20)
        Me.txtDetailScale.TabIndex = 5
        '
        'txtLabelName
        '
        Me.txtLabelName.Location = New System.Drawing.Point(112, 76)
        Me.txtLabelName.Name = "txtLabelName"
        Me.txtLabelName.Size = New System.Drawing.Size(84, 20)
        Me.txtLabelName.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Label name: "
        '
        'ckAnnoLeader
        '
        Me.ckAnnoLeader.AutoSize = True
        Me.ckAnnoLeader.Location = New System.Drawing.Point(227, 78)
        Me.ckAnnoLeader.Name = "ckAnnoLeader"
        Me.ckAnnoLeader.Size = New System.Drawing.Size(109, 17)
        Me.ckAnnoLeader.TabIndex = 14
        Me.ckAnnoLeader.Text = "Annotation leader"
        Me.ckAnnoLeader.UseVisualStyleBackColor = True
        '
        'txtLabelPattern
        '
        Me.txtLabelPattern.Location = New System.Drawing.Point(112, 33)
        Me.txtLabelPattern.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.txtLabelPattern.Name = "txtLabelPattern"
        Me.txtLabelPattern.Size = New System.Drawing.Size(239, 20)
        Me.txtLabelPattern.TabIndex = 20
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Label pattern:"
        '
        'frmDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 216)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLabelPattern)
        Me.Controls.Add(Me.txtDetailScale)
        Me.Controls.Add(Me.ckAnnoLeader)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtLabelName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Ok)
        Me.MaximumSize = New System.Drawing.Size(377, 250)
        Me.MinimumSize = New System.Drawing.Size(377, 250)
        Me.Name = "frmDetail"
        Me.Text = "Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtDetailScale As System.Windows.Forms.TextBox
    Friend WithEvents txtLabelName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckAnnoLeader As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtLabelPattern As System.Windows.Forms.TextBox
End Class
