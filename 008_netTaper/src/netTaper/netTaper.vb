Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports System.Windows.Forms

Namespace netTaper
Public Class netTaper
    Implements IExtensionApplication

    Public Sub Initialize() Implements IExtensionApplication.Initialize

        ' Runs once when an assembly gets loaded

    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate

        ' Runs once before the program terminates

    End Sub

End Class

Public Class CreateCommand
    ''' <summary>
    ''' Modeless, so the drawing stays usable; each run builds a new form, which adds another taper
    ''' object to model space.
    ''' </summary>
    <CommandMethod("CREATETAPERSYM")>
    Public Sub taper()
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(New frmTaper())
    End Sub
End Class
End Namespace
