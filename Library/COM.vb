''' <summary>
''' Attaching to programs that are already running.
''' </summary>
Public Module COM
    ''' <summary>
    ''' The running instance registered under progID; throws when none is running.
    ''' </summary>
    Public Function getActiveObject(progID As String) As Object
        Return GetObject(, progID)
    End Function
End Module
