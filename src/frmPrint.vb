''' <summary>
''' Print window. frmMain copies the document's RTF into rtbDoc before showing it, so what is
''' printed is the copy shown here, through the system's default printer.
''' </summary>
Public Class frmPrint
    Private printFrom As Integer

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        printFrom = 0
        Try
            docPrint.Print()
        Catch ex As Exception
            MessageBox.Show("An error occured while printing the document.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Draws as much of the text as fits on the page, and asks for another page while text is left.
    ''' </summary>
    Private Sub docPrint_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles docPrint.PrintPage
        Dim chars As Integer
        Dim lines As Integer
        Dim rest As String = rtbDoc.Text.Substring(printFrom)
        e.Graphics.MeasureString(rest, rtbDoc.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, chars, lines)
        e.Graphics.DrawString(rest, rtbDoc.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        printFrom += chars
        e.HasMorePages = printFrom < rtbDoc.Text.Length
    End Sub

    ''' <summary>
    ''' Close, not Hide: under Mono a modal window that hides itself leaves frmMain disabled.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
