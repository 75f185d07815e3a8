''' <summary>
''' Form whose only coded behavior is closing itself when Cancel is clicked.
''' </summary>
Public Class frmTitleBorder

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
