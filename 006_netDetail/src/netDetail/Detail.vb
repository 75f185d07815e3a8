' Adds the AutoCAD command CREATEDETAILSYM, which opens the detail-symbol dialog centered on
' screen; the extension-application hooks do nothing on load or unload.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Runtime

Namespace netDetail
Public Class netDetail
        Implements IExtensionApplication

    Public Sub Initialize() Implements IExtensionApplication.Initialize
    End Sub

    Public Sub Terminate() Implements IExtensionApplication.Terminate
    End Sub
End Class

Public Class createCommand

  <CommandMethod("CREATEDETAILSYM")>
  Public Sub ShowNet()
    Dim frmDetail As New Global.netDetail.frmDetail
    frmDetail.StartPosition = FormStartPosition.CenterScreen
    ' Show is modeless, so the command returns at once while the dialog stays open.
    frmDetail.Show()
  End Sub
    End Class
End Namespace
