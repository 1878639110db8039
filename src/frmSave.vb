' Saves the RichTextBox on frmMain's selected tab in one of two formats, chosen by the text picked
' in comboxEditor: plain text, with each LF turned into Environment.NewLine, or RTF through
' RichTextBox.SaveFile. The labels lblFromSaveChanges, lblFromOpen, lblFromSaveBtn and
' lblFromSave1 hold "0" or "1" and act as mode flags. btnOpen_Click picks a file with a
' SaveFileDialog and then, by flag, renames the tab, removes it and lowers frmMain.lblTabs, shows
' a success message, or ends the process. frmSave_Load instead writes straight to
' frmMain.openedfile, with no dialog, when lblFromSave1 is "1". Shared state lives on frmMain:
' TabControl1, openedfile, lblTabs and the window caption.
Imports System.IO

Public Class frmSave

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Close keeps this instance and its flag labels, so Back does not cancel a pending close or
        ' quit mode.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Flags are tested in this order: no flag set means plain Save As, then lblFromSaveChanges,
    ''' then lblFromOpen, and lblFromSaveBtn is tested only inside the lblFromOpen block. Each test
    ''' compares label text with a number, so VB converts the text to Double: "1" = 1 is True, and
    ''' non-numeric text would raise InvalidCastException.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' And does not short-circuit, so both labels are converted even when the first is already
        ' not 0.
        If lblFromSaveChanges.Text = 0 And lblFromOpen.Text = 0 Then
            ' The combo item must match this exact string, and with no item selected neither
            ' branch runs and the click does nothing.
            If comboxEditor.SelectedItem = "Save as plain text file" Then
                Dim theFile As StreamWriter
                Dim theDialog As SaveFileDialog = New SaveFileDialog()
                theDialog.Filter = "Text Files (*.txt)|*.txt|Batch Files (*.bat)|*.bat|HTML Files (*.html; *.htm)|*.html; *.htm|PHP Files (*.php)|*.php|INF Files (*.inf)|*.inf|INI Files (*.ini)|*.ini|CFG Files (*.cfg)|*.cfg|COM Files (*.com)|*.com|Visual Basic source files (*.vb)|*.vb|CSharp source files (*.cs)|*.cs|Visual Studio Solution files (*.sln)|*.sln|All files (*.*)|*.*"
                ' The dialog result is not checked. On Cancel, FileName stays empty, so CreateText
                ' throws ArgumentException and its empty Catch swallows it, leaving the form open.
                theDialog.ShowDialog(Me)
                theDialog.CheckPathExists = True
                Try
                    ' CreateText creates or overwrites the file and writes UTF-8.
                    theFile = File.CreateText(theDialog.FileName)

                    ' Line breaks are converted on the way out. On Windows, "a" & vbLf & "b" is
                    ' written as "a" & vbCrLf & "b", and where NewLine is already LF the text is
                    ' unchanged.
                    theFile.Write(Replace(CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, vbLf, Environment.NewLine))
                    theFile.Flush()
                    theFile.Dispose()

                    ' These updates run only after the write succeeded, so a failure leaves the
                    ' tab's title, path and saved mark as they were.
                    frmMain.TabControl1.SelectedTab.Text = theDialog.FileName
                    ' openedfile is the path frmSave_Load writes to in quick save mode, so later
                    ' quick saves go to this file.
                    frmMain.openedfile = theDialog.FileName
                    theDialog.Dispose()
                    frmMain.Text = "JunkPad II - " & theDialog.FileName
                    ' Clearing Modified marks the tab as saved, and frmSave_Load reads this same
                    ' property to decide whether End may run.
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                    frmMain.TabControl1.SelectedTab.ImageIndex = 3


                    Me.Close()

                Catch ex As ArgumentException

                Catch invalidIOException As IOException
                    ' An IOException, such as a locked file, gets an explanation and then the
                    ' generic failure box.
                    MessageBox.Show("An error occured while saving the file: Maybe another program is using the file, or the drive it was located on was removed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Catch
                    ' Anything else, for example an access error, gets a single failure box.
                    MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            ElseIf comboxEditor.SelectedItem = "Save as rich text file" Then
                Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()
                SaveFileDialog1.DefaultExt = "*.dild"
                SaveFileDialog1.Filter = "DILD Files (*.dild)|*.dild|Rich Text Files (*.rtf)|*.rtf"
                ' Cancel or an empty name skips everything, and the form stays open.
                ' The stream type is given, so RTF is written whichever extension is chosen (Mono
                ' would pick plain text for anything but .rtf).
                If SaveFileDialog1.ShowDialog() = DialogResult.OK And SaveFileDialog1.FileName.Length > 0 Then
                    ' Writes RTF to the chosen path. Unlike the plain branch, an exception here is
                    ' not caught in this method.
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                    frmMain.TabControl1.SelectedTab.Text = SaveFileDialog1.FileName
                    frmMain.Text = "JunkPad II - " & frmMain.TabControl1.SelectedTab.Text
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                    frmMain.TabControl1.SelectedTab.ImageIndex = 3
                    ' Tab, caption, saved mark and openedfile are updated as in the plain branch,
                    ' in a different order with the same result.
                    frmMain.openedfile = SaveFileDialog1.FileName
                    SaveFileDialog1.Dispose()
                    Me.Close()
                End If
            End If
        Else
            ' Save-changes mode closes the tab after a successful save and clears the flag, so the
            ' next showing of this instance behaves as plain Save As.
            If lblFromSaveChanges.Text = 1 Then
                If comboxEditor.SelectedItem = "Save as plain text file" Then
                    Dim theFile As StreamWriter
                    Dim theDialog As SaveFileDialog = New SaveFileDialog()
                    theDialog.Filter = "Text Files (*.txt)|*.txt|Batch Files (*.bat)|*.bat|HTML Files (*.html; *.htm)|*.html; *.htm|PHP Files (*.php)|*.php|INF Files (*.inf)|*.inf|INI Files (*.ini)|*.ini|CFG Files (*.cfg)|*.cfg|COM Files (*.com)|*.com|Visual Basic source files (*.vb)|*.vb|CSharp source files (*.cs)|*.cs|Visual Studio Solution files (*.sln)|*.sln|All files (*.*)|*.*"
                    theDialog.ShowDialog(Me)
                    theDialog.CheckPathExists = True
                    Try
                        theFile = File.CreateText(theDialog.FileName)

                        theFile.Write(Replace(CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, vbLf, Environment.NewLine))
                        theFile.Flush()
                        theFile.Dispose()

                        frmMain.TabControl1.SelectedTab.Text = theDialog.FileName
                        frmMain.openedfile = theDialog.FileName
                        theDialog.Dispose()
                        ' The text must be read and the tab renamed before this removal, because
                        ' afterwards SelectedTab refers to another tab.
                        frmMain.TabControl1.TabPages.Remove(frmMain.TabControl1.SelectedTab)
                        ' lblTabs holds a tab count as text, and VB converts it to Double for the
                        ' subtraction, so "3" becomes "2".
                        frmMain.lblTabs.Text = (frmMain.lblTabs.Text - 1)
                        lblFromSaveChanges.Text = 0

                        Me.Close()

                    Catch ex As ArgumentException

                    Catch invalidIOException As IOException
                        MessageBox.Show("An error occured while saving the file: Maybe another program is using the file, or the drive it was located on was removed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Catch
                        MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' This is a separate If rather than ElseIf, but the two string tests cannot both
                ' hold.
                If comboxEditor.SelectedItem = "Save as rich text file" Then
                    Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()
                    SaveFileDialog1.DefaultExt = "*.dild"
                    SaveFileDialog1.Filter = "DILD Files (*.dild)|*.dild|Rich Text Files (*.rtf)|*.rtf"
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK And SaveFileDialog1.FileName.Length > 0 Then
                        CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                        frmMain.TabControl1.SelectedTab.Text = SaveFileDialog1.FileName
                        SaveFileDialog1.Dispose()
                        frmMain.TabControl1.TabPages.Remove(frmMain.TabControl1.SelectedTab)
                        frmMain.lblTabs.Text = (frmMain.lblTabs.Text - 1)
                        lblFromSaveChanges.Text = 0

                        Me.Close()
                    End If
                    ' Exit Sub is reached even when the dialog was cancelled, so the lblFromOpen
                    ' test below is skipped. The plain branch above has no such exit, and control
                    ' goes on to that test.
                    Exit Sub
                End If
            End If

            ' Open mode saves the tab without renaming it, changing openedfile or clearing
            ' Modified.
            If lblFromOpen.Text = 1 Then
                If comboxEditor.SelectedItem = "Save as plain text file" Then
                    Dim theFile As StreamWriter
                    Dim theDialog As SaveFileDialog = New SaveFileDialog()
                    theDialog.Filter = "Text Files (*.txt)|*.txt|Batch Files (*.bat)|*.bat|HTML Files (*.html; *.htm)|*.html; *.htm|PHP Files (*.php)|*.php|INF Files (*.inf)|*.inf|INI Files (*.ini)|*.ini|CFG Files (*.cfg)|*.cfg|COM Files (*.com)|*.com|Visual Basic source files (*.vb)|*.vb|CSharp source files (*.cs)|*.cs|Visual Studio Solution files (*.sln)|*.sln|All files (*.*)|*.*"
                    theDialog.ShowDialog(Me)
                    theDialog.CheckPathExists = True
                    Try
                        theFile = File.CreateText(theDialog.FileName)

                        theFile.Write(Replace(CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, vbLf, Environment.NewLine))
                        theFile.Flush()
                        theFile.Dispose()

                        ' The flag is cleared before Close, because the closed form keeps its label
                        ' values for the next showing.
                        lblFromOpen.Text = 0

                        ' Close comes before the dialog is disposed and the success message is
                        ' shown, so the message appears with this form already closed.
                        Me.Close()
                        theDialog.Dispose()
                        MessageBox.Show("Saved file successfully!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Catch ex As ArgumentException

                    Catch invalidIOException As IOException
                        MessageBox.Show("An error occured while saving the file: Maybe another program is using the file, or the drive it was located on was removed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Catch
                        MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
                End If
                ' The rich path in open mode shows no success message.
                If comboxEditor.SelectedItem = "Save as rich text file" Then
                    Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()
                    SaveFileDialog1.DefaultExt = "*.dild"
                    SaveFileDialog1.Filter = "DILD Files (*.dild)|*.dild|Rich Text Files (*.rtf)|*.rtf"
                    If SaveFileDialog1.ShowDialog() = DialogResult.OK And SaveFileDialog1.FileName.Length > 0 Then
                        CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                        lblFromOpen.Text = 0
                        Me.Close()
                        SaveFileDialog1.Dispose()
                    End If
                End If

                ' This test sits inside the lblFromOpen block, so it is only reached when
                ' lblFromOpen was "1". End quits the editor only once the save has worked.
                If lblFromSaveBtn.Text = 1 Then
                    ' Runs after the lblFromOpen branches above, with the same combo choice.
                    If comboxEditor.SelectedItem = "Save as plain text file" Then
                        Dim theFile As StreamWriter
                        Dim theDialog As SaveFileDialog = New SaveFileDialog()
                        theDialog.Filter = "Text Files (*.txt)|*.txt|Batch Files (*.bat)|*.bat|HTML Files (*.html; *.htm)|*.html; *.htm|PHP Files (*.php)|*.php|INF Files (*.inf)|*.inf|INI Files (*.ini)|*.ini|CFG Files (*.cfg)|*.cfg|COM Files (*.com)|*.com|Visual Basic source files (*.vb)|*.vb|CSharp source files (*.cs)|*.cs|Visual Studio Solution files (*.sln)|*.sln|All files (*.*)|*.*"
                        theDialog.ShowDialog(Me)
                        theDialog.CheckPathExists = True
                        Try
                            theFile = File.CreateText(theDialog.FileName)

                            theFile.Write(Replace(CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, vbLf, Environment.NewLine))
                            theFile.Flush()
                            theFile.Dispose()

                            ' Only lblFromOpen is cleared here, and End below ends the process
                            ' anyway once the file is written.
                            lblFromOpen.Text = 0
                            ' The message box is modal, so End runs only after it is dismissed.
                            MessageBox.Show("Saved file successfully!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End

                        Catch ex As ArgumentException


                        Catch invalidIOException As IOException
                            MessageBox.Show("An error occured while saving the file: Maybe another program is using the file, or the drive it was located on was removed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Catch
                            MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        End Try
                        ' Reached only when the save failed or the dialog was cancelled, because a
                        ' successful save ends the process first.
                        theDialog.Dispose()
                    End If
                    If comboxEditor.SelectedItem = "Save as rich text file" Then
                        Dim SaveFileDialog1 As SaveFileDialog = New SaveFileDialog()
                        SaveFileDialog1.DefaultExt = "*.dild"
                        SaveFileDialog1.Filter = "DILD Files (*.dild)|*.dild|Rich Text Files (*.rtf)|*.rtf"
                        If SaveFileDialog1.ShowDialog() = DialogResult.OK And SaveFileDialog1.FileName.Length > 0 Then
                            ' A cancelled dialog skips End, and the editor keeps running.
                            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                            SaveFileDialog1.Dispose()
                            End
                        End If
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only updates the explanation text. The choice is read again at save time, in btnOpen_Click
    ''' or frmSave_Load.
    ''' </summary>
    Private Sub comboxEditor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboxEditor.SelectedIndexChanged
        If comboxEditor.SelectedItem = "Save as plain text file" Then
            lblEditorSet.Text = "This does not preserve any of the formatting, colouring and images in the document, but this is what can be called the final save, meaning it's like you saved it with the plain text tab type."
        End If
        If comboxEditor.SelectedItem = "Save as rich text file" Then
            lblEditorSet.Text = "Saving this file in this way will preserve the formatting, colouring and images in the document, but it can only be opened with either the Rich Text tab type or the Code tab type."
        End If

    End Sub

    ''' <summary>
    ''' In quick save mode, with lblFromSave1 "1", the content is written to frmMain.openedfile
    ''' using the combo choice already set, and the form closes without being used.
    ''' </summary>
    Private Sub frmSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If lblFromSave1.Text = 1 Then
            ' A rich text save that fails is reported by the same Catch as a plain one.
            Try
                If comboxEditor.SelectedItem = "Save as rich text file" Then
                    ' SaveFile writes RTF to any name. Execution then goes on to the plain text
                    ' test below, which is false.
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SaveFile(frmMain.openedfile, RichTextBoxStreamType.RichText)
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                    frmMain.TabControl1.SelectedTab.ImageIndex = 3
                    Me.Close()
                End If
                If comboxEditor.SelectedItem = "Save as plain text file" Then
                    Dim theFile As StreamWriter
                    ' CreateText overwrites openedfile. An IOException goes to the first Catch,
                    ' and any other exception, such as a bad path, goes to the bare one.
                    theFile = File.CreateText(frmMain.openedfile)
                    theFile.Write(Replace(CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, vbLf, Environment.NewLine))
                    theFile.Flush()

                    ' Modified is cleared only after Write and Flush succeeded, and the End test
                    ' below depends on this.
                    CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                    frmMain.TabControl1.SelectedTab.ImageIndex = 3
                    theFile.Dispose()
                    Me.Close()
                End If
            Catch invalidIOException As IOException
                MessageBox.Show("An error occured while saving the file: Maybe another program is using the file, or the drive it was located on was removed. Try saving it again.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch
                MessageBox.Show("Saving failed!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The flag is cleared whether or not the save worked, so the next showing of this
            ' instance does not quick save again.
            lblFromSave1.Text = 0
            ' End stops the process at once, so frmMain's closing handlers do not run. A save that
            ' failed leaves the box modified, and the program goes on.
            If lblFromSaveBtn.Text = 1 AndAlso CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False Then
                End
            End If
            ' Close runs after either outcome, so a failed quick save also closes the form.
            Me.Close()
        End If
    End Sub

End Class
