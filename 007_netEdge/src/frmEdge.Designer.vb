<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdge
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        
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
