''' <summary>
''' Other half of the designer partial class, which declares the dialog's controls and Dispose.
''' </summary>
Public Class SelectTargetType


End Class
