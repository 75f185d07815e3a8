Imports System.IO
Imports netSectionLine.netSectionLine

Public Class SectionLineTests
    Inherits PluginTest
    Private ReadOnly command As New CreateCommand()

    <Fact>
    Sub CreateTheSectionLineAndCancelAtTheFirstPoint()
        ' Two typed points give the start and end points, and the label is expected to default to
        ' "A".
        Run(AddressOf command.sectionline, "0,0" & vbLf & "10,0" & vbLf)
        ' Cast, unlike OfType, throws if any entity is not a section line, so this also checks
        ' that the drawing holds nothing else.
        Dim line As McadSectionLine = Drawing.Cast(Of McadSectionLine)().Single()
        Assert.Equal({0.0, 0.0, 0.0}, line.StartPoint)
        Assert.Equal({10.0, 0.0, 0.0}, line.EndPoint)
        Assert.Equal("A", line.Label)

        ' An empty first point ends the command without adding a second line.
        Run(AddressOf command.sectionline, vbLf)
        Assert.Single(Drawing)
    End Sub

    <Fact>
    Sub PrintTheStandardsSettings()
        Dim output As New StringWriter(), original As TextWriter = Console.Out
        Console.SetOut(output)
        Run(AddressOf command.SectionLineStandard, "")
        ' Output is restored before asserting, so a failing assertion cannot leave the console
        ' redirected.
        Console.SetOut(original)
        Assert.Contains("Section line label: A", output.ToString())
        Assert.Contains("Section line arrow size: 5", output.ToString())
    End Sub
End Class
