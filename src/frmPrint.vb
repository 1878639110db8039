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
    ''' One line is measured and drawn at a time, so what is counted as printed is what is drawn.
    ''' </summary>
    Private Sub docPrint_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles docPrint.PrintPage
        Dim chars As Integer
        Dim lines As Integer
        ' In points, the unit Mono draws in whatever PageUnit says; the margins are in 1/100 inch.
        e.Graphics.PageUnit = GraphicsUnit.Point
        Dim area As New RectangleF(e.MarginBounds.X * 0.72F, e.MarginBounds.Y * 0.72F, e.MarginBounds.Width * 0.72F, e.MarginBounds.Height * 0.72F)
        Dim lineHeight As Single = rtbDoc.Font.GetHeight(e.Graphics)
        Dim y As Single = area.Top
        While y + lineHeight <= area.Bottom And printFrom < rtbDoc.Text.Length
            Dim rest As String = rtbDoc.Text.Substring(printFrom)
            ' The box is one line high in 1/100 inch: one line in points fits in it, and Mono
            ' measures in 1/100 inch whatever the unit.
            e.Graphics.MeasureString(rest, rtbDoc.Font, New SizeF(area.Width, rtbDoc.Font.GetHeight(100)), StringFormat.GenericTypographic, chars, lines)
            e.Graphics.DrawString(rest.Substring(0, chars), rtbDoc.Font, Brushes.Black, area.Left, y, StringFormat.GenericTypographic)
            printFrom += chars
            y += lineHeight
        End While
        e.HasMorePages = printFrom < rtbDoc.Text.Length
    End Sub

    ''' <summary>
    ''' Close, not Hide: under Mono a modal window that hides itself leaves frmMain disabled.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
