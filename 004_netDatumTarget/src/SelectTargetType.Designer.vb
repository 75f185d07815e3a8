<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectTargetType
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
	End Sub

	Friend WithEvents OK_Button As Button
	Friend WithEvents Panel1 As Panel
	Friend WithEvents linebtn As RadioButton
	Friend WithEvents pointbtn As RadioButton
	Friend WithEvents circlebtn As RadioButton
	Friend WithEvents nonebtn As RadioButton
	Friend WithEvents rectanglebtn As RadioButton
	Friend WithEvents attachbtn As RadioButton
	Friend WithEvents GroupBox1 As GroupBox
	Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
	Friend WithEvents Cancel_Button As Button
End Class
