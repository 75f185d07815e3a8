' Shows and edits how a taper standard displays its dimension: as a ratio or a percentage, with a
' ratio format and a separator. The caller passes the standard in through initialize before the
' form loads. The load handler copies the standard's current settings into the controls. OK writes
' them back with SetDimensionType, while Cancel closes without writing.
Imports SymBBAuto

Public Class frmSettings

    '*********************************************************************************************
    '           Persistent class variables
    '********************************************************************************************
    Private taperStd As McadTaperStandard

    '*********************************************************************************************
    '           Form loading routine.  Set the fields with the current values.
    '********************************************************************************************
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim dimType As McadTaperDimensionType
        Dim fmtType As McadTaperRatioFormatType

        Dim separator As String = Nothing

        ' The three locals are filled by this call and then mirrored into the radio buttons, combo
        ' box and text box.
        taperStd.GetDimensionType(dimType, fmtType, separator)

        If (dimType = McadTaperDimensionType.McadTaperDimensionTypeRatio) Then
            btnRatio.Checked = True
        Else
            btnPercentage.Checked = True
        End If

        ' The combo box position follows the format: 1X selects item 0, X1 selects item 1, and any
        ' other format selects item 2.
        If (fmtType = McadTaperRatioFormatType.McadTaperRatioFormatType1X) Then
            cbFormat.SelectedIndex = 0
        ElseIf (fmtType = McadTaperRatioFormatType.McadTaperRatioFormatTypeX1) Then
            cbFormat.SelectedIndex = 1
        Else
            cbFormat.SelectedIndex = 2
        End If

        txtSeparator.Text = separator

    End Sub
    '*********************************************************************************************
    '           Response to the ok button.  Set the new values
    '********************************************************************************************
    Private Sub btnSettingsOk_Click(sender As Object, e As EventArgs) Handles btnSettingsOk.Click

        ' get the field values
        Dim separator As String = txtSeparator.Text
        ' Load always sets a selection, so this is 0, 1 or 2 unless the user clears it.
        Dim index As Integer = cbFormat.SelectedIndex

        ' save the values.
        If (btnRatio.Checked) Then
            ' The index is cast straight to the enum, so the combo items must stay in the order of
            ' the enum's underlying values.
            taperStd.SetDimensionType(McadTaperDimensionType.McadTaperDimensionTypeRatio, CType(index, McadTaperRatioFormatType), separator)
        Else
            ' Format and separator are still passed in percentage mode, even though their controls
            ' are disabled.
            taperStd.SetDimensionType(McadTaperDimensionType.McadTaperDimensionTypePercentage, CType(index, McadTaperRatioFormatType), separator)
        End If

        Me.Close()

    End Sub
    '*********************************************************************************************
    '           Response to the cancel button.  Close the form
    '********************************************************************************************
    Private Sub btnSettingsCancel_Click(sender As Object, e As EventArgs) Handles btnSettingsCancel.Click

        ' Nothing is written, so the standard keeps its earlier settings.
        Me.Close()

    End Sub
    '*********************************************************************************************
    '           Initialize the form
    '********************************************************************************************
    Public Sub initialize(std As McadTaperStandard)

        taperStd = std

    End Sub
    Private Sub btnRatio_CheckedChanged(sender As Object, e As EventArgs) Handles btnRatio.CheckedChanged

        ' Ratio mode turns the format and separator controls on; the percentage handler turns them
        ' off.
        If (btnRatio.Checked = True) Then
            btnPercentage.Checked = False
            cbFormat.Enabled = True
            txtSeparator.Enabled = True
        End If

    End Sub

    Private Sub btnPercentage_CheckedChanged(sender As Object, e As EventArgs) Handles btnPercentage.CheckedChanged

        If (btnPercentage.Checked = True) Then
            btnRatio.Checked = False
            cbFormat.Enabled = False
            txtSeparator.Enabled = False
        End If

    End Sub
End Class
