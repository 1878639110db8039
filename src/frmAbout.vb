''' <summary>
''' Closes this form when the user clicks its close button.
''' </summary>
Public Class frmAbout

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
