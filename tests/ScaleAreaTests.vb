Imports netScaleArea.netScaleArea

Public Class ScaleAreaTests
    Inherits PluginTest
    Private ReadOnly command As New createCommand()

    <Fact>
    Sub CreateThenModifyTheScaleArea()
        ' Create needs no typed answers and adds four entities: the area, its closed polyline
        ' owner, a circle and a line.
        Run(AddressOf command.CreateScaleArea, "")
        Dim area As McadScaleArea = Drawing.OfType(Of McadScaleArea)().Single()
        Dim circle As AcadCircle = Drawing.OfType(Of AcadCircle)().Single()
        Dim line As AcadLine = Drawing.OfType(Of AcadLine)().Single()
        Assert.True(CType(area.Owner, AcadLWPolyline).Closed)
        Assert.Equal(McadScaleType.MCAD_SCALEAREA_TYPE_MODELLER, area.ScaleType)
        Assert.True(area.BasicScale)
        ' The rescaled objects are expected as the circle's id followed by the line's id, in that
        ' order.
        Assert.Equal({circle.ObjectID, line.ObjectID}, area.RescaledObjects)
        Assert.Equal("Layout1", area.ViewportLayout)
        Assert.Equal({4.0, 4.0, 0.0}, area.ViewportCenter)

        ' Modify is answered with the owner polyline's id, and the same area object then shows the
        ' new values.
        Run(AddressOf command.ModifyScaleArea, area.Owner.ObjectID & vbLf)
        Assert.Equal(McadScaleType.MCAD_SCALEAREA_TYPE_RULE_BASED, area.ScaleType)
        Assert.Equal(0.5, area.LengthScalingFactor)
        ' After modify, the viewport layout is expected to be cleared.
        Assert.Null(area.ViewportLayout)
        Assert.Equal({3.0, 3.0, 0.0}, area.Border)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ModifyReportsAMissingPickAndAnEntityWithoutScaleArea()
        Run(AddressOf command.CreateScaleArea, "")
        Run(AddressOf command.ModifyScaleArea, vbLf)
        Run(AddressOf command.ModifyScaleArea, Drawing.OfType(Of AcadCircle)().Single().ObjectID & vbLf)
        ' An empty pick and a pick of an entity with no scale area each give one message.
        Assert.Equal({"You did not pick an object", "Fail to find scale area"}, Messages)
        ' The two failed modifies add nothing, so only the four created entities remain.
        Assert.Equal(4, Drawing.Count)
    End Sub
End Class
