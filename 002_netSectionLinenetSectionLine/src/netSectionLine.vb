' Adds two AutoCAD commands that work with section lines through COM automation. CreateCommand
' builds one netSectionLine when it is constructed, and each command method forwards to that
' object. The netSectionLine constructor connects to the running AutoCAD application and keeps its
' active document. CREATESECTIONLINE asks for two points and adds a section line to model space.
' SECTIONLINESTD prints the current standard's section line label and arrow size on the command
' line.
Imports Autodesk.AutoCAD.Interop.Common
Imports SymBBAuto

Public Class netSectionLine : Implements Autodesk.AutoCAD.Runtime.IExtensionApplication
    Private acmApp As AcadmAuto.AcadmApplication
    Private symbb As SymBBAuto.McadSymbolBBMgr
    Private acadApp As Autodesk.AutoCAD.Interop.AcadApplication
    Private ThisDrawing As Autodesk.AutoCAD.Interop.AcadDocument
    Private acAllViewports As Autodesk.AutoCAD.Interop.Common.AcRegenType
    Public Sub New()
        ' The active document is captured once here, so later commands act on the drawing that was
        ' active when this object was built, not necessarily the one active when a command runs.
        acadApp = Library.COM.getActiveObject("AutoCAD.Application.25")
        ThisDrawing = acadApp.ActiveDocument
    End Sub
    Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize

    End Sub

    Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

    End Sub
    Sub createSectionLine()
        Dim startPt As Object
        Dim endPt As Object
        symbb = ThisDrawing.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
        ' Switches to model space before prompting, since the new object is added to ModelSpace
        ' below.
        If ThisDrawing.ActiveSpace = AcActiveSpace.acPaperSpace Then
            ThisDrawing.ActiveSpace = AcActiveSpace.acModelSpace
        End If
        ' GetPoint raises an error when the prompt is cancelled; nothing has been added by then.
        Try
            startPt = ThisDrawing.Utility.GetPoint(, "Start point of section line: ")
            ' Passing startPt as the base point shows a rubber-band line from the first pick while
            ' the second point is chosen.
            endPt = ThisDrawing.Utility.GetPoint(startPt, "End point of section line: ")
        Catch ex As System.Runtime.InteropServices.COMException
            Exit Sub
        End Try
        Dim sectionLine As McadSectionLine
        sectionLine = ThisDrawing.ModelSpace.AddCustomObject("AcmSectionLine")
        ' Defaults are applied first, then the endpoints, and Update is called last so the object
        ' reflects both.
        sectionLine.SetToDefaults()
        sectionLine.StartPoint = startPt
        sectionLine.EndPoint = endPt
        sectionLine.Update()
        ThisDrawing.Regen(acAllViewports)
    End Sub
    Sub SectionLineStandard()
        Dim sectionLineStd As McadSectionLineStandard
        symbb = ThisDrawing.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
        ' Reads the section line settings of whichever standard is current in the symbol manager.
        sectionLineStd = symbb.StandardMgr.CurrentStandard.SectionLineStandard
        ThisDrawing.Utility.Prompt("Section line label: " & sectionLineStd.Label)
        ThisDrawing.Utility.Prompt("Section line arrow size: " & sectionLineStd.ArrowSize)
    End Sub
End Class

Public Class CreateCommand
    Private sl As netSectionLine
    Public Sub New()
        ' Each CreateCommand instance builds its own netSectionLine, so the document is bound when
        ' this constructor runs.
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
