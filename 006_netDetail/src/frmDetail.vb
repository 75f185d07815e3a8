Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.Interop

Partial Public Class frmDetail

    ' ------- Declare global variable --------
    Dim acadApp As AcadApplication = Library.COM.getActiveObject("AutoCAD.Application.25")
    ''' <summary>
    ''' These fields are set as the form is constructed, before the Try in New runs, so a failure
    ''' here is not caught there.
    ''' </summary>
    Dim activeDoc As AcadDocument = acadApp.ActiveDocument
    Dim symbb As SymBBAuto.McadSymbolBBMgr = activeDoc.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")

    Private Sub Ok_Click(sender As Object, e As EventArgs)
        ' Hidden so the user can pick in the drawing; every early exit shows it again so the input
        ' can be corrected.
        Me.Hide()

        ' Parameters
        Dim detailScale As Double
        Try
            ' Implicit conversion from the text; empty or non-numeric input throws and returns to
            ' the dialog.
            detailScale = txtDetailScale.Text
        Catch
            MsgBox("Invalid input! Please input a numeric value for scale", vbExclamation, "warning")
            Me.Show()
            Exit Sub
        End Try

        ' ------- Create Detail Symbol ---------
        Dim dSym As SymBBAuto.McadDetailSymbol = activeDoc.ModelSpace.AddCustomObject("AmdtDetailSym")
        dSym.SetToDefaults()

        ' ------- Select source geo ----------
        ' Ask user to select the source geometry
        Dim source_obj As Autodesk.AutoCAD.Interop.Common.AcadEntity = Nothing
        Dim picked_point As Double() = New Double(2) {}

        Try
            ' Cancelling the pick throws; it is swallowed so source_obj stays Nothing and is
            ' checked next.
            activeDoc.Utility.GetEntity(source_obj, picked_point, "Select object: ")
        Catch ex As SystemException
        End Try

        If source_obj Is Nothing Then
            MsgBox("No object selected", vbExclamation, "warning")
            dSym.Delete()
            Me.Show()
            Exit Sub
        End If

        ' ------- Assign MetadetailSymbol.SourceGeometry -------
        ' Attempt to set source geometry, catch a mismatched geometry exception
        ' so that Detail Manager can ask user to select a proper source geometry 
        Try
            dSym.SetSourceGeometry(source_obj)
        Catch
            MsgBox("Invalid object selected! ", vbOKOnly + vbExclamation, "Error")
            dSym.Delete()
            Me.Show()
            Exit Sub
        End Try

        ' --- Configure Detail Symbol for general use ---
        dSym.DetailScale = detailScale
        dSym.ShowAnnotationLeader = ckAnnoLeader.Checked
        dSym.LabelPattern = txtLabelPattern.Text
        dSym.LabelName = txtLabelName.Text

        Dim labelPlacementPoint As Object = Nothing

        Try
            ' A cancel leaves the point Nothing and reopens the dialog without a message.
            labelPlacementPoint = activeDoc.Utility.GetPoint(, "Center point for detail symbol: ")
        Catch ex As SystemException
        End Try

        If labelPlacementPoint Is Nothing Then
            dSym.Delete()
            Me.Show()
            Exit Sub
        End If

        ' ----- Create label entity -----
        dSym.CreateLabelEntity(labelPlacementPoint)
        dSym.Update()

        activeDoc.Regen(Autodesk.AutoCAD.Interop.Common.AcRegenType.acActiveViewport)
        Me.Close()

    End Sub

    Protected Friend Sub New()

        ' This call is required by the Windows Form Designer.
        Try
            InitializeComponent()
            Init()
        Catch ex As SystemException
            ' The error is only reported; the caller still receives the form.
            MsgBox("Create object unsucessfully.", vbExclamation, "warning")
        End Try

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The dialog's starting values; the label pattern lies under the LMAC_PATH folder.
    ''' </summary>
    Private Sub Init()
        Dim rb As ResultBuffer
        ' Throws before any control is filled if LMAC_PATH is absent or has no value.
        rb = Autodesk.AutoCAD.ApplicationServices.Application.GetSystemVariable("LMAC_PATH")
        Dim szName As String = ""

        If IsNothing(rb) = False Then
            If IsNothing(rb.AsArray(0).Value) Then
                Throw New SystemException("LMAC_PATH is not set")
            End If
            szName = rb.AsArray(0).Value.ToString
        Else
            Throw New SystemException("LMAC_PATH is not set")
        End If


        ckAnnoLeader.Checked = True
        txtDetailScale.Text = 50

        txtLabelName.Text = "DETAIL TITLE NAME"
        ' The default pattern drawing path is built under the LMAC_PATH folder.
        txtLabelPattern.Text = szName + "2006\\Base drawings\\Pattern.dwg"
    End Sub

    Private Sub Cancel_Click(sender As Object, e As EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

End Class
