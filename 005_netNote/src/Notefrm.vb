' Creates an AutoCAD Mechanical note with a leader, then opens a dialog where the user adjusts the
' note and manages the current note standard's templates. The constructor prompts for an optional
' geometry object and two leader points, adds the note to model space, and calls InitializeNotefrm
' to fill the controls from the note standard. Control handlers write each change straight into
' the note and regenerate the view, so the drawing previews every edit. OK applies the final
' control values, and Cancel deletes the note. Template buttons and label edits change the note
' standard itself through notestd, keyed by the selected template group; for "OTHER TEMPLATES" the
' group argument is Nothing.
Imports Autodesk.AutoCAD.Interop.Common
Imports Autodesk.AutoCAD.Interop
Imports SymBBAuto
Imports AcadmAuto

Public Class Notefrm

    ''' <summary>
    ''' The note created in New, which every handler reads or changes; it stays Nothing when New
    ''' returns before both leader points are given.
    ''' </summary>
    Private note As McadNote
    ''' <summary>
    ''' Note standard fetched in InitializeNotefrm; the template handlers add, delete, rename, query
    ''' and set default templates through it.
    ''' </summary>
    Private notestd As McadNoteStandard
    Private acmApp As AcadmAuto.AcadmApplication
    ''' <summary>
    ''' Field initializers run before the body of New, so the AutoCAD application and its active
    ''' document are already set when the constructor starts prompting.
    ''' </summary>
    Private acadApp As AcadApplication = Library.COM.getActiveObject("AutoCAD.Application.25")
    Private activeDoc As AcadDocument = acadApp.ActiveDocument
    ''' <summary>
    ''' Name an item had when label editing began; BeforeLabelEdit sets it, and AfterLabelEdit
    ''' passes it to RenameTemplate as the template being renamed.
    ''' </summary>
    Private oldtemplatename As String
    ''' <summary>
    ''' Set True by InitializeNotefrm; the next of the four guarded handlers (landing, text
    ''' justification, leader justification, note text) to fire clears it instead of touching the
    ''' note, and later events then apply normally.
    ''' </summary>
    Private first As Boolean = False
    ''' <summary>
    ''' Set False when either leader point prompt yields no point, meaning New returned without
    ''' creating a note or filling the controls.
    ''' </summary>
    Public display As Boolean = True

    Public Sub New()
        InitializeComponent()
        acmApp = activeDoc.Application.GetInterfaceObject("AcadmAuto.AcadmApplication.25")
        Dim mcadDoc As AcadmAuto.IMcadDocument = acmApp.ActiveDocument
        Dim mcadutil As AcadmAuto.McadUtility = mcadDoc.Utility
        Dim originpnt(2) As Double
        Dim firstpnt As GEAuto.GePoint
        Dim mcadobj As AcadmAuto.IMcadGeometry = Nothing
        Dim mcadpick As McadPick
        Dim startpnt
        ' Holds both leader points back to back, start point in 0-2 and next point in 3-5, which
        ' is the array AddLeader receives.
        Dim pnt(5) As Double
        Dim nextpnt

        ' The pick is optional: if it throws, mcadobj stays Nothing and originpnt stays at 0,0,0,
        ' and the note is still built from the two points.
        Try
            mcadpick = mcadutil.Pick("select object to attach:", McadObjectType.mcadObjGeom, False, False)
            mcadobj = mcadutil.GetObjectFromPick(mcadpick)
            firstpnt = mcadpick.PickPoint
            originpnt(0) = firstpnt.X
            originpnt(1) = firstpnt.Y
            originpnt(2) = firstpnt.Z
        Catch ex As System.SystemException
        End Try
        ' Reset before each prompt so that a thrown GetPoint leaves Nothing, which the following
        ' check treats as no point given.
        startpnt = Nothing
        Try
            startpnt = activeDoc.Utility.GetPoint(,
                                      "Start Point: ")
        Catch ex As System.SystemException
        End Try
        ' Exiting here happens before AddCustomObject, so nothing is left in the drawing to clean
        ' up.
        If startpnt Is Nothing Then
            display = False
            Exit Sub
        End If
        pnt(0) = startpnt(0)
        pnt(1) = startpnt(1)
        pnt(2) = startpnt(2)
        nextpnt = Nothing
        Try
            nextpnt = activeDoc.Utility.GetPoint(,
                                      "Next Point: ")
        Catch ex As System.SystemException
        End Try
        If nextpnt Is Nothing Then
            display = False
            Exit Sub
        End If
        pnt(3) = nextpnt(0)
        pnt(4) = nextpnt(1)
        pnt(5) = nextpnt(2)
        ' The note is created only after both points exist; it starts from defaults with empty
        ' text, and geometry is attached only when the pick returned an object.
        note = activeDoc.ModelSpace.AddCustomObject("AmdtNote")
        note.SetToDefaults()
        note.Origin = originpnt
        note.AddLeader(pnt)
        note.CreateNoteText("")
        If Not (mcadobj Is Nothing) Then note.AttachGeometry(mcadobj, originpnt)
        ' The controls are filled after the note exists because InitializeNotefrm reads and sets
        ' note properties; Update and Regen then redraw the note with those settings.
        InitializeNotefrm()
        note.Update()
        activeDoc.Regen(AcRegenType.acActiveViewport)
    End Sub

#Region "Common Functions"
    Private Sub InitializeNotefrm()
        ' display setting of dialog box according to default notestandard.
        Dim AlignType As McadAlignmentType
        Dim notestyle As String
        Dim attachPoint As McadNoteAttachPointType
        Dim check As Boolean
        Dim alltemplatenames() As String
        Dim allfeatures() As Integer
        Dim templatevalue As Object
        ' Raised before any control is assigned, so the first guarded change event caused by
        ' filling the dialog does not write back into the note.
        first = True
        'text justification
        AlignType = note.TextAlignment
        ' The alignment enum value is used directly as the combo index; btnOK and the text
        ' justification handler cast the index back the same way.
        cbTextJust.SelectedIndex = AlignType
        'leader justification
        notestd = GetNoteStd()
        attachPoint = notestd.LeaderAttachPoint
        ' The standard's attachment point is mapped to its combo position and also copied onto the
        ' note, so the dialog and the note start in agreement.
        cbLeaderJust.SelectedIndex = AttachPointIndex(attachPoint)
        note.LeaderAttachPoint = attachPoint
        'landing
        check = notestd.Landing
        ckLanding.Checked = check
        note.Landing = check
        'template group
        allfeatures = notestd.GetFeatureTypes(note)
        notestd.SetCompatibilityCondition(allfeatures)
        If allfeatures IsNot Nothing Then
            For i As Integer = LBound(allfeatures) To UBound(allfeatures)
                notestyle = TemplateGroupName(allfeatures(i))
                cbTemplateGroups.Items.Add(notestyle)
            Next
            notestyle = TemplateGroupName(allfeatures(0))
        Else
            notestyle = TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther)
        End If
        cbTemplateGroups.Items.Add(TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther))
        ' Setting SelectedItem raises cbTemplateGroups_SelectedIndexChanged, which fills the
        ' template list for that group.
        cbTemplateGroups.SelectedItem = notestyle
        templatevalue = notestd.GetTemplateGroup(0, True)
        ' template list display
        alltemplatenames = notestd.GetAllTemplates(templatevalue)
        ' The initial note text comes from the first template name returned for the group given by
        ' GetTemplateGroup(0, True); with no names the note keeps the empty text from New.
        If VarType(alltemplatenames) <> VariantType.Empty And alltemplatenames IsNot Nothing Then
            Dim templatetext As String = notestd.GetTemplateValue(allfeatures, alltemplatenames(0))
            note.NoteText = templatetext
        End If
        ' Assigning the box raises TextChanged, which copies the text back into the note unless
        ' first is still set.
        txtNoteText.Text = note.NoteText
    End Sub

    ''' <summary>
    ''' Looked up again on each call through the symbol manager, so it reflects whichever standard
    ''' is current at that moment.
    ''' </summary>
    Private Function GetNoteStd() As McadNoteStandard
        ' the note standard of the current standard
        Dim symbb As McadSymbolBBMgr = activeDoc.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
        Return symbb.StandardMgr.CurrentStandard.NoteStandard
    End Function

#Region "Convert indexing of templategroups of custom note to AcMcad note template group."
    ''' <summary>
    ''' Inverse of AttachPointType: the seven attachment types map to combo indices 0-6 in the same
    ''' order, for example MiddleAllText to 2 and back; any other type falls back to index 0.
    ''' </summary>
    Private Function AttachPointIndex(ByVal val As McadNoteAttachPointType) As Integer
        ' convert note attachment point to compatible values for combox
        Select Case val
            Case McadNoteAttachPointType.mcadNoteAttachPointMiddleTopLine
                Return 0
            Case McadNoteAttachPointType.mcadNoteAttachPointBottomTopLine
                Return 1
            Case McadNoteAttachPointType.mcadNoteAttachPointMiddleAllText
                Return 2
            Case McadNoteAttachPointType.mcadNoteAttachPointMiddleCenter
                Return 3
            Case McadNoteAttachPointType.mcadNoteAttachPointMiddleBottomLine
                Return 4
            Case McadNoteAttachPointType.mcadNoteAttachPointTopLineReference
                Return 5
            Case McadNoteAttachPointType.MCadNoteAttachPointTtopLineReference
                Return 6
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Any index outside 0-6, including -1 when the combo has no selection, yields the enum value
    ''' 0.
    ''' </summary>
    Private Function AttachPointType(ByVal index As Integer) As McadNoteAttachPointType
        Select Case index
            Case 0
                Return McadNoteAttachPointType.mcadNoteAttachPointMiddleTopLine
            Case 1
                Return McadNoteAttachPointType.mcadNoteAttachPointBottomTopLine
            Case 2
                Return McadNoteAttachPointType.mcadNoteAttachPointMiddleAllText
            Case 3
                Return McadNoteAttachPointType.mcadNoteAttachPointMiddleCenter
            Case 4
                Return McadNoteAttachPointType.mcadNoteAttachPointMiddleBottomLine
            Case 5
                Return McadNoteAttachPointType.mcadNoteAttachPointTopLineReference
            Case 6
                Return McadNoteAttachPointType.MCadNoteAttachPointTtopLineReference
            Case Else
                Return CType(0, McadNoteAttachPointType)
        End Select
    End Function

    ''' <summary>
    ''' These strings are what the group combo shows, and TemplateGroupIndex maps them back, so both
    ''' tables must keep identical text; an unlisted group gives "".
    ''' </summary>
    Private Function TemplateGroupName(ByVal index As McadNoteTemplateGroupType) As String
        ' Convert the template group to compatible name
        Select Case index
            Case McadNoteTemplateGroupType.mcadNoteTemplateHoleDrilled
                Return "HOLE DRILLED"
            Case McadNoteTemplateGroupType.mcadNoteTemplateHoleCounterBored
                Return "HOLE COUNTERBORE"
            Case McadNoteTemplateGroupType.mcadNoteTemplateHoleCountersink
                Return "HOLE COUNTERSINK"
            Case McadNoteTemplateGroupType.mcadNoteTemplateFillet
                Return "FILLET"
            Case McadNoteTemplateGroupType.mcadNoteTemplateChamfer
                Return "CHAMFER"
            Case McadNoteTemplateGroupType.mcadNoteTemplatePattern
                Return "PATTERN"
            Case McadNoteTemplateGroupType.mcadNoteTemplatePart
                Return "PART TEMPLATES"
            Case McadNoteTemplateGroupType.mcadNoteTemplateOther
                Return "OTHER TEMPLATES"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Matches only the exact strings produced by TemplateGroupName; any other name gives
    ''' mcadNoteNoTemplateGroup.
    ''' </summary>
    Private Function TemplateGroupIndex(ByRef groupname As String) As McadNoteTemplateGroupType
        ' convert the compatible name of template group to acmcad Template group
        Select Case groupname
            Case "HOLE DRILLED"
                Return McadNoteTemplateGroupType.mcadNoteTemplateHoleDrilled
            Case "HOLE COUNTERBORE"
                Return McadNoteTemplateGroupType.mcadNoteTemplateHoleCounterBored
            Case "HOLE COUNTERSINK"
                Return McadNoteTemplateGroupType.mcadNoteTemplateHoleCountersink
            Case "FILLET"
                Return McadNoteTemplateGroupType.mcadNoteTemplateFillet
            Case "CHAMFER"
                Return McadNoteTemplateGroupType.mcadNoteTemplateChamfer
            Case "PATTERN"
                Return McadNoteTemplateGroupType.mcadNoteTemplatePattern
            Case "PART TEMPLATES"
                Return McadNoteTemplateGroupType.mcadNoteTemplatePart
            Case "OTHER TEMPLATES"
                Return McadNoteTemplateGroupType.mcadNoteTemplateOther
            Case Else
                Return McadNoteTemplateGroupType.mcadNoteNoTemplateGroup
        End Select
    End Function
#End Region

#End Region

    ''' <summary>
    ''' Refills the template list whenever the group changes. Template calls take a one-element
    ''' array holding the group, except for "OTHER TEMPLATES", which passes Nothing; the Add,
    ''' Delete, Default, selection and rename handlers follow the same rule.
    ''' </summary>
    Private Sub cbTemplateGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTemplateGroups.SelectedIndexChanged
        Dim groupname As String
        Dim templatevalue(0) As Integer
        Dim alltemplatenames() As String
        groupname = cbTemplateGroups.SelectedItem.ToString()
        If VarType(groupname) <> VariantType.Empty And groupname <> "" Then
            templatevalue(0) = TemplateGroupIndex(groupname)
            ' display all templates of this group in the template list
            If String.Compare(TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther), groupname) <> 0 Then
                alltemplatenames = notestd.GetAllTemplates(templatevalue)
            Else
                alltemplatenames = notestd.GetAllTemplates(Nothing)
            End If
            ' Cleared even when the standard returns Nothing, so a group without templates shows
            ' an empty list.
            cbTemplateList.Items.Clear()
            If alltemplatenames IsNot Nothing Then
                For i As Integer = LBound(alltemplatenames) To UBound(alltemplatenames)
                    cbTemplateList.Items.Add(alltemplatenames(i))
                Next
            End If
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' event when click ok button
        note.NoteText = notetext
        note.LeaderAttachPoint = AttachPointType(cbLeaderJust.SelectedIndex)
        note.TextAlignment = CType(cbTextJust.SelectedIndex, McadAlignmentType)
        note.Landing = ckLanding.Checked
        ' The note stays in the drawing with the applied settings.
        Close()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim id As Integer = 1
        Dim newtemplatename As String
        Dim newitemsindex As Integer
        ' Picks the lowest free TEMPLATE_n name; with TEMPLATE_1 and TEMPLATE_2 listed, id goes
        ' from 1 to 3 and TEMPLATE_3 is used.
        newtemplatename = "TEMPLATE_" & id.ToString
        While (existed(newtemplatename))
            id += 1
            newtemplatename = "TEMPLATE_" & id.ToString
        End While
        cbTemplateList.Items.Add(newtemplatename)
        newitemsindex = cbTemplateList.Items.Count() - 1
        Dim groupname As String
        Dim templatevalue(0) As Integer
        groupname = cbTemplateGroups.SelectedItem.ToString()
        templatevalue(0) = TemplateGroupIndex(groupname)
        If String.Compare(groupname, TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther)) <> 0 Then
            ' The template is stored in the standard at once with the current box text, under the
            ' selected group, before the user gets to rename it.
            notestd.AddTemplate(templatevalue, newtemplatename, txtNoteText.Text(), False) ' add type template
        Else
            notestd.AddTemplate(Nothing, newtemplatename, txtNoteText.Text, False) 'other template
        End If
        ' Selecting the new item before BeginEdit matters because BeforeLabelEdit reads
        ' SelectedItems(0) to record oldtemplatename, which the rename after the edit depends on.
        cbTemplateList.Items(newitemsindex).Selected = True
        cbTemplateList.Focus()
        cbTemplateList.Items(newitemsindex).BeginEdit() 'enter edit mode at new selected item
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Dim groupname As String
        Dim templatevalue(0) As Integer
        ' Does nothing without a selection; only the first selected item is deleted from the
        ' standard and the list.
        If cbTemplateList.SelectedItems.Count() <> 0 Then ' if a template selected
            groupname = cbTemplateGroups.SelectedItem.ToString()
            templatevalue(0) = TemplateGroupIndex(groupname)
            If String.Compare(groupname, TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther)) <> 0 Then ' if template is not other template
                notestd.DeleteTemplate(templatevalue, cbTemplateList.SelectedItems(0).Text)
            Else
                notestd.DeleteTemplate(Nothing, cbTemplateList.SelectedItems(0).Text)
            End If
            cbTemplateList.Items.Remove(cbTemplateList.SelectedItems(0))
            If cbTemplateList.Items.Count() <> 0 Then
                ' Selecting the last remaining item raises the list's SelectedIndexChanged, which
                ' loads that template's text into the box.
                cbTemplateList.Items(cbTemplateList.Items.Count() - 1).Selected = True
                cbTemplateList.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Case-sensitive comparison against every list item's text; btnAdd uses it to find a free name
    ''' and AfterLabelEdit uses it to reject duplicate names.
    ''' </summary>
    Private Function existed(ByRef templatename As String) As Boolean
        For i As Integer = 0 To cbTemplateList.Items.Count() - 1
            If String.Compare(templatename, cbTemplateList.Items(i).Text) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub btnDefault_Click(sender As Object, e As EventArgs) Handles btnDefault.Click
        Dim groupname As String
        Dim templatevalue(0) As Integer
        Dim defaulttemplate As ListViewItem
        If cbTemplateList.SelectedItems.Count() <> 0 Then ' if a template selected
            groupname = cbTemplateGroups.SelectedItem.ToString()
            templatevalue(0) = TemplateGroupIndex(groupname)
            If String.Compare(groupname, TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther)) <> 0 Then ' if template is not other template
                ' The selected template is made the default in the standard for the current group.
                notestd.SetToDefaultTemplate(templatevalue, cbTemplateList.SelectedItems(0).Text)
            Else
                notestd.SetToDefaultTemplate(Nothing, cbTemplateList.SelectedItems(0).Text)
            End If
            defaulttemplate = cbTemplateList.SelectedItems(0)
            ' The list item is moved to the top so the list order shows the default template
            ' first.
            cbTemplateList.Items.Remove(defaulttemplate)
            cbTemplateList.Items.Insert(0, defaulttemplate)
            If cbTemplateList.Items.Count() <> 0 Then
                cbTemplateList.Items(0).Selected = True
                cbTemplateList.Focus()
            End If
        End If
    End Sub

    Private Sub cbTemplateList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTemplateList.SelectedIndexChanged
        Dim NewTemplateName As String
        Dim groupname As String
        Dim templatevalue(0) As Integer
        ' Loads the selected template's text into the box; that assignment raises TextChanged,
        ' which pushes the text into the note and redraws it.
        If cbTemplateList.SelectedItems.Count() <> 0 AndAlso cbTemplateList.SelectedIndices(0) <= cbTemplateList.Items.Count() Then
            NewTemplateName = cbTemplateList.SelectedItems(0).Text
            groupname = cbTemplateGroups.SelectedItem.ToString()
            templatevalue(0) = TemplateGroupIndex(groupname)
            If VarType(NewTemplateName) <> VariantType.Empty And String.Compare(groupname, TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther)) <> 0 Then
                txtNoteText.Text = notestd.GetTemplateValue(templatevalue, NewTemplateName)
            Else
                txtNoteText.Text = notestd.GetTemplateValue(Nothing, NewTemplateName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Landing and the two justification combos act as live previews; the landing change
    ''' regenerates all viewports, the others only the active one.
    ''' </summary>
    Private Sub ckLanding_CheckedChanged(sender As Object, e As EventArgs) Handles ckLanding.CheckedChanged
        'check state changes for landing
        If first Then
            first = False
        Else
            note.Landing = ckLanding.Checked
            note.Update()
            activeDoc.Regen(AcRegenType.acAllViewports)
        End If
    End Sub

    Private Sub cbTextJust_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbTextJust.SelectedIndexChanged
        ' text justification
        If first Then
            first = False
        Else
            note.TextAlignment = CType(cbTextJust.SelectedIndex, McadAlignmentType)
            note.Update()
            activeDoc.Regen(AcRegenType.acActiveViewport)
        End If
    End Sub

    Private Sub cbLeaderJust_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbLeaderJust.SelectedIndexChanged
        ' leader justification
        If first Then
            first = False
        Else
            note.LeaderAttachPoint = AttachPointType(cbLeaderJust.SelectedIndex)
            note.Update()
            activeDoc.Regen(AcRegenType.acActiveViewport)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Deletes the note New added, so cancelling leaves no note behind.
        note.Delete()
        Me.Close()
    End Sub

    Private Sub cbTemplateList_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles cbTemplateList.AfterLabelEdit
        Dim groupname As String
        Dim templatevalue(0) As Integer
        Dim newtemplatename As String = e.Label
        ' e.Label is Nothing when the edit is cancelled, and then no rename is made.
        If newtemplatename IsNot Nothing Then
            groupname = cbTemplateGroups.SelectedItem.ToString()
            templatevalue(0) = TemplateGroupIndex(groupname)
            ' existed runs before the new label is applied to the item, so it compares against the
            ' names the list held during the edit.
            If Not existed(newtemplatename) Then
                If String.Compare(groupname, TemplateGroupName(McadNoteTemplateGroupType.mcadNoteTemplateOther)) <> 0 Then
                    notestd.RenameTemplate(templatevalue, oldtemplatename, newtemplatename)
                Else
                    notestd.RenameTemplate(Nothing, oldtemplatename, newtemplatename)
                End If
            Else
                MsgBox("Duplicated template name.")
                ' The duplicate is not applied to the item, which keeps its old name for the rename.
                e.CancelEdit = True
                ' Reselecting the item before BeginEdit lets BeforeLabelEdit record its unchanged
                ' name again for the next attempt.
                cbTemplateList.Items(e.Item).Selected = True
                cbTemplateList.Focus()
                cbTemplateList.SelectedItems(0).BeginEdit()
            End If
        End If
    End Sub

    Private Sub cbTemplateList_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs) Handles cbTemplateList.BeforeLabelEdit
        ' Read from the selection rather than e.Item, which relies on the edited item being
        ' selected, as btnAdd and the duplicate path arrange.
        oldtemplatename = cbTemplateList.SelectedItems(0).Text
    End Sub

    ''' <summary>
    ''' Note text built by txtNoteText_TextChanged and applied again by btnOK.
    ''' </summary>
    Dim notetext As String

    Private Sub txtNoteText_TextChanged(sender As Object, e As EventArgs) Handles txtNoteText.TextChanged
        ' Note : Update note text as soon as it changes in the dialog
        If first Then
            first = False
        Else
            notetext = String.Empty
            ' Lines are joined with no separator; paragraph breaks are carried only by the "\P"
            ' codes inserted by KeyPress, so typing A, Enter, B gives the note text "A\PB".
            For Each line As String In txtNoteText.Lines
                notetext += line
            Next
            note.NoteText = notetext
            note.Update()
            activeDoc.Regen(AcRegenType.acActiveViewport)
        End If
    End Sub

    Private Sub txtNoteText_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNoteText.KeyPress
        ' Note : Handle note text line breaks
        'VB.Chr(13) is carriage return
        If e.KeyChar = vbCr Then
            ' VB strings have no escapes, so this inserts the two characters backslash and P at
            ' the caret, the MText paragraph break; any newline the key itself adds is dropped by
            ' TextChanged's join.
            txtNoteText.SelectedText = "\P"
        End If
    End Sub

End Class
