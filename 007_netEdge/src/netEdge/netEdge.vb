Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Namespace netEdge
Public Class netEdge
    Implements IExtensionApplication

    Public Sub Initialize() Implements IExtensionApplication.Initialize

    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate

    End Sub

End Class

Public Class createCommand

    <CommandMethod("CREATEEDGESYM")>
    Public Sub ShowNet()
        Dim frm As New frmEdge
        ' Modeless Show returns at once, so each CREATEEDGESYM run opens another dialog.
        frm.Show()

    End Sub
End Class
End Namespace
