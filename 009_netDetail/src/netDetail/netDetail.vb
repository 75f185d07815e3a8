Imports netDetail.Detail
Imports System.Runtime
Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Colors
Imports acApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports acDb = Autodesk.AutoCAD.DatabaseServices
Imports acGi = Autodesk.AutoCAD.GraphicsInterface
Imports acGe = Autodesk.AutoCAD.Geometry
Imports netDetail.netDetail

Namespace netDetail
    ''' <summary>
    ''' Loaded by AutoCAD; Initialize only defers one settings save until the host is first
    ''' idle.
    ''' </summary>
    Public Class netDetail
        Implements Autodesk.AutoCAD.Runtime.IExtensionApplication
        Public Sub Initialize() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Initialize
            AddHandler acApp.Idle, AddressOf IdleHandler
        End Sub

        Public Sub Terminate() Implements Autodesk.AutoCAD.Runtime.IExtensionApplication.Terminate
        End Sub

        Private Sub IdleHandler(ByVal sender As Object, ByVal e As EventArgs)
            ' Removing the handler after saving means settings are written once per load, not
            ' on every idle event.
            My.MySettings.Default.Save()
            RemoveHandler acApp.Idle, AddressOf IdleHandler
        End Sub


    End Class

    Public Class createCommand
        <CommandMethod("CREATEDETAILSYM")> _
        Public Sub ShowNet()
            Dim doc As Document = Application.DocumentManager.MdiActiveDocument
            Dim frmDetail As New frmDetail() 'New instance of your Form
            Dim result As System.Windows.Forms.DialogResult

            Dim rb As ResultBuffer
            ' The command throws before showing the form if LMAC_PATH is absent or has no
            ' value.
            rb = acApp.GetSystemVariable("LMAC_PATH")
            Dim sFile As String = ""

            Dim szName As String = ""

            If IsNothing(rb) = False Then
                If IsNothing(rb.AsArray(0).Value) Then
                    Throw New System.Exception("LMAC_PATH is not set")
                End If
                szName = rb.AsArray(0).Value.ToString
            Else
                Throw New System.Exception("LMAC_PATH is not set")
            End If


            sFile += szName

            frmDetail.ckAnnoLeader.Checked = True
            frmDetail.txtDetailScale.Text = 50

            frmDetail.txtLabelName.Text = "DETAIL TITLE NAME"
            ' The default pattern drawing path is built under the LMAC_PATH folder.
            frmDetail.txtLabelPattern.Text = sFile + "2006\\Base drawings\\Pattern.dwg"

            result = frmDetail.ShowDialog()

            ' Nothing is placed unless the dialog returns OK.
            If result = System.Windows.Forms.DialogResult.OK Then

                Dim DetailArray As New Detail

                DetailArray.lTextSize = 2.5

                DetailArray.sName = frmDetail.txtLabelName.Text
                DetailArray.dScale = frmDetail.txtDetailScale.Text

                DetailArray.MText = (frmDetail.ckAnnoLeader.Checked)

                ' The drawing stays locked for the whole placement, and Using releases the
                ' lock even if DetailSym throws.
                Using doclock As DocumentLock = doc.LockDocument

                    ' An empty pattern path falls back to the parameterless DetailSym
                    ' overload.
                    If (frmDetail.txtLabelPattern.Text.Length > 0) Then
                        DetailArray.DetailSym(frmDetail.txtLabelPattern.Text)
                    Else
                        DetailArray.DetailSym()
                    End If

                End Using

            End If

        End Sub
    End Class
End Namespace
