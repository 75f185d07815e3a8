''' <summary>
''' Checks the datum target command by running it once for each target type through Place, which
''' picks a radio button in the dialog, confirms it, and then answers the prompts from a typed
''' string. The field initializers run after the base constructor, so App already exists and the
''' circle goes into this test's fresh drawing. The circle is then the geometry that point and
''' rectangle targets attach to. Typed points such as "2,4" come back as three doubles with a zero
''' z, and the two leader points come back flattened into one array of six.
''' </summary>
Public Class DatumTargetTests
    Inherits PluginTest
    Private ReadOnly command As New netDatumTarget.netDatumTarget.CreateCommand()
    Private ReadOnly circle As AcadCircle = App.ActiveDocument.ModelSpace.AddCircle(New Double() {2, 3, 0}, 1)
    ''' <summary>
    ''' These are the last two typed lines for every placement that takes a leader, and they come
    ''' back as {5,5,0,6,6,0}.
    ''' </summary>
    Private Const Leader As String = "5,5" & vbLf & "6,6" & vbLf

    ''' <summary>Runs the command, chooses that target type and OK, and answers the prompts.</summary>
    Private Function Place(type As String, input As String) As McadDatumTarget
        Run(AddressOf command.createDatumTarget, input,
            Sub(dialog)
                Find(Of RadioButton)(dialog, type).Checked = True
                Click(dialog, "OK_Button")
            End Sub)
        ' No form may stay visible, so OK must have closed the dialog.
        Assert.Empty(OpenForms().Where(Function(f) f.Visible))
        ' The last datum target in model-space order is taken as the one this call placed.
        Return Drawing.OfType(Of McadDatumTarget)().Last()
    End Function

    <Fact>
    Sub EachTargetTypeSetsItsValues()
        ' The circle's id and the point "2,4" share one line, so a single answer gives both the
        ' geometry and the attach point.
        Dim point As McadDatumTarget = Place("pointbtn", circle.ObjectID & " 2,4" & vbLf & Leader)
        Assert.Equal(McadTargetType.acmTargetPoint, point.TargetType)
        Assert.Equal({"1", "A"}, {point.DimensionValue, point.DatumValue})
        Assert.Equal({5.0, 5.0, 0.0, 6.0, 6.0, 0.0}, point.Leader)
        Assert.Same(circle, point.AttachedGeometry)
        Assert.Equal({2.0, 4.0, 0.0}, point.AttachPoint)

        ' The leading empty line is answered where the point type took the circle, so this target
        ' ends up with no attached geometry.
        Dim none As McadDatumTarget = Place("nonebtn", vbLf & Leader)
        Assert.Equal(McadTargetType.acmTargetNone, none.TargetType)
        Assert.Equal("A", none.DatumValue)
        Assert.NotNull(none.Leader)
        Assert.Null(none.AttachedGeometry)

        Dim line As McadDatumTarget = Place("linebtn", vbLf & "0,0" & vbLf & "4,0" & vbLf & Leader)
        Assert.Equal(McadTargetType.acmTargetLine, line.TargetType)
        Assert.Equal({0.0, 0.0, 0.0}, line.TargetOrigin)
        Assert.Equal({4.0, 0.0, 0.0}, line.LineEndPoint)
        Assert.NotNull(line.Leader)

        Dim rectangle As McadDatumTarget = Place("rectanglebtn", circle.ObjectID & vbLf & "1,1" & vbLf & "2,2" & vbLf & Leader)
        Assert.Equal(McadTargetType.acmTargetRectangle, rectangle.TargetType)
        Assert.Equal({1.0, 1.0, 0.0}, rectangle.TargetOrigin)
        Assert.Same(circle, rectangle.AttachedGeometry)
        Assert.NotNull(rectangle.Leader)

        Dim round As McadDatumTarget = Place("circlebtn", vbLf & "1,1" & vbLf & "0.25" & vbLf & Leader)
        Assert.Equal(McadTargetType.acmTargetCircle, round.TargetType)
        Assert.Equal({1.0, 1.0, 0.0}, round.TargetOrigin)
        Assert.Equal(0.25, round.CircleRadius)
        Assert.NotNull(round.Leader)

        ' Attaching to the point target placed above should copy its dimension value "1" and use
        ' the lower-left position.
        Dim attached As McadDatumTarget = Place("attachbtn", point.ObjectID & vbLf)
        Assert.Equal(McadTargetType.acmTargetFistMate, attached.TargetType)
        Assert.Same(point, attached.AttachedTarget)
        Assert.Equal(McadAttachPosition.acmAttachToLL, attached.AttachPosition)
        Assert.Equal("1", attached.DimensionValue)
        ' An empty list means none of the six placements raised a message box.
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ACancelledPromptOrAnotherEntityInAttachModeLeavesTheTargetUnplaced()
        ' The second empty line falls where the line case above typed "0,0", so neither the origin
        ' nor the leader is set.
        Dim line As McadDatumTarget = Place("linebtn", vbLf & vbLf)
        Assert.Equal(McadTargetType.acmTargetLine, line.TargetType)
        Assert.Null(line.TargetOrigin)
        Assert.Null(line.Leader)

        ' In attach mode, picking the circle leaves the target unattached without a message,
        ' because the only message expected comes from the empty pick below.
        Dim attached As McadDatumTarget = Place("attachbtn", circle.ObjectID & vbLf)
        Assert.Null(attached.AttachedTarget)
        Assert.Null(attached.DatumValue)

        Place("attachbtn", vbLf)
        Assert.Equal({"No object selected."}, Messages)
    End Sub
End Class
