<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Notefrm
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        btnOK = New Button()
        btnCancel = New Button()
        Templates = New GroupBox()
        cbTemplateGroups = New ComboBox()
        Label2 = New Label()
        btnDefault = New Button()
        btnDelete = New Button()
        btnAdd = New Button()
        alltemplates = New TextBox()
        gbText = New GroupBox()
        cbLeaderJust = New ComboBox()
        ckLanding = New CheckBox()
        cbTextJust = New ComboBox()
        cbTemplateList = New ListView()
        templatename = New ColumnHeader()
        txtNoteText = New TextBox()
        Label3 = New Label()
        Label1 = New Label()
        Templates.SuspendLayout()
        gbText.SuspendLayout()
        SuspendLayout()
        ' 
        ' btnOK
        ' 
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(7, 548)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(85, 33)
        btnOK.TabIndex = 1
        btnOK.Text = "&OK"
        ' 
        ' btnCancel
        ' 
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(98, 548)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(86, 33)
        btnCancel.TabIndex = 2
        btnCancel.Text = "&Cancel"
        ' 
        ' Templates
        ' 
        Templates.Controls.Add(cbTemplateGroups)
        Templates.Controls.Add(Label2)
        Templates.Controls.Add(btnDefault)
        Templates.Controls.Add(btnDelete)
        Templates.Controls.Add(btnAdd)
        Templates.Controls.Add(alltemplates)
        Templates.Location = New Point(8, 2)
        Templates.Name = "Templates"
        Templates.Size = New Size(176, 528)
        Templates.TabIndex = 24
        Templates.TabStop = False
        Templates.Text = "Note Templates"
        ' 
        ' cbTemplateGroups
        ' 
        cbTemplateGroups.DropDownStyle = ComboBoxStyle.DropDownList
        cbTemplateGroups.Location = New Point(8, 31)
        cbTemplateGroups.Name = "cbTemplateGroups"
        cbTemplateGroups.Size = New Size(120, 23)
        cbTemplateGroups.TabIndex = 25
        ' 
        ' Label2
        ' 
        Label2.Location = New Point(8, 416)
        Label2.Name = "Label2"
        Label2.Size = New Size(152, 24)
        Label2.TabIndex = 23
        Label2.Text = "Template Name"
        ' 
        ' btnDefault
        ' 
        btnDefault.Location = New Point(40, 496)
        btnDefault.Name = "btnDefault"
        btnDefault.Size = New Size(75, 23)
        btnDefault.TabIndex = 26
        btnDefault.Text = "&Default"
        ' 
        ' btnDelete
        ' 
        btnDelete.Location = New Point(200, 32)
        btnDelete.Name = "btnDelete"
        btnDelete.Size = New Size(98, 23)
        btnDelete.TabIndex = 1
        btnDelete.Text = "&Delete Template"
        ' 
        ' btnAdd
        ' 
        btnAdd.Location = New Point(142, 495)
        btnAdd.Name = "btnAdd"
        btnAdd.Size = New Size(80, 23)
        btnAdd.TabIndex = 3
        btnAdd.Text = "&New Tempalte"
        ' 
        ' alltemplates
        ' 
        alltemplates.AutoSize = False
        alltemplates.Location = New Point(8, 447)
        alltemplates.Name = "alltemplates"
        alltemplates.Size = New Size(160, 43)
        alltemplates.TabIndex = 11
        ' 
        ' gbText
        ' 
        gbText.Controls.Add(cbLeaderJust)
        gbText.Controls.Add(ckLanding)
        gbText.Controls.Add(cbTextJust)
        gbText.Controls.Add(cbTemplateList)
        gbText.Controls.Add(txtNoteText)
        gbText.Controls.Add(Label3)
        gbText.Controls.Add(Label1)
        gbText.Location = New Point(192, 2)
        gbText.Name = "gbText"
        gbText.Size = New Size(344, 528)
        gbText.TabIndex = 28
        gbText.TabStop = False
        gbText.Text = "Note Text"
        ' 
        ' cbLeaderJust
        ' 
        cbLeaderJust.DropDownStyle = ComboBoxStyle.DropDownList
        cbLeaderJust.Location = New Point(232, 447)
        cbLeaderJust.Name = "cbLeaderJust"
        cbLeaderJust.Size = New Size(80, 23)
        cbLeaderJust.TabIndex = 33
        ' 
        ' ckLanding
        ' 
        ckLanding.Location = New Point(176, 495)
        ckLanding.Name = "ckLanding"
        ckLanding.Size = New Size(120, 27)
        ckLanding.TabIndex = 3
        ckLanding.Text = "Cross-Landing"
        ' 
        ' cbTextJust
        ' 
        cbTextJust.DropDownStyle = ComboBoxStyle.DropDownList
        cbTextJust.Location = New Point(8, 447)
        cbTextJust.Name = "cbTextJust"
        cbTextJust.Size = New Size(160, 23)
        cbTextJust.TabIndex = 32
        ' 
        ' cbTemplateList
        ' 
        cbTemplateList.Columns.AddRange(New ColumnHeader() {templatename})
        cbTemplateList.FullRowSelect = True
        cbTemplateList.HideSelection = False
        cbTemplateList.Location = New Point(8, 31)
        cbTemplateList.MultiSelect = False
        cbTemplateList.Name = "cbTemplateList"
        cbTemplateList.Size = New Size(328, 408)
        cbTemplateList.TabIndex = 31
        cbTemplateList.UseCompatibleStateImageBehavior = False
        ' 
        ' templatename
        ' 
        templatename.Text = "Templates"
        templatename.Width = 325
        ' 
        ' txtNoteText
        ' 
        txtNoteText.Location = New Point(8, 16)
        txtNoteText.Multiline = True
        txtNoteText.Name = "txtNoteText"
        txtNoteText.ScrollBars = ScrollBars.Both
        txtNoteText.Size = New Size(328, 94)
        txtNoteText.TabIndex = 30
        ' 
        ' Label3
        ' 
        Label3.Location = New Point(208, 447)
        Label3.Name = "Label3"
        Label3.Size = New Size(16, 23)
        Label3.TabIndex = 35
        Label3.Text = ":"
        Label3.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label1
        ' 
        Label1.Location = New Point(24, 447)
        Label1.Name = "Label1"
        Label1.Size = New Size(24, 24)
        Label1.TabIndex = 34
        Label1.Text = ":"
        Label1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Notefrm
        ' 
        AutoScaleBaseSize = New Size(7, 15)
        ClientSize = New Size(539, 586)
        Controls.Add(gbText)
        Controls.Add(Templates)
        Controls.Add(btnCancel)
        Controls.Add(btnOK)
        Name = "Notefrm"
        Text = "Text Template"
        Templates.ResumeLayout(False)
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
    Friend WithEvents alltemplates As TextBox
    Friend WithEvents gbText As GroupBox
    Friend WithEvents cbLeaderJust As ComboBox
    Friend WithEvents ckLanding As CheckBox
    Friend WithEvents cbTextJust As ComboBox
    Friend WithEvents cbTemplateList As ListView
    Friend WithEvents templatename As ColumnHeader
    Friend WithEvents txtNoteText As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
End Class
