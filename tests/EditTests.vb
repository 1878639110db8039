Imports System.Drawing

''' <summary>
''' Tests that drive the editor's toolbar buttons, menus and child forms and check the result in the
''' selected tab's text box. Each test hands a block to Run, which receives the main form; Type
''' enters text into the box returned by Box, PerformClick fires the item under test, and assertions
''' read back text, selection, font, colours or tab state. Replies, picked files, colours, typed
''' input and handlers for child forms are queued before the click that needs them. Message texts
''' are then read back in the order they were shown, through Dialogs.
''' </summary>
Public Class EditTests
    <Fact>
    Public Sub ToolbarCutCopyPasteSelectAllUndoRedo()
        Run(Sub(main)
                Type(Box(main), "hello world")
                Box(main).Select(6, 5)
                ' The selection is set to "world", characters 6 to 10 of "hello world", so copy
                ' must put exactly that on the clipboard.
                main.btnCopy.PerformClick()
                Assert.Equal("world", Clipboard.GetText())
                main.btnCut.PerformClick()
                Assert.Equal("hello ", Box(main).Text)
                main.btnUndo.PerformClick()
                Assert.Equal("hello world", Box(main).Text)
                ' Undo brings the text back, and the tab still carries image 1, which marks a tab
                ' with unsaved changes.
                Assert.Equal(1, main.TabControl1.SelectedTab.ImageIndex)
                main.btnRedo.PerformClick()
                Assert.Equal("hello ", Box(main).Text)
                ' After redo the caret sits at the end of "hello ", so two pastes of "world" give
                ' "hello worldworld"; a trailing line feed from pasting is trimmed before the
                ' comparison.
                main.btnPaste.PerformClick()
                main.btnPaste.PerformClick()
                Assert.Equal("hello worldworld", Box(main).Text.TrimEnd(vbLf))
                main.btnSelectAll.PerformClick()
                Assert.Equal(Box(main).TextLength, Box(main).SelectionLength)
            End Sub)
    End Sub

    <Fact>
    Public Sub ContextMenuCutCopyPasteDeleteSelectAll()
        Run(Sub(main)
                Type(Box(main), "one two")
                Box(main).Select(0, 3)
                ' Select(0, 3) covers "one", so cut leaves " two" and pasting at the start
                ' rebuilds "one two".
                main.CopyToolStripMenuItem.PerformClick()
                Assert.Equal("one", Clipboard.GetText())
                main.CutToolStripMenuItem.PerformClick()
                Assert.Equal(" two", Box(main).Text)
                main.PasteToolStripMenuItem.PerformClick()
                Assert.Equal("one two", Box(main).Text.TrimEnd(vbLf))
                ' Characters 3 to 6 are " two"; deleting them through the context menu leaves
                ' "one", and Delete on a full selection empties the box.
                Box(main).Select(3, 4)
                main.DeleteToolStripMenuItem.PerformClick()
                Assert.Equal("one", Box(main).Text.TrimEnd(vbLf))
                main.SelectAllToolStripMenuItem.PerformClick()
                Assert.Equal(Box(main).TextLength, Box(main).SelectionLength)
                main.DeleteToolStripMenuItem.PerformClick()
                Assert.Equal("", Box(main).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub FindFindNextAndReplace()
        Run(Sub(main)
                ' In "Word word WORD word" the four words start at 0, 5, 10 and 15; the asserted
                ' starts below are these offsets.
                Type(Box(main), "Word word WORD word")
                main.btnFindReplace.PerformClick()
                Dim search As frmSearch = Forms.frmSearch
                search.txtFind.Text = "word"
                ' Without match case the first hit is "Word" at 0, with length 4.
                search.btnFind.PerformClick()
                Assert.Equal(0, Box(main).SelectionStart)
                Assert.Equal(4, Box(main).SelectionLength)
                search.chkMatchCase.Checked = True
                ' With match case Find starts from the top again and skips "Word", landing at 5.
                search.btnFind.PerformClick()
                Assert.Equal(5, Box(main).SelectionStart)
                Box(main).Select(0, 0)
                ' After the selection is cleared at 0, Find Next finds 5. The next Find Next
                ' passes over "WORD" at 10 because case must match, and lands at 15.
                search.btnFindNext.PerformClick()
                Assert.Equal(5, Box(main).SelectionStart)
                search.btnFindNext.PerformClick()
                Assert.Equal(15, Box(main).SelectionStart)
                Reply(DialogResult.OK)
                ' From 15 there is no further lowercase "word", so the not-found message is the
                ' first one recorded.
                search.btnFindNext.PerformClick()
                Assert.Equal("word wasn't found in this tab.", Dialogs(0))
                search.chkMatchCase.Checked = False
                ' With the current selection at 5, Find Next searches past it and stops at "WORD"
                ' at 10, now that case is ignored.
                Box(main).Select(5, 4)
                search.btnFindNext.PerformClick()
                Assert.Equal(10, Box(main).SelectionStart)
                ' Replace uses the separate txtFind1 box. Case is ignored, so the first hit,
                ' "Word" at 0, becomes "bird" and the rest stay as they are.
                search.txtFind1.Text = "word"
                search.txtReplace.Text = "bird"
                Reply(DialogResult.OK)
                search.btnReplace.PerformClick()
                Assert.Equal("bird word WORD word", Box(main).Text)
                Assert.Equal("word was replaced with bird", Dialogs(1))
                Reply(DialogResult.OK)
                ' A word that is not in the text gives the third recorded message, formed as the
                ' search text followed by "wasn't found in this tab.".
                search.txtFind.Text = "cat"
                search.btnFind.PerformClick()
                Assert.Equal("cat wasn't found in this tab.", Dialogs(2))
                ' Closing leaves the search form not visible. The later test reuses
                ' Forms.frmSearch after it has been shown again.
                search.btnClose.PerformClick()
                Assert.False(search.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReplaceAllReplacesTheTextNotTheMarkup()
        Run(Sub(main)
                Type(Box(main), "a cat, a Cat and a café")
                main.btnFindReplace.PerformClick()
                Dim search As frmSearch = Forms.frmSearch
                search.txtFind1.Text = " cat "
                search.txtReplace.Text = "dog "
                search.chkMatchCase.Checked = True
                ' With match case on, only the lowercase "cat" becomes "dog" and "Cat" is kept.
                search.btnReplaceAll.PerformClick()
                Assert.Equal("a dog, a Cat and a café", Box(main).Text.TrimEnd(vbLf))
                search.chkMatchCase.Checked = False
                ' With match case off, the same replace-all also changes "Cat".
                search.btnReplaceAll.PerformClick()
                Assert.Equal("a dog, a dog and a café", Box(main).Text.TrimEnd(vbLf))
                ' The rich text keeps "é" escaped, and the markup holds "par".
                search.txtFind1.Text = "é"
                search.txtReplace.Text = "e par"
                search.btnReplaceAll.PerformClick()
                Assert.Equal("a dog, a dog and a cafe par", Box(main).Text.TrimEnd(vbLf))
                search.txtFind1.Text = "par"
                search.txtReplace.Text = "bar"
                ' Only the visible "par" changes to "bar", so the whole text matches with one word
                ' changed. Nothing else in the box has gained or lost characters.
                search.btnReplaceAll.PerformClick()
                Assert.Equal("a dog, a dog and a cafe bar", Box(main).Text.TrimEnd(vbLf))
            End Sub)
    End Sub

    <Fact>
    Public Sub InsertImageAndDateAndTime()
        ' A 4 by 4 PNG is written next to the temp files, to give the insert a real image. The
        ' second file has a .png name but text content, to make the insert fail.
        Dim picture As String = Path.Combine(Path.GetDirectoryName(Temp("x", "")), "dot.png")
        Using bmp As New Bitmap(4, 4)
            bmp.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim notPicture As String = Temp("no.png", "not a picture")
        Run(Sub(main)
                PickFile(picture)
                main.ImageToolStripMenuItem.PerformClick()
                Assert.True(Box(main).Modified)
                ' Inserting an image marks the box as modified and sets the tab's changed image.
                ' The Skip(1) check allows at most one recorded dialog, the file picker.
                Assert.Equal(1, main.TabControl1.SelectedTab.ImageIndex)
                Assert.Empty(Dialogs.Skip(1))
                PickFile(notPicture)
                Reply(DialogResult.OK)
                ' The second image item is given a file that is not a picture, and must report an
                ' error rather than throw.
                main.ImageToolStripMenuItem1.PerformClick()
                Assert.Equal("Invaild image selected.", Dialogs.Last())
                Box(main).Text = ""
                main.DateAndTimeToolStripMenuItem.PerformClick()
                Assert.StartsWith(Now.ToShortDateString(), Box(main).Text)
                main.DateAndTimeToolStripMenuItem1.PerformClick()
                ' Text is cleared first so the date is at the start. After the second insert,
                ' splitting on the short date gives three pieces, so the date appears twice.
                Assert.Equal(2, Box(main).Text.Split({Now.ToShortDateString()}, StringSplitOptions.None).Length - 1)
            End Sub)
    End Sub

    <Fact>
    Public Sub FontFamilySizeAndCustomSize()
        Run(Sub(main)
                Type(Box(main), "text")
                Box(main).SelectAll()
                ' The first installed family and size 14 are chosen through the combos, and both
                ' must reach the selected text's font.
                Dim family As String = CStr(main.comFont.Items(0))
                main.comFont.SelectedItem = family
                main.comFontSize.SelectedItem = "14"
                Assert.Equal(family, Box(main).SelectionFont.Name)
                Assert.Equal(14, Box(main).SelectionFont.Size)
                Input("30")
                ' A right mouse up on the size combo asks for a custom size; with "30" queued as
                ' input, the selection becomes 30 point.
                Raise(main.comFontSize, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                Assert.Equal(30, Box(main).SelectionFont.Size)
                Expect(Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = "Cancel").PerformClick())
                ' When the input box is cancelled, the earlier size of 30 must stay.
                Raise(main.comFontSize, "OnMouseUp", New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
                Assert.Equal(30, Box(main).SelectionFont.Size)
            End Sub)
    End Sub

    <Fact>
    Public Sub BoldItalicUnderlineCombine()
        Run(Sub(main)
                Type(Box(main), "styled")
                For Each bold As Boolean In {False, True}
                    For Each italic As Boolean In {False, True}
                        For Each underline As Boolean In {False, True}
                            Box(main).SelectAll()
                            ' Bold is preset to the opposite state, so the click turns it to the
                            ' wanted one and applies all three flags at once. Eight passes cover
                            ' every combination; with bold and underline, for example, the
                            ' expected style is Bold Or Underline.
                            main.btnBold.Checked = Not bold
                            main.btnItalics.Checked = italic
                            main.btnUnderline.Checked = underline
                            main.btnBold.PerformClick()
                            Dim style As FontStyle = If(bold, FontStyle.Bold, 0) Or If(italic, FontStyle.Italic, 0) Or If(underline, FontStyle.Underline, 0)
                            Assert.Equal(style, Box(main).SelectionFont.Style)
                        Next
                    Next
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub ColoursAndHighlight()
        Run(Sub(main)
                Type(Box(main), "colour")
                Box(main).SelectAll()
                PickColour(Color.Red)
                main.btnFontColor.PerformClick()
                Assert.Equal(Color.Red.ToArgb(), Box(main).SelectionColor.ToArgb())
                PickColour(Color.Yellow)
                ' A left click on the highlight button colours the selection's background.
                MouseUp(main.btnHighLight, MouseButtons.Left)
                Assert.Equal(Color.Yellow.ToArgb(), Box(main).SelectionBackColor.ToArgb())
                PickColour(Color.Blue)
                ' A right click colours the whole box's background instead, and leaves the
                ' selection's highlight as it was.
                MouseUp(main.btnHighLight, MouseButtons.Right)
                Assert.Equal(Color.Blue.ToArgb(), Box(main).BackColor.ToArgb())
                ' Cancel keeps the highlight.
                Expect(Sub(f) f.DialogResult = DialogResult.Cancel)
                MouseUp(main.btnHighLight, MouseButtons.Left)
                Assert.Equal(Color.Yellow.ToArgb(), Box(main).SelectionBackColor.ToArgb())
                ' Cancel after another colour was clicked keeps the text colour.
                PickColour(Color.Green, "cancelButton")
                main.btnFontColor.PerformClick()
                Assert.Equal(Color.Red.ToArgb(), Box(main).SelectionColor.ToArgb())
            End Sub)
    End Sub

    <Fact>
    Public Sub AlignmentBulletsAndIndent()
        Run(Sub(main)
                Type(Box(main), "para")
                main.btnCenterAlign.PerformClick()
                Assert.Equal(HorizontalAlignment.Center, Box(main).SelectionAlignment)
                main.btnRightAlign.PerformClick()
                Assert.Equal(HorizontalAlignment.Right, Box(main).SelectionAlignment)
                main.btnLeftAlign.PerformClick()
                Assert.Equal(HorizontalAlignment.Left, Box(main).SelectionAlignment)
                ' Mono's RichTextBox keeps neither SelectionBullet nor BulletIndent: only the
                ' button's state and the prompts can be seen.
                main.btnBullets.PerformClick()
                Assert.True(main.btnBullets.Checked)
                main.btnBullets.PerformClick()
                Assert.False(main.btnBullets.Checked)
                Input("250")
                Reply(DialogResult.OK)
                ' A right click with "250" queued turns bullets on with that indent, and the
                ' second recorded message is the word wrap notice.
                MouseUp(main.btnBullets, MouseButtons.Right)
                Assert.True(main.btnBullets.Checked)
                Assert.Equal("You might need to turn off WordWrap in order to see the text.", Dialogs(1))
                ' Nor does it keep SelectionIndent.
                main.btnIndent.PerformClick()
                Assert.True(main.btnIndent.Checked)
                main.btnIndent.PerformClick()
                ' After two plain clicks left indent off, a right click with "400" turns it back
                ' on. Four messages recorded in all shows that each right click adds the same two.
                Input("400")
                Reply(DialogResult.OK)
                MouseUp(main.btnIndent, MouseButtons.Right)
                Assert.True(main.btnIndent.Checked)
                Assert.Equal(4, Dialogs.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub HtmlPreviewAndLocalFileOpenWebTabs()
        Dim page As String = Temp("page.html", "<p>page</p>")
        ' The preview file is written to the user's Personal folder, and its path is the first
        ' message. Backslashes are turned into slashes so the path compares equal on either path
        ' style.
        Dim preview As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "preview.html")
        Run(Sub(main)
                Type(Box(main), "<b>preview</b>")
                Reply(DialogResult.OK)
                main.PreviewFileToolStripMenuItem1.PerformClick()
                Assert.Equal(preview, Dialogs(0).Replace("\", "/"))
                Assert.Equal("<b>preview</b>", File.ReadAllText(preview))
                ' The preview opens as a web tab with image 6 and a tab count label of 2, next to
                ' the first text tab.
                Assert.IsType(Of WebBrowser)(main.TabControl1.SelectedTab.Controls(0))
                Assert.Equal("preview.html", main.TabControl1.SelectedTab.Text)
                Assert.Equal(6, main.TabControl1.SelectedTab.ImageIndex)
                Assert.Equal("2", main.lblTabs.Text)
                PickFile(page)
                ' With a web tab selected, loading a local file reuses that tab, so the count
                ' stays at 2 and only the title changes.
                main.LoadLocalFileToolStripMenuItem.PerformClick()
                Assert.Equal("page.html", main.TabControl1.SelectedTab.Text)
                Assert.Equal(2, main.TabControl1.TabCount)
                ' Text jobs on a web tab say so, rather than fail.
                For Each item As ToolStripItem In {main.btnAppendText, main.DisableWordWrapToolStripMenuItem, main.btnFindReplace, main.btnSaveAs, main.SaveToolStripMenuItem}
                    Reply(DialogResult.OK)
                    item.PerformClick()
                    Assert.EndsWith("is not available.", Dialogs.Last())
                Next
                ' The quick tabs form must show its word wrap box disabled while a web tab is
                ' selected, and is closed with Back.
                Expect(Sub(f)
                           Assert.False(CType(f, frmQuickTabs).chkDisableWordWrap.Enabled)
                           CType(f, frmQuickTabs).btnBack.PerformClick()
                       End Sub)
                main.NewToolStripMenuItem.PerformClick()
                Expect(Sub(f)
                           Reply(DialogResult.OK)
                           ' Choosing to replace the current tab from the open form, while a web
                           ' tab is selected, must give the rich text warning.
                           CType(f, frmOpen).comboxEditor.SelectedItem = "Replace current tab with file"
                           CType(f, frmOpen).btnOpen.PerformClick()
                           CType(f, frmOpen).btnBack.PerformClick()
                       End Sub)
                main.OpenToolStripMenuItem.PerformClick()
                Assert.Equal("Your selected tab isn't Rich Text type!", Dialogs.Last())
                main.TabControl1.SelectTab(0)
                ' The search form is opened from a text tab, and then the web tab is selected.
                ' This checks that Find looks at the tab selected when Find is clicked, not the
                ' one selected when the form opened.
                main.btnFindReplace.PerformClick()
                main.TabControl1.SelectTab(1)
                Reply(DialogResult.OK)
                Forms.frmSearch.btnFind.PerformClick()
                Assert.Equal("Searching text is not available.", Dialogs.Last())
                main.TabControl1.SelectTab(0)
                PickFile(page)
                ' With a text tab selected, the local file opens in a new web tab, giving 3 tabs
                ' and a label of "3".
                main.LoadLocalFileToolStripMenuItem.PerformClick()
                Assert.Equal(3, main.TabControl1.TabCount)
                Assert.Equal(6, main.TabControl1.SelectedTab.ImageIndex)
                Assert.Equal("3", main.lblTabs.Text)
                ' With no tab open, a local file opens in a new web tab.
                Reply(DialogResult.Yes)
                ' The right click on close-tab, answered Yes, leaves no tabs, so the next load
                ' gives a label of "1" and a new web tab.
                MouseUp(main.btnCloseTab, MouseButtons.Right)
                PickFile(page)
                Reply(DialogResult.OK)
                main.LoadLocalFileToolStripMenuItem.PerformClick()
                Assert.IsType(Of WebBrowser)(main.TabControl1.SelectedTab.Controls(0))
                Assert.Equal("1", main.lblTabs.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub WindowColoursTextColourAndPanel()
        Run(Sub(main)
                PickColour(Color.Green)
                main.ChangeWindowColourToolStripMenuItem.PerformClick()
                ' The chosen window colour is applied to the form and the status strip. Reset puts
                ' the toolbar back to the system control colour.
                Assert.Equal(Color.Green.ToArgb(), main.BackColor.ToArgb())
                Assert.Equal(Color.Green.ToArgb(), main.StatusStrip1.BackColor.ToArgb())
                main.ResetWindowColourToDefaultToolStripMenuItem.PerformClick()
                Assert.Equal(SystemColors.Control, main.ToolStrip1.BackColor)
                PickColour(Color.Purple)
                main.ChangeTextColourwindowToolStripMenuItem.PerformClick()
                ' The text colour choice shows on the status labels, such as the word count.
                Assert.Equal(Color.Purple.ToArgb(), main.lblWords.ForeColor.ToArgb())
                PickColour(Color.Orange)
                main.ChangeTextfieldBackgroundToolStripMenuItem.PerformClick()
                Assert.Equal(Color.Orange.ToArgb(), Box(main).BackColor.ToArgb())
                main.HidePanelToolStripMenuItem.PerformClick()
                ' Hiding the panel shrinks the top panel from 74 to 24, hides the first toolbar
                ' and enables Show Panel. Showing it restores all three.
                Assert.Equal(24, main.pnlTop.Height)
                Assert.False(main.ToolStrip1.Visible)
                Assert.True(main.ShowPanelToolStripMenuItem.Enabled)
                main.ShowPanelToolStripMenuItem.PerformClick()
                Assert.Equal(74, main.pnlTop.Height)
                Assert.True(main.ToolStrip2.Visible)
                Assert.False(main.ShowPanelToolStripMenuItem.Enabled)
                Reply(DialogResult.Yes)
                ' After all tabs are closed, changing the text field background has no box to act
                ' on and must say so.
                MouseUp(main.btnCloseTab, MouseButtons.Right)
                Reply(DialogResult.OK)
                main.ChangeTextfieldBackgroundToolStripMenuItem.PerformClick()
                Assert.Equal("No tabs to change the background colour in.", Dialogs.Last())
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutAndIconLegend()
        Run(Sub(main)
                Expect(Sub(f)
                           Dim about As frmAbout = CType(f, frmAbout)
                           ' About and Icon Legend open the same form. About shows the detail
                           ' label, and the legend hides it and shows the icon legend and
                           ' pictures. Each open counts as one recorded dialog, two in all.
                           Assert.True(about.lblDetail.Visible)
                           Assert.False(about.lblIconLegend.Visible)
                           about.btnClose.PerformClick()
                       End Sub)
                main.AboutJunkPadToolStripMenuItem.PerformClick()
                Expect(Sub(f)
                           Dim about As frmAbout = CType(f, frmAbout)
                           Assert.False(about.lblDetail.Visible)
                           Assert.True(about.lblIconLegend.Visible)
                           Assert.True(about.picFile5.Visible)
                           Assert.Contains("opened from a file", about.lblIconLegend.Text)
                           about.btnClose.PerformClick()
                       End Sub)
                main.IconLegendToolStripMenuItem.PerformClick()
                Assert.Equal(2, Dialogs.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub AssociateWithDildFiles()
        Run(Sub(main)
                ' The menu, and Main run with no file; the program's path is quoted as well.
                For Each associate As Action In {Sub() main.AssociateWithDILDFilesToolStripMenuItem.PerformClick(), Sub() Global.JunkPadII.Main.Main()}
                    Reply(DialogResult.OK)
                    associate()
                    Assert.Equal("""" & Application.ExecutablePath & """ ""%l"" ", CStr(Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("JunkPad2\shell\open\command").GetValue("")))
                Next
                Assert.StartsWith("This program has been associated", Dialogs(0))
            End Sub)
        ' The .dild extension key is checked after Run returns, so the registry value holds after
        ' the form is gone.
        Assert.Equal("JunkPad2", Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(".dild").GetValue(""))
    End Sub
End Class
