Public Class FileTests
    Private Const Rtf As String = "{\rtf1\ansi {\b rich} file\par}"

    ''' <summary>Answers frmOpen with the two choices and a tab name, then presses its button.</summary>
    Private Shared Sub OpenAs(kind As String, editor As String, Optional tabName As String = "unnamed")
        Expect(Sub(f)
                   Dim open As frmOpen = CType(f, frmOpen)
                   open.comboxText.SelectedItem = kind
                   open.comboxEditor.SelectedItem = editor
                   open.txtboxTabName.Text = tabName
                   If open.btnAppend.Visible Then open.btnAppend.PerformClick() Else open.btnOpen.PerformClick()
                   open.btnBack.PerformClick()
               End Sub)
    End Sub

    ''' <summary>Answers frmSave with a format and presses Save File.</summary>
    Private Shared Sub SaveAs(format As String)
        Expect(Sub(f)
                   Dim save As frmSave = CType(f, frmSave)
                   save.comboxEditor.SelectedItem = format
                   save.btnOpen.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenPlainTextIntoANewTab()
        Dim path As String = Temp("plain.txt", "plain {text}" & vbLf & "here")
        Run(Sub(main)
                OpenAs("Plain Text", "Create new tab & load file")
                PickFile(path)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal(2, main.TabControl1.TabCount)
                Assert.Equal("plain.txt", main.TabControl1.SelectedTab.Text)
                Assert.Equal("plain {text}" & vbLf & "here", Box(main).Text)
                Assert.Equal(path, main.openedfile)
                Assert.Equal("2", main.lblTabs.Text)
                Assert.Equal("Characters: 17", main.lblCharCount.Text)
                Assert.Equal("Words: 2", main.lblWords.Text)
                Assert.Equal(5, main.TabControl1.SelectedTab.ImageIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub OpenRichTextIntoANewTabWithATabName()
        Dim path As String = Temp("doc.dild", Rtf)
        Run(Sub(main)
                OpenAs("Rich Text", "Create new tab & load file", "My tab")
                PickFile(path)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("My tab", main.TabControl1.SelectedTab.Text)
                Assert.Equal("rich file", Box(main).Text.TrimEnd(vbLf))
                Box(main).Select(0, 4)
                Assert.True(Box(main).SelectionFont.Bold)
                Assert.Null(main.openedfile)
                Assert.Equal("2", main.lblTabs.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReplacingAnUnmodifiedTabLoadsIntoIt()
        Dim plain As String = Temp("one.txt", "first file")
        Dim rich As String = Temp("two.rtf", Rtf)
        Run(Sub(main)
                OpenAs("Plain Text", "Replace current tab with file")
                PickFile(plain)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("first file", Box(main).Text)
                OpenAs("Rich Text", "Replace current tab with file")
                PickFile(rich)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("rich file", Box(main).Text.TrimEnd(vbLf))
                Assert.Equal("two.rtf", main.TabControl1.SelectedTab.Text)
                Assert.Equal(rich, main.openedfile)
                Assert.Equal(1, main.TabControl1.TabCount)
                Assert.Empty(Dialogs.Where(Function(d) d.StartsWith("Save changes")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ReplacingAModifiedTabAsksToSaveFirst()
        Dim plain As String = Temp("new.txt", "replacement")
        Dim rich As String = Temp("new.rtf", Rtf)
        Dim folder As String = Path.GetDirectoryName(plain)
        Run(Sub(main)
                Type(Box(main), "typed {0} text")
                OpenAs("Plain Text", "Replace current tab with file")
                Reply(DialogResult.Cancel)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("typed {0} text", Box(main).Text)
                OpenAs("Plain Text", "Replace current tab with file")
                Reply(DialogResult.Yes)
                SaveAs("Save as plain text file")
                PickFile(Path.Combine(folder, "kept.txt"))
                Reply(DialogResult.OK)
                PickFile(plain)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("replacement", Box(main).Text)
                Assert.Contains("Saved file successfully!", Dialogs)
                Type(Box(main), "!")
                OpenAs("Rich Text", "Replace current tab with file")
                Reply(DialogResult.Yes)
                SaveAs("Save as rich text file")
                PickFile(Path.Combine(folder, "kept.rtf"))
                PickFile(rich)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("rich file", Box(main).Text.TrimEnd(vbLf))
                Type(Box(main), "?")
                OpenAs("Plain Text", "Replace current tab with file")
                Reply(DialogResult.No)
                PickFile(plain)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("replacement", Box(main).Text)
                ' Saving before an open leaves no mode behind: the next Save As names the tab.
                SaveAs("Save as plain text file")
                PickFile(Path.Combine(folder, "later.txt"))
                main.btnSaveAs.PerformClick()
                Assert.Equal(Path.Combine(folder, "later.txt"), main.TabControl1.SelectedTab.Text)
            End Sub)
        Assert.Equal("typed {0} text", File.ReadAllText(Path.Combine(folder, "kept.txt")))
        Assert.StartsWith("{\rtf", File.ReadAllText(Path.Combine(folder, "kept.rtf")))
        Assert.Contains("!replacement", File.ReadAllText(Path.Combine(folder, "kept.rtf")))
    End Sub

    <Fact>
    Public Sub MistakesWhileOpeningAreReported()
        Run(Sub(main)
                OpenAs("Rich Text", "Create new tab & load file")
                Expect(Sub(f) f.DialogResult = DialogResult.Cancel)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal(1, main.TabControl1.TabCount)
                OpenAs("Plain Text", "Create new tab & load file")
                Expect(Sub(f) f.DialogResult = DialogResult.Cancel)
                Reply(DialogResult.OK)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("An error occured while opening the file.", Dialogs.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub AppendAddsAFileToTheTab()
        Dim plain As String = Temp("add.txt", "added plain")
        Dim rich As String = Temp("add.dild", Rtf)
        Run(Sub(main)
                Type(Box(main), "start")
                OpenAs("Rich Text", "")
                PickFile(rich)
                main.btnAppendText.PerformClick()
                Assert.Contains("rich file", Box(main).Text)
                Assert.Equal(1, main.TabControl1.SelectedTab.ImageIndex)
                Assert.Equal("0", Forms.frmOpen.lblFromAppend.Text)
                Reply(DialogResult.OK)
                OpenAs("Plain Text", "")
                PickFile(plain)
                main.AppendToDocumentToolStripMenuItem.PerformClick()
                Assert.Contains("added plain", Box(main).Text)
                Assert.Contains(Dialogs, Function(d) d.StartsWith("That you can just press the icon"))
                Box(main).Text = ""
                OpenAs("Plain Text", "")
                PickFile(plain)
                main.AppendTextToolStripMenuItem.PerformClick()
                Assert.Contains("added plain", Box(main).Text)
                Assert.True(Box(main).Modified)
                Assert.Equal(1, main.TabControl1.TabCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAsWritesPlainOrRichText()
        Dim folder As String = Path.GetDirectoryName(Temp("x", ""))
        Run(Sub(main)
                Type(Box(main), "saved {0} text")
                Box(main).Select(6, 3)
                Box(main).SelectionFont = New Drawing.Font(Box(main).Font, Drawing.FontStyle.Bold)
                SaveAs("Save as plain text file")
                PickFile(Path.Combine(folder, "out.txt"))
                main.btnSaveAs.PerformClick()
                Assert.Equal(Path.Combine(folder, "out.txt"), main.TabControl1.SelectedTab.Text)
                Assert.Equal(Path.Combine(folder, "out.txt"), main.openedfile)
                Assert.Equal(3, main.TabControl1.SelectedTab.ImageIndex)
                Assert.False(Box(main).Modified)
                For Each name As String In {"out.dild", "out.rtf"}
                    SaveAs("Save as rich text file")
                    PickFile(Path.Combine(folder, name))
                    main.btnSaveAs.PerformClick()
                    Assert.Equal(Path.Combine(folder, name), main.openedfile)
                Next
            End Sub)
        Assert.Equal(Text.Encoding.UTF8.GetBytes("saved {0} text"), File.ReadAllBytes(Path.Combine(folder, "out.txt")))
        For Each name As String In {"out.dild", "out.rtf"}
            Dim box As New RichTextBox
            box.LoadFile(Path.Combine(folder, name))
            Assert.Matches("^saved {?0}? text", box.Text)
        Next
        ' Mono's SaveFile writes RTF only to a name ending in .rtf, and plain text to a .dild.
        Assert.Contains("\b", File.ReadAllText(Path.Combine(folder, "out.rtf")))
    End Sub

    <Fact>
    Public Sub SaveWritesToTheOpenedFileInItsFormat()
        Dim plain As String = Temp("keep.txt", "old")
        Dim rich As String = Temp("keep.rtf", Rtf)
        Dim folder As String = Path.GetDirectoryName(Temp("x", ""))
        Run(Sub(main)
                Box(main).SelectionStart = Box(main).TextLength
                Type(Box(main), " more")
                main.SaveToolStripMenuItem.PerformClick()
                Type(Box(main), " again")
                main.SaveToolStripMenuItem.PerformClick()
                Assert.Equal(3, main.TabControl1.SelectedTab.ImageIndex)
                Assert.False(Box(main).Modified)
                Assert.Empty(Dialogs)
            End Sub, plain)
        Assert.Equal("old more again", File.ReadAllText(plain))
        Run(Sub(main)
                Box(main).SelectionStart = Box(main).TextLength
                Type(Box(main), "!")
                main.SaveToolStripMenuItem.PerformClick()
            End Sub, rich)
        Assert.StartsWith("{\rtf", File.ReadAllText(rich))
        Assert.Contains("!", File.ReadAllText(rich))
        Run(Sub(main)
                Type(Box(main), "no file yet")
                SaveAs("Save as plain text file")
                PickFile(Path.Combine(folder, "first.txt"))
                main.SaveToolStripMenuItem.PerformClick()
                Assert.Equal("Save File", Dialogs(0))
            End Sub)
        Assert.Equal("no file yet", File.ReadAllText(Path.Combine(folder, "first.txt")))
    End Sub

    <Fact>
    Public Sub ClosingTheWindowAsksToSave()
        Dim opened As String = Temp("close.txt", "")
        Run(Sub(main)
                Type(Box(main), "unsaved")
                Reply(DialogResult.Cancel)
                main.Close()
                Assert.True(main.Visible)
                Reply(DialogResult.Yes)
                main.Close()
                Assert.True(main.Visible)
                Assert.False(Box(main).Modified)
                Type(Box(main), " dropped")
                Reply(DialogResult.No)
                main.Close()
                Assert.False(main.Visible)
            End Sub, opened)
        Assert.Equal("unsaved", File.ReadAllText(opened))
    End Sub

    <Fact>
    Public Sub ExitAsksFirst()
        Run(Sub(main)
                Reply(DialogResult.No)
                main.ExitToolStripMenuItem.PerformClick()
                Assert.True(main.Visible)
                Assert.StartsWith("Save your changes in all tabs.", Dialogs(0))
            End Sub)
    End Sub
End Class
