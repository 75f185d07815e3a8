''' <summary>
''' Runs titleBorder twice and checks that each call opens its own modeless two-tab Title Border
''' dialog, and that cancelling the first closes only that one.
''' </summary>
Public Class TitleBorderTests
    Inherits PluginTest

    <Fact>
    Sub EachRunOpensAModelessDialogThatCancelCloses()
        Dim command As New netTitleBorder.netTitleBorder.CreateCommand()
        command.titleBorder()
        command.titleBorder()
        Dim dialogs As List(Of Form) = OpenForms().Where(Function(f) f.Visible).ToList()
        Assert.Equal({"Title Border", "Title Border"}, dialogs.Select(Function(f) f.Text))
        Assert.False(dialogs(0).Modal)
        Assert.Equal(2, Find(Of TabControl)(dialogs(0), "tabctr").TabCount)
        Click(dialogs(0), "btnCancel")
        Assert.Equal({dialogs(1)}, OpenForms())
    End Sub
End Class
