' Runs the main window's tab and editing commands, where each document is a TabPage whose first
' control is a RichTextBox; some handlers also expect a WebBrowser there. New editor tabs are
' built the same way by the load handler, btnNew and the clone paths: a docked, borderless box
' using cmsMain. The open tab count lives as text in lblTabs. Most commands test it first and
' refuse to work at 0, the creating paths refuse at 256, and lblTabs_TextChanged shows lblTabLimit
' from that same text. TabControl1_Selected refreshes the title and the character and word counts
' for the tab being shown, while the other dialogs are reached through the default form instances.
Imports System.IO
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the first empty tab the same way btnNew does. If a path was passed on the command
    ''' line, it then loads that file into the tab and fills the title, path and counter labels.
    ''' </summary>
    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BindCombo()
        Dim startupBox As New RichTextBox
        Dim tp As New TabPage

        ' The box goes in as the page's first control, and every handler below reaches it as
        ' Controls(0) and casts it to RichTextBox.
        tp.Controls.Add(startupBox)
        startupBox.Dock = DockStyle.Fill
        startupBox.BorderStyle = BorderStyle.None
        startupBox.ContextMenuStrip = cmsMain


        ' lblTabs holds the open tab count as text. The + turns it into a number by implicit
        ' conversion, so this label must always hold a numeric string or every tab check on this
        ' form throws. It is counted before the page is added, because adding the first page
        ' raises TabControl1.Selected, which takes a count of 0 for "all tabs are closed".
        lblTabs.Text = lblTabs.Text + 1
        Me.TabControl1.TabPages.Add(tp)

        '---Selects the newly created tabpage---
        TabControl1.SelectTab(tp)

        '---Rename new tabpage---
     
        TabControl1.SelectedTab.Text = "unnamed"
        Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
        ' Index 0 goes on fresh unnamed tabs; the code below sets 1 after edits, 4 on clones and 5
        ' on a file loaded here.
        TabControl1.SelectedTab.ImageIndex = 0

        Dim chars As String

        ' Only the first command line argument is used.
        If My.Application.CommandLineArgs.Count > 0 Then

            ' openedfile keeps the path so the path label can be filled once counting is done.
            openedfile = My.Application.CommandLineArgs(0)
            ' The extension decides, in any letter case: "NOTES.RTF" opens as rich text.
            If LCase(openedfile).EndsWith(".dild") Or LCase(openedfile).EndsWith(".rtf") Then
                ' LoadFile with only a path expects rich text, so a file with one of these
                ' extensions that is not valid RTF throws here, and this handler has no Try around
                ' the load.
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).LoadFile(My.Application.CommandLineArgs(0))
            Else
                ' Any other extension is read as plain text through File.OpenText, which decodes
                ' as UTF-8, and the result replaces the box's text.
                Dim sr As StreamReader = File.OpenText(My.Application.CommandLineArgs(0))
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Text = sr.ReadToEnd
                sr.Close()
            End If


            ' The tab title becomes the argument exactly as given, folders included, and the
            ' window title follows it.
            TabControl1.SelectedTab.Text = My.Application.CommandLineArgs(0)
            Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text

            chars = CStr(CType(TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength)
            lblCharCount.Text = "Characters: " & chars
            ' Cleared so that the freshly loaded text is not treated as an unsaved change.
            CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
            TabControl1.SelectedTab.ImageIndex = 5
            '-----------------------------------------------------
            Try
                'counts the number of words
                chars = CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                ' Words are counted by space runs: each run of spaces adds one, and one more is
                ' added at the end. Trimming both ends keeps the inner While from running past the
                ' last character, because the text then ends in a non-space. Example: "a  b c" has
                ' two space runs, so it gives 3. Only the space character separates words, so tabs
                ' and line breaks join them, and empty text reports 1.
                chars = LTrim(chars)
                chars = RTrim(chars)
                Dim i As Integer
                Dim length As Integer
                length = chars.Length
                i = 0
                Dim WordCount As Integer = 0
                While i < length
                    If chars(i) = " " Then
                        WordCount = WordCount + 1
                        i = i + 1
                        While chars(i) = " "
                            i = i + 1
                        End While
                    Else
                        i = i + 1
                    End If
                End While
                ' The last word has no space after it, hence the final +1.
                WordCount = WordCount + 1
                lblWords.Text = "Words: " & WordCount
                ' This line is set inside the Try, so if counting throws, the path label keeps its
                ' old text.
                lblpath.Text = openedfile
            Catch
            End Try
        End If


    End Sub
    ''' <summary>
    ''' These are two separate Ifs, so the count is read again after the first dialog closes. With
    ''' no tabs open, the dialog still opens, but its name box and word-wrap option are disabled.
    ''' </summary>
    Private Sub btnRename_Click(sender As System.Object, e As System.EventArgs) Handles btnRename.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("Renaming functions are not available with all tabs closed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            frmQuickTabs.txtBoxName.Enabled = False
            frmQuickTabs.chkDisableWordWrap.Enabled = False
            frmQuickTabs.ShowDialog()
        End If

        If lblTabs.Text > 0 Then
            frmQuickTabs.txtBoxName.Enabled = True
            frmQuickTabs.chkDisableWordWrap.Enabled = True
            frmQuickTabs.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Preloads frmQuickTabs with the selected tab's name. Once the modal dialog closes, whatever
    ''' its name box holds is written back to the tab and the window title, whichever way the dialog
    ''' was closed.
    ''' </summary>
    Private Sub TabControl1_DoubleClick(sender As Object, e As System.EventArgs) Handles TabControl1.DoubleClick
        Try
            ' The Catch covers SelectedTab being Nothing when no tab is open.
            frmQuickTabs.txtBoxName.Text = TabControl1.SelectedTab.Text
            frmQuickTabs.ShowDialog()
            TabControl1.SelectedTab.Text = frmQuickTabs.txtBoxName.Text
            Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
        Catch ex As Exception
            MessageBox.Show("No tabs to rename.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Only a count of exactly 256 blocks opening. lblFromAppend is set to 0 here and to 1 by
    ''' btnAppendText_Click, so the same frmOpen is reached from both with a different flag.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If lblTabs.Text = 256 Then
            MessageBox.Show("You have reached the maximux allowed tabs that can be created.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        frmOpen.lblFromAppend.Text = 0
        frmOpen.ShowDialog()
    End Sub

    ''' <summary>
    ''' Undo marks the box as modified and sets image 1, as btnTime_Click does. A page whose first
    ''' control is not a RichTextBox is left alone.
    ''' </summary>
    Private Sub btnUndo_Click(sender As System.Object, e As System.EventArgs) Handles btnUndo.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to Undo in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Undo()
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True
                TabControl1.SelectedTab.ImageIndex = 1
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Redo changes the text but leaves Modified and the tab image as they were.
    ''' </summary>
    Private Sub btnRedo_Click(sender As System.Object, e As System.EventArgs) Handles btnRedo.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to Redo in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Redo()
            Else
            End If
        End If

    End Sub

    ''' <summary>
    ''' Duplicates the selected tab through the clipboard. The whole text is selected and copied,
    ''' then pasted into a new page that takes the source tab's title and image 4. The clipboard
    ''' therefore ends up holding the source text.
    ''' </summary>
    Private Sub btnCloneTab_Click(sender As System.Object, e As System.EventArgs) Handles btnCloneTab.Click


        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to duplicate.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        Else
            Dim strTitle As String
            ' The title is read before any new page exists, because SelectedTab moves to the copy
            ' once it is added and selected.
            strTitle = TabControl1.SelectedTab.Text

            If lblTabs.Text = 0 Then
                MessageBox.Show("You can't duplicate an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If lblTabs.Text = 256 Then
                MessageBox.Show("You have reached the maximux allowed tabs that can be created.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Try
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).SelectAll()
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Copy()
                ' An empty selection after SelectAll means the source box has no text, so the copy
                ' step carried nothing. The user then chooses between a blank copy and pasting
                ' whatever the clipboard already held.
                If CType(TabControl1.SelectedTab.Controls(0), RichTextBox).SelectedText = "" Then
                    Dim response As MsgBoxResult
                    response = MsgBox("Your selected tab has no text in it. Would you like to paste content from the clipboard?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "JunkPad II")
                    ' No gives a blank page with the source title, counted like any other new tab.
                    If response = MsgBoxResult.No Then
                        Dim MyRTBO As New RichTextBox
                        Dim MyTB As New TabPage

                        MyTB.Controls.Add(MyRTBO)
                        MyRTBO.Dock = DockStyle.Fill
                        MyRTBO.BorderStyle = BorderStyle.None
                        MyRTBO.ContextMenuStrip = cmsMain


                        Me.TabControl1.TabPages.Add(MyTB)

                        '---Selects the newly created tabpage---
                        TabControl1.SelectTab(MyTB)

                        '---Rename new tabpage---
                        TabControl1.SelectedTab.Text = strTitle
                        lblTabs.Text = lblTabs.Text + 1
                        Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
                        TabControl1.SelectedTab.ImageIndex = 4
                        CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                    End If
                    ' Yes builds the same page and pastes the clipboard into it before clearing
                    ' Modified.
                    If response = MsgBoxResult.Yes Then
                        Dim MyRTBO As New RichTextBox
                        Dim MyTB As New TabPage

                        MyTB.Controls.Add(MyRTBO)
                        MyRTBO.Dock = DockStyle.Fill
                        MyRTBO.BorderStyle = BorderStyle.None
                        MyRTBO.ContextMenuStrip = cmsMain


                        Me.TabControl1.TabPages.Add(MyTB)

                        '---Selects the newly created tabpage---
                        TabControl1.SelectTab(MyTB)

                        '---Rename new tabpage---
                        TabControl1.SelectedTab.Text = strTitle
                        lblTabs.Text = lblTabs.Text + 1
                        Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
                        TabControl1.SelectedTab.ImageIndex = 4
                        CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()
                        CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                    End If
                    ' Both answers stop here, so the normal duplicate path below never adds a
                    ' second page.
                    Exit Sub
                End If

                Dim MyRTB As New RichTextBox
                Dim MyTP As New TabPage

                MyTP.Controls.Add(MyRTB)
                MyRTB.Dock = DockStyle.Fill
                MyRTB.BorderStyle = BorderStyle.None
                MyRTB.ContextMenuStrip = cmsMain


                Me.TabControl1.TabPages.Add(MyTP)

                '---Selects the newly created tabpage---
                TabControl1.SelectTab(MyTP)

                '---Rename new tabpage---
                TabControl1.SelectedTab.Text = strTitle
                ' Paste runs after SelectTab, so SelectedTab.Controls(0) is already the new box,
                ' not the source.
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()
                lblTabs.Text = lblTabs.Text + 1
                Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
                TabControl1.SelectedTab.ImageIndex = 4
                ' Cleared after the paste so the clone starts out unchanged.
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False

            Catch ex As Exception
                ' Any exception along the way ends here, for example a first control that is not a
                ' RichTextBox. A page that was already added stays open.
                MessageBox.Show("An error occured while duplicating the tab.", "JunkPad", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Refuses when no tab is open or the page is a browser; otherwise it opens frmOpen with
    ''' lblFromAppend set to 1.
    ''' </summary>
    Private Sub btnAppendText_Click(sender As System.Object, e As System.EventArgs) Handles btnAppendText.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("You can't append text to an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If TypeOf TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Appending text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        frmOpen.lblFromAppend.Text = 1
        frmOpen.ShowDialog()
    End Sub

    Private Sub CustomSetupToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        frmQuickTabs.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on every change to the count. Exactly 256 shows the limit label and anything below
    ''' hides it. A count above 256, which btnNew allows when tablimit is not 0, leaves the label as
    ''' it was.
    ''' </summary>
    Private Sub lblTabs_TextChanged(sender As Object, e As System.EventArgs) Handles lblTabs.TextChanged
        If lblTabs.Text = 256 Then
            lblTabLimit.Visible = True
        End If
        If lblTabs.Text < 256 Then
            lblTabLimit.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' The menu's New item goes through frmQuickTabs, not through btnNew_Click.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripMenuItem.Click
        frmQuickTabs.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cut, copy, paste and select all share one shape: refuse with no tabs open, then act only
    ''' when the first control is a RichTextBox.
    ''' </summary>
    Private Sub btnCut_Click(sender As System.Object, e As System.EventArgs) Handles btnCut.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to cut in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Cut()
            Else
            End If
        End If
    End Sub

    Private Sub btnPaste_Click(sender As System.Object, e As System.EventArgs) Handles btnPaste.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to paste in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Paste()
            Else
            End If
        End If
    End Sub

    Private Sub btnCopy_Click(sender As System.Object, e As System.EventArgs) Handles btnCopy.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to copy in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Copy()
            Else
            End If
        End If
    End Sub

    Private Sub btnSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles btnSelectAll.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to Select All text in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).SelectAll()
            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Inserts the current date and time at the caret, replacing any selection. Now() becomes text
    ''' by implicit conversion in the current culture's format, and the tab is then marked modified
    ''' with image 1.
    ''' </summary>
    Private Sub btnTime_Click(sender As System.Object, e As System.EventArgs)
        If lblTabs.Text = 0 Then
            MessageBox.Show("You can't add the date to an non-existant tab!", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        CType(TabControl1.SelectedTab.Controls(0), RichTextBox).SelectedText = Now()
        CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True
        TabControl1.SelectedTab.ImageIndex = 1
    End Sub


    ''' <summary>
    ''' One dlgColour serves every colour handler, and a ColorDialog keeps its Color, so it opens on
    ''' the last colour chosen.
    ''' </summary>
    Private Sub ChangeWindowColourToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeWindowColourToolStripMenuItem.Click
        ' Cancel keeps the colours as they are.
        If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
        Me.BackColor = dlgColour.Color
        ToolStrip1.BackColor = dlgColour.Color
        ToolStrip2.BackColor = dlgColour.Color
        MenuStrip1.BackColor = dlgColour.Color
        StatusStrip1.BackColor = dlgColour.Color
    End Sub

    ''' <summary>
    ''' Puts the same five surfaces the change handler paints back to the system control colour.
    ''' </summary>
    Private Sub ResetWindowColourToDefaultToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetWindowColourToDefaultToolStripMenuItem.Click
        Me.BackColor = SystemColors.Control
        ToolStrip1.BackColor = SystemColors.Control
        ToolStrip2.BackColor = SystemColors.Control
        MenuStrip1.BackColor = SystemColors.Control
        StatusStrip1.BackColor = SystemColors.Control
    End Sub

    ''' <summary>
    ''' Only these labels and the menu strip change; the editors' text colour stays as it is.
    ''' </summary>
    Private Sub ChangeTextColourwindowToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeTextColourwindowToolStripMenuItem.Click
        If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
        lblTab.ForeColor = dlgColour.Color
        lblTabs.ForeColor = dlgColour.Color
        MenuStrip1.ForeColor = dlgColour.Color
        lblCharCount.ForeColor = dlgColour.Color
        lblWords.ForeColor = dlgColour.Color
    End Sub

    ''' <summary>
    ''' Applies to the selected box only, so other tabs and tabs created later keep their own
    ''' background.
    ''' </summary>
    Private Sub ChangeTextfieldBackgroundToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ChangeTextfieldBackgroundToolStripMenuItem.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to change the background colour in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
            If dlgColour.ShowDialog() <> DialogResult.OK Then Exit Sub
            CType(TabControl1.SelectedTab.Controls(0), RichTextBox).BackColor = dlgColour.Color
        Else
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole program at once without raising FormClosing, so this prompt is the only
    ''' point where unsaved tabs can be kept. No leaves everything open.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        Dim response As MsgBoxResult
        response = MsgBox("Save your changes in all tabs. Have you done this? If you haven't, you will lose any unsaved data!", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "JunkPad II")
        If response = MsgBoxResult.No Then
            Exit Sub
        End If
        If response = MsgBoxResult.Yes Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Hiding both tool strips shrinks pnlTop and swaps which of the two menu items is enabled, so
    ''' only the opposite action is offered.
    ''' </summary>
    Private Sub HidePanelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HidePanelToolStripMenuItem.Click
        ToolStrip2.Visible = False
        ToolStrip1.Visible = False
        pnlTop.Height = 24
        HidePanelToolStripMenuItem.Enabled = False
        ShowPanelToolStripMenuItem.Enabled = True
    End Sub

    Private Sub ShowPanelToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowPanelToolStripMenuItem.Click
        ToolStrip2.Visible = True
        ToolStrip1.Visible = True
        pnlTop.Height = 74
        HidePanelToolStripMenuItem.Enabled = True
        ShowPanelToolStripMenuItem.Enabled = False
    End Sub

    Private Sub PreviewFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub LoadHTMLFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' The limit check passes when tablimit is not 0, which lets the count go past 256.
    ''' </summary>
    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click

        If lblTabs.Text = 256 And tablimit = 0 Then
            MessageBox.Show("You have reached the maximux allowed tabs that can be created.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim MyRTB As New RichTextBox
        Dim MyTP As New TabPage

        MyTP.Controls.Add(MyRTB)
        MyRTB.Dock = DockStyle.Fill
        MyRTB.BorderStyle = BorderStyle.None
        MyRTB.ContextMenuStrip = cmsMain


        ' The count is raised only after Add and SelectTab, so any Selected event they raise still
        ' reads the previous count.
        Me.TabControl1.TabPages.Add(MyTP)

        '---Selects the newly created tabpage---
        TabControl1.SelectTab(MyTP)

        '---Rename new tabpage---
        TabControl1.SelectedTab.Text = "unnamed"
        lblTabs.Text = lblTabs.Text + 1
        Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
        ' The counters are reset directly, because the new box is empty.
        lblCharCount.Text = "Characters: 0"
        lblWords.Text = "Words: 0"
        TabControl1.SelectedTab.ImageIndex = 0

        ' Font is ambient, so the page reports the font it inherits from TabControl1, and the font
        ' and size combos are pointed at that.
        Me.comFont.SelectedItem = MyTP.Font
        Me.comFontSize.SelectedItem = MyTP.Font.Size
    End Sub

    ''' <summary>
    ''' Each alignment item disables itself and enables the other three, so after any of them runs,
    ''' the disabled item marks the current side.
    ''' </summary>
    Private Sub LeftToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LeftToolStripMenuItem.Click
        TabControl1.Alignment = TabAlignment.Left
        LeftToolStripMenuItem.Enabled = False
        RightToolStripMenuItem.Enabled = True
        TopdefaultToolStripMenuItem.Enabled = True
        BottomToolStripMenuItem.Enabled = True
    End Sub

    Private Sub TopdefaultToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TopdefaultToolStripMenuItem.Click
        TabControl1.Alignment = TabAlignment.Top
        LeftToolStripMenuItem.Enabled = True
        RightToolStripMenuItem.Enabled = True
        TopdefaultToolStripMenuItem.Enabled = False
        BottomToolStripMenuItem.Enabled = True
    End Sub

    Private Sub RightToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RightToolStripMenuItem.Click
        TabControl1.Alignment = TabAlignment.Right
        LeftToolStripMenuItem.Enabled = True
        RightToolStripMenuItem.Enabled = False
        TopdefaultToolStripMenuItem.Enabled = True
        BottomToolStripMenuItem.Enabled = True
    End Sub

    Private Sub BottomToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BottomToolStripMenuItem.Click
        TabControl1.Alignment = TabAlignment.Bottom
        LeftToolStripMenuItem.Enabled = True
        RightToolStripMenuItem.Enabled = True
        TopdefaultToolStripMenuItem.Enabled = True
        BottomToolStripMenuItem.Enabled = False
    End Sub

    ''' <summary>
    ''' The check mark is one form-wide state, while WordWrap belongs to each box. Switching tabs
    ''' does not update the mark, so a toggle sets the selected box from the mark's state, not from
    ''' the box's own setting.
    ''' </summary>
    Private Sub DisableWordWrapToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DisableWordWrapToolStripMenuItem.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to change WordWrap setting in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf TypeOf TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Changing the WordWrap setting is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            If DisableWordWrapToolStripMenuItem.Checked = False Then
                DisableWordWrapToolStripMenuItem.Checked = True
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).WordWrap = False
            ElseIf DisableWordWrapToolStripMenuItem.Checked = True Then
                DisableWordWrapToolStripMenuItem.Checked = False
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).WordWrap = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the window title and the counters for the tab now shown. A browser page leaves the
    ''' character and word labels showing the previous tab's numbers, and a count of 0 shows the
    ''' closed message and skips the refresh.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As System.Object, e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        If lblTabs.Text = 0 Then
            MessageBox.Show("All tabs are closed.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            Me.Text = "JunkPad II - " & TabControl1.SelectedTab.Text
            If TypeOf TabControl1.SelectedTab.Controls(0) Is WebBrowser Then

            ElseIf TypeOf TabControl1.SelectedTab.Controls(0) Is RichTextBox Then
                Dim chars As String
                ' TextLength is an Integer, stored into the String by implicit conversion.
                chars = CType(TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength
                lblCharCount.Text = "Characters: " & chars

                '-----------------------------------------------------
                'counts the number of words
                Try
                    ' This is the same space-run count as in the load handler; keep the two in
                    ' step when changing either one.
                    chars = CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                    chars = LTrim(chars)
                    chars = RTrim(chars)
                    Dim i As Integer
                    Dim length As Integer
                    length = chars.Length
                    i = 0
                    Dim WordCount As Integer = 0
                    While i < length
                        If chars(i) = " " Then
                            WordCount = WordCount + 1
                            i = i + 1
                            While chars(i) = " "
                                i = i + 1
                            End While
                        Else
                            i = i + 1
                        End If
                    End While
                    WordCount = WordCount + 1
                    lblWords.Text = "Words: " & WordCount
                Catch
                End Try
                '---------------------------------------------------
             
            End If

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' frmSearch opens modeless through Show, unlike the other dialogs here, so the main window
    ''' stays usable while it is open.
    ''' </summary>
    Private Sub btnFindReplace_Click(sender As System.Object, e As System.EventArgs) Handles btnFindReplace.Click

        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to search text in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)


            Exit Sub
        ElseIf TypeOf TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Searching text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            frmSearch.Show()
        End If
    End Sub

    ''' <summary>
    ''' Browser pages cannot be saved from here; any other page opens frmSave modally.
    ''' </summary>
    Private Sub btnSaveAs_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveAs.Click
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs open to save in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ElseIf TypeOf TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Saving is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf lblTabs.Text > 0 Then
            frmSave.ShowDialog()
        End If

    End Sub

    Private Sub btnLeftAlign_Click(sender As System.Object, e As System.EventArgs)
    End Sub


    ''' <summary>
    ''' Centres the paragraph holding the caret, or the paragraphs the selection covers, in the
    ''' selected box.
    ''' </summary>
    Private Sub btnCenterAlign_Click(sender As System.Object, e As System.EventArgs)
        If lblTabs.Text = 0 Then
            MessageBox.Show("No tabs to change text alignment in.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            CType(TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionAlignment = Windows.Forms.HorizontalAlignment.Center

        End If
    End Sub

    Private Sub btnRightAlign_Click(sender As System.Object, e As System.EventArgs)
    End Sub


End Class
