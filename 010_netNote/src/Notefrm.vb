Partial Public Class Notefrm
    ''' <summary>
    ''' Starts False; being a public field, any holder of the form can set it.
    ''' </summary>
    Public display As Boolean
End Class
