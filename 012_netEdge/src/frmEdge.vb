' Provides a dialog that places an edge symbol in the active drawing, using the running AutoCAD
' instance and its current symbol standard. The constructor loads the form's settings from the
' edge standard only when the current standard lists edge support. Clicking OK hides the form,
' asks for an object to attach to and two leader points, then builds the edge object in model
' space from the control states. The checkbox and combo handlers keep dependent controls enabled
' or disabled consistently, while the two radio buttons write the list style straight into the
' shared edge standard.
Imports Autodesk.AutoCAD.Interop
Imports Autodesk.AutoCAD.Interop.Common
Imports Library.COM

Public Class frmEdge
    Dim acmApp As AcadmAuto.AcadmApplication
    Dim symbb As SymBBAuto.McadSymbolBBMgr
    ''' <summary>
    ''' Field initializers run before the constructor body, so the running application and its
    ''' active document are bound before the symbol manager is requested through them.
    ''' </summary>
    Dim acadApp As Autodesk.AutoCAD.Interop.AcadApplication = getActiveObject("AutoCAD.Application.25")
    Dim activeDoc As Autodesk.AutoCAD.Interop.AcadDocument = acadApp.ActiveDocument
    Dim stdmgr As SymBBAuto.McadStandardMgr
    Dim edgeStd As SymBBAuto.McadEdgeStandard
    'isSymSupported 변수를 통해 Symbol 및 Marker 표현 지원 여부 확인
    Public isSymSupported As Boolean

    Protected Friend Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim symbb As SymBBAuto.McadSymbolBBMgr = activeDoc.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
        stdmgr = CType(symbb, SymBBAuto.IMcadSymbolBBMgr3).StandardMgr
        Dim std As SymBBAuto.McadStandard = CType(stdmgr, SymBBAuto.IMcadStandardMgr).CurrentStandard

        'check if symbol support edge std
        IssupportEdgeStd(std)
        If isSymSupported Then
            ' edgeStd is assigned only here, so init and the radio handlers rely on the support
            ' check having passed first.
            edgeStd = CType(std, SymBBAuto.IMcadStandard4).EdgeStandard
            init()
        End If

    End Sub

    Private Sub IssupportEdgeStd(ByRef std As SymBBAuto.McadStandard)

        ' Reset on every call so a previous result cannot leak through when no match is found.
        isSymSupported = False

        Dim stdSupported() As String
        stdSupported = CType(std, SymBBAuto.IMcadStandard4).SymbolStandardsSupported

        For i As Integer = 0 To stdSupported.Length - 1
            ' String.Compare with no options is case-sensitive, so only the exact name counts; the
            ' loop stops at the first match.
            If String.Compare("AmdtEdgeStd", stdSupported(i)) = 0 Then
                isSymSupported = True
                Exit Sub
            End If
        Next
    End Sub

    Private Sub init()
        txtRevision.Text = edgeStd.Revision
        ' Setting Checked raises the matching CheckedChanged handler, which writes the same
        ' FullList value back into edgeStd.
        If edgeStd.FullList = True Then
            rbFullList.Checked = True
        Else
            rbSimplified.Checked = True
        End If
        ' Options the standard forbids are only disabled here; nothing else in init re-enables
        ' them.
        If edgeStd.AllAroundAllowed = False Then
            ckAllAround.Enabled = False
        End If
        If edgeStd.StandardNumAllowed = False Then
            ckStandardNumber.Enabled = False
        End If

        ' Selecting index 0 raises cbBur_SelectedIndexChanged, which enables the boundary text
        ' boxes and disables the direction combo as the starting state.
        cbBur.SelectedIndex = 0
        cbUndefSizeDirection.SelectedIndex = 0

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        acmApp = activeDoc.Application.GetInterfaceObject("AcadmAuto.AcadmApplication.25")
        Dim acmUt As AcadmAuto.McadUtility = CType(acmApp.ActiveDocument, AcadmAuto.IMcadDocument).Utility
        ' The form is hidden so the user can pick in the drawing; every exit path that should
        ' return to the dialog calls Show again.
        Hide()
        'select entity for attaching
        Dim devicePt(0 To 2) As Double
        Dim objGeomFromPick As AcadmAuto.IMcadGeometry = Nothing
        ' A failed pick only warns: objGeomFromPick stays Nothing and devicePt stays (0, 0, 0), so the
        ' symbol is placed unattached at that origin.
        Try
            Dim pickEntity As AcadmAuto.McadPick = acmUt.Pick("select object to attach:", AcadmAuto.McadObjectType.acmObjSupported, False, False)
            objGeomFromPick = CType(acmUt, AcadmAuto.IMcadUtility3).GetObjectFromPick(pickEntity)
            Dim pt As GEAuto.GePoint = pickEntity.PickPoint
            devicePt(0) = pt.X
            devicePt(1) = pt.Y
            devicePt(2) = pt.Z
        Catch ex As SystemException
            MsgBox("No object selected.", MsgBoxStyle.Exclamation, "warning")
        End Try

        Dim startPt As Object = Nothing
        Try
            startPt = activeDoc.Utility.GetPoint(, "Start Point: ")
        Catch ex As SystemException
        End Try

        ' A cancelled or failed GetPoint leaves startPt as Nothing, so the form reappears and no
        ' symbol is created.
        If startPt Is Nothing Then
            Show() : Exit Sub
        End If
        ' Holds two points in sequence: indexes 0 to 2 are the start point and 3 to 5 the next
        ' point.
        Dim wcrdLeader(0 To 5) As Double
        wcrdLeader(0) = startPt(0)
        wcrdLeader(1) = startPt(1)
        wcrdLeader(2) = startPt(2)

        Dim nextPt As Object = Nothing
        Try
            nextPt = activeDoc.Utility.GetPoint(, "Next Point: ")
        Catch ex As SystemException
        End Try

        If nextPt Is Nothing Then
            Show() : Exit Sub
        End If
        wcrdLeader(3) = nextPt(0)
        wcrdLeader(4) = nextPt(1)
        wcrdLeader(5) = nextPt(2)


        ' The object exists before the boundary values are checked, which is why a failed
        ' assignment below must delete it.
        Dim edgeSymbol As SymBBAuto.McadEdge = activeDoc.ModelSpace.AddCustomObject("AmdtEdge")
        edgeSymbol.Origin = devicePt
        CType(edgeSymbol, SymBBAuto.IMcadEdge).SetToDefaults()
        CType(edgeSymbol, SymBBAuto.IMcadEdge).AddLeader(wcrdLeader)
        If objGeomFromPick IsNot Nothing Then
            CType(edgeSymbol, SymBBAuto.IMcadEdge).AttachGeometry(objGeomFromPick, devicePt)
        End If

        Try
            ' Assigning the raw text relies on the property rejecting values it cannot convert;
            ' any exception deletes the new symbol and returns to the dialog.
            edgeSymbol.MaxValue = txtMaxValue.Text
            edgeSymbol.MinValue = txtMinValue.Text
        Catch ex As Exception
            MsgBox("Invalid input for lower or upper boundary!", MsgBoxStyle.Exclamation, "warning")
            edgeSymbol.Delete()
            Show()
            Exit Sub
        End Try

        ' SignValue yields Nothing for unrecognised combo text, and CInt(Nothing) gives 0.
        edgeSymbol.SignValue = CInt(SignValue())
        edgeSymbol.NewSymbolRev = True
        edgeSymbol.Majority = ckMajority.Checked
        edgeSymbol.AllAround = ckAllAround.Checked
        edgeSymbol.StandardNumber = ckStandardNumber.Checked
        edgeSymbol.Direction = ckDirection.Checked
        ' As with the sign value, text that matches neither direction case gives 0 here.
        edgeSymbol.UndefsizeDirection = CInt(Direction())
        edgeSymbol.Update()
        ' Regenerating all viewports makes the updated symbol visible everywhere.
        activeDoc.Regen(AcRegenType.acAllViewports)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Hide()
    End Sub

    Private Sub ckMajority_CheckedChanged(sender As Object, e As EventArgs) Handles ckMajority.CheckedChanged
        ' Majority and all-around exclude each other: checking majority clears and locks
        ' all-around, and unchecking only unlocks it.
        If CType(sender, CheckBox).Checked = True Then
            ckAllAround.Checked = False
            ckAllAround.Enabled = False
        Else
            ckAllAround.Enabled = True
        End If

    End Sub

    Private Sub rbSimplified_CheckedChanged(sender As Object, e As EventArgs) Handles rbSimplified.CheckedChanged
        edgeStd.FullList = False
    End Sub

    Private Sub rbFullList_CheckedChanged(sender As Object, e As EventArgs) Handles rbFullList.CheckedChanged
        edgeStd.FullList = True
    End Sub

    Private Sub cbBur_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBur.SelectedIndexChanged
        ' With no bur the boundary fields are usable and the direction combo is off; otherwise the
        ' boundaries are cleared and disabled, and the direction combo follows ckDirection.
        If CType(sender, ComboBox).SelectedIndex = 0 Then   'Bur == none
            txtMaxValue.Enabled = True
            txtMinValue.Enabled = True
            cbUndefSizeDirection.Enabled = False
        Else
            txtMaxValue.Text = ""
            txtMaxValue.Enabled = False
            txtMinValue.Text = ""
            txtMinValue.Enabled = False
            If ckDirection.Checked = True Then
                cbUndefSizeDirection.Enabled = True
            Else
                cbUndefSizeDirection.Enabled = False
            End If

        End If

    End Sub

    Private Function SignValue() As Object
        ' Matching is on the displayed text, so these strings must equal the combo items exactly.
        Select Case cbBur.Text
            Case "None"
                Return SymBBAuto.McadUndefinedSize.acmsUndefSizeNone
            Case "With bur"
                Return SymBBAuto.McadUndefinedSize.acmsUndefSizeBur
            Case "Without bur"
                Return SymBBAuto.McadUndefinedSize.acmsUndefSizeNoBur
            Case Else
                Return Nothing
        End Select

    End Function

    Private Function Direction() As Object
        Select Case cbUndefSizeDirection.Text
            Case "At top"
                Return SymBBAuto.McadUndefinedSizeDirection.acmsUndefSizeTop
            Case "At side"
                Return SymBBAuto.McadUndefinedSizeDirection.acmsUndefSizeSide
            Case Else
                Return Nothing
        End Select
    End Function

    Private Sub ckDirection_CheckedChanged(sender As Object, e As EventArgs) Handles ckDirection.CheckedChanged
        ' Uses the same rule as cbBur_SelectedIndexChanged so the direction combo ends up in the
        ' same state whichever control changed last, for example enabled only when ckDirection is
        ' checked and index 1 or 2 is selected.
        If ckDirection.Checked = True And cbBur.SelectedIndex <> 0 Then
            cbUndefSizeDirection.Enabled = True
        Else
            cbUndefSizeDirection.Enabled = False
        End If
    End Sub
End Class
