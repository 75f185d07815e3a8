Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices

Namespace netTitleBorder
   Public Class netTitleBorder
      Implements Autodesk.AutoCAD.Runtime.IExtensionApplication

#Region " Constructor/Destructor"
      'Constructor 
      Sub New()
      End Sub
      'Destructor 
      Protected Overrides Sub Finalize()
      End Sub
#End Region

#Region "Methods"
      Sub Initialize() Implements IExtensionApplication.Initialize
      End Sub
      Sub Terminate() Implements IExtensionApplication.Terminate
      End Sub
#End Region

   End Class

   Public Class CreateCommand
      ''' <summary>
      ''' Registers TitleBorder as a command typed at the AutoCAD prompt.
      ''' </summary>
      <CommandMethod("TitleBorder")> _
     Public Sub titleBorder()
         Dim dlg As New frmTitleBorder()
         ' Shown through AutoCAD rather than Form.ShowDialog, so the dialog is modal to the
         ' AutoCAD main window.
         Dim result As DialogResult = Autodesk.AutoCAD.ApplicationServices.Core.Application.ShowModalDialog(dlg)
      End Sub
   End Class

End Namespace
