' Handles the main window's menu items and toolbar buttons that act on the selected tab: printing,
' text alignment, highlight and background colour, clipboard editing, closing one or all tabs, and
' registering the .dild file type. The first control on each tab page is either a RichTextBox
' document or a WebBrowser preview. Handlers find it through TabControl1.SelectedTab and refuse or
' ignore the browser case. The text of lblTabs holds the shared count of open tabs: it is read as
' a number for the empty check and lowered whenever a tab closes, and the window title switches to
' its empty form when the count reaches zero.
Imports System.IO
Imports System.Drawing.Drawing2D

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the selected document to the print form. The count check has to come first, because
    ''' when no tabs are open SelectedTab has no page whose controls could be inspected.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        'Print text
        If lblTabs.Text = 0 Then
            'Nothing to print
            MessageBox.Show("No tabs to print documents from.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Printing is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The cast relies on the first control of a non-browser tab being the RichTextBox, since
        ' preview tabs were already turned away above.
        Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
        ' Copying Rtf rather than Text carries fonts, colours and alignment into the print form's
        ' own box. The open document itself is not handed over, so printing cannot change it.
        frmPrint.rtbDoc.Rtf = RTB.Rtf
        frmPrint.ShowDialog()
    End Sub

    ''' <summary>
    ''' The three alignment handlers differ only in the value they set. SelectionAlignment applies
    ''' to the paragraphs the selection touches, or to the caret's paragraph when nothing is
    ''' selected.
    ''' </summary>
    Private Sub btnLeftAlign_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeftAlign.Click
        If lblTabs.Text = 0 Then
            'No tabs exist
            MessageBox.Show("No tabs to change text alignment in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Text alignment is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
        RTB.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub btnCenterAlign_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCenterAlign.Click
        If lblTabs.Text = 0 Then
            'No tabs exist
            MessageBox.Show("No tabs to change text alignment in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Text alignment is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
        RTB.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub btnRightAlign_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRightAlign.Click
        If lblTabs.Text = 0 Then
            'No tabs exist
            MessageBox.Show("No tabs to change text alignment in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Text alignment is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
        RTB.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' A left click colours the background of the selected text only. A right click sets the back
    ''' colour of the whole box, so the two mouse buttons change different properties of the same
    ''' control.
    ''' </summary>
    Private Sub btnHighLight_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnHighLight.MouseUp
        If lblTabs.Text = 0 Then
            'No tabs exist
            MessageBox.Show("You can't highlight text in an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Changing highlit text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Highligbt colour
            Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
            ' The colour dialog opens preset to the selection's text colour, not to its current
            ' background colour.
            dlgColour.Color = RTB.SelectionColor
            ' Cancel leaves the highlight as it is.
            If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
            RTB.SelectionBackColor = dlgColour.Color

        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            ' The type is checked again even though the browser case already returned above; any
            ' other control type falls through and nothing changes.
            If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
                'Normal text colour
                Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
                If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
                ' Setting BackColor recolours the whole control, including text that has no
                ' highlight of its own.
                RTB.BackColor = dlgColour.Color
            End If
        End If
    End Sub


    ''' <summary>
    ''' The clipboard handlers act only when the selected tab holds a RichTextBox. On a preview tab
    ''' they do nothing, and they do not consult the tab count first.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        'Cut text to clipboard
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
            Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
            RTB.Cut()
        End If
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        'Copy text to clipboard
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
            Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
            RTB.Copy()
        End If
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        'Paste text from clipboard
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
            Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
            RTB.Paste()
        End If
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        'Select all
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
            Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
            RTB.SelectAll()
        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        'Delete - cut text without putting it into the clipboard
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
            Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
            ' Replacing the selected text with an empty string removes the selection and leaves the
            ' undo history to the control. (Mono's SelectedRtf = "" throws when all the text is selected.)
            RTB.SelectedText = ""
        End If
    End Sub

    ''' <summary>
    ''' These menu duplicates forward to handlers defined elsewhere in the form, passing the form as
    ''' sender, so each behaviour lives in one place.
    ''' </summary>
    Private Sub ImageToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageToolStripMenuItem1.Click
        ImageToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DateAndTimeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateAndTimeToolStripMenuItem1.Click
        DateAndTimeToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnRedo_Click(Me, e)
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnUndo_Click(Me, e)
    End Sub

    ''' <summary>
    ''' A left click closes the selected tab and asks to save when it has unsaved edits. A right
    ''' click closes every tab after a single confirmation. Both paths keep lblTabs and the title in
    ''' step with the pages that remain.
    ''' </summary>
    Private Sub btnCloseTab_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnCloseTab.MouseUp
        ' Focus on the TabControl first: Mono throws when the page removed holds the focused box.
        TabControl1.Focus()
        If e.Button = Windows.Forms.MouseButtons.Left Then
            'Close the current tab
            If lblTabs.Text = 0 Then
                'No tabs exist
                MessageBox.Show("All tabs are closed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Any exception raised while closing one tab is caught and ignored, and no message is
            ' shown.
            Try
                If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
                    'Normal tabpage - a junkpad document
                    Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
                    ' Modified is the control's own flag, set when the text is edited; it decides
                    ' whether the save prompt appears.
                    If RTB.Modified = True Then
                        'Ask if you want to save before closing
                        Dim SaveQuery As MsgBoxResult = MsgBox("Save changes to " & TabControl1.SelectedTab.Text & " ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, "JunkPad")
                        If SaveQuery = MsgBoxResult.No Then
                            ' Disposing the page takes it off the TabControl, just as Remove does
                            ' in the unmodified branch below.
                            TabControl1.SelectedTab.Dispose()
                            ' -= converts the label text to a number, subtracts one and writes the
                            ' result back as text, so "3" becomes "2".
                            lblTabs.Text -= 1
                            If lblTabs.Text = 0 Then
                                Me.Text = "JunkPad II - Empty"
                            End If
                            Exit Sub
                        ElseIf SaveQuery = MsgBoxResult.Cancel Then
                            Exit Sub
                        ElseIf SaveQuery = MsgBoxResult.Yes Then
                            ' In this mode frmSave saves the tab, then removes it and lowers the
                            ' count itself.
                            frmSave.lblFromSaveChanges.Text = 1
                            frmSave.ShowDialog()
                            ' Cleared again, so that after < Back the next save does not close the tab.
                            frmSave.lblFromSaveChanges.Text = 0
                            ' frmSave may have closed the tab and lowered the count. If the user
                            ' went back instead, the tab is still there and the title below names
                            ' it again.
                            If lblTabs.Text = 0 Then
                                Me.Text = "JunkPad II - Empty"
                                Exit Sub
                            End If
                            ' After a save-and-close another tab becomes selected, so the title
                            ' follows whichever page is now current.
                            Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
                        End If
                    Else
                        'No changes made, just close it
                        TabControl1.TabPages.Remove(TabControl1.SelectedTab)
                        ' This is the same count-and-title update as in the No branch. It must
                        ' come after the removal so that the zero test reflects the pages left.
                        lblTabs.Text -= 1
                        If lblTabs.Text = 0 Then
                            Me.Text = "JunkPad II - Empty"
                        End If
                    End If
                Else
                    ' The other kind of page is the browser preview; closing it also deletes
                    ' preview.html if that file exists.
                    TabControl1.TabPages.Remove(TabControl1.SelectedTab)
                    lblTabs.Text -= 1
                    ' GetFullPath resolves the relative name against the current working
                    ' directory, which is not necessarily the program's folder.
                    Dim previewPath As String = Path.GetFullPath(".\preview.html")
                    If File.Exists(previewPath) = True Then
                        File.Delete(previewPath)
                    End If
                    If lblTabs.Text = 0 Then
                        Me.Text = "JunkPad II - Empty"
                    End If
                End If
            Catch ex As Exception
            End Try
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            'Close all tabs
            If lblTabs.Text = 0 Then
                'No tabs exist
                MessageBox.Show("All tabs are closed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Try
                ' One prompt covers all tabs and nothing is saved here. Answering No leaves every
                ' tab open and the counters untouched, because Exit Sub skips the reset below.
                Dim Query As MsgBoxResult = MsgBox("Save your changes in all tabs. Have you done this? If you haven't, you will lose any unsaved data!", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "JunkPad II")
                If Query = MsgBoxResult.No Then
                    Exit Sub
                ElseIf Query = MsgBoxResult.Yes Then
                    ' TabCount is read once when the loop starts, giving one pass per tab, and
                    ' each pass disposes whichever page is selected at that moment. With three
                    ' tabs, i runs from 0 to 2 and three selected pages are disposed in turn.
                    For i As Integer = 0 To TabControl1.TabCount - 1
                        TabControl1.SelectedTab.Dispose()
                    Next
                End If
            Catch ex As OutOfMemoryException
                MessageBox.Show("Not enough memory to process this item.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                'I don't care...
            End Try
            ' Reached after the Yes path or after a caught exception. The title and all three
            ' counter labels return to their empty state either way.
            Me.Text = "JunkPad II - Empty"
            lblTabs.Text = 0
            lblCharCount.Text = 0
            lblWords.Text = 0
        End If
    End Sub

    Private Sub HighlightTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lblTabs.Text = 0 Then
            'No tabs exist
            MessageBox.Show("You can't highlight text in an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Matches the left-click branch of btnHighLight_MouseUp, reached from a menu item instead
        ' of the button.
        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Changing highlit text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim RTB As RichTextBox = TabControl1.SelectedTab.Controls.Item(0)
        dlgColour.Color = RTB.SelectionColor
        If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
        RTB.SelectionBackColor = dlgColour.Color
    End Sub

    Private Sub FontColourToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnFontColor_Click(Me, e)
    End Sub

    Private Sub AppendTextToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppendTextToolStripMenuItem.Click
        btnAppendText_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Writes two keys under HKEY_CLASSES_ROOT. The extension key points to the JunkPad2 type name,
    ''' and that type's open command starts this executable with the file's path.
    ''' </summary>
    Private Sub AssociateWithDILDFilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssociateWithDILDFilesToolStripMenuItem.Click
        'Associate with DILD files (thanks to MSDN + Google for this bit - nice easy instructions :] )
        Try
            Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.CreateSubKey(".dild")
                ' An empty value name sets the key's default value, which the shell reads to map
                ' .dild to the type name.
                key.SetValue("", "JunkPad2", Microsoft.Win32.RegistryValueKind.String)
            End Using
            ' The shell replaces %l with the long path of the opened file, and the quotes keep
            ' paths with spaces as a single argument, the program's own path as well as the file's.
            ' The stored path is the current executable location.
            Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.CreateSubKey("JunkPad2\shell\open\command")
                ' For a program at C:\Apps\jp.exe the stored command is "C:\Apps\jp.exe" "%l"
                ' followed by a trailing space.
                key.SetValue("", """" & Application.ExecutablePath & """ ""%l"" ", Microsoft.Win32.RegistryValueKind.String)
            End Using
            MsgBox("This program has been associated with the .dild extension. You may now open a .dild file from Windows Explorer.")
        Catch ex As UnauthorizedAccessException
            MessageBox.Show("You need to run JunkPad II as an administrator to do this." & _
                            Environment.NewLine & "If, for some reason you can't run it as an administrator, right-click on a .dild file, click 'Open with' and then select default program. Then, find where you ran this from and select this program." & _
                            Environment.NewLine & "DO NOT MOVE JUNKPAD AFTER YOU'VE DONE THIS!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            MessageBox.Show("If you run Windows 8, you don't need to be an administrator. Do this, and then double-click on the file. It then should say in the upper right corner of the screen 'You have new programs that can open this file'. Click on it and select JunkPad.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
End Class
