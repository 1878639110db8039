' Event handlers on the main form that edit the document in the selected tab: saving, help
' dialogs, inserting an image or the date, font style, face, size and colour, bullets, indent, and
' opening HTML in browser tabs. Each tab holds one control at index 0, either a RichTextBox for a
' document or a WebBrowser for a page, and most handlers first check the tab count kept as text in
' lblTabs (zero means no tab) and then that control's type before casting it. Edits set the
' editor's Modified flag and switch the tab's icon to image index 1, while browser tabs get index
' 6. Tabs are created here only for web pages, and lblTabs is raised by one each time.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "File Details Bar"

    ''' <summary>
    ''' Guards come first: no tabs shows a message, and a browser tab cannot be saved. A document
    ''' with no file name goes through Save As; otherwise frmSave opens with the format chosen from
    ''' the file's extension.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to save document in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf TypeOf TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Saving is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' An empty openedfile means the document has never been saved or opened, so there is
            ' no name to save under.
            If openedfile = "" Then
                btnSaveAs_Click(Me, e)
            Else
                ' The extension decides, in any letter case, as when the program starts with a file.
                If LCase(openedfile).EndsWith(".dild") Or LCase(openedfile).EndsWith(".rtf") Then
                    ' frmSave is used through its default instance, so the combo item and the
                    ' lblFromSave1 value set here are what the dialog holds when ShowDialog runs.
                    frmSave.comboxEditor.SelectedItem = "Save as rich text file"
                    frmSave.lblFromSave1.Text = 1
                    frmSave.ShowDialog()
                Else
                    frmSave.comboxEditor.SelectedItem = "Save as plain text file"
                    frmSave.lblFromSave1.Text = 1
                    frmSave.ShowDialog()
                End If
                ' frmSave ends in its own Load here, and Mono then leaves no control with the keys.
                TabControl1.SelectedTab.Controls(0).Focus()
            End If
        End If
    End Sub

#End Region

#Region "Help"

    ''' <summary>
    ''' Application.Restart closes this instance and starts a new one, so anything not yet saved in
    ''' the open tabs is not carried over.
    ''' </summary>
    Private Sub RestartTheProgramToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestartTheProgramToolStripMenuItem.Click
        Application.Restart()
    End Sub

    ''' <summary>
    ''' About and Icon legend share one frmAbout instance, so each handler sets the visibility of
    ''' all seven controls rather than relying on what the other one left behind.
    ''' </summary>
    Private Sub AboutJunkPadToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutJunkPadToolStripMenuItem.Click
        frmAbout.lblDetail.Visible = True
        frmAbout.lblIconLegend.Visible = False
        frmAbout.picFile1.Visible = False
        frmAbout.picFile2.Visible = False
        frmAbout.picFile3.Visible = False
        frmAbout.picFile4.Visible = False
        frmAbout.picFile5.Visible = False
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' The reverse of the About view: the detail label is hidden, and the legend label and the five
    ''' file pictures are shown.
    ''' </summary>
    Private Sub IconLegendToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IconLegendToolStripMenuItem.Click
        frmAbout.lblDetail.Visible = False
        frmAbout.lblIconLegend.Visible = True
        frmAbout.picFile1.Visible = True
        frmAbout.picFile2.Visible = True
        frmAbout.picFile3.Visible = True
        frmAbout.picFile4.Visible = True
        frmAbout.picFile5.Visible = True
        frmAbout.ShowDialog()
    End Sub

#End Region

#Region "Insert"

    ''' <summary>
    ''' RichTextBox offers no direct way to insert a picture, so the image is put on the clipboard
    ''' and pasted at the caret. The user's clipboard contents are saved beforehand and put back
    ''' afterwards.
    ''' </summary>
    Private Sub ImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImageToolStripMenuItem.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("You can't insert an image to an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Inserting images is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Try
            Dim ofd As OpenFileDialog = New OpenFileDialog()
            ofd.DefaultExt = "*.jpeg; *.jpg"
            ofd.Filter = "Picture Files | *.jpg; *.png; *.gif; *.bmp |All files (*.*)|*.*"
            If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK And ofd.FileName.Length > 0 Then
                ' Image.FromFile raises OutOfMemoryException when the file is not a format GDI+
                ' can read, which is why that case gets its own "invalid image" message below.
                Dim Photo As Drawing.Image = Drawing.Image.FromFile(ofd.FileName)
                ' The clipboard is saved as a whole data object, so text or other formats the user
                ' had copied come back after the paste.
                Dim backupData As IDataObject = Clipboard.GetDataObject
                Clipboard.SetImage(Photo)
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).Paste()
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).Modified = True
                TabControl1.SelectedTab.ImageIndex = 1
                Clipboard.SetDataObject(backupData)
                ' Releases the picture's file.
                Photo.Dispose()
            End If
        Catch oomex As OutOfMemoryException
            MessageBox.Show("Invaild image selected.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("An error occured while adding the image.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Inserts the current date and time at the caret, replacing any selected text, and marks the
    ''' document as modified.
    ''' </summary>
    Private Sub DateAndTimeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateAndTimeToolStripMenuItem.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("You can't add the date to an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Inserting the date is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' Now is a Date, and assigning it to the String property converts it with the current
            ' culture's short date and long time format.
            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectedText = Now
            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).Modified = True
            TabControl1.SelectedTab.ImageIndex = 1
        End If
    End Sub

#End Region

#Region "Toolbar"

    ''' <summary>
    ''' Shared by the Bold, Italic and Underline buttons, so whichever is clicked, the style is
    ''' rebuilt from all three Checked states. Each new Font(prototype, style) replaces the whole
    ''' style rather than adding to it, so the last assignment on each path decides. Any exception,
    ''' such as the one raised when SelectionFont is Nothing for a selection that mixes fonts, is
    ''' ignored and the selection keeps its font.
    ''' </summary>
    Private Sub FontSetup(sender As Object, e As EventArgs) Handles btnBold.Click, btnItalics.Click, btnUnderline.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to change font style in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Changing text style is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Try
                ' Trace with Bold and Underline checked and Italic unchecked: Bold is set, the
                ' italic test fails and sets Bold again, the underline test sets Bold|Underline,
                ' and the missing italic leads to Exit Sub, leaving Bold|Underline. With all three
                ' checked the path ends at Bold|Italic|Underline.
                If btnBold.Checked Then
                    CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold)

                    If btnItalics.Checked Then
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold Or FontStyle.Italic)

                        If btnUnderline.Checked Then
                            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
                        Else
                            Exit Sub
                        End If
                    Else
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold)
                    End If

                    If btnUnderline.Checked Then
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold Or FontStyle.Underline)

                        If btnItalics.Checked Then
                            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)
                        Else
                            Exit Sub
                        End If
                    Else
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Bold)
                    End If

                Else
                    ' Without bold the same pattern starts from Regular. Italic alone ends as
                    ' Italic, Italic with Underline as Italic|Underline, Underline alone as
                    ' Underline, and none of them as Regular.
                    CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Regular)

                    If btnItalics.Checked Then
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Italic)

                        If btnUnderline.Checked Then
                            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Italic Or FontStyle.Underline)
                        End If
                        Exit Sub
                    Else
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Regular)
                    End If

                    If btnUnderline.Checked Then
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Underline)

                        If btnItalics.Checked Then
                            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Italic Or FontStyle.Underline)
                        Else
                            Exit Sub
                        End If
                    Else
                        CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont, FontStyle.Regular)
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows a tip and then opens frmOpen through its default instance, with lblFromAppend set to 1
    ''' beforehand. Browser tabs are refused.
    ''' </summary>
    Private Sub AppendToDocumentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AppendToDocumentToolStripMenuItem.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to append text to.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Appending text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("That you can just press the icon (the little white box with the +) on the toolbar and it'll do the same thing?", "Did you know?", MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmOpen.lblFromAppend.Text = 1
            frmOpen.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Builds a font from the chosen face name, the size text in comFontSize and the selection's
    ''' current style. There is no tab check here, so an empty tab set, a browser tab, an unselected
    ''' size or a mixed-font selection all raise exceptions that are caught and ignored.
    ''' </summary>
    Private Sub comFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comFont.SelectedIndexChanged
        Try
            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(comFont.SelectedItem.ToString, CInt(comFontSize.SelectedItem.ToString), CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont.Style)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A right-click on the size box asks for any size, not just the listed ones. The custom size
    ''' is not stored in comFontSize, so a later face change uses the combo's size again.
    ''' </summary>
    Private Sub comFontSize_MouseUp(sender As Object, e As MouseEventArgs) Handles comFontSize.MouseUp
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try
                ' The InputBox string is converted to Integer on assignment. Cancel returns an
                ' empty string and non-numeric text also fails to convert, and both drop into the
                ' empty Catch with no change.
                Dim resultText As Integer = InputBox("Enter the size you would like your font to be.", "Custom font size", "8")
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(comFont.SelectedItem.ToString, resultText, CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont.Style)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same rebuild as a face change, triggered by the size list. For example, choosing "14" gives
    ''' CInt 14 with the current face and style.
    ''' </summary>
    Private Sub comFontSize_SelectedIndexChanged(sender As Object, e As EventArgs) Handles comFontSize.SelectedIndexChanged
        Try
            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont = New System.Drawing.Font(comFont.SelectedItem.ToString, CInt(comFontSize.SelectedItem.ToString), CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionFont.Style)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Guards match the other toolbar actions, and the colour then applies only to the current
    ''' selection, or to text typed next if nothing is selected.
    ''' </summary>
    Private Sub btnFontColor_Click(sender As Object, e As EventArgs) Handles btnFontColor.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("You can't change the font colour in an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Changing font colour is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' The dialog starts at the current colour. Cancel leaves the colour as it was (Mono's
            ' dialog keeps a clicked colour in Color even when cancelled).
            dlgColour.Color = CType(TabControl1.SelectedTab.Controls.Item(0), System.Windows.Forms.RichTextBox).SelectionColor
            If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
            CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionColor = dlgColour.Color
        End If
    End Sub

    ''' <summary>
    ''' Writes the editor's text to preview.html in the user's Personal (Documents) folder and opens
    ''' it in a new browser tab. When the current tab is already a browser, nothing happens and no
    ''' message is shown.
    ''' </summary>
    Private Sub PreviewFileToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PreviewFileToolStripMenuItem1.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to preview HTML content in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is RichTextBox Then
                Dim folderPath = System.Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                Dim path As String

                ' The path is joined with a backslash, so it follows the Windows separator form.
                path = folderPath + "\preview.html"
                MsgBox(path)

                If Not System.IO.File.Exists(path) Then
                    System.IO.File.Create(path).Dispose()
                End If

                ' Text is the plain characters of the RichTextBox, not its RTF, so HTML typed as
                ' source in the editor is written out as markup.
                Dim sw As New System.IO.StreamWriter(path, False) 'the false means overwriting existing file instead if appending as true
                sw.Write(CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).Text)
                sw.Close()

                ' The 256-tab limit is checked only after the file has been written, so reaching
                ' the limit still overwrites preview.html.
                If lblTabs.Text = 256 Then
                    MessageBox.Show("You have reached the maximux allowed tabs that can be created. Previewing HTML file cancelled!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    Dim Web As New WebBrowser
                    Dim Tab As New TabPage

                    Tab.Controls.Add(Web)
                    Web.Dock = DockStyle.Fill
                    TabControl1.TabPages.Add(Tab)
                    TabControl1.SelectTab(Tab)
                    TabControl1.SelectedTab.Text = "preview.html"
                    ' lblTabs.Text holds the count as a string, and + with a number converts it
                    ' numerically, so "3" becomes 4 and is stored back as "4".
                    lblTabs.Text += 1
                    CType(TabControl1.SelectedTab.Controls.Item(0), WebBrowser).ScriptErrorsSuppressed = True
                    ' Script errors are suppressed so that page scripts do not raise error
                    ' dialogs, and the page is loaded from the file just written.
                    CType(TabControl1.SelectedTab.Controls.Item(0), WebBrowser).Navigate("file:///" + folderPath + "\preview.html")

                    Me.Text = "JunkPad II - " + TabControl1.SelectedTab.Text
                    TabControl1.SelectedTab.ImageIndex = 6
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' When the current tab is a browser, the chosen HTML file replaces its page and title.
    ''' Otherwise a new browser tab is created, within the 256-tab limit. Any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub LoadLocalFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadLocalFileToolStripMenuItem.Click
        Try
            ' With no tab open, a new web tab is created.
            If lblTabs.Text <> 0 AndAlso TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
                Dim ofd As OpenFileDialog = New OpenFileDialog()
                ofd.Filter = "HTML Files (*.html)|*.html|HTM Files (*.htm)|*.htm|All files (*.*)|*.*"
                If ofd.ShowDialog() = DialogResult.OK Then
                    TabControl1.SelectedTab.Text = ofd.SafeFileName
                    Me.Text = "JunkPad II - " + TabControl1.SelectedTab.Text
                    CType(TabControl1.SelectedTab.Controls.Item(0), WebBrowser).Navigate(ofd.FileName)
                End If
                ofd.Dispose()
            Else
                If lblTabs.Text = 256 Then
                    MessageBox.Show("You have reached the maximux allowed tabs that can be created.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    ' Reached both when no tab is open and when the current tab is a document, so
                    ' documents are never replaced by a page.
                    Dim ofd As OpenFileDialog = New OpenFileDialog
                    ofd.Filter = "HTML Files (*.html)|*.html|HTM Files (*.htm)|*.htm|All files (*.*)|*.*"
                    If ofd.ShowDialog = DialogResult.OK Then
                        With ofd
                            Dim Web As New WebBrowser
                            Dim Tab As New TabPage

                            Tab.Controls.Add(Web)
                            Web.Dock = DockStyle.Fill
                            TabControl1.TabPages.Add(Tab)
                            TabControl1.SelectTab(Tab)
                            TabControl1.SelectedTab.Text = ofd.SafeFileName
                            TabControl1.SelectedTab.ImageIndex = 6
                            Me.Text = "JunkPad II - " + TabControl1.SelectedTab.Text
                            lblTabs.Text += 1
                            CType(TabControl1.SelectedTab.Controls.Item(0), WebBrowser).ScriptErrorsSuppressed = True
                            CType(TabControl1.SelectedTab.Controls.Item(0), WebBrowser).Navigate(ofd.FileName)
                        End With
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "RichTextBox Options"

    ''' <summary>
    ''' The button's Checked state after the click decides: on gives a 10-pixel bullet indent with
    ''' bullets, off resets the indent to 0 and removes them. This applies to the paragraphs in the
    ''' current selection.
    ''' </summary>
    Private Sub btnBullets_Click(sender As Object, e As EventArgs) Handles btnBullets.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to add bullet points to.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Adding bullet points is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            If btnBullets.Checked = True Then
                ' The indent is assigned before SelectionBullet, so turning bullets on uses the
                ' new value.
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).BulletIndent = 10
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionBullet = True
            Else
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).BulletIndent = 0
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionBullet = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A left click also raises Click, so this handler returns for every button but the right one.
    ''' A right click sets a custom indent and turns bullets on.
    ''' </summary>
    Private Sub btnBullets_MouseUp(sender As Object, e As MouseEventArgs) Handles btnBullets.MouseUp
        If e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to add bullet points to.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Adding bullet points is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                Try
                    ' An empty or non-numeric answer fails the Integer conversion before Checked
                    ' is touched, so the button and the text stay as they were.
                    Dim resultText As Integer = InputBox("Enter the indent size of the bullet points (the distance from the bullet to the text).", "Custom bullet indent size", "10")
                    btnBullets.Checked = True
                    ' Large values are still applied and only produce a hint. For example, 250
                    ' shows the WordWrap message and then sets BulletIndent to 250.
                    If resultText >= 200 Then
                        MessageBox.Show("You might need to turn off WordWrap in order to see the text.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).BulletIndent = resultText
                    CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionBullet = True
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles a fixed 10-pixel left indent on the selected paragraphs, following the button's
    ''' Checked state, and resets it to 0 when unchecked.
    ''' </summary>
    Private Sub btnIndent_Click(sender As Object, e As EventArgs) Handles btnIndent.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to add the indent points to.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Adding the indent is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            If btnIndent.Checked = True Then
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionIndent = 10
            Else
                CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionIndent = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-click counterpart of the indent button: it asks for a custom SelectionIndent, and
    ''' other mouse buttons are ignored here because Click handles them.
    ''' </summary>
    Private Sub btnIndent_MouseUp(sender As Object, e As MouseEventArgs) Handles btnIndent.MouseUp
        If e.Button <> System.Windows.Forms.MouseButtons.Right Then Exit Sub
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to add the indent points to.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls.Item(0) Is WebBrowser Then
            MessageBox.Show("Adding the indent is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                Try
                    ' As with bullets, Cancel or non-numeric input fails the conversion and is
                    ' ignored. A valid number checks the button and sets the indent, with the
                    ' WordWrap hint from 200 upward.
                    Dim resultText As Integer = InputBox("Enter the indent size of the text.", "Custom indent size", "10")
                    btnIndent.Checked = True
                    If resultText >= 200 Then
                        MessageBox.Show("You might need to turn off WordWrap in order to see the text.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    CType(TabControl1.SelectedTab.Controls.Item(0), RichTextBox).SelectionIndent = resultText
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
#End Region

End Class
