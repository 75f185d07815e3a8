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
