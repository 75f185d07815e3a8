Imports Autodesk.AutoCAD.Interop.Common
Imports SymBBAuto

Public Class netSectionLine : Implements Autodesk.AutoCAD.Runtime.IExtensionApplication
    Private acmApp As AcadmAuto.AcadmApplication
    Private symbb As SymBBAuto.McadSymbolBBMgr
    Private acadApp As Autodesk.AutoCAD.Interop.AcadApplication
    Private ThisDrawing As Autodesk.AutoCAD.Interop.AcadDocument
    Private acAllViewports As Autodesk.AutoCAD.Interop.Common.AcRegenType
    Public Sub New()
        ' The ProgID is tied to one release, so this attaches only to a running instance of
        ' that release.
        acadApp = Library.COM.getActiveObject("AutoCAD.Application.25")
        ' Captured once here, so this field does not follow later switches of the active
        ' drawing.
        ThisDrawing = acadApp.ActiveDocument
    End Sub
    Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize

    End Sub

    Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

    End Sub
End Class

Public Class CreateCommand
    Private sl As netSectionLine
    Public Sub New()
        ' Each CreateCommand instance builds its own netSectionLine, repeating the attach and
        ' drawing capture.
        sl = New netSectionLine
    End Sub
    <Autodesk.AutoCAD.Runtime.CommandMethod("CREATESECTIONLINE")> _
    Public Sub sectionline()
        sl.createSectionLine()
    End Sub
    <Autodesk.AutoCAD.Runtime.CommandMethod("SECTIONLINESTD")> _
    Public Sub SectionLineStandard()
        sl.SectionLineStandard()
    End Sub
End Class
