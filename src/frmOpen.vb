''' <summary>
''' Open dialog for the main editor. Closing a modal form does not dispose it, so the instance and
''' its settings survive between uses. lblFromAppend selects between Open mode and Append mode.
''' </summary>
Public Class frmOpen
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        ' Open handles four combinations of comboxText (Plain Text or Rich Text) and comboxEditor
        ' (Create new tab or Replace current tab). Each handled combination ends in Exit Sub, so
        ' control never runs on into a later branch. Plain text is read with a StreamReader into
        ' Text, and rich text goes through RichTextBox.LoadFile. A successful load names the tab,
        ' retitles frmMain, refreshes the character and word labels, clears Modified and sets
        ' image 5.
        If comboxText.SelectedItem = "Plain Text" And comboxEditor.SelectedItem = "Create new tab & load file" Then
            Dim sr As System.IO.StreamReader
            ' A fresh dialog is made for each click and disposed at the end of the branch, so it
            ' shares no state with the dialogs of the other branches.
            Dim myOpenFileDialog As New OpenFileDialog()

            ' The filter lists the plain text types and ends with All files, so any file can be
            ' read as text here. The rich text branches use their own two-entry filter.
            myOpenFileDialog.Filter = "Text Files (*.txt)|*.txt|" & _
                                      "Batch Files (*.bat)|*.bat|" & _
                                      "HTML Files (*.html; *.htm)|*.html; *.htm|" & _
                                      "PHP Files (*.php)|*.php|" & _
                                      "INF Files (*.inf)|*.inf|" & _
                                      "INI Files (*.ini)|*.ini|" & _
                                      "CFG Files (*.cfg)|*.cfg|" & _
                                      "COM Files (*.com)|*.com|" & _
                                      "Visual Basic source files (*.vb)|*.vb|" & _
                                      "CSharp source files (*.cs)|*.cs|" & _
                                      "Visual Studio Solution files (*.sln)|*.sln|" & _
                                      "All files (*.*)|*.*"

            ' With CheckFileExists the dialog refuses a typed name that does not exist, so a name
            ' it returns points at an existing file.
            myOpenFileDialog.CheckFileExists = True

            ' The DialogResult is not read. A cancelled dialog leaves no file name, so the
            ' OpenFile call in the Try throws before any tab is made, and the Catch blocks decide
            ' what happens.
            myOpenFileDialog.ShowDialog(Me)

            Try
                ' Opening the chosen file and closing it at once makes a missing or unreadable
                ' file fail here, before a tab is added. The stream itself is never used.
                myOpenFileDialog.OpenFile().Close()

                ' File.OpenText reads the file as UTF-8 text; a byte order mark, when present,
                ' picks the encoding instead.
                sr = System.IO.File.OpenText(myOpenFileDialog.FileName)

                ' The new tab holds exactly one RichTextBox as Controls(0). Every access to a
                ' tab's editor in this form goes through that index, so the editor must stay the
                ' first control.
                Dim richTextBox1 As New RichTextBox()
                Dim myTabPage As New TabPage()
                myTabPage.Controls.Add(richTextBox1)
                richTextBox1.Dock = DockStyle.Fill
                richTextBox1.BorderStyle = BorderStyle.None
                ' The editor reuses frmMain's context menu rather than getting one of its own.
                richTextBox1.ContextMenuStrip = frmMain.cmsMain

                frmMain.TabControl1.TabPages.Add(myTabPage)

                ' The new tab is selected first, so the lines that follow can reach it through
                ' SelectedTab.
                frmMain.TabControl1.SelectTab(myTabPage)

                ' ReadToEnd loads the whole file in one call. Text is set to the raw characters,
                ' so RTF markup inside a file opened here shows literally.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text = sr.ReadToEnd()
                sr.Close()

                ' The literal "unnamed" in txtboxTabName means no custom name: the tab takes the
                ' file name and frmMain.openedfile records the full path. With a custom name,
                ' openedfile keeps whatever value it had.
                If txtboxTabName.Text = "unnamed" Then
                    frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                    frmMain.openedfile = myOpenFileDialog.FileName
                Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                End If

                ' The window title follows the name of the selected tab, whichever way that name
                ' was chosen.
                frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                ' lblTabs holds the tab count as text. Adding 1 to a String converts it to a
                ' number, so "2" becomes 3 and is written back as "3". The count goes up here only
                ' after the read has succeeded.
                frmMain.lblTabs.Text = frmMain.lblTabs.Text + 1

                ' chars is a String that first holds the TextLength number, converted, and further
                ' down holds the editor's text itself.
                Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                frmMain.lblCharCount.Text = "Characters: " & chars

                ' Clearing Modified for the just-loaded text means a later Replace on this tab
                ' loads over it without asking to save.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                ' In this form, image 5 is always set together with Modified = False, and image 1
                ' together with Modified = True.
                frmMain.TabControl1.SelectedTab.ImageIndex = 5

                ' Word count: the trimmed text is scanned, each run of one or more spaces counts
                ' as one gap, and words = gaps + 1. Example: "  two  words " trims to "two
                ' words"; the space at index 3 adds 1 and the inner loop skips to index 5; at the
                ' end 1 + 1 gives 2.
                Try
                    chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                    ' LTrim and RTrim remove spaces only, not tabs or line breaks. Line breaks
                    ' also do not split words in this count, so "a", a newline and "b" counts as 1
                    ' word.
                    chars = LTrim(chars)
                    chars = RTrim(chars)
                    Dim length As Integer = chars.Length
                    Dim i As Integer = 0
                    Dim wordCount As Integer = 0
                    ' RTrim leaves a non-space last character, so the inner loop always meets a
                    ' non-space and stops before running past the end of the string.
                    While i < length
                        If chars.Chars(i) = " " Then
                            wordCount = wordCount + 1
                            i = i + 1
                            While chars.Chars(i) = " "
                                i = i + 1
                            End While
                        Else
                            i = i + 1
                        End If
                    End While
                    ' The final + 1 also applies to empty or all-space text: its loop never runs,
                    ' and the label still shows 1.
                    wordCount = wordCount + 1
                    frmMain.lblWords.Text = "Words: " & wordCount
                Catch ex As Exception

                End Try

            Catch ex As System.IndexOutOfRangeException
                ' An IndexOutOfRangeException re-shows this form with no message and then falls
                ' through to dispose the dialog and close. Any other exception shows the warning
                ' and exits with this form left open.
                Me.Show()
            Catch ex As Exception
                MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.Show()
                Exit Sub
            End Try

            myOpenFileDialog.Dispose()

            Me.Close()

            ' Exit Sub keeps this click from reaching the tests below. The last of those tests
            ' checks only the current tab's Modified flag, so without this exit it could run as
            ' well.
            Exit Sub
        End If

        '----------------------------------------------------------------------------------------------
        'REPLACE EXISTING TAB WITH PLAIN TEXT
        Dim ans As MsgBoxResult

        ' Replace with plain text overwrites the selected tab's editor in place. First, the checks
        ' below turn away a missing tab, a web tab, and unsaved edits.
        If comboxEditor.SelectedItem = "Replace current tab with file" And comboxText.SelectedItem = "Plain Text" Then
            ' lblTabs.Text is compared as a number. At 0 there is no tab to replace, and the form
            ' stays open so the choice can be changed.
            If frmMain.lblTabs.Text = 0 Then
                MessageBox.Show("You can't overwrite an non-existant tab. You'll need to create a new one in order to load your file.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ' A web tab holds no text to replace.
            If TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
                MessageBox.Show("Your selected tab isn't Rich Text type!", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The WebBrowser test above has to come first, because DirectCast to RichTextBox
            ' throws on any other control type.
            If DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified Then
                ' Yes saves first through frmSave, No loads over the edits, and Cancel leaves the
                ' tab and this form as they are.
                ans = MsgBox("Save changes to " & frmMain.TabControl1.SelectedTab.Text & " ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation, "JunkPad II")
                If ans = MsgBoxResult.No Then

                    '------------------------------------------------------------------------------
                    Dim sr As System.IO.StreamReader
                    ' No path: the edits are dropped, and the same dialog and read steps as the
                    ' new-tab branch load the file into the existing editor.
                    Dim myOpenFileDialog As New OpenFileDialog()

                    myOpenFileDialog.Filter = "Text Files (*.txt)|*.txt|" & _
                                              "Batch Files (*.bat)|*.bat|" & _
                                              "HTML Files (*.html; *.htm)|*.html; *.htm|" & _
                                              "PHP Files (*.php)|*.php|" & _
                                              "INF Files (*.inf)|*.inf|" & _
                                              "INI Files (*.ini)|*.ini|" & _
                                              "CFG Files (*.cfg)|*.cfg|" & _
                                              "COM Files (*.com)|*.com|" & _
                                              "Visual Basic source files (*.vb)|*.vb|" & _
                                              "CSharp source files (*.cs)|*.cs|" & _
                                              "Visual Studio Solution files (*.sln)|*.sln|" & _
                                              "All files (*.*)|*.*"

                    myOpenFileDialog.CheckFileExists = True

                    myOpenFileDialog.ShowDialog(Me)

                    Try
                        ' A cancelled or unreadable pick throws here, before the editor's text is
                        ' touched, so the edits are still in the tab.
                        myOpenFileDialog.OpenFile().Close()

                        sr = System.IO.File.OpenText(myOpenFileDialog.FileName)

                        DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text = sr.ReadToEnd()
                        sr.Close()

                        If txtboxTabName.Text = "unnamed" Then
                            frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                            frmMain.openedfile = myOpenFileDialog.FileName
                        Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                        End If

                    Catch ex As Exception
                        ' After a failed load the unsaved edits remain, so Modified and image 1
                        ' are set again to mark them. The form then closes without a message.
                        DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True
                        frmMain.TabControl1.SelectedTab.ImageIndex = 1

                        Me.Close()
                        Exit Sub
                    End Try

                    ' After a successful load, the title, labels and flags are refreshed as for a
                    ' new tab. lblTabs is left alone because no tab was added.
                    frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                    Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                    frmMain.lblCharCount.Text = "Characters: " & chars

                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                    frmMain.TabControl1.SelectedTab.ImageIndex = 5

                    myOpenFileDialog.Dispose()

                    ' This is the same space-run word count as in the new-tab branch, so the same
                    ' examples and edge cases apply.
                    Try
                        chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                        chars = LTrim(chars)
                        chars = RTrim(chars)
                        Dim length As Integer = chars.Length
                        Dim i As Integer = 0
                        Dim wordCount As Integer = 0
                        While i < length
                            If chars.Chars(i) = " " Then
                                wordCount = wordCount + 1
                                i = i + 1
                                While chars.Chars(i) = " "
                                    i = i + 1
                                End While
                            Else
                                i = i + 1
                            End If
                        End While
                        wordCount = wordCount + 1
                        frmMain.lblWords.Text = "Words: " & wordCount
                    Catch ex As Exception

                    End Try

                    Try



                    Catch ex As System.IndexOutOfRangeException
                        Me.Show()
                        Exit Sub
                    Catch ex As Exception
                        MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.Show()
                        Exit Sub
                        '------------------------------------------------------------------------------

                    End Try

                    ' The No path ends here without calling Close, so after a successful load this
                    ' form stays up.
                    Exit Sub
                End If

                ' Cancel returns before any file dialog, leaving the tab, its edits and this form
                ' unchanged.
                If ans = MsgBoxResult.Cancel Then Exit Sub


                If ans = MsgBoxResult.Yes Then

                    ' Preselects plain text saving in frmSave, to match the kind of load that
                    ' follows.
                    frmSave.comboxEditor.SelectedItem = "Save as plain text file"

                    ' Set before ShowDialog, so frmSave saves in its save-before-open mode.
                    frmSave.lblFromOpen.Text = 1

                    ' ShowDialog blocks until frmSave closes. Its result is not read, so the open
                    ' dialog below follows whether or not a file was actually saved.
                    frmSave.ShowDialog()
                    ' Cleared again, so that after < Back the next Save As is an ordinary one.
                    frmSave.lblFromOpen.Text = 0

                    '------------------------------------------------------------------------------

                    'This code block represents what happens if you save the current file.
                    Dim sr As System.IO.StreamReader
                    Dim myOpenFileDialog As New OpenFileDialog()

                    myOpenFileDialog.Filter = "Text Files (*.txt)|*.txt|" & _
                                              "Batch Files (*.bat)|*.bat|" & _
                                              "HTML Files (*.html; *.htm)|*.html; *.htm|" & _
                                              "PHP Files (*.php)|*.php|" & _
                                              "INF Files (*.inf)|*.inf|" & _
                                              "INI Files (*.ini)|*.ini|" & _
                                              "CFG Files (*.cfg)|*.cfg|" & _
                                              "COM Files (*.com)|*.com|" & _
                                              "Visual Basic source files (*.vb)|*.vb|" & _
                                              "CSharp source files (*.cs)|*.cs|" & _
                                              "Visual Studio Solution files (*.sln)|*.sln|" & _
                                              "All files (*.*)|*.*"

                    myOpenFileDialog.CheckFileExists = True

                    myOpenFileDialog.ShowDialog(Me)

                    Try
                        ' As in the No path, a failure from here on leaves the editor's text as it
                        ' was and marks it modified again.
                        myOpenFileDialog.OpenFile().Close()

                        sr = System.IO.File.OpenText(myOpenFileDialog.FileName)

                        DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text = sr.ReadToEnd()
                        sr.Close()

                        If txtboxTabName.Text = "unnamed" Then
                            frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                            frmMain.openedfile = myOpenFileDialog.FileName
                        Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                        End If

                    Catch ex As Exception
                        DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True
                        frmMain.TabControl1.SelectedTab.ImageIndex = 1

                        Me.Close()
                        Exit Sub
                    End Try

                    frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                    Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                    frmMain.lblCharCount.Text = "Characters: " & chars

                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                    frmMain.TabControl1.SelectedTab.ImageIndex = 5

                    myOpenFileDialog.Dispose()
                    ' Close does not end this method, so the word count below still updates
                    ' frmMain after the form is hidden.
                    Me.Close()

                    Try
                        chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                        chars = LTrim(chars)
                        chars = RTrim(chars)
                        Dim length As Integer = chars.Length
                        Dim i As Integer = 0
                        Dim wordCount As Integer = 0
                        While i < length
                            If chars.Chars(i) = " " Then
                                wordCount = wordCount + 1
                                i = i + 1
                                While chars.Chars(i) = " "
                                    i = i + 1
                                End While
                            Else
                                i = i + 1
                            End If
                        End While
                        wordCount = wordCount + 1
                        frmMain.lblWords.Text = "Words: " & wordCount
                    Catch ex As Exception

                    End Try

                    Try



                    Catch ex As System.IndexOutOfRangeException
                        Me.Show()
                        Exit Sub
                    Catch ex As Exception
                        MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Me.Show()
                        Exit Sub
                        '------------------------------------------------------------------------------

                    End Try

                    Exit Sub
                End If
            End If

            ' An unmodified tab gets no prompt and the file simply replaces its text. Every
            ' Modified path above has already exited, so this is the remaining plain Replace case.
            If DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False Then

                '------------------------------------------------------------------------------

                Dim sr As System.IO.StreamReader
                Dim myOpenFileDialog As New OpenFileDialog()

                myOpenFileDialog.Filter = "Text Files (*.txt)|*.txt|" & _
                                          "Batch Files (*.bat)|*.bat|" & _
                                          "HTML Files (*.html; *.htm)|*.html; *.htm|" & _
                                          "PHP Files (*.php)|*.php|" & _
                                          "INF Files (*.inf)|*.inf|" & _
                                          "INI Files (*.ini)|*.ini|" & _
                                          "CFG Files (*.cfg)|*.cfg|" & _
                                          "COM Files (*.com)|*.com|" & _
                                          "Visual Basic source files (*.vb)|*.vb|" & _
                                          "CSharp source files (*.cs)|*.cs|" & _
                                          "Visual Studio Solution files (*.sln)|*.sln|" & _
                                          "All files (*.*)|*.*"

                myOpenFileDialog.CheckFileExists = True

                myOpenFileDialog.ShowDialog(Me)

                Try
                    ' As in the new-tab branch, this test fails before the editor is changed, so a
                    ' failed pick leaves the tab as it was.
                    myOpenFileDialog.OpenFile().Close()

                    sr = System.IO.File.OpenText(myOpenFileDialog.FileName)

                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text = sr.ReadToEnd()
                    sr.Close()

                    If txtboxTabName.Text = "unnamed" Then
                        frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                        frmMain.openedfile = myOpenFileDialog.FileName
                    Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                    End If

                    frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                    Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                    frmMain.lblCharCount.Text = "Characters: " & chars

                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                    frmMain.TabControl1.SelectedTab.ImageIndex = 5

                    ' The word count runs only after the load succeeded. Its own Catch keeps a
                    ' failure in the count from reaching the outer handlers.
                    Try
                        chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                        chars = LTrim(chars)
                        chars = RTrim(chars)
                        Dim length As Integer = chars.Length
                        Dim i As Integer = 0
                        Dim wordCount As Integer = 0
                        While i < length
                            If chars.Chars(i) = " " Then
                                wordCount = wordCount + 1
                                i = i + 1
                                While chars.Chars(i) = " "
                                    i = i + 1
                                End While
                            Else
                                i = i + 1
                            End If
                        End While
                        wordCount = wordCount + 1
                        frmMain.lblWords.Text = "Words: " & wordCount
                    Catch ex As Exception

                    End Try

                Catch ex As System.IndexOutOfRangeException
                    ' After re-showing, control falls through to dispose the dialog and close this
                    ' form.
                    Me.Show()
                Catch ex As Exception
                    MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.Show()
                    Exit Sub
                End Try

                myOpenFileDialog.Dispose()
                Me.Close()

                Exit Sub
            End If

        End If

        '--------------------------------------------------------------------------------------------
        'RICH TEXT NEW TAB
        If comboxText.SelectedItem = "Rich Text" And comboxEditor.SelectedItem = "Create new tab & load file" Then

            ' Rich text in a new tab. Unlike the plain branches, this one checks the dialog
            ' result, and LoadFile reads the file as RTF.
            Dim myOpenFileDialog As New OpenFileDialog()

            myOpenFileDialog.DefaultExt = "*.dild"
            ' Only .dild and .rtf are offered. Both go through the same RTF loader below, so a
            ' .dild file has to hold RTF content to load.
            myOpenFileDialog.Filter =
                        "DILD Files (*.dild)|*.dild|" & _
                        "Rich Text Files (*.rtf)|*.rtf"

            ' And evaluates both tests. On Cancel the result is not OK, so no tab is created, but
            ' the form is still closed below.
            If myOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK And _
                            myOpenFileDialog.FileName.Length > 0 Then
                ' The tab is built the same way as in the plain branch: one docked, borderless
                ' RichTextBox as Controls(0), sharing frmMain's menu.
                Dim richTextBox1 As New RichTextBox()
                Dim myTabPage As New TabPage()
                myTabPage.Controls.Add(richTextBox1)
                richTextBox1.Dock = DockStyle.Fill
                richTextBox1.BorderStyle = BorderStyle.None
                richTextBox1.ContextMenuStrip = frmMain.cmsMain

                frmMain.TabControl1.TabPages.Add(myTabPage)

                frmMain.TabControl1.SelectTab(myTabPage)

                ' Counted before loading, so a tab left empty by a failed load is counted too.
                frmMain.lblTabs.Text = frmMain.lblTabs.Text + 1

                Try
                    ' LoadFile with only a path reads the file as RTF. It throws ArgumentException
                    ' when the content is not valid RTF, which the first Catch turns into the
                    ' missing-information message.
                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).LoadFile(myOpenFileDialog.FileName)

                    ' The naming follows the same "unnamed" rule as the plain branches, and
                    ' openedfile is set only when the file name is used.
                    If txtboxTabName.Text = "unnamed" Then
                        frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                        frmMain.openedfile = myOpenFileDialog.FileName
                    Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                    End If

                    frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                    Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                    frmMain.lblCharCount.Text = "Characters: " & chars

                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                    frmMain.TabControl1.SelectedTab.ImageIndex = 5

                    ' This is the same space-run word count; it reads the plain Text of the loaded
                    ' RTF, so formatting does not affect the result.
                    Try
                        chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                        chars = LTrim(chars)
                        chars = RTrim(chars)
                        Dim length As Integer = chars.Length
                        Dim i As Integer = 0
                        Dim wordCount As Integer = 0
                        While i < length
                            If chars.Chars(i) = " " Then
                                wordCount = wordCount + 1
                                i = i + 1
                                While chars.Chars(i) = " "
                                    i = i + 1
                                End While
                            Else
                                i = i + 1
                            End If
                        End While
                        wordCount = wordCount + 1
                        frmMain.lblWords.Text = "Words: " & wordCount
                    Catch ex As Exception

                    End Try

                Catch ex As ArgumentException
                    ' Both failure messages leave the new, empty tab in place and already counted
                    ' in lblTabs. The form still closes afterwards.
                    MessageBox.Show("This file is missing some information needed to open it in this format.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Catch ex As Exception
                    MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try

            End If

            ' Close is reached after a success, a failure or a cancelled dialog alike, so this
            ' branch always closes the form.
            Me.Close()
            myOpenFileDialog.Dispose()

            Exit Sub
        End If

        ' Rich text Replace keeps the same guards as plain Replace. Its unmodified case has no
        ' block here and is handled by the final block of this method.
        If comboxEditor.SelectedItem = "Replace current tab with file" And comboxText.SelectedItem = "Rich Text" Then

            Dim myOpenFileDialog As New OpenFileDialog()

            If frmMain.lblTabs.Text = 0 Then
                MessageBox.Show("You can't overwrite an non-existant tab. You'll need to create a new one in order to load your file. I'll adjust it for you.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' At 0 tabs the editor choice is switched to new tab, which runs
                ' comboxEditor_SelectedIndexChanged and updates lblEditorSet. The form stays open,
                ' so pressing Open again creates a tab.
                comboxEditor.SelectedItem = "Create new tab & load file"
                Exit Sub
            End If
            ' A web tab holds no text to replace.
            If TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
                MessageBox.Show("Your selected tab isn't Rich Text type!", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Only a modified tab gets the prompt. An unmodified one skips this If and is loaded
            ' by the final block.
            If DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified Then
                ans = MsgBox("Save changes to " & frmMain.TabControl1.SelectedTab.Text & " ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Exclamation, "JunkPad II")

                If ans = MsgBoxResult.No Then

                    '------------------------------------------------------------------------------

                    Try
                        ' Every exception in this Try, load failures included, ends in the same
                        ' tab-type message and re-shows this form.
                        myOpenFileDialog.DefaultExt = "*.dild"
                        myOpenFileDialog.Filter =
                                    "DILD Files (*.dild)|*.dild|" & _
                                    "Rich Text Files (*.rtf)|*.rtf"

                        ' And evaluates both sides. With Cancel nothing is loaded, but the form
                        ' still closes right after this If.
                        If myOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK And _
                                        myOpenFileDialog.FileName.Length > 0 Then

                            ' The selected tab's content is replaced in place by the RTF file; the
                            ' earlier edits are dropped, as the user chose No.
                            DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).LoadFile(myOpenFileDialog.FileName)

                            If txtboxTabName.Text = "unnamed" Then
                                frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                                frmMain.openedfile = myOpenFileDialog.FileName
                            Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                            End If

                            frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                            Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                            frmMain.lblCharCount.Text = "Characters: " & chars

                            DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                            frmMain.TabControl1.SelectedTab.ImageIndex = 5

                            Try
                                chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                                chars = LTrim(chars)
                                chars = RTrim(chars)
                                Dim length As Integer = chars.Length
                                Dim i As Integer = 0
                                Dim wordCount As Integer = 0
                                While i < length
                                    If chars.Chars(i) = " " Then
                                        wordCount = wordCount + 1
                                        i = i + 1
                                        While chars.Chars(i) = " "
                                            i = i + 1
                                        End While
                                    Else
                                        i = i + 1
                                    End If
                                End While
                                wordCount = wordCount + 1
                                frmMain.lblWords.Text = "Words: " & wordCount
                            Catch ex As Exception

                            End Try
                        End If

                        ' Close runs whether or not a file was chosen, and control then continues
                        ' to the end of the branch below.
                        Me.Close()

                        myOpenFileDialog.Dispose()

                    Catch ex As Exception
                        MessageBox.Show("Your selected tab isn't Rich Text type!", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Show()
                        Exit Sub
                    End Try
                End If

                ' Cancel exits before any dialog, leaving the tab, its edits and this form
                ' unchanged.
                If ans = MsgBoxResult.Cancel Then Exit Sub

                If ans = MsgBoxResult.Yes Then
                    '------------------------------------------------------------------------------

                    'This code block represents what happens if you save the current file.

                    frmSave.comboxEditor.SelectedItem = "Save as rich text file"

                    ' Uses the same flag handshake as the plain Yes path: frmSave sees lblFromOpen
                    ' = 1 during its ShowDialog and 0 afterwards.
                    frmSave.lblFromOpen.Text = 1

                    frmSave.ShowDialog()
                    frmSave.lblFromOpen.Text = 0

                    ' The open dialog follows whatever frmSave did, because its result is not
                    ' checked.
                    Try
                        myOpenFileDialog.DefaultExt = "*.dild"
                        myOpenFileDialog.Filter =
                                    "DILD Files (*.dild)|*.dild|" & _
                                    "Rich Text Files (*.rtf)|*.rtf"

                        If myOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK And _
                                        myOpenFileDialog.FileName.Length > 0 Then

                            ' A load that fails here lands in the Catch below, which shows the
                            ' tab-type message and exits with the form re-shown.
                            DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).LoadFile(myOpenFileDialog.FileName)

                            If txtboxTabName.Text = "unnamed" Then
                                frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                                frmMain.openedfile = myOpenFileDialog.FileName
                            Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                            End If

                            frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                            Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                            frmMain.lblCharCount.Text = "Characters: " & chars

                            DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                            frmMain.TabControl1.SelectedTab.ImageIndex = 5

                            Try
                                chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                                chars = LTrim(chars)
                                chars = RTrim(chars)
                                Dim length As Integer = chars.Length
                                Dim i As Integer = 0
                                Dim wordCount As Integer = 0
                                While i < length
                                    If chars.Chars(i) = " " Then
                                        wordCount = wordCount + 1
                                        i = i + 1
                                        While chars.Chars(i) = " "
                                            i = i + 1
                                        End While
                                    Else
                                        i = i + 1
                                    End If
                                End While
                                wordCount = wordCount + 1
                                frmMain.lblWords.Text = "Words: " & wordCount
                            Catch ex As Exception

                            End Try
                        End If
                    Catch ex As Exception
                        MessageBox.Show("Your selected tab isn't Rich Text type!", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Me.Show()
                        Exit Sub
                    End Try
                End If

                ' The No and Yes paths both end here, so the Yes path also closes the form after a
                ' cancelled open dialog.
                myOpenFileDialog.Dispose()

                Me.Close()

                Exit Sub
            End If


        End If

        ' This block tests no combo box. It runs for Rich Text Replace on an unmodified tab, and
        ' for any selection that no branch above matched, since every other handled case has
        ' already exited.
        If DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False Then
            '--------------------------------------------------------------------------------------------
            'RICH TEXT REPLACE CURRENT TAB
            Dim myOpenFileDialog As New OpenFileDialog()

            Try
                ' The filter and DefaultExt match the other rich branches, so the same two file
                ' types are offered here.
                myOpenFileDialog.DefaultExt = "*.dild"
                myOpenFileDialog.Filter =
                            "DILD Files (*.dild)|*.dild|" & _
                            "Rich Text Files (*.rtf)|*.rtf"

                ' A cancelled dialog skips the load, yet the dialog is still disposed and the form
                ' closed below.
                If myOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK And _
                                myOpenFileDialog.FileName.Length > 0 Then

                    ' The file replaces the unmodified tab's content in place as RTF, with no save
                    ' prompt.
                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).LoadFile(myOpenFileDialog.FileName)

                    If txtboxTabName.Text = "unnamed" Then
                        frmMain.TabControl1.SelectedTab.Text = myOpenFileDialog.SafeFileName
                        frmMain.openedfile = myOpenFileDialog.FileName
                    Else : frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text
                    End If

                    frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                    Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                    frmMain.lblCharCount.Text = "Characters: " & chars

                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

                    ' Image 5 and a cleared Modified mark the loaded tab, matching the other
                    ' successful loads.
                    frmMain.TabControl1.SelectedTab.ImageIndex = 5

                    ' This is the same space-run word count used by every branch of this method.
                    Try
                        chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                        chars = LTrim(chars)
                        chars = RTrim(chars)
                        Dim length As Integer = chars.Length
                        Dim i As Integer = 0
                        Dim wordCount As Integer = 0
                        While i < length
                            If chars.Chars(i) = " " Then
                                wordCount = wordCount + 1
                                i = i + 1
                                While chars.Chars(i) = " "
                                    i = i + 1
                                End While
                            Else
                                i = i + 1
                            End If
                        End While
                        wordCount = wordCount + 1
                        frmMain.lblWords.Text = "Words: " & wordCount
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception
                ' Every exception in this Try, whatever its cause, gets the tab-type message, and
                ' the form is re-shown instead of closed.
                MessageBox.Show("Your selected tab isn't Rich Text type!", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Show()
                Exit Sub
            End Try
            ' Reached after a success or a cancelled dialog; both dispose the dialog and close the
            ' form.
            myOpenFileDialog.Dispose()
            Me.Close()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Only the two known items change lblDetail, so any other selection keeps the last text shown.
    ''' </summary>
    Private Sub comboxText_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboxText.SelectedIndexChanged
        If comboxText.SelectedItem = "Rich Text" Then
            lblDetail.Text = "Useful for standard document editing. This type has the ability to change fonts and insert images, but you are limited to either the .DILD or .RTF file type."
        End If

        If comboxText.SelectedItem = "Plain Text" Then
            lblDetail.Text = "Useful for all other types of editing. You cannot change the font or insert images, but this is offset by the ability to open almost any file type that holds text."
        End If
    End Sub

    ''' <summary>
    ''' Append mode: the current tab's whole content is copied to the system clipboard, the chosen
    ''' file replaces it, and Paste puts the earlier content back in at the current selection.
    ''' Whatever the clipboard held before is lost.
    ''' </summary>
    Private Sub btnAppend_Click(sender As Object, e As EventArgs) Handles btnAppend.Click
        DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectAll()
        DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Copy()

        ' Rich and plain are separate Ifs tested against the same combo value, so at most one of
        ' them runs for a click.
        If comboxText.SelectedItem = "Rich Text" Then
            Dim myOpenFileDialog As New OpenFileDialog()

            myOpenFileDialog.DefaultExt = "*.dild"
            myOpenFileDialog.Filter =
                        "DILD Files (*.dild)|*.dild|" & _
                        "Rich Text Files (*.rtf)|*.rtf"

            ' A cancelled dialog skips the rest of the rich branch, leaving this form open and
            ' still in Append mode.
            If myOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK And _
                            myOpenFileDialog.FileName.Length > 0 Then

                ' A file that does not load leaves the tab as it was and this dialog up.
                Try
                    DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).LoadFile(myOpenFileDialog.FileName)
                Catch ex As ArgumentException
                    MessageBox.Show("This file is missing some information needed to open it in this format.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Catch ex As Exception
                    MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End Try

                ' The title is refreshed from the tab text, which Append does not change for rich
                ' text.
                frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                Dim chars As String

                ' Paste puts the copied earlier content back into the loaded file, so both end up
                ' in one editor.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()

                chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                ' This count is taken after Paste, so it covers the loaded file and the pasted
                ' content together.
                frmMain.lblCharCount.Text = "Characters: " & chars

                ' The merged text matches no file on disk, so Modified is set and image 1 shown,
                ' which makes a later Replace ask to save.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True

                frmMain.TabControl1.SelectedTab.ImageIndex = 1

                chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                ' The word count is taken over the merged text, with the same space-run rules as
                ' in Open mode.
                Try
                    chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                    chars = LTrim(chars)
                    chars = RTrim(chars)
                    Dim length As Integer = chars.Length
                    Dim i As Integer = 0
                    Dim wordCount As Integer = 0
                    While i < length
                        If chars.Chars(i) = " " Then
                            wordCount = wordCount + 1
                            i = i + 1
                            While chars.Chars(i) = " "
                                i = i + 1
                            End While
                        Else
                            i = i + 1
                        End If
                    End While
                    wordCount = wordCount + 1
                    frmMain.lblWords.Text = "Words: " & wordCount
                Catch ex As Exception

                End Try

                ' Back into Open mode, as the plain text branch does below.
                lblFromAppend.Text = 0
                comboxEditor.Enabled = True
                btnOpen.Visible = True
                btnAppend.Visible = False

                Me.Close()

            End If
        End If

        ' Plain text Append. SelectAll and Copy run again on the same tab, putting the same
        ' content on the clipboard.
        If comboxText.SelectedItem = "Plain Text" Then
            DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectAll()
            DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Copy()

            Dim sr As System.IO.StreamReader
            Dim myOpenFileDialog As New OpenFileDialog()

            myOpenFileDialog.Filter = "Text Files (*.txt)|*.txt|" & _
                                      "Batch Files (*.bat)|*.bat|" & _
                                      "HTML Files (*.html; *.htm)|*.html; *.htm|" & _
                                      "PHP Files (*.php)|*.php|" & _
                                      "INF Files (*.inf)|*.inf|" & _
                                      "INI Files (*.ini)|*.ini|" & _
                                      "CFG Files (*.cfg)|*.cfg|" & _
                                      "COM Files (*.com)|*.com|" & _
                                      "Visual Basic source files (*.vb)|*.vb|" & _
                                      "CSharp source files (*.cs)|*.cs|" & _
                                      "Visual Studio Solution files (*.sln)|*.sln|" & _
                                      "All files (*.*)|*.*"

            myOpenFileDialog.CheckFileExists = True

            ' The dialog result is not read. A cancelled dialog makes OpenFile throw below, and
            ' the Catch stays silent because FileName is empty.
            myOpenFileDialog.ShowDialog(Me)

            Try
                ' Opening the file and closing it at once makes a bad pick fail here, while the
                ' tab's text is still whole.
                myOpenFileDialog.OpenFile().Close()

                sr = System.IO.File.OpenText(myOpenFileDialog.FileName)

                ' Setting Text replaces the whole tab with the file's text. From here until Paste,
                ' the earlier content exists only on the clipboard.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text = sr.ReadToEnd()
                sr.Close()

                ' Unlike Open mode, the tab always takes txtboxTabName's text, "unnamed" included,
                ' and openedfile is left unchanged.
                frmMain.TabControl1.SelectedTab.Text = txtboxTabName.Text

                frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text

                ' This first count covers only the file, and it is redone after Paste.
                Dim chars As String = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                frmMain.lblCharCount.Text = "Characters: " & chars

                ' Modified is set before Paste because the merged text matches no file; image 1
                ' goes with it.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True

                frmMain.TabControl1.SelectedTab.ImageIndex = 1

                ' Paste puts the clipboard content back in at the current selection, adding it to
                ' the loaded file's text.
                DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()

                ' The recount after Paste replaces the file-only count shown just above.
                chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                frmMain.lblCharCount.Text = "Characters: " & chars

                ' The word count covers the merged text and follows the same rules as the other
                ' branches.
                Try
                    chars = DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                    chars = LTrim(chars)
                    chars = RTrim(chars)
                    Dim length As Integer = chars.Length
                    Dim i As Integer = 0
                    Dim wordCount As Integer = 0
                    While i < length
                        If chars.Chars(i) = " " Then
                            wordCount = wordCount + 1
                            i = i + 1
                            While chars.Chars(i) = " "
                                i = i + 1
                            End While
                        Else
                            i = i + 1
                        End If
                    End While
                    wordCount = wordCount + 1
                    frmMain.lblWords.Text = "Words: " & wordCount
                Catch ex As Exception

                End Try

            Catch ex As Exception
                ' A cancelled file dialog leaves no name, and needs no message.
                If myOpenFileDialog.FileName <> "" Then MessageBox.Show("An error occured while opening the file.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try

            ' The dialog is disposed on every path through this branch, cancelled or not, before
            ' the form is reset.
            myOpenFileDialog.Dispose()

            ' Puts the form back into Open mode before closing, since the instance keeps its labels.
            ' The rich text branch above does the same.
            lblFromAppend.Text = 0
            comboxEditor.Enabled = True
            btnOpen.Visible = True
            btnAppend.Visible = False

            Me.Close()

        End If
    End Sub

    ''' <summary>
    ''' Load runs at each showing of this instance, which keeps lblFromAppend between showings. So
    ''' that the next Open is not in Append mode, File > Open sets it to 0 before ShowDialog.
    ''' </summary>
    Private Sub frmOpen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' lblFromAppend.Text is compared as a number. 1 means Append mode: Open is hidden and the
        ' editor choice is locked, because appending always works on the current tab. 0 restores
        ' Open mode, and any other value leaves the controls as they were.
        If lblFromAppend.Text = 1 Then
            comboxEditor.Enabled = False
            btnOpen.Visible = False
            btnAppend.Visible = True
        End If

        If lblFromAppend.Text = 0 Then
            comboxEditor.Enabled = True
            btnOpen.Visible = True
            btnAppend.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Explains the chosen editor mode in lblEditorSet. For Replace, the text also warns of the
    ''' save prompt when the current tab is modified.
    ''' </summary>
    Private Sub comboxEditor_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comboxEditor.SelectedIndexChanged
        If comboxEditor.SelectedItem = "Create new tab & load file" Then
            lblEditorSet.Text = "After you select your file, JunkPad will create a new tab and load the file into that. You can change the name of the tab under 'Tab Name Setup'"
        End If

        If comboxEditor.SelectedItem = "Replace current tab with file" Then
            lblEditorSet.Text = "After you select your file, JunkPad will load the file into the selected tab. You can change the name of the tab under 'Tab Name Setup'"
            ' AndAlso stops at the first false test. SelectedTab is read only when lblTabs is not
            ' 0, and DirectCast runs only after the tab's editor has proved to be a RichTextBox.
            If frmMain.lblTabs.Text <> 0 AndAlso TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is RichTextBox AndAlso DirectCast(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified Then
                lblEditorSet.Text = "JunkPad will offer you the option to save your modified tab. After you select your file, JunkPad will load the file into the selected tab. You can change the name of the tab under 'Tab Name Setup'"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Closed, not disposed, so the instance and its choices are kept for the next time it is shown.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub
End Class
