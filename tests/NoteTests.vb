Imports System.Reflection

Public Class NoteTests
    Inherits PluginTest
    Private ReadOnly command As New netNote.NetNote.NoteCommand()
    Private ReadOnly circle As AcadCircle = App.ActiveDocument.ModelSpace.AddCircle(New Double() {2, 3, 0}, 1)
    ''' <summary>
    ''' This is the single template group that the standard's template calls are asked about.
    ''' </summary>
    Private ReadOnly hole As Integer() = {McadNoteTemplateGroupType.mcadNoteTemplateHoleDrilled}

    Private Function NoteStandard() As McadNoteStandard
        ' The standard is fetched again on each call, so each assertion reads its state at that
        ' moment.
        Return CType(App.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25"), McadSymbolBBMgr).StandardMgr.CurrentStandard.NoteStandard
    End Function

    Private ReadOnly Property Picked As String
        Get
            ' The circle's id and the point "3,3" are on one line, which makes the note's origin
            ' {3,3,0}, followed by two leader points.
            Return circle.ObjectID & " 3,3" & vbLf & "0,0" & vbLf & "5,5" & vbLf
        End Get
    End Property

    ''' <summary>Edits an item's label in the template list as the list does when the user types that name.</summary>
    Private Shared Sub Rename(list As ListView, index As Integer, name As String)
        Dim raise As Action(Of String, LabelEditEventArgs) =
            Sub(method, args) GetType(ListView).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {args})
        Dim edit As New LabelEditEventArgs(index, name)
        list.Items(index).Selected = True
        raise("OnBeforeLabelEdit", New LabelEditEventArgs(index))
        raise("OnAfterLabelEdit", edit)
        ' The text changes only when no handler cancelled the edit, in the same way a ListView
        ' keeps or drops a user's edit.
        If Not edit.CancelEdit Then list.Items(index).Text = name
    End Sub

    <Fact>
    Sub OkKeepsTheNoteWithTheDialogsValues()
        Run(AddressOf command.commandMethod, Picked,
            Sub(dialog)
                Assert.Equal("DRILL THRU", Find(Of TextBox)(dialog, "txtNoteText").Text)
                Find(Of TextBox)(dialog, "txtNoteText").Text = "HELLO"
                ' Text index 2 maps to right alignment, and leader index 1 maps to the bottom of
                ' the top line, as the assertions below expect.
                Find(Of ComboBox)(dialog, "cbTextJust").SelectedIndex = 2
                Find(Of ComboBox)(dialog, "cbLeaderJust").SelectedIndex = 1
                Find(Of CheckBox)(dialog, "ckLanding").Checked = False
                Click(dialog, "btnOK")
            End Sub)
        Dim note As McadNote = Drawing.OfType(Of McadNote)().Single()
        Assert.Equal("HELLO", note.NoteText)
        Assert.Equal(McadAlignmentType.mcadAlignRight, note.TextAlignment)
        Assert.Equal(McadNoteAttachPointType.mcadNoteAttachPointBottomTopLine, note.LeaderAttachPoint)
        Assert.False(note.Landing)
        Assert.Equal({0.0, 0.0, 0.0, 5.0, 5.0, 0.0}, note.Leader)
        Assert.Same(circle, note.AttachedGeometry)
        Assert.Equal({3.0, 3.0, 0.0}, note.Origin)
    End Sub

    <Fact>
    Sub CancelDeletesTheNoteAndACancelledPointOpensNoDialog()
        ' The note already exists while the dialog is open, and Cancel must remove it.
        Run(AddressOf command.commandMethod, Picked, Sub(dialog) Click(dialog, "btnCancel"))
        Assert.Empty(Drawing.OfType(Of McadNote)())
        ' An empty answer to the first pick opens no dialog, and the single entity left is the
        ' circle.
        Run(AddressOf command.commandMethod, vbLf & vbLf)
        Assert.Empty(OpenForms())
        Assert.Single(Drawing)
    End Sub

    <Fact>
    Sub TemplatesAreAddedRenamedMadeDefaultDeletedAndFilteredByGroup()
        Run(AddressOf command.commandMethod, Picked,
            Sub(dialog)
                Dim list As ListView = Find(Of ListView)(dialog, "cbTemplateList")
                Dim names As Func(Of String()) = Function() list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
                Find(Of TextBox)(dialog, "txtNoteText").Text = "MY TEXT"
                Click(dialog, "btnAdd")
                ' Each Add appends the next default name after the existing "DRILL".
                Click(dialog, "btnAdd")
                Assert.Equal({"DRILL", "TEMPLATE_1", "TEMPLATE_2"}, names())
                ' Renaming to an existing name is cancelled with a message, so index 2 keeps
                ' "TEMPLATE_2" until the next rename.
                Rename(list, 2, "DRILL")
                Assert.Equal({"Duplicated template name."}, Messages)
                Rename(list, 2, "MINE")
                ' After the rename, the standard itself holds the new name along with the text
                ' that was in the box when the template was added.
                Assert.Equal({"DRILL", "TEMPLATE_1", "MINE"}, NoteStandard().GetAllTemplates(hole))
                Assert.Equal("MY TEXT", NoteStandard().GetTemplateValue(hole, "MINE"))
                list.Items(2).Selected = True
                ' Making MINE the default moves it to the front: {DRILL,TEMPLATE_1,MINE} becomes
                ' {MINE,DRILL,TEMPLATE_1}.
                Click(dialog, "btnDefault")
                Assert.Equal({"MINE", "DRILL", "TEMPLATE_1"}, NoteStandard().GetAllTemplates(hole))
                ' The list has reordered as well, so index 2 is now TEMPLATE_1, which leaves
                ' {MINE,DRILL}.
                list.Items(2).Selected = True
                Click(dialog, "btnDelete")
                Assert.Equal({"MINE", "DRILL"}, NoteStandard().GetAllTemplates(hole))
                ' Switching group filters the list, so "OTHER TEMPLATES" shows only NOTE and "HOLE
                ' COUNTERBORE" shows nothing.
                Find(Of ComboBox)(dialog, "cbTemplateGroups").SelectedItem = "OTHER TEMPLATES"
                Assert.Equal({"NOTE"}, names())
                Find(Of ComboBox)(dialog, "cbTemplateGroups").SelectedItem = "HOLE COUNTERBORE"
                Assert.Empty(names())
                Click(dialog, "btnCancel")
            End Sub)
    End Sub
End Class
