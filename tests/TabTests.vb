''' <summary>
''' Drives the tab bar of the main form: typing, switching, adding, renaming, cloning, closing, the
''' tab limit, and the tab position and word wrap menus. Each test runs inside Run on its own
''' thread. It queues answers with Expect, Reply and PickFile before the click that opens a dialog,
''' then checks the tab control, the status labels and the texts collected in Dialogs. Answers are
''' used in queue order, so the order of Reply and Expect calls must match the order in which the
''' program opens its dialogs.
''' </summary>
Public Class TabTests
    <Fact>
    Public Sub TypingMarksTheTabAndCountsCharactersAndWords()
        Run(Sub(main)
                ' Type sends a character message and a key release per letter, so the box's
                ' handlers run as for real typing; the double space gives 10 characters but still
                ' 2 words.
                Type(Box(main), "two  words")
                Assert.Equal("two  words", Box(main).Text)
                Assert.Equal(1, main.TabControl1.SelectedTab.ImageIndex)
                Assert.Equal("Characters: 10", main.lblCharCount.Text)
                Assert.Equal("Words: 2", main.lblWords.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub SwitchingTabsShowsThatTabsCounts()
        Run(Sub(main)
                Type(Box(main), "a b c")
                ' The new tab is selected and empty, so the counts must follow it; selecting tab 0
                ' again must restore the first tab's counts and the window title.
                main.btnNew.PerformClick()
                Assert.Equal("Words: 0", main.lblWords.Text)
                main.TabControl1.SelectTab(0)
                Assert.Equal("Characters: 5", main.lblCharCount.Text)
                Assert.Equal("Words: 3", main.lblWords.Text)
                Assert.Equal("JunkPad II - unnamed", main.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub NewTabAddsAnUnnamedTab()
        Run(Sub(main)
                ' From one tab, New gives two, and the new one at index 1 becomes selected with
                ' the label at 2.
                main.btnNew.PerformClick()
                Assert.Equal(2, main.TabControl1.TabCount)
                Assert.Equal(1, main.TabControl1.SelectedIndex)
                Assert.Equal("unnamed", main.TabControl1.SelectedTab.Text)
                Assert.Equal("2", main.lblTabs.Text)
                Assert.Equal(0, main.TabControl1.SelectedTab.ImageIndex)
            End Sub)
    End Sub

    <Fact>
    Public Sub FileNewAndRenameOpenQuickTabs()
        Run(Sub(main)
                ' Both the menu item and the rename button must open the quick tabs form with the
                ' name box enabled; Back closes it without change, so the main form is enabled
                ' again and one tab remains.
                For Each item As ToolStripItem In {main.NewToolStripMenuItem, main.btnRename}
                    Expect(Sub(f)
                               Assert.IsType(Of frmQuickTabs)(f)
                               Assert.True(CType(f, frmQuickTabs).txtBoxName.Enabled)
                               CType(f, frmQuickTabs).btnBack.PerformClick()
                           End Sub)
                    item.PerformClick()
                    Assert.True(main.Enabled)
                Next
                Assert.Equal(2, Dialogs.Count)
                Assert.Equal(1, main.TabControl1.TabCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub DoubleClickRenamesTheTab()
        Run(Sub(main)
                Expect(Sub(f)
                           Dim quick As frmQuickTabs = CType(f, frmQuickTabs)
                           Assert.Equal("unnamed", quick.txtBoxName.Text)
                           quick.txtBoxName.Text = "notes"
                           quick.btnOK1.PerformClick()
                       End Sub)
                ' The double click is raised through the tab control's protected handler, since no
                ' public method performs it.
                Raise(main.TabControl1, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("notes", main.TabControl1.SelectedTab.Text)
                Assert.Equal("JunkPad II - notes", main.Text)
                Assert.True(main.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub QuickTabsRenamesCreatesClonesAndSetsOptions()
        Run(Sub(main)
                Type(Box(main), "cloned text")
                ' Setting the name directly makes the rename dialog show it as its starting text.
                main.TabControl1.SelectedTab.Text = "old"
                Expect(Sub(f)
                           Dim quick As frmQuickTabs = CType(f, frmQuickTabs)
                           Assert.Equal("old", quick.txtBoxName.Text)
                           quick.txtBoxName.Text = "first"
                           quick.btnOK1.PerformClick()
                       End Sub)
                main.btnRename.PerformClick()
                Assert.Equal("first", main.TabControl1.SelectedTab.Text)
                Expect(Sub(f)
                           Dim quick As frmQuickTabs = CType(f, frmQuickTabs)
                           Assert.Equal("first", quick.txtBoxName.Text)
                           ' Inside the dialog each button acts on the main form at once, so each
                           ' effect is checked before Back closes it: clone copies the text,
                           ' create adds a named tab, and the radio buttons and check box set
                           ' alignment, word wrap and the tab's image index.
                           quick.btnCloneTab.PerformClick()
                           Assert.Equal("cloned text", Box(main).Text.TrimEnd(vbLf))
                           Assert.Equal(4, main.TabControl1.SelectedTab.ImageIndex)
                           quick.txtBoxName.Text = "made"
                           quick.btnCreateTab.PerformClick()
                           Assert.Equal("made", main.TabControl1.SelectedTab.Text)
                           quick.radLeft.Checked = True
                           Assert.Equal(TabAlignment.Left, main.TabControl1.Alignment)
                           Assert.False(main.LeftToolStripMenuItem.Enabled)
                           quick.chkDisableWordWrap.Checked = True
                           Assert.False(Box(main).WordWrap)
                           Assert.True(main.DisableWordWrapToolStripMenuItem.Checked)
                           quick.radIcon7.Checked = True
                           Assert.Equal(6, main.TabControl1.SelectedTab.ImageIndex)
                           quick.radIcon3.Checked = True
                           Assert.Equal(2, main.TabControl1.SelectedTab.ImageIndex)
                           quick.btnBack.PerformClick()
                       End Sub)
                main.btnRename.PerformClick()
                ' A clone keeps the source tab's name, so the names read first, first, made.
                Assert.Equal({"first", "first", "made"}, main.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text))
                Assert.Equal("3", main.lblTabs.Text)
                ' With no tab open, Clone Tab says so and adds none.
                Reply(DialogResult.Yes)
                ' A right click on the close button asks to close all tabs; the queued Yes empties
                ' the tab control before the quick tabs form opens.
                MouseUp(main.btnCloseTab, MouseButtons.Right)
                Expect(Sub(f)
                           ' The OK queued inside this answer goes to the message the clone button
                           ' then shows, because Answer posts its work and so also answers a
                           ' dialog opened during an answer.
                           Assert.False(CType(f, frmQuickTabs).chkDisableWordWrap.Enabled)
                           Reply(DialogResult.OK)
                           CType(f, frmQuickTabs).btnCloneTab.PerformClick()
                           CType(f, frmQuickTabs).btnBack.PerformClick()
                       End Sub)
                main.NewToolStripMenuItem.PerformClick()
                Assert.Equal(0, main.TabControl1.TabCount)
                Assert.Equal("You can't duplicate an non-existant tab!", Dialogs.Last())
                ' With no tab open, New shows a message that this OK answers, and still adds a
                ' tab, as RightClickClosesAllTabs also expects.
                Reply(DialogResult.OK)
                main.btnNew.PerformClick()
                Expect(Sub(f)
                           Assert.True(CType(f, frmQuickTabs).chkDisableWordWrap.Enabled)
                           CType(f, frmQuickTabs).btnBack.PerformClick()
                       End Sub)
                main.NewToolStripMenuItem.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub CloneTabCopiesTheText()
        Run(Sub(main)
                Type(Box(main), "some text")
                ' The clone is selected, is named unnamed and is not marked modified even though
                ' it holds text.
                main.btnCloneTab.PerformClick()
                Assert.Equal(2, main.TabControl1.TabCount)
                Assert.Equal("some text", Box(main).Text.TrimEnd(vbLf))
                Assert.Equal("unnamed", main.TabControl1.SelectedTab.Text)
                Assert.Equal(4, main.TabControl1.SelectedTab.ImageIndex)
                Assert.False(Box(main).Modified)
                Assert.Equal("2", main.lblTabs.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CloningAnEmptyTabAsksAboutTheClipboard()
        Run(Sub(main)
                ' Each clone adds a tab whatever the clipboard answer, so the label goes 1, 2,
                ' then 3 after New, then 4, with one question per clone.
                Reply(DialogResult.Yes)
                main.btnCloneTab.PerformClick()
                Assert.Equal(4, main.TabControl1.SelectedTab.ImageIndex)
                main.btnNew.PerformClick()
                Reply(DialogResult.No)
                main.btnCloneTab.PerformClick()
                Assert.Equal("", Box(main).Text)
                Assert.Equal("4", main.lblTabs.Text)
                Assert.Equal(2, Dialogs.Count)
                Assert.StartsWith("Your selected tab has no text", Dialogs(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAnUnmodifiedTabAsksNothing()
        Run(Sub(main)
                main.btnNew.PerformClick()
                ' The cursor in the box, as it nearly always is when a user closes a tab.
                Assert.True(Box(main).Focus())
                ' A left click closes only the selected tab, and an unmodified one closes without
                ' a question.
                MouseUp(main.btnCloseTab, MouseButtons.Left)
                Assert.Equal(1, main.TabControl1.TabCount)
                Assert.Equal("1", main.lblTabs.Text)
                Assert.Empty(Dialogs)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAModifiedTabAsksToSave()
        ' Only the folder of this throwaway file is used, so the saved file lands in a fresh
        ' temporary folder.
        Dim saved As String = Path.Combine(Path.GetDirectoryName(Temp("x", "")), "closed.txt")
        Run(Sub(main)
                main.btnNew.PerformClick()
                Type(Box(main), "keep me")
                ' Cancel at the save question keeps the tab.
                Reply(DialogResult.Cancel)
                MouseUp(main.btnCloseTab, MouseButtons.Left)
                Assert.Equal(2, main.TabControl1.TabCount)
                ' < Back in the save leaves the tab, and the next Save As keeps it open.
                Reply(DialogResult.Yes)
                Expect(Sub(f) CType(f, frmSave).btnBack.PerformClick())
                MouseUp(main.btnCloseTab, MouseButtons.Left)
                ' Save As opens the save form first; its open button leads to the file dialog that
                ' PickFile fills with a .bak name.
                Expect(Sub(f) CType(f, frmSave).btnOpen.PerformClick())
                PickFile(Path.ChangeExtension(saved, ".bak"))
                main.btnSaveAs.PerformClick()
                Assert.Equal(2, main.TabControl1.TabCount)
                ' Typing again marks the tab modified, so the next close asks again; this time the
                ' save writes closed.txt and the tab closes.
                Type(Box(main), " too")
                Reply(DialogResult.Yes)
                Expect(Sub(f) CType(f, frmSave).btnOpen.PerformClick())
                PickFile(saved)
                MouseUp(main.btnCloseTab, MouseButtons.Left)
                Assert.Equal(1, main.TabControl1.TabCount)
                Assert.Equal("1", main.lblTabs.Text)
                ' No discards the text and closes the last tab, leaving the empty title.
                Type(Box(main), "drop me")
                Reply(DialogResult.No)
                MouseUp(main.btnCloseTab, MouseButtons.Left)
                Assert.Equal(0, main.TabControl1.TabCount)
                Assert.Equal("0", main.lblTabs.Text)
                Assert.Equal("JunkPad II - Empty", main.Text)
            End Sub)
        ' The saved file holds both typed parts, so the .bak save left the text in place.
        Assert.Equal("keep me too", File.ReadAllText(saved))
    End Sub

    <Fact>
    Public Sub RightClickClosesAllTabs()
        Run(Sub(main)
                main.btnNew.PerformClick()
                main.btnNew.PerformClick()
                Reply(DialogResult.No)
                ' No at the close-all question leaves all three tabs.
                MouseUp(main.btnCloseTab, MouseButtons.Right)
                Assert.Equal(3, main.TabControl1.TabCount)
                Assert.True(Box(main).Focus())
                Reply(DialogResult.Yes)
                MouseUp(main.btnCloseTab, MouseButtons.Right)
                Assert.Equal(0, main.TabControl1.TabCount)
                Assert.Equal("0", main.lblTabs.Text)
                Reply(DialogResult.OK)
                main.btnNew.PerformClick()
                Assert.Equal("1", main.lblTabs.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub TabLimitIs256()
        Run(Sub(main)
                Assert.False(main.lblTabLimit.Visible)
                ' Starting from one tab, 255 clicks reach 256, where the limit label appears.
                For i As Integer = 2 To 256
                    main.btnNew.PerformClick()
                Next
                Assert.Equal("256", main.lblTabs.Text)
                Assert.True(main.lblTabLimit.Visible)
                ' A further tab is refused with a message and the count stays at 256; closing one
                ' hides the label again.
                Reply(DialogResult.OK)
                main.btnNew.PerformClick()
                Assert.Equal(256, main.TabControl1.TabCount)
                Assert.Contains("maximux allowed tabs", Dialogs(0))
                MouseUp(main.btnCloseTab, MouseButtons.Left)
                Assert.Equal("255", main.lblTabs.Text)
                Assert.False(main.lblTabLimit.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TabPositionAndWordWrapMenus()
        Run(Sub(main)
                ' Each position item disables itself and enables the others; the word wrap item
                ' toggles both the box and its check mark.
                main.BottomToolStripMenuItem.PerformClick()
                Assert.Equal(TabAlignment.Bottom, main.TabControl1.Alignment)
                Assert.False(main.BottomToolStripMenuItem.Enabled)
                Assert.True(main.TopdefaultToolStripMenuItem.Enabled)
                main.RightToolStripMenuItem.PerformClick()
                Assert.Equal(TabAlignment.Right, main.TabControl1.Alignment)
                main.TopdefaultToolStripMenuItem.PerformClick()
                Assert.Equal(TabAlignment.Top, main.TabControl1.Alignment)
                main.DisableWordWrapToolStripMenuItem.PerformClick()
                Assert.False(Box(main).WordWrap)
                Assert.True(main.DisableWordWrapToolStripMenuItem.Checked)
                main.DisableWordWrapToolStripMenuItem.PerformClick()
                Assert.True(Box(main).WordWrap)
            End Sub)
    End Sub
End Class
