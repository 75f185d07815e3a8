' An AutoCAD extension that adds two commands for creating and editing a scale area through the
' SymBBAuto symbol manager COM object. createCommand builds one netScaleArea. Its constructor
' captures the AutoCAD application and active document, so both commands act on that stored
' drawing. Each command fetches the symbol manager, switches to model space and works through
' ScaleAreaMgr. CREATESCAREA draws a closed square border plus a circle and a line, makes the
' square a scale area that rescales those two entities, and adds a viewport on Layout1.
' MODIFYSCAREA picks an existing scale area and changes its type, scaling factor, viewport and
' border position.
Imports System
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.Runtime
Imports Library

Public Class netScaleArea
    Implements IExtensionApplication
    Dim symbb As SymBBAuto.McadSymbolBBMgr
    Dim acadApp As AcadApplication
    Dim ThisDrawing As AcadDocument
    Dim acAllViewports As AcRegenType = AcRegenType.acAllViewports

    Sub New()
        ' ThisDrawing is fixed here, so a document activated later is not the one the commands
        ' modify.
        acadApp = COM.getActiveObject("AutoCAD.Application.25")
        ThisDrawing = acadApp.ActiveDocument
    End Sub

    Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize

    End Sub
    Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate

    End Sub
    Sub CreateScaleArea()
        ' Holds the circle and line ObjectIDs; typed Object so the later VarType test can see
        ' which integer width the interop returned.
        Dim scaleAreaOwnerEntityIDs(1) As Object
        Dim ptCoordinate(7) As Double
        Dim ptCenter(2) As Double
        Dim dblRadius As Double
        Dim pt1(2) As Double
        Dim pt2(2) As Double
        symbb = ThisDrawing.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
        If ThisDrawing.ActiveSpace = AcActiveSpace.acPaperSpace Then
            ThisDrawing.ActiveSpace = AcActiveSpace.acModelSpace
        End If
        Dim ownerEntityID As Long
        ' Flat x,y pairs for the vertices (1,2), (2,2), (2,1), (1,1): a unit square that becomes
        ' the scale area border once Closed is set.
        ptCoordinate(0) = 1
        ptCoordinate(1) = 2
        ptCoordinate(2) = 2
        ptCoordinate(3) = 2
        ptCoordinate(4) = 2
        ptCoordinate(5) = 1
        ptCoordinate(6) = 1
        ptCoordinate(7) = 1

        Dim ownerLWPolyline As AcadLWPolyline
        ownerLWPolyline = ThisDrawing.ModelSpace.AddLightWeightPolyline(ptCoordinate)
        ownerLWPolyline.Closed = True

        ownerEntityID = ownerLWPolyline.ObjectID
        ownerLWPolyline.Update()

        ptCenter(0) = 1.4
        ptCenter(1) = 1.3
        ptCenter(2) = 0
        dblRadius = 0.5
        Dim objCircle As AcadCircle
        objCircle = ThisDrawing.ModelSpace.AddCircle(ptCenter, dblRadius)
        scaleAreaOwnerEntityIDs(0) = objCircle.ObjectID
        objCircle.Update()

        pt1(0) = 1.3
        pt1(1) = 1.3
        pt1(2) = 0#
        pt2(0) = 1.7
        pt2(1) = 1.7
        pt2(2) = 0#
        Dim objLine As AcadLine
        objLine = ThisDrawing.ModelSpace.AddLine(pt1, pt2)
        scaleAreaOwnerEntityIDs(1) = objLine.ObjectID
        objLine.Update()

        Dim objScaleArea As SymBBAuto.McadScaleArea
        ' The polyline's ID, not the circle's or the line's, is the owner border; a Nothing result
        ' ends the command before any rescaling or viewport.
        objScaleArea = symbb.ScaleAreaMgr.CreateScaleArea(ownerEntityID)
        If objScaleArea Is Nothing Then
            MsgBox("Fail to create scale area")
            Exit Sub
        Else
            objScaleArea.ScaleType = SymBBAuto.McadScaleType.MCAD_SCALEAREA_TYPE_MODELLER
            objScaleArea.TextScalingFactor = 1.0
            objScaleArea.SetBasicScale()
            ' RescaleObjects gets an array whose element type matches the stored IDs, Integer or
            ' Long; if the variant is neither, nothing is rescaled but the viewport is still
            ' created.
            If VarType(scaleAreaOwnerEntityIDs(0)) = VariantType.Integer Then
                Dim objectIDs(1) As Integer
                objectIDs(0) = scaleAreaOwnerEntityIDs(0)
                objectIDs(1) = scaleAreaOwnerEntityIDs(1)
                objScaleArea.RescaleObjects(objectIDs)
            ElseIf VarType(scaleAreaOwnerEntityIDs(0)) = VariantType.Long Then
                Dim objectIDs(1) As Long
                objectIDs(0) = scaleAreaOwnerEntityIDs(0)
                objectIDs(1) = scaleAreaOwnerEntityIDs(1)
                objScaleArea.RescaleObjects(objectIDs)
            End If
            Dim vPortCenter(2) As Double
            Dim layout As String
            layout = "Layout1"
            vPortCenter(0) = 4#
            vPortCenter(1) = 4#
            vPortCenter(2) = 0#
            ' Places the scale area's viewport on the layout named Layout1, centred at (4,4,0).
            objScaleArea.CreateViewPort(layout, vPortCenter)
            ThisDrawing.Regen(acAllViewports)
        End If
    End Sub
    Sub EditScaleArea()
        Dim ent As AcadEntity
        Dim selObj As Long
        Dim objScaleAreaMgr As SymBBAuto.McadScaleAreaMgr
        Dim objScaleArea As SymBBAuto.McadScaleArea
        Dim InsertionPt(2) As Double
        symbb = ThisDrawing.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
        If ThisDrawing.ActiveSpace = AcActiveSpace.acPaperSpace Then
            ThisDrawing.ActiveSpace = AcActiveSpace.acModelSpace
        End If
        ' GetEntity raises an error when nothing is picked, leaving ent as Nothing. This stays in
        ' effect until the scale area is found.
        On Error Resume Next
        ThisDrawing.Utility.GetEntity(ent, Nothing, "Select scale area to modify:")
        If ent Is Nothing Then
            MsgBox("You did not pick an object")
            Exit Sub
        End If
        ' The ID of whatever entity was picked is passed on; it need not be the border itself.
        selObj = ent.ObjectID
        objScaleAreaMgr = symbb.ScaleAreaMgr
        ' Errors are still being resumed here, so a failed lookup leaves objScaleArea as Nothing
        ' and ends the command with a message.
        objScaleArea = objScaleAreaMgr.FindScaleArea(selObj)
        If objScaleArea Is Nothing Then
            MsgBox("Fail to find scale area")
            Exit Sub
        End If
        ' From here errors raise normally, so a failure in the edits below stops the command
        ' instead of being skipped silently.
        On Error GoTo 0
        objScaleArea.ScaleType = SymBBAuto.McadScaleType.MCAD_SCALEAREA_TYPE_RULE_BASED
        objScaleArea.LengthScalingFactor = 0.5
        ' The viewport is removed before the border is moved to (3,3,0), and all viewports are
        ' then regenerated to show the result.
        objScaleArea.DeleteViewPort()
        InsertionPt(0) = 3.0#
        InsertionPt(1) = 3.0#
        InsertionPt(2) = 0#
        objScaleArea.MoveBorder(InsertionPt)
        ThisDrawing.Regen(acAllViewports)
    End Sub 'EditScaleArea
End Class

Public Class createCommand
    ''' <summary>
    ''' One netScaleArea, and so one captured drawing, is shared by both commands of this instance.
    ''' </summary>
    Dim sa As netScaleArea
    Sub New()
        sa = New netScaleArea()
    End Sub

    <CommandMethod("CREATESCAREA")>
    Sub CreateScaleArea()
        sa.CreateScaleArea()
    End Sub
    <CommandMethod("MODIFYSCAREA")>
    Sub ModifyScaleArea()
        sa.EditScaleArea()
    End Sub
End Class
