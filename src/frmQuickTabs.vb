''' <summary>
''' Acts as a small options dialog that reads and changes frmMain's tab strip directly through its
''' default instance: it creates, clones and renames tabs, and sets the strip's alignment, a tab's
''' icon and word wrap. The tab count lives as text in frmMain.lblTabs and is compared and
''' incremented as a number through Visual Basic's implicit conversion. Handlers check that count
''' against zero before reaching for SelectedTab, and the create and clone paths stop at 256. Tabs
''' built here are a TabPage holding one docked RichTextBox as Controls(0), which is where the wrap,
''' rename and clone code looks for the editor. Alignment and wrap changes are echoed onto frmMain's
''' matching menu items so both places agree.
''' </summary>
Public Class frmQuickTabs
    Private Sub btnCreateTab_Click(sender As System.Object, _
    e As System.EventArgs) Handles btnCreateTab.Click


        ' lblTabs.Text is a string, and comparing it with 256 converts it to a number, so "256"
        ' matches; the cap is checked before any control is built.
        If frmMain.lblTabs.Text = 256 Then
            MessageBox.Show( _
           "You have reached the maximux allowed tabs that can be created.", _
           "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If frmMain.lblTabs.Text < 256 Then

            ' The name box is enabled from the count before this tab is added: at 0 it is turned
            ' off, at one or more it is on, and either way the new tab takes whatever text the box
            ' holds now.
            If frmMain.lblTabs.Text = 0 Then
                Me.txtBoxName.Enabled = False

            End If

            If frmMain.lblTabs.Text > 0 Then
                Me.txtBoxName.Enabled = True
            End If

            ' The page gets this RichTextBox as its first control; the wrap, clone and load code
            ' index Controls(0) and cast it, so nothing may be added to the page ahead of it.
            Dim MyNewRichTextBox As New RichTextBox()

            Dim mynewtab As New TabPage()

            mynewtab.Controls.Add(MyNewRichTextBox)

            MyNewRichTextBox.Dock = DockStyle.Fill
            MyNewRichTextBox.BorderStyle = BorderStyle.None
            ' New editors share frmMain's context menu rather than getting their own.
            MyNewRichTextBox.ContextMenuStrip = frmMain.cmsMain

            frmMain.TabControl1.TabPages.Add(mynewtab)

            ' Selecting first lets the next lines set icon, title and caption through SelectedTab;
            ' the caption reads the title back, so it must come after the Text assignment.
            frmMain.TabControl1.SelectTab(mynewtab)
            frmMain.TabControl1.SelectedTab.ImageIndex = 0
            frmMain.TabControl1.SelectedTab.Text = Me.txtBoxName.Text
            frmMain.Text = "JunkPad II" & " - " & frmMain.TabControl1.SelectedTab.Text
            ' String plus Integer adds numerically here: "3" + 1 gives 4, stored back as "4". The
            ' count rises only once the page is in place.
            frmMain.lblTabs.Text = frmMain.lblTabs.Text + 1


        End If

    End Sub

    Private Sub btnOK_Click(sender As System.Object, _
    e As System.EventArgs) Handles btnOK1.Click

        ' With no tabs SelectedTab is Nothing, so OK just closes without renaming.
        If frmMain.lblTabs.Text = 0 Then
            Me.Close()
            Exit Sub
        End If

        If frmMain.lblTabs.Text > 0 Then
            frmMain.TabControl1.SelectedTab.Text = Me.txtBoxName.Text
            Me.Close()
        End If

    End Sub

    Private Sub frmQuickTabs_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmQuickTabs_Load(sender As Object, e As System.EventArgs) Handles Me.Load


        ' With no tabs the name and wrap controls are disabled, since both act on the selected
        ' tab.
        If frmMain.lblTabs.Text = 0 Then
            Me.txtBoxName.Enabled = False
            Me.chkDisableWordWrap.Enabled = False

        End If

        ' The box starts with the selected tab's name.
        If frmMain.lblTabs.Text > 0 Then
            Me.txtBoxName.Enabled = True
            ' A web tab has no word wrap to change.
            Me.chkDisableWordWrap.Enabled = TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is RichTextBox
            Me.txtBoxName.Text = frmMain.TabControl1.SelectedTab.Text
        End If


    End Sub

    Private Sub btnCloneTab_Click(sender As System.Object, e As System.EventArgs) Handles btnCloneTab.Click
        If frmMain.lblTabs.Text = 0 Then
            MessageBox.Show( _
        "You can't duplicate an non-existant tab!", _
        "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' Same 256 cap as Create Tab, checked after the empty case so a clone always has a source.
        If frmMain.lblTabs.Text = 256 Then
            MessageBox.Show( _
       "You have reached the maximux allowed tabs that can be created.", _
       "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' The name is read now because SelectedTab will point at the clone once it is selected.
        Dim tabname As String = frmMain.TabControl1.SelectedTab.Text

        ' Any failure, such as the cast when Controls(0) is not a RichTextBox, lands in the Catch
        ' and only shows a message; a tab already added before the failure stays.
        Try
            ' Select All then Copy puts the source tab's content on the system clipboard,
            ' replacing what was there; the clone later receives it through Paste.
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectAll()


            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Copy()

            ' An empty SelectedText after Select All means the source tab is empty, so the user
            ' chooses between a blank clone and pasting whatever the clipboard already holds.
            If CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectedText = "" Then
                Dim result As MsgBoxResult
                result = MsgBox("Your selected tab has no text in it. Would you like to paste content from the clipboard?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "JunkPad II")

                If result = MsgBoxResult.No Then

                    Dim MyNewRichTextBox As New RichTextBox()
                    Dim mynewtab As New TabPage()
                    mynewtab.Controls.Add(MyNewRichTextBox)
                    MyNewRichTextBox.Dock = DockStyle.Fill
                    MyNewRichTextBox.BorderStyle = BorderStyle.None
                    MyNewRichTextBox.ContextMenuStrip = frmMain.cmsMain
                    frmMain.TabControl1.TabPages.Add(mynewtab)
                    frmMain.TabControl1.SelectTab(mynewtab)
                    frmMain.TabControl1.SelectedTab.Text = tabname
                    frmMain.lblTabs.Text = frmMain.lblTabs.Text + 1
                    ' The main window's caption follows the clone, as it does for Create Tab.
                    frmMain.Text = "JunkPad II" & " - " & frmMain.TabControl1.SelectedTab.Text
                    ' Clones use image 4, unlike image 0 for Create Tab, and Modified is cleared
                    ' so the new tab starts as unmodified.
                    frmMain.TabControl1.SelectedTab.ImageIndex = 4
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                End If


                If result = MsgBoxResult.Yes Then

                    Dim MyNewRichTextBox As New RichTextBox()
                    Dim mynewtab As New TabPage()
                    mynewtab.Controls.Add(MyNewRichTextBox)
                    MyNewRichTextBox.Dock = DockStyle.Fill
                    MyNewRichTextBox.BorderStyle = BorderStyle.None
                    MyNewRichTextBox.ContextMenuStrip = frmMain.cmsMain
                    frmMain.TabControl1.TabPages.Add(mynewtab)
                    frmMain.TabControl1.SelectTab(mynewtab)
                    frmMain.TabControl1.SelectedTab.Text = tabname
                    frmMain.lblTabs.Text = frmMain.lblTabs.Text + 1
                    frmMain.Text = "JunkPad II" & " - " & frmMain.TabControl1.SelectedTab.Text
                    frmMain.TabControl1.SelectedTab.ImageIndex = 4
                    ' Paste brings in the clipboard's current content, not anything from the empty
                    ' source tab.
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                End If
                ' Returning here keeps the non-empty path below from adding a second tab.
                Exit Sub
            End If

            ' Non-empty source: the clone is built the same way, filled from the clipboard copied
            ' above, and Modified is cleared after Paste so the pasted text is not flagged as an
            ' edit.
            Dim MyNewRichTextBox2 As New RichTextBox()
            Dim mynewtab2 As New TabPage()
            mynewtab2.Controls.Add(MyNewRichTextBox2)
            MyNewRichTextBox2.Dock = DockStyle.Fill
            MyNewRichTextBox2.BorderStyle = BorderStyle.None
            MyNewRichTextBox2.ContextMenuStrip = frmMain.cmsMain
            frmMain.TabControl1.TabPages.Add(mynewtab2)
            frmMain.TabControl1.SelectTab(mynewtab2)
            frmMain.TabControl1.SelectedTab.Text = tabname
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()
            frmMain.lblTabs.Text = frmMain.lblTabs.Text + 1
            frmMain.Text = "JunkPad II" & " - " & frmMain.TabControl1.SelectedTab.Text
            frmMain.TabControl1.SelectedTab.ImageIndex = 4
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
        Catch ex As Exception
            MessageBox.Show("An error occured while duplicating the tab.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    Private Sub radTop_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radTop.CheckedChanged
        ' The menu item for the current side is disabled and the other three enabled, so frmMain's
        ' menu offers only the sides not in use.
        If radTop.Checked = True Then
            frmMain.TabControl1.Alignment = TabAlignment.Top
            frmMain.LeftToolStripMenuItem.Enabled = True
            frmMain.RightToolStripMenuItem.Enabled = True
            frmMain.TopdefaultToolStripMenuItem.Enabled = False
            frmMain.BottomToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub radBottom_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radBottom.CheckedChanged

        ' Same menu pattern as Top, with Bottom greyed out while the tabs sit at the bottom.
        frmMain.TabControl1.Alignment = TabAlignment.Bottom
        frmMain.LeftToolStripMenuItem.Enabled = True
        frmMain.RightToolStripMenuItem.Enabled = True
        frmMain.TopdefaultToolStripMenuItem.Enabled = True
        frmMain.BottomToolStripMenuItem.Enabled = False

    End Sub

    Private Sub radLeft_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radLeft.CheckedChanged

        ' Left is greyed out in frmMain's menu while the tabs sit on the left.
        frmMain.TabControl1.Alignment = TabAlignment.Left
        frmMain.LeftToolStripMenuItem.Enabled = False
        frmMain.RightToolStripMenuItem.Enabled = True
        frmMain.TopdefaultToolStripMenuItem.Enabled = True
        frmMain.BottomToolStripMenuItem.Enabled = True
    End Sub

    Private Sub radRight_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radRight.CheckedChanged
        ' Right is greyed out while the tabs sit on the right; the other three sides stay
        ' available.
        frmMain.TabControl1.Alignment = TabAlignment.Right
        frmMain.LeftToolStripMenuItem.Enabled = True
        frmMain.RightToolStripMenuItem.Enabled = False
        frmMain.TopdefaultToolStripMenuItem.Enabled = True
        frmMain.BottomToolStripMenuItem.Enabled = True

    End Sub


    Private Sub chkDisableWordWrap_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkDisableWordWrap.CheckedChanged

        ' The box says "Disable", so unchecked means wrap is on. The menu's "Disable WordWrap"
        ' check follows this box.
        If Me.chkDisableWordWrap.Checked = False Then
            ' The cast assumes the selected tab holds a RichTextBox; load only enables this box
            ' when there are tabs and Controls(0) is one.
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).WordWrap = True
            frmMain.DisableWordWrapToolStripMenuItem.Checked = False


        Else
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).WordWrap = False
            frmMain.DisableWordWrapToolStripMenuItem.Checked = True
        End If
    End Sub


    Private Sub chkHideType_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' Returns early with no tabs, since SelectedTab is then Nothing.
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.chkDisableWordWrap.Checked = False Then
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).WordWrap = True
            frmMain.DisableWordWrapToolStripMenuItem.Checked = True


        Else
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).WordWrap = False
            frmMain.DisableWordWrapToolStripMenuItem.Checked = False
        End If

    End Sub

    Private Sub btnBack_Click(sender As System.Object, e As System.EventArgs) Handles btnBack.Click
        ' Closes without undoing anything; the other handlers have already applied their changes
        ' to frmMain live.
        Me.Close()
    End Sub

    Private Sub radIcon1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon1.CheckedChanged

        ' Each icon button sets the selected tab's ImageIndex, radIcon1 to 0 through radIcon7 to
        ' 6, and nothing runs with no tabs.
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        ' Unchecking also raises CheckedChanged, so only the newly checked button writes its
        ' index.
        If Me.radIcon1.Checked = True Then

            frmMain.TabControl1.SelectedTab.ImageIndex = 0
        End If
    End Sub

    Private Sub radIcon2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon2.CheckedChanged

        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.radIcon2.Checked = True Then
            ' Index 1 of frmMain's tab image list.
            frmMain.TabControl1.SelectedTab.ImageIndex = 1
        End If

    End Sub

    Private Sub radIcon3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon3.CheckedChanged
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.radIcon3.Checked = True Then
            frmMain.TabControl1.SelectedTab.ImageIndex = 2
        End If
    End Sub

    Private Sub radIcon4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon4.CheckedChanged
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.radIcon4.Checked = True Then
            frmMain.TabControl1.SelectedTab.ImageIndex = 3
        End If
    End Sub

    Private Sub radIcon5_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon5.CheckedChanged
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.radIcon5.Checked = True Then
            frmMain.TabControl1.SelectedTab.ImageIndex = 4
        End If
    End Sub

    Private Sub radIcon6_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon6.CheckedChanged
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.radIcon6.Checked = True Then
            frmMain.TabControl1.SelectedTab.ImageIndex = 5
        End If
    End Sub

    Private Sub radIcon7_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles radIcon7.CheckedChanged
        If frmMain.lblTabs.Text = 0 Then
            Exit Sub
        End If

        If Me.radIcon7.Checked = True Then
            ' radIcon7 maps to the last index used here, 6.
            frmMain.TabControl1.SelectedTab.ImageIndex = 6
        End If
    End Sub
End Class
