''' <summary>
''' Checks the edge command's dialog: a successful placement, refused boundaries, a standard without
''' edge symbols, and how the controls enable one another. The typed answers give the picked entity
''' with its origin on one line, followed by two leader points.
''' </summary>
Public Class EdgeTests
    Inherits PluginTest
    Private ReadOnly command As New netEdge.netEdge.createCommand()

    ''' <summary>
    ''' A circle is added only in the tests that pick one, so the other tests leave the drawing
    ''' empty.
    ''' </summary>
    Private Function AddCircle() As AcadCircle
        Return App.ActiveDocument.ModelSpace.AddCircle(New Double() {2, 3, 0}, 1)
    End Function

    <Fact>
    Sub OkPlacesTheEdgeSymbolOnThePickedEntity()
        Dim circle As AcadCircle = AddCircle()
        ' "2,3" on the pick line becomes the origin {2,3,0}, and "0,0" and "5,5" become the six
        ' leader values.
        Run(AddressOf command.ShowNet, circle.ObjectID & " 2,3" & vbLf & "0,0" & vbLf & "5,5" & vbLf,
            Sub(dialog)
                ' The bur combo starts at "None", and the sign value checked below is read with it
                ' left there.
                Assert.Equal("None", Find(Of ComboBox)(dialog, "cbBur").Text)
                Find(Of TextBox)(dialog, "txtMaxValue").Text = "0.1"
                Find(Of TextBox)(dialog, "txtMinValue").Text = "-0.2"
                Find(Of CheckBox)(dialog, "ckMajority").Checked = True
                Click(dialog, "btnOK")
            End Sub)
        Dim edge As McadEdge = Drawing.OfType(Of McadEdge)().Single()
        Assert.Same(circle, edge.AttachedGeometry)
        Assert.Equal({2.0, 3.0, 0.0}, edge.Origin)
        Assert.Equal({0.0, 0.0, 0.0, 5.0, 5.0, 0.0}, edge.Leader)
        ' Both boundaries are stored as the typed strings, not as parsed numbers.
        Assert.Equal("0.1", edge.MaxValue)
        Assert.Equal("-0.2", edge.MinValue)
        Assert.Equal(McadUndefinedSize.acmsUndefSizeNone, edge.SignValue)
        Assert.True(edge.Majority)
        Assert.False(edge.AllAround)
        ' NewSymbolRev is set even though the test never touches it.
        Assert.True(edge.NewSymbolRev)
        ' After OK, exactly one form remains, and it is hidden rather than closed.
        Assert.False(OpenForms().Single().Visible)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ANonNumericBoundaryIsRefusedAndTheDialogShowsAgain()
        Dim circle As AcadCircle = AddCircle()
        Run(AddressOf command.ShowNet, circle.ObjectID & vbLf & "0,0" & vbLf & "5,5" & vbLf,
            Sub(dialog)
                ' Only the upper boundary is made non-numeric, which is enough to bring up the
                ' message and keep the dialog visible with no edge placed.
                Find(Of TextBox)(dialog, "txtMaxValue").Text = "abc"
                Click(dialog, "btnOK")
            End Sub)
        Assert.Equal({"Invalid input for lower or upper boundary!"}, Messages)
        Assert.True(OpenForms().Single().Visible)
        Assert.Empty(Drawing.OfType(Of McadEdge)())
    End Sub

    <Fact>
    Sub AStandardWithoutEdgeSymbolsOpensNoDialog()
        ' Restricting the current standard's supported symbols to this one entry is what makes the
        ' command refuse before any dialog appears.
        CType(App.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25"), McadSymbolBBMgr).StandardMgr.CurrentStandard.SymbolStandardsSupported = {"AmdtNoteStd"}
        Run(AddressOf command.ShowNet, "")
        Assert.Equal({"The current standard does not support edge symbol."}, Messages)
        Assert.DoesNotContain(OpenForms(), Function(f) f.Visible)
    End Sub

    ''' <summary>
    ''' With no OK click, the step returns with the dialog still open, and Dispose clears it
    ''' afterwards.
    ''' </summary>
    <Fact>
    Sub BurDirectionAndMajorityEnableTheirControls()
        Run(AddressOf command.ShowNet, "",
            Sub(dialog)
                Dim bur As ComboBox = Find(Of ComboBox)(dialog, "cbBur")
                Dim upper As TextBox = Find(Of TextBox)(dialog, "txtMaxValue")
                Dim direction As ComboBox = Find(Of ComboBox)(dialog, "cbUndefSizeDirection")
                Dim allAround As CheckBox = Find(Of CheckBox)(dialog, "ckAllAround")
                upper.Text = "1"
                ' Choosing bur index 1 clears the typed "1" and disables the upper box and the
                ' direction combo.
                bur.SelectedIndex = 1
                Assert.Equal("", upper.Text)
                Assert.False(upper.Enabled)
                Assert.False(direction.Enabled)
                Find(Of CheckBox)(dialog, "ckDirection").Checked = True
                Assert.True(direction.Enabled)
                ' Returning to index 0 re-enables the upper box, but the direction combo stays
                ' disabled even though ckDirection is still checked.
                bur.SelectedIndex = 0
                Assert.True(upper.Enabled)
                Assert.False(direction.Enabled)
                allAround.Checked = True
                ' Checking majority unchecks and disables all-around.
                Find(Of CheckBox)(dialog, "ckMajority").Checked = True
                Assert.False(allAround.Checked)
                Assert.False(allAround.Enabled)
            End Sub)
    End Sub
End Class
