Imports netTaper

''' <summary>
''' Drives the taper command's dialogs through Run, which takes the command and a series of handlers
''' that each receive a dialog in turn. The tests check that Apply and then OK write the chosen
''' values onto the taper the command placed in the drawing. They also check that settings confirmed
''' in the settings dialog persist in the standard that TaperStandard reads, even after Cancel
''' removes the taper. The last test edits OfferedSymbols before building frmTaper itself.
''' </summary>
Public Class TaperTests
    Inherits PluginTest
    Private ReadOnly command As New netTaper.netTaper.CreateCommand()

    Private Function TaperStandard() As McadTaperStandard
        ' The manager is fetched again on each call, so asserts see the standard as the command
        ' left it.
        Return CType(App.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25"), McadSymbolBBMgr).StandardMgr.CurrentStandard.TaperStandard
    End Function

    <Fact>
    Sub ApplyAndOkUpdateTheTaper()
        Dim taper As McadTaper = Nothing
        Run(AddressOf command.taper, "",
            Sub(dialog)
                ' Single fails unless the command has placed exactly one taper before this handler
                ' runs.
                taper = Drawing.Cast(Of McadTaper)().Single()
                Find(Of ComboBox)(dialog, "cbSubType").Text = "Slope 2"
                Find(Of TextBox)(dialog, "txtDisplayStr").Text = "1:20"
                Find(Of ComboBox)(dialog, "cbDirection").Text = "Right"
                Find(Of CheckBox)(dialog, "ckFrame").Checked = True
                Click(dialog, "btnApply")
                ' These asserts run before OK, showing Apply alone updates the taper, with a
                ' checked ckFrame setting Inspect.
                Assert.Equal(McadTaperSlopeSymType.mcadSlope2, taper.SubSymbolType)
                Assert.Equal("1:20", taper.DisplayString)
                Assert.Equal(McadOrientation.mcadRight, taper.Orientation)
                Assert.True(taper.Inspect)
            End Sub,
            Sub(dialog)
                Find(Of ComboBox)(dialog, "cbSubType").Text = "Taper 2"
                Find(Of ComboBox)(dialog, "cbDirection").Text = "Left"
                Click(dialog, "btnOK")
            End Sub)
        ' The same taper captured in the first handler now carries the OK handler's subtype and
        ' direction.
        Assert.Equal(McadTaperSlopeSymType.mcadTaper2, taper.SubSymbolType)
        Assert.Equal(McadOrientation.mcadLeft, taper.Orientation)
        Assert.Empty(OpenForms())
    End Sub

    <Fact>
    Sub SettingsChangeTheStandardThatTheNextDialogLoadsAndCancelDeletesTheTaper()
        Run(AddressOf command.taper, "",
            Sub(taper) Click(taper, "btnSettings"),
            Sub(settings)
                Assert.True(Find(Of RadioButton)(settings, "btnRatio").Checked)
                Find(Of RadioButton)(settings, "btnPercentage").Checked = True
                Assert.False(Find(Of ComboBox)(settings, "cbFormat").Enabled)
                Click(settings, "btnSettingsOk")
            End Sub,
            Sub(taper) Click(taper, "btnSettings"),
            Sub(settings)
                ' The second settings dialog opens on Percentage, so the first OK saved that
                ' choice to the standard.
                Assert.True(Find(Of RadioButton)(settings, "btnPercentage").Checked)
                Find(Of RadioButton)(settings, "btnRatio").Checked = True
                Find(Of ComboBox)(settings, "cbFormat").SelectedIndex = 1
                Find(Of TextBox)(settings, "txtSeparator").Text = "/"
                Click(settings, "btnSettingsOk")
            End Sub,
            Sub(taper) Click(taper, "btnCancel"))
        ' Cancel removes the placed taper, but the settings confirmed earlier stay in the
        ' standard, as checked below.
        Assert.Empty(Drawing)
        Dim type As McadTaperDimensionType, format As McadTaperRatioFormatType, separator As String = Nothing
        TaperStandard().GetDimensionType(type, format, separator)
        Assert.Equal(McadTaperDimensionType.McadTaperDimensionTypeRatio, type)
        ' Index 1 in cbFormat maps to the X1 ratio format.
        Assert.Equal(McadTaperRatioFormatType.McadTaperRatioFormatTypeX1, format)
        Assert.Equal("/", separator)
    End Sub

    <Fact>
    Sub FewerOfferedSymbolsLeaveTheSecondOutAndAnUnlistedSubtypeSelectsTheFirst()
        ' The zero in second place drops Taper 2, leaving Taper 1, Slope 1 and Slope 2.
        TaperStandard().OfferedSymbols = {1, 0, 1, 1}
        Dim dialog As New frmTaper()
        ' Taper 2 is no longer offered, so the dialog falls back to its first item, Taper 1.
        dialog.taper.SubSymbolType = McadTaperSlopeSymType.mcadTaper2
        Run(Sub() Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(dialog), "",
            Sub(shown)
                Dim subType As ComboBox = Find(Of ComboBox)(shown, "cbSubType")
                Assert.Equal({"Taper 1", "Slope 1", "Slope 2"}, subType.Items.Cast(Of String)())
                Assert.Equal("Taper 1", subType.Text)
            End Sub)
    End Sub
End Class
