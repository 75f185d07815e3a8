' Registers the CREATEDATUMTGT command, which shows the target-type dialog modally and disposes it
' on return.
Imports Autodesk.AutoCAD.Runtime
Imports System.Windows.Forms
Namespace netDatumTarget
Public Class CreateCommand

    <CommandMethod("CREATEDATUMTGT")>
    Public Sub createDatumTarget()
        Dim form As New Global.netDatumTarget.SelectTargetType
        form.ShowDialog()
        form.Dispose()

    End Sub

End Class
End Namespace
