''' <summary>
''' Prints a document of a heading and 120 numbered lines through the print form and checks the PDF
''' that appears in the Personal folder's PDF directory. The test counts existing PDFs, then has Run
''' open the main form. It queues an answer that checks the print form's text and clicks Print and
''' then Close, and clicks the Print menu item. WaitFor then polls for up to 60 seconds until a new
''' PDF's extracted text reaches the last line.
''' </summary>
Public Class PrintTests
    <Fact>
    Public Sub PrintWritesEveryPageOfTheDocument()
        Dim pdfs As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")
        ' Counting first lets the wait below tell a new PDF from older ones; a missing folder
        ' counts as zero.
        Dim before As Integer = If(Directory.Exists(pdfs), Directory.GetFiles(pdfs, "*.pdf").Length, 0)
        Run(Sub(main)
                Box(main).Text = "Printed by JunkPad" & String.Concat(Enumerable.Range(1, 120).Select(Function(i) vbLf & "line " & i))
                Expect(Sub(f)
                           Dim print As frmPrint = CType(f, frmPrint)
                           Assert.StartsWith("Printed by JunkPad" & vbLf & "line 1", print.rtbDoc.Text)
                           print.btnPrint.PerformClick()
                           print.btnClose.PerformClick()
                       End Sub)
                main.PrintToolStripMenuItem.PerformClick()
            End Sub)
        ' cups-pdf writes the PDF a moment after the job is sent.
        Dim text As String = ""
        WaitFor(Function()
                    If Not Directory.Exists(pdfs) OrElse Directory.GetFiles(pdfs, "*.pdf").Length = before Then Return False
                    ' Several PDFs may exist, so the newest by write time is the one this job
                    ' produced.
                    Dim pdf As String = Directory.GetFiles(pdfs, "*.pdf").OrderBy(Function(p) File.GetLastWriteTime(p)).Last()
                    text = Process.Start(New ProcessStartInfo("pdftotext", """" & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
                    Return text.Contains("line 120")
                End Function, 60)
        Assert.Contains("Printed by JunkPad", text)
        ' Every line once, in order, across the pages.
        Assert.Equal(Enumerable.Range(1, 120), Regex.Matches(text, "line (\d+)").Cast(Of Match).Select(Function(m) CInt(m.Groups(1).Value)))
        ' A form feed before a line shows the text spilled onto a second page.
        Assert.Contains(vbFormFeed & "line ", text)
    End Sub
End Class
