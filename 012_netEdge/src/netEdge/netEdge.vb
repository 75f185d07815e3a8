' Defines an AutoCAD command that opens the edge-symbol form without blocking when the form
' reports symbol support, and otherwise shows a message instead; the load and unload hooks do
' nothing.
Imports Autodesk.AutoCAD.Windows
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime

Namespace netEdge
Public Class netEdge
    Implements IExtensionApplication

    Public Sub New()
    End Sub
    Public Sub Initialize() Implements IExtensionApplication.Initialize
    End Sub
    Public Sub Terminate() Implements IExtensionApplication.Terminate
    End Sub
End Class
Public Class createCommand
    <CommandMethod("CREATEEDGESYM")>
    Public Sub ShowNet()
        Dim theModeless As New frmEdge

        If theModeless.isSymSupported = True Then
            theModeless.StartPosition = FormStartPosition.CenterScreen
            ' Show rather than ShowDialog leaves AutoCAD usable while the form stays open.
            theModeless.Show()
        Else
            MsgBox("The current standard does not support edge symbol.")
        End If
    End Sub
End Class
End Namespace
