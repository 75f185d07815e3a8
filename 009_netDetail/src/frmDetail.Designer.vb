<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDetail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents Cancel As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDetailScale As TextBox
    Friend WithEvents txtLabelName As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ckAnnoLeader As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtLabelPattern As TextBox
End Class
