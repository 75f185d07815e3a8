<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTitleBorder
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

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.m_gbPaper = New System.Windows.Forms.GroupBox()
        Me.cbFormat = New System.Windows.Forms.ComboBox()
        Me.m_gbTitle = New System.Windows.Forms.GroupBox()
        Me.cbTitle = New System.Windows.Forms.ComboBox()
        Me.m_gbScale = New System.Windows.Forms.GroupBox()
        Me.tbScale = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ckBaseScale = New System.Windows.Forms.CheckBox()
        Me.ckDefault = New System.Windows.Forms.CheckBox()
        Me.ckRescale = New System.Windows.Forms.CheckBox()
        Me.ckMove = New System.Windows.Forms.CheckBox()
        Me.ckAutomatic = New System.Windows.Forms.CheckBox()
        Me.ckThaw = New System.Windows.Forms.CheckBox()
        Me.ckReference = New System.Windows.Forms.CheckBox()
        Me.ckAssembly = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.listView = New System.Windows.Forms.ListView()
        Me.TitleBorder = New System.Windows.Forms.ColumnHeader()
        Me.btnModify = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.tabctr = New System.Windows.Forms.TabControl()
        Me.title = New System.Windows.Forms.TabPage()
        Me.lsvTitleAttrs = New System.Windows.Forms.ListView()
        Me.frmTag = New System.Windows.Forms.ColumnHeader()
        Me.Value = New System.Windows.Forms.ColumnHeader()
        Me.border = New System.Windows.Forms.TabPage()
        Me.lsvBorderAttrs = New System.Windows.Forms.ListView()
        Me.BTag = New System.Windows.Forms.ColumnHeader()
        Me.BValue = New System.Windows.Forms.ColumnHeader()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbAttrValue = New System.Windows.Forms.TextBox()
        Me.btnDefAttrs = New System.Windows.Forms.Button()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'm_gbPaper, m_gbTitle, m_gbScale: the paper format, the title block and the scale
        '
        Me.m_gbPaper.Controls.Add(Me.cbFormat)
        Me.m_gbPaper.Location = New System.Drawing.Point(12, 12)
        Me.m_gbPaper.Name = "m_gbPaper"
        Me.m_gbPaper.Size = New System.Drawing.Size(260, 50)
        Me.m_gbPaper.Text = "Paper format"
        Me.cbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFormat.Location = New System.Drawing.Point(10, 19)
        Me.cbFormat.Name = "cbFormat"
        Me.cbFormat.Size = New System.Drawing.Size(240, 21)
        Me.m_gbTitle.Controls.Add(Me.cbTitle)
        Me.m_gbTitle.Location = New System.Drawing.Point(12, 68)
        Me.m_gbTitle.Name = "m_gbTitle"
        Me.m_gbTitle.Size = New System.Drawing.Size(260, 50)
        Me.m_gbTitle.Text = "Title block"
        Me.cbTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTitle.Location = New System.Drawing.Point(10, 19)
        Me.cbTitle.Name = "cbTitle"
        Me.cbTitle.Size = New System.Drawing.Size(240, 21)
        Me.m_gbScale.Controls.Add(Me.tbScale)
        Me.m_gbScale.Location = New System.Drawing.Point(12, 124)
        Me.m_gbScale.Name = "m_gbScale"
        Me.m_gbScale.Size = New System.Drawing.Size(260, 50)
        Me.m_gbScale.Text = "Scale"
        Me.tbScale.Location = New System.Drawing.Point(10, 19)
        Me.tbScale.Name = "tbScale"
        Me.tbScale.Size = New System.Drawing.Size(240, 20)
        '
        'GroupBox1: the options, two columns of check boxes
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.ckBaseScale, Me.ckDefault, Me.ckRescale, Me.ckMove, Me.ckAutomatic, Me.ckThaw, Me.ckReference, Me.ckAssembly})
        Me.GroupBox1.Location = New System.Drawing.Point(12, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(260, 110)
        Me.GroupBox1.Text = "Options"
        Dim options() As System.Windows.Forms.CheckBox = {Me.ckBaseScale, Me.ckDefault, Me.ckRescale, Me.ckMove, Me.ckAutomatic, Me.ckThaw, Me.ckReference, Me.ckAssembly}
        Dim optionTexts() As String = {"Base scale", "Default", "Rescale", "Move", "Automatic", "Thaw", "Reference", "Assembly"}
        For i As Integer = 0 To options.Length - 1
            options(i).Location = New System.Drawing.Point(10 + (i \ 4) * 125, 19 + (i Mod 4) * 22)
            options(i).Name = "ck" & optionTexts(i).Replace(" ", "")
            options(i).Size = New System.Drawing.Size(115, 20)
            options(i).Text = optionTexts(i)
        Next
        '
        'GroupBox2: the title borders in the drawing
        '
        Me.GroupBox2.Controls.Add(Me.listView)
        Me.GroupBox2.Controls.Add(Me.btnModify)
        Me.GroupBox2.Controls.Add(Me.btnDelete)
        Me.GroupBox2.Location = New System.Drawing.Point(284, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(264, 278)
        Me.GroupBox2.Text = "Title borders"
        Me.listView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TitleBorder})
        Me.listView.Location = New System.Drawing.Point(10, 19)
        Me.listView.Name = "listView"
        Me.listView.Size = New System.Drawing.Size(244, 215)
        Me.listView.View = System.Windows.Forms.View.Details
        Me.TitleBorder.Text = "Title border"
        Me.TitleBorder.Width = 220
        Me.btnModify.Location = New System.Drawing.Point(10, 243)
        Me.btnModify.Name = "btnModify"
        Me.btnModify.Size = New System.Drawing.Size(75, 23)
        Me.btnModify.Text = "Modify"
        Me.btnDelete.Location = New System.Drawing.Point(91, 243)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.Text = "Delete"
        '
        'tabctr: the title's and the border's attributes
        '
        Me.tabctr.Controls.Add(Me.title)
        Me.tabctr.Controls.Add(Me.border)
        Me.tabctr.Location = New System.Drawing.Point(12, 298)
        Me.tabctr.Name = "tabctr"
        Me.tabctr.SelectedIndex = 0
        Me.tabctr.Size = New System.Drawing.Size(536, 130)
        Me.title.Controls.Add(Me.lsvTitleAttrs)
        Me.title.Name = "title"
        Me.title.Text = "Title"
        Me.border.Controls.Add(Me.lsvBorderAttrs)
        Me.border.Name = "border"
        Me.border.Text = "Border"
        Me.lsvTitleAttrs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.frmTag, Me.Value})
        Me.lsvTitleAttrs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvTitleAttrs.Name = "lsvTitleAttrs"
        Me.lsvTitleAttrs.View = System.Windows.Forms.View.Details
        Me.frmTag.Text = "Tag"
        Me.frmTag.Width = 160
        Me.Value.Text = "Value"
        Me.Value.Width = 340
        Me.lsvBorderAttrs.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.BTag, Me.BValue})
        Me.lsvBorderAttrs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lsvBorderAttrs.Name = "lsvBorderAttrs"
        Me.lsvBorderAttrs.View = System.Windows.Forms.View.Details
        Me.BTag.Text = "Tag"
        Me.BTag.Width = 160
        Me.BValue.Text = "Value"
        Me.BValue.Width = 340
        '
        'Label1, tbAttrValue, btnDefAttrs: the value of the chosen attribute
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 440)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Value:"
        Me.tbAttrValue.Location = New System.Drawing.Point(60, 437)
        Me.tbAttrValue.Name = "tbAttrValue"
        Me.tbAttrValue.Size = New System.Drawing.Size(300, 20)
        Me.btnDefAttrs.Location = New System.Drawing.Point(368, 435)
        Me.btnDefAttrs.Name = "btnDefAttrs"
        Me.btnDefAttrs.Size = New System.Drawing.Size(120, 23)
        Me.btnDefAttrs.Text = "Default attributes"
        '
        'btnCreate, btnApply, btnCancel
        '
        Me.btnCreate.Location = New System.Drawing.Point(311, 470)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(75, 23)
        Me.btnCreate.Text = "Create"
        Me.btnApply.Location = New System.Drawing.Point(392, 470)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.Text = "Apply"
        Me.btnCancel.Location = New System.Drawing.Point(473, 470)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.Text = "Cancel"
        '
        'frmTitleBorder
        '
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 505)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.m_gbPaper, Me.m_gbTitle, Me.m_gbScale, Me.GroupBox1, Me.GroupBox2, Me.tabctr, Me.Label1, Me.tbAttrValue, Me.btnDefAttrs, Me.btnCreate, Me.btnApply, Me.btnCancel})
        Me.Name = "frmTitleBorder"
        Me.Text = "Title Border"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents btnCreate As System.Windows.Forms.Button
   Friend WithEvents ckBaseScale As System.Windows.Forms.CheckBox
   Friend WithEvents ckDefault As System.Windows.Forms.CheckBox
   Friend WithEvents ckRescale As System.Windows.Forms.CheckBox
   Friend WithEvents ckMove As System.Windows.Forms.CheckBox
   Friend WithEvents ckAutomatic As System.Windows.Forms.CheckBox
   Friend WithEvents ckThaw As System.Windows.Forms.CheckBox
   Friend WithEvents ckReference As System.Windows.Forms.CheckBox
   Friend WithEvents ckAssembly As System.Windows.Forms.CheckBox
   Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
   Friend WithEvents m_gbPaper As System.Windows.Forms.GroupBox
   Friend WithEvents cbFormat As System.Windows.Forms.ComboBox
   Friend WithEvents m_gbTitle As System.Windows.Forms.GroupBox
   Friend WithEvents cbTitle As System.Windows.Forms.ComboBox
   Friend WithEvents m_gbScale As System.Windows.Forms.GroupBox
   Friend WithEvents listView As System.Windows.Forms.ListView
   Friend WithEvents btnModify As System.Windows.Forms.Button
   Friend WithEvents btnDelete As System.Windows.Forms.Button
   Friend WithEvents TitleBorder As System.Windows.Forms.ColumnHeader
   Friend WithEvents btnCancel As System.Windows.Forms.Button
   Friend WithEvents tbScale As System.Windows.Forms.TextBox
   Friend WithEvents tabctr As System.Windows.Forms.TabControl
   Friend WithEvents title As System.Windows.Forms.TabPage
   Friend WithEvents border As System.Windows.Forms.TabPage
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents tbAttrValue As System.Windows.Forms.TextBox
   Friend WithEvents btnDefAttrs As System.Windows.Forms.Button
   Friend WithEvents lsvTitleAttrs As System.Windows.Forms.ListView
   Friend WithEvents lsvBorderAttrs As System.Windows.Forms.ListView
   Friend WithEvents frmTag As System.Windows.Forms.ColumnHeader
   Friend WithEvents Value As System.Windows.Forms.ColumnHeader
   Friend WithEvents BTag As System.Windows.Forms.ColumnHeader
   Friend WithEvents BValue As System.Windows.Forms.ColumnHeader
   Friend WithEvents btnApply As System.Windows.Forms.Button
End Class
