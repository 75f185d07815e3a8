<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notefrm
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
        Templates = New System.Windows.Forms.GroupBox()
        cbTemplateList = New System.Windows.Forms.ListView()
        templatename = New System.Windows.Forms.ColumnHeader()
        btnDefault = New System.Windows.Forms.Button()
        btnDelete = New System.Windows.Forms.Button()
        btnAdd = New System.Windows.Forms.Button()
        alltemplates = New System.Windows.Forms.TextBox()
        cbTemplateGroups = New System.Windows.Forms.ComboBox()
        Label2 = New System.Windows.Forms.Label()
        ckLanding = New System.Windows.Forms.CheckBox()
        cbTextJust = New System.Windows.Forms.ComboBox()
        gbText = New System.Windows.Forms.GroupBox()
        Label3 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        cbLeaderJust = New System.Windows.Forms.ComboBox()
        txtNoteText = New System.Windows.Forms.TextBox()
        btnOK = New System.Windows.Forms.Button()
        btnCancel = New System.Windows.Forms.Button()
        Templates.SuspendLayout()
        gbText.SuspendLayout()
        SuspendLayout()
        ' 
        ' Templates
        ' 
        Templates.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Templates.Controls.Add(cbTemplateList)
        Templates.Controls.Add(btnDefault)
        Templates.Controls.Add(btnDelete)
        Templates.Controls.Add(btnAdd)
        Templates.Controls.Add(alltemplates)
        Templates.Controls.Add(cbTemplateGroups)
        Templates.Controls.Add(Label2)
        Templates.Location = New Point(476, 18)
        Templates.Margin = New Padding(4)
        Templates.Name = "Templates"
        Templates.Padding = New Padding(4)
        Templates.Size = New Size(259, 377)
        Templates.TabIndex = 0
        Templates.TabStop = False
        Templates.Text = "Templates"
        ' 
        ' cbTemplateList
        ' 
        cbTemplateList.Columns.AddRange(New ColumnHeader() {templatename})
        cbTemplateList.LabelEdit = True
        cbTemplateList.Location = New Point(16, 58)
        cbTemplateList.Margin = New Padding(4)
        cbTemplateList.MultiSelect = False
        cbTemplateList.Name = "cbTemplateList"
        cbTemplateList.Size = New Size(227, 265)
        cbTemplateList.TabIndex = 6
        cbTemplateList.UseCompatibleStateImageBehavior = False
        cbTemplateList.View = View.List
        ' 
        ' templatename
        ' 
        templatename.Width = 170
        ' 
        ' btnDefault
        ' 
        btnDefault.Location = New Point(172, 341)
        btnDefault.Margin = New Padding(4)
        btnDefault.Name = "btnDefault"
        btnDefault.Size = New Size(71, 28)
        btnDefault.TabIndex = 5
        btnDefault.Text = "Default"
        btnDefault.UseVisualStyleBackColor = True
        ' 
        ' btnDelete
        ' 
        btnDelete.Location = New Point(94, 341)
        btnDelete.Margin = New Padding(4)
        btnDelete.Name = "btnDelete"
        btnDelete.Size = New Size(70, 28)
        btnDelete.TabIndex = 4
        btnDelete.Text = "Delete"
        btnDelete.UseVisualStyleBackColor = True
        ' 
        ' btnAdd
        ' 
        btnAdd.Location = New Point(16, 341)
        btnAdd.Margin = New Padding(4)
        btnAdd.Name = "btnAdd"
        btnAdd.Size = New Size(70, 28)
        btnAdd.TabIndex = 3
        btnAdd.Text = "Add"
        btnAdd.UseVisualStyleBackColor = True
        ' 
        ' alltemplates
        ' 
        alltemplates.Location = New Point(16, 58)
        alltemplates.Margin = New Padding(4)
        alltemplates.Multiline = True
        alltemplates.Name = "alltemplates"
        alltemplates.Size = New Size(0, 0)
        alltemplates.TabIndex = 2
        ' 
        ' cbTemplateGroups
        ' 
        cbTemplateGroups.FormattingEnabled = True
        cbTemplateGroups.Location = New Point(61, 20)
        cbTemplateGroups.Margin = New Padding(4)
        cbTemplateGroups.Name = "cbTemplateGroups"
        cbTemplateGroups.Size = New Size(181, 24)
        cbTemplateGroups.TabIndex = 1
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Location = New Point(11, 23)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.Size = New Size(39, 17)
        Label2.TabIndex = 0
        Label2.Text = "Filter"
        ' 
        ' ckLanding
        ' 
        ckLanding.AutoSize = True
        ckLanding.Location = New Point(18, 129)
        ckLanding.Margin = New Padding(4)
        ckLanding.Name = "ckLanding"
        ckLanding.Size = New Size(81, 21)
        ckLanding.TabIndex = 0
        ckLanding.Text = "Landing"
        ckLanding.UseVisualStyleBackColor = True
        ' 
        ' cbTextJust
        ' 
        cbTextJust.FormattingEnabled = True
        cbTextJust.Items.AddRange(New Object() {"Align Left", "Align Center", "Align Right"})
        cbTextJust.Location = New Point(163, 76)
        cbTextJust.Margin = New Padding(4)
        cbTextJust.Name = "cbTextJust"
        cbTextJust.Size = New Size(281, 24)
        cbTextJust.TabIndex = 0
        ' 
        ' gbText
        ' 
        gbText.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        gbText.Controls.Add(Label3)
        gbText.Controls.Add(ckLanding)
        gbText.Controls.Add(Label1)
        gbText.Controls.Add(cbTextJust)
        gbText.Controls.Add(cbLeaderJust)
        gbText.Controls.Add(txtNoteText)
        gbText.Location = New Point(12, 18)
        gbText.Margin = New Padding(4)
        gbText.Name = "gbText"
        gbText.Padding = New Padding(4)
        gbText.Size = New Size(456, 377)
        gbText.TabIndex = 0
        gbText.TabStop = False
        gbText.Text = "Text"
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Location = New Point(15, 79)
        Label3.Name = "Label3"
        Label3.Size = New Size(113, 17)
        Label3.TabIndex = 2
        Label3.Text = "Text justification:"
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(15, 35)
        Label1.Name = "Label1"
        Label1.Size = New Size(131, 17)
        Label1.TabIndex = 1
        Label1.Text = "Leader justification:"
        ' 
        ' cbLeaderJust
        ' 
        cbLeaderJust.FormattingEnabled = True
        cbLeaderJust.Items.AddRange(New Object() {"Middle of Top Line", "Bottom of Top Line", "Middle of All Text", "Middle of Bottom Line", "To Reference Line", "Top Line on Reference Line", "Underline All Text"})
        cbLeaderJust.Location = New Point(163, 32)
        cbLeaderJust.Margin = New Padding(4)
        cbLeaderJust.Name = "cbLeaderJust"
        cbLeaderJust.Size = New Size(281, 24)
        cbLeaderJust.TabIndex = 0
        ' 
        ' txtNoteText
        ' 
        txtNoteText.BackColor = SystemColors.InfoText
        txtNoteText.Font = New Font("Microsoft Sans Serif", 11.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        txtNoteText.ForeColor = SystemColors.Window
        txtNoteText.Location = New Point(18, 170)
        txtNoteText.Margin = New Padding(4)
        txtNoteText.Multiline = True
        txtNoteText.Name = "txtNoteText"
        txtNoteText.Size = New Size(426, 199)
        txtNoteText.TabIndex = 0
        ' 
        ' btnOK
        ' 
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnOK.Location = New Point(218, 415)
        btnOK.Margin = New Padding(4)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(100, 30)
        btnOK.TabIndex = 2
        btnOK.Text = "&OK"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnCancel.Location = New Point(426, 415)
        btnCancel.Margin = New Padding(4)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(100, 30)
        btnCancel.TabIndex = 3
        btnCancel.Text = "&Cancel"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' Notefrm
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(747, 460)
        Controls.Add(Templates)
        Controls.Add(gbText)
        Controls.Add(btnCancel)
        Controls.Add(btnOK)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Margin = New Padding(4)
        MinimizeBox = False
        Name = "Notefrm"
        StartPosition = FormStartPosition.CenterParent
        Text = "Note Symbol"
        Templates.ResumeLayout(False)
        Templates.PerformLayout()
        gbText.ResumeLayout(False)
        gbText.PerformLayout()
        ResumeLayout(False)
    End Sub
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Templates As GroupBox
    Friend WithEvents cbTemplateGroups As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnDefault As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnAdd As Button
    Friend WithEvents alltemplates As System.Windows.Forms.TextBox
    Friend WithEvents gbText As GroupBox
    Friend WithEvents cbLeaderJust As ComboBox
    Friend WithEvents ckLanding As CheckBox
    Friend WithEvents cbTextJust As ComboBox
    Friend WithEvents cbTemplateList As ListView
    Friend WithEvents templatename As ColumnHeader
    Friend WithEvents txtNoteText As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
End Class
