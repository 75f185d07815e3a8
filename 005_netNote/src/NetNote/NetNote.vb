Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Namespace NetNote
''' <summary>
''' Extension application entry point for AutoCAD
''' </summary>
Public Class NoteAPP
    Implements IExtensionApplication

    ''' <summary>
    ''' Called once on load; CREATENOTESYM is registered by its CommandMethod attribute, so nothing
    ''' needs setting up here.
    ''' </summary>
    Public Sub Initialize() Implements IExtensionApplication.Initialize
    End Sub

    ''' <summary>
    ''' Called at AutoCAD shutdown; nothing is held open that needs releasing.
    ''' </summary>
    Public Sub Terminate() Implements IExtensionApplication.Terminate
    End Sub
End Class

''' <summary>
'''  Class NoteCommand 
''' Implements the commandMethod method for 
''' AutoCAD
''' </summary>
Public Class NoteCommand
    ''' <summary>
    ''' A CommandMethod is defined for the AutoCAD API that fires a command called CreateNoteSym in AutoCAD
    ''' </summary>
    <CommandMethod("CREATENOTESYM")>
    Public Sub commandMethod()
        'Create the note form
        Dim Noteform As New Notefrm
        'Show the dialog box
        If Noteform.display Then Noteform.ShowDialog()
    End Sub
End Class
End Namespace
