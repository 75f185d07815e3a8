' Registers an AutoCAD command that opens the title border form without blocking the drawing
' editor.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Public Class CreateCommand
    ''' <summary>
    ''' Typing TitleBorder at the AutoCAD command line runs this method.
    ''' </summary>
    <CommandMethod("TitleBorder")> _
    Public Sub titleBorder()
        ' Modeless, so this call returns at once and the user can keep working in the drawing
        ' while the form stays open.
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModelessDialog(New frmTitleBorder())
    End Sub


End Class
