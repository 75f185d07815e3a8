' Lets the user set up a taper or slope symbol that the form itself adds to the active drawing's
' model space when it is created. On load, the sub-type list is filled from the current standard's
' offered symbols, and the taper's present sub-type is preselected. Apply and OK copy the display
' string, sub-type, orientation and frame flag onto the taper, update it and regenerate the active
' viewport. Cancel removes the taper only if no apply reached it. The field initializers run in
' order, each reading the object made by the one before.
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput

Public Class frmTaper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Attaches to the running AutoCAD instance through COM, and each later field is reached from
    ''' this object.
    ''' </summary>
    Dim app As Autodesk.AutoCAD.Interop.AcadApplication = Library.COM.getActiveObject("AutoCAD.Application.25")
    Dim activeDoc As Autodesk.AutoCAD.Interop.AcadDocument = app.ActiveDocument
    Dim symbb As SymBBAuto.McadSymbolBBMgr = activeDoc.Application.GetInterfaceObject("SymBBAuto.McadSymbolBBMgr.25")
    Dim stdmgr As SymBBAuto.McadStandardMgr = symbb.StandardMgr
    Dim std As SymBBAuto.McadStandard = stdmgr.CurrentStandard
    Public taperStd As SymBBAuto.McadTaperStandard = std.TaperStandard
    ''' <summary>
    ''' The taper exists from construction onward, before any input, which is why Cancel must delete
    ''' it when nothing was applied.
    ''' </summary>
    Public taper As SymBBAuto.McadTaper = activeDoc.ModelSpace.AddCustomObject("AcmTaper")
    ' Set once changes reach the taper; Cancel deletes a taper that none reached.
    Dim applied As Boolean

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' In the order of McadTaperSlopeSymType, which indexes this list.
        symbolList(0) = "Taper 1"
        symbolList(1) = "Taper 2"
        symbolList(2) = "Slope 1"
        symbolList(3) = "Slope 2"

    End Sub

    ''' <summary>
    ''' Four entries, indexes 0 to 3, filled in New.
    ''' </summary>
    Private symbolList(3) As String

    Private Sub GetSelectedSubType()
        cbSubType.Items.Clear()

        Dim theText As String
        Dim List() As Integer = taperStd.OfferedSymbols
        Dim Index As Integer = 0
        Dim Count As Integer = 0

        ' Counts the offered symbols flagged 1, and a count of 4 means every symbol is offered.
        For Index = LBound(List) To UBound(List)
            If List(Index) = 1 Then Count = Count + 1
        Next
        If Count = 4 Then
            For Index = LBound(symbolList) To UBound(symbolList)
                theText = symbolList(Index)
                cbSubType.Items.Add(theText)
            Next
        Else
            ' Otherwise index 1, Taper 2, is left out, so the list holds three entries.
            For Index = LBound(symbolList) To UBound(symbolList)
                If Index <> 1 Then
                    theText = symbolList(Index)
                    cbSubType.Items.Add(theText)
                End If
            Next
        End If

        ' The taper's current sub-type indexes symbolList, and if that text is absent, for example
        ' Taper 2 when only three are offered, the first entry is selected instead.
        Dim SubType As SymBBAuto.McadTaperSlopeSymType = taper.SubSymbolType
        theText = symbolList(SubType)
        If (cbSubType.FindStringExact(theText) = -1) Then
            cbSubType.SelectedIndex = 0
        Else
            cbSubType.Text = theText
        End If
    End Sub

    Private Sub btnSettings_Click(sender As Object, e As EventArgs) Handles btnSettings.Click

        Dim dlg As New frmSettings
        ' The settings dialog gets the same taper standard object this form reads the offered
        ' symbols from.
        dlg.initialize(taperStd)
        Autodesk.AutoCAD.ApplicationServices.Application.ShowModalDialog(dlg)
        dlg.Dispose()

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        If Not applied Then taper.Delete()
        Close()

    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ApplyChanges()

        Close()
    End Sub

    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        ApplyChanges()

    End Sub

    Private Sub ApplyChanges()
        taper.DisplayString = txtDisplayStr.Text
        ' Text not matched in SymbolType or OrientationType yields Nothing, which CInt turns into
        ' 0.
        taper.SubSymbolType = CInt(SymbolType())
        taper.Orientation = CInt(OrientationType())
        taper.Inspect = ckFrame.Checked

        taper.Update()
        ' Set only after Update returns, so a throwing Update leaves Cancel still able to delete
        ' the taper.
        applied = True
        activeDoc.Regen(Autodesk.AutoCAD.Interop.Common.AcRegenType.acActiveViewport)

    End Sub

    Private Sub frmTaper_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSelectedSubType()
    End Sub

    ''' <summary>
    ''' Maps combo text back to the enum, so these labels must match symbolList exactly.
    ''' </summary>
    Private Function SymbolType()
        Select Case cbSubType.Text
            Case "Taper 1"
                Return SymBBAuto.McadTaperSlopeSymType.mcadTaper
            Case "Taper 2"
                Return SymBBAuto.McadTaperSlopeSymType.mcadTaper2
            Case "Slope 1"
                Return SymBBAuto.McadTaperSlopeSymType.mcadSlope
            Case "Slope 2"
                Return SymBBAuto.McadTaperSlopeSymType.mcadSlope2
            Case Else
                Return Nothing
        End Select
    End Function

    Private Function OrientationType()
        Select Case cbDirection.Text
            Case "Left"
                Return SymBBAuto.McadOrientation.mcadLeft
            Case "Right"
                Return SymBBAuto.McadOrientation.mcadRight
            Case Else
                Return Nothing
        End Select
    End Function
End Class
