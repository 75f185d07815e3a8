' Provides a dialog that creates a mechanical datum target in model space of the active AutoCAD
' document, with the target type chosen by radio button. OK hides the form so the user can work in
' the drawing, then sends the new target to one routine per type. Each routine sets the target
' type and default values and prompts for points. Most routines then add a two-point leader and,
' if the user picked geometry through the Mechanical utility, attach the target to it. The AutoCAD
' application, document and utility are fetched once when the form is built. A cancelled prompt
' re-shows the form and returns.
Imports Autodesk.AutoCAD.Interop

Public Class SelectTargetType
    Dim acmApp As AcadmAuto.AcadmApplication
    ''' <summary>
    ''' Fields initialise in declaration order, so acadApp must come before activeDoc and util,
    ''' which are read from it when the form is constructed.
    ''' </summary>
    Dim acadApp As AcadApplication = Library.COM.getActiveObject("AutoCAD.Application.25")
    Dim activeDoc As AcadDocument = acadApp.ActiveDocument
    Dim util As AcadUtility = activeDoc.Utility
    ''' <summary>
    ''' Object-type argument passed to every McadUtility.Pick call in this form.
    ''' </summary>
    Dim mcGeometry As AcadmAuto.McadObjectType


    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        ' Hiding first keeps the dialog out of the way of the drawing prompts that each branch
        ' issues.
        Me.Hide()
        ' The target is added to model space before any input is gathered, so every branch below
        ' only configures an object that already exists.
        Dim datumTgt As SymBBAuto.McadDatumTarget = activeDoc.ModelSpace.AddCustomObject("AcmDatumTarget")
        ' Only the first checked button's branch runs; the none and point types need no shape
        ' points, so they get defaults and go straight to leader placement and attachment.
        If attachbtn.Checked Then
            CreateAttachDatumTarget(datumTgt)
        ElseIf nonebtn.Checked Then
            datumTgt.TargetType = SymBBAuto.McadTargetType.acmTargetNone
            SetDefValues(datumTgt)
            PlaceAndAttach(datumTgt)
        ElseIf pointbtn.Checked Then
            datumTgt.TargetType = SymBBAuto.McadTargetType.acmTargetPoint
            SetDefValues(datumTgt)
            PlaceAndAttach(datumTgt)
        ElseIf linebtn.Checked Then
            CreateLineDatumTarget(datumTgt)
        ElseIf rectanglebtn.Checked Then
            CreateRectDatumTarget(datumTgt)
        ElseIf circlebtn.Checked Then
            CreateCircDatumTarget(datumTgt)
        End If
        ' OK is reported even when a branch returned early after a cancelled prompt.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sets placeholder dimension "1" and datum "A"; a Nothing target is skipped. Each path calls
    ''' it after setting TargetType.
    ''' </summary>
    Private Sub SetDefValues(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        If datumTgt IsNot Nothing Then
            datumTgt.DimensionValue = "1"
            datumTgt.DatumValue = "A"
        End If
    End Sub

    ''' <summary>
    ''' Asks for an existing datum target and ties the new one to it at the lower-left attach
    ''' position. If GetEntity throws or the pick is not a datum target, the form is re-shown and
    ''' the new target is left without a type.
    ''' </summary>
    Private Sub CreateAttachDatumTarget(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        Dim pickEnt As Object = Nothing
        Dim pickPt As Object = Nothing
        Try
            ' GetEntity fills pickEnt and pickPt through its by-reference arguments; it throws
            ' when the user cancels, which the Catch turns into a warning.
            util.GetEntity(pickEnt, pickPt, "Select datum target:")
        Catch
            MsgBox("No object selected.", vbExclamation + vbOKOnly, "warning")
            Me.Show()
            Exit Sub
        End Try
        If pickEnt Is Nothing Then
            Me.Show()
            Exit Sub
        End If
        ' TryCast yields Nothing rather than throwing when another kind of entity was picked.
        Dim pickedTarget As SymBBAuto.McadDatumTarget = TryCast(pickEnt, SymBBAuto.McadDatumTarget)
        If pickedTarget Is Nothing Then
            Me.Show()
            Exit Sub
        End If

        datumTgt.TargetType = SymBBAuto.McadTargetType.acmTargetFistMate
        SetDefValues(datumTgt)
        datumTgt.SetTargetAttach(pickedTarget, SymBBAuto.McadAttachPosition.acmAttachToLL)

    End Sub

    ''' <summary>
    ''' Gets the Mechanical application and asks for geometry, keeping the pick point. It then
    ''' prompts for the leader, then attaches the target at that pick point. A failed pick is
    ''' swallowed, so the leader is still requested but no attachment is made.
    ''' </summary>
    Private Sub PlaceAndAttach(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        acmApp = activeDoc.Application.GetInterfaceObject("AcadmAuto.AcadmApplication.25")
        Dim mcUtil As AcadmAuto.McadUtility = acmApp.ActiveDocument.utility

        ' X, Y, Z of the pick point; stays all zeros if the pick fails.
        Dim point1(2) As Double
        Dim objGeomFromPick As AcadmAuto.IMcadGeometry = Nothing
        Try
            Dim Pick As AcadmAuto.McadPick = mcUtil.Pick("select object to attach:", mcGeometry)
            objGeomFromPick = mcUtil.GetObjectFromPick(Pick)
            Dim pt As GEAuto.GePoint = Pick.PickPoint
            point1(0) = pt.X
            point1(1) = pt.Y
            point1(2) = pt.Z
        Catch exp As SystemException
        End Try
        SetupLeader(datumTgt)
        If objGeomFromPick IsNot Nothing Then
            datumTgt.AttachGeometry(objGeomFromPick, point1)
        End If

    End Sub

    ''' <summary>
    ''' Packs the start and next points into one six-value array, e.g. start (0,0,0) and next
    ''' (10,5,0) give {0,0,0,10,5,0}. A cancelled GetPoint throws, the variable stays Nothing, the
    ''' form is re-shown and no leader is added. The caller still goes on to attach geometry.
    ''' </summary>
    Private Sub SetupLeader(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        Dim point0 As Object = Nothing
        Try
            point0 = util.GetPoint(, "Start Point: ")
        Catch exp As SystemException
        End Try
        If point0 Is Nothing Then
            Me.Show()
            Exit Sub
        End If
        Dim point1(5) As Double
        point1(0) = point0(0)
        point1(1) = point0(1)
        point1(2) = point0(2)
        Dim point2 As Object = Nothing
        Try
            point2 = util.GetPoint(, "Next Point: ")
        Catch exp As SystemException
        End Try
        If point2 Is Nothing Then
            Me.Show()
            Exit Sub
        End If
        point1(3) = point2(0)
        point1(4) = point2(1)
        point1(5) = point2(2)

        datumTgt.AddLeader(point1)
    End Sub

    ''' <summary>
    ''' Geometry is picked before the line is drawn; the first point becomes TargetOrigin and the
    ''' second LineEndPoint, then the leader and attachment follow as in PlaceAndAttach.
    ''' </summary>
    Private Sub CreateLineDatumTarget(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        datumTgt.TargetType = SymBBAuto.McadTargetType.acmTargetLine
        SetDefValues(datumTgt)

        acmApp = activeDoc.Application.GetInterfaceObject("AcadmAuto.AcadmApplication.25")
        Dim mcUtil As AcadmAuto.McadUtility = acmApp.ActiveDocument.utility

        Dim point1(2) As Double
        Dim objGeomFromPick As AcadmAuto.IMcadGeometry = Nothing
        Try
            Dim Pick As AcadmAuto.McadPick = mcUtil.Pick("select object to attach:", mcGeometry)
            objGeomFromPick = mcUtil.GetObjectFromPick(Pick)
            Dim pt As GEAuto.GePoint = Pick.PickPoint
            point1(0) = pt.X
            point1(1) = pt.Y
            point1(2) = pt.Z
        Catch exp As SystemException
        End Try

        Dim point0 As Object = Nothing
        Try
            point0 = util.GetPoint(, "select first line point")
        Catch exp As SystemException
        End Try
        If point0 Is Nothing Then
            Me.Show()
            Exit Sub
        End If
        Dim pt1(2) As Double
        pt1(0) = point0(0)
        pt1(1) = point0(1)
        pt1(2) = point0(2)
        ' pt1 is filled again below for the end point.
        datumTgt.TargetOrigin = pt1

        Dim point2 As Object = Nothing
        Try
            point2 = util.GetPoint(, "select second line point")
        Catch exp As SystemException
        End Try

        If point2 Is Nothing Then
            Me.Show()
            Exit Sub
        End If

        pt1(0) = point2(0)
        pt1(1) = point2(1)
        pt1(2) = point2(2)
        datumTgt.LineEndPoint = pt1

        SetupLeader(datumTgt)
        If objGeomFromPick IsNot Nothing Then
            datumTgt.AttachGeometry(objGeomFromPick, point1)
        End If

    End Sub

    ''' <summary>
    ''' Same order as the line routine, but the center point becomes TargetOrigin and the next
    ''' prompt asks for a corner.
    ''' </summary>
    Private Sub CreateRectDatumTarget(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        datumTgt.TargetType = SymBBAuto.McadTargetType.acmTargetRectangle
        SetDefValues(datumTgt)
        acmApp = activeDoc.Application.GetInterfaceObject("AcadmAuto.AcadmApplication.25")
        Dim mcUtil As AcadmAuto.McadUtility = acmApp.ActiveDocument.utility

        Dim point1(2) As Double
        Dim objGeomFromPick As AcadmAuto.IMcadGeometry = Nothing
        Try
            Dim Pick As AcadmAuto.McadPick = mcUtil.Pick("select object to attach:", mcGeometry)
            objGeomFromPick = mcUtil.GetObjectFromPick(Pick)
            Dim pt As GEAuto.GePoint = Pick.PickPoint
            point1(0) = pt.X
            point1(1) = pt.Y
            point1(2) = pt.Z
        Catch exp As SystemException
        End Try

        Dim point0 As Object = Nothing
        Try
            point0 = util.GetPoint(, "select center point:")
        Catch exp As SystemException
        End Try
        If point0 Is Nothing Then
            Me.Show()
            Exit Sub
        End If

        Dim pt1(2) As Double
        pt1(0) = point0(0)
        pt1(1) = point0(1)
        pt1(2) = point0(2)
        datumTgt.TargetOrigin = pt1

        Dim point2 As Object = Nothing
        Try
            point2 = util.GetPoint(, "select corner point")
        Catch exp As SystemException
        End Try
        If point2 Is Nothing Then
            Me.Show()
            Exit Sub
        End If

        pt1(0) = point2(0)
        pt1(1) = point2(1)
        pt1(2) = point2(2)

        SetupLeader(datumTgt)
        If objGeomFromPick IsNot Nothing Then
            datumTgt.AttachGeometry(objGeomFromPick, point1)
        End If
    End Sub

    ''' <summary>
    ''' The center point becomes TargetOrigin and the radius comes from a distance prompt. If that
    ''' prompt fails, dblRad keeps 0.0 and CircleRadius receives it.
    ''' </summary>
    Private Sub CreateCircDatumTarget(ByRef datumTgt As SymBBAuto.McadDatumTarget)
        datumTgt.TargetType = SymBBAuto.McadTargetType.acmTargetCircle
        SetDefValues(datumTgt)
        acmApp = activeDoc.Application.GetInterfaceObject("AcadmAuto.AcadmApplication.25")
        Dim mcUtil As AcadmAuto.McadUtility = acmApp.ActiveDocument.utility

        Dim point1(2) As Double
        Dim objGeomFromPick As AcadmAuto.IMcadGeometry = Nothing
        Try
            Dim Pick As AcadmAuto.McadPick = mcUtil.Pick("select object to attach:", mcGeometry)
            objGeomFromPick = mcUtil.GetObjectFromPick(Pick)
            Dim pt As GEAuto.GePoint = Pick.PickPoint
            point1(0) = pt.X
            point1(1) = pt.Y
            point1(2) = pt.Z
        Catch exp As SystemException
        End Try

        Dim point0 As Object = Nothing
        Try
            point0 = util.GetPoint(, "select center point:")
        Catch exp As SystemException
        End Try
        If point0 Is Nothing Then
            Me.Show()
            Exit Sub
        End If
        Dim pt1(2) As Double
        pt1(0) = point0(0)
        pt1(1) = point0(1)
        pt1(2) = point0(2)
        datumTgt.TargetOrigin = pt1

        Dim dblRad As Double
        Try
            ' Passing point0 as the base point measures from the center, e.g. center (2,3,0) and a
            ' click at (5,7,0) give 5.
            dblRad = util.GetDistance(point0, "\nradius:")
        Catch exp As SystemException
        End Try
        datumTgt.CircleRadius = dblRad

        SetupLeader(datumTgt)
        If objGeomFromPick IsNot Nothing Then
            datumTgt.AttachGeometry(objGeomFromPick, point1)
        End If

    End Sub
End Class
