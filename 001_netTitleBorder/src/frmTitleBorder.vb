''' <summary>
''' Controls are declared in the designer part of this partial class.
''' </summary>
Public Class frmTitleBorder

End Class
