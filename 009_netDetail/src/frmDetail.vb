''' <summary>
''' Partial class; its controls and Dispose are declared in the designer file.
''' </summary>
Public Class frmDetail

End Class
