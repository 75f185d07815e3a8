' Declares the module's extension-application class. AutoCAD calls Initialize when the assembly
' loads and Terminate at shutdown, and both are empty, so nothing is set up or released here.
Imports Autodesk.AutoCAD.Runtime
Imports System
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.BoundaryRepresentation
Imports Microsoft.VisualBasic
Namespace netDatumTarget


Public Class netDatumTarget
    Implements IExtensionApplication
    Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize

    End Sub

    Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

    End Sub
End Class

End Namespace
