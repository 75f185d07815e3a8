''' <summary>
''' Checks the detail command's dialog, both when it accepts input and when it refuses it. The
''' constructor points LMAC_PATH at "/lmac/", and the scale and pattern fields are expected to be
''' filled from that path. Each OK click consumes the next typed answers: first a boundary pick,
''' then a label point. This environment variable is process-wide, which is safe only because
''' PluginTest turns off parallel test runs.
''' </summary>
Public Class DetailTests
    Inherits PluginTest
    Private ReadOnly command As New netDetail.netDetail.createCommand()
    Private ReadOnly circle As AcadCircle = App.ActiveDocument.ModelSpace.AddCircle(New Double() {2, 3, 0}, 1)

    Public Sub New()
        Environment.SetEnvironmentVariable("LMAC_PATH", "/lmac/")
    End Sub

    <Fact>
    Sub OkPlacesTheDetailSymbolOnThePickedBoundary()
        ' The circle's id answers the boundary pick, and "8,9" becomes the label point {8,9,0}.
        Run(AddressOf command.ShowNet, circle.ObjectID & vbLf & "8,9" & vbLf,
            Sub(dialog)
                Assert.Equal("50", Find(Of TextBox)(dialog, "txtDetailScale").Text)
                Assert.Equal("/lmac/2006\\Base drawings\\Pattern.dwg", Find(Of TextBox)(dialog, "txtLabelPattern").Text)
                Find(Of TextBox)(dialog, "txtDetailScale").Text = "2"
                Find(Of TextBox)(dialog, "txtLabelName").Text = "DETAIL A"
                Click(dialog, "Ok")
            End Sub)
        Dim detail As McadDetailSymbol = Drawing.OfType(Of McadDetailSymbol)().Single()
        Assert.Same(circle, detail.SourceGeometry)
        Assert.Equal(2.0, detail.DetailScale)
        Assert.Equal("DETAIL A", detail.LabelName)
        Assert.Equal("/lmac/2006\\Base drawings\\Pattern.dwg", detail.LabelPattern)
        ' The annotation leader is expected to be on even though the step never sets it.
        Assert.True(detail.ShowAnnotationLeader)
        Assert.Equal({8.0, 9.0, 0.0}, detail.LabelPoint)
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Sub ABadScaleNoPickAWrongEntityOrNoCentreShowTheDialogAgainAndLeaveNoSymbol()
        Dim line As AcadLine = App.ActiveDocument.ModelSpace.AddLine(New Double() {0, 0, 0}, New Double() {1, 1, 0})
        ' The answers are used by the OK clicks that pass scale validation. The empty line gives
        ' "No object selected", the line's id gives "Invalid object selected! ", and the circle's
        ' id followed by an empty centre gives no message at all. That is why four clicks produce
        ' only three messages.
        Run(AddressOf command.ShowNet, vbLf & line.ObjectID & vbLf & circle.ObjectID & vbLf & vbLf,
            Sub(dialog)
                ' A non-numeric scale is refused before any prompt, so the first click reads no
                ' input.
                Find(Of TextBox)(dialog, "txtDetailScale").Text = "abc"
                Click(dialog, "Ok")
                Assert.True(dialog.Visible)
                Find(Of TextBox)(dialog, "txtDetailScale").Text = "2"
                Click(dialog, "Ok")
                Assert.True(dialog.Visible)
                Click(dialog, "Ok")
                Assert.True(dialog.Visible)
                Click(dialog, "Ok")
                Assert.True(dialog.Visible)
            End Sub)
        Assert.Equal({"Invalid input! Please input a numeric value for scale", "No object selected", "Invalid object selected! "}, Messages)
        Assert.Empty(Drawing.OfType(Of McadDetailSymbol)())
    End Sub

    <Fact>
    Sub WithoutLmacPathTheDialogOpensEmpty()
        ' With the variable cleared, the scale field starts empty and the empty input ends with
        ' the failure message.
        Environment.SetEnvironmentVariable("LMAC_PATH", Nothing)
        Run(AddressOf command.ShowNet, "", Sub(dialog) Assert.Equal("", Find(Of TextBox)(dialog, "txtDetailScale").Text))
        Assert.Equal({"Create object unsucessfully."}, Messages)
    End Sub
End Class
