Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub BindCombo()
        Dim installedFonts As Drawing.Text.InstalledFontCollection
        installedFonts = New Drawing.Text.InstalledFontCollection

        Dim font As FontFamily
        For Each font In installedFonts.Families
            comFont.Items.Add(font.Name)
            ' Setting the selection on every pass lets it take hold once that family name has been
            ' added, and it must match the name exactly.
            comFont.SelectedItem = "Microsoft Sans Serif"
            comFontSize.SelectedItem = "8"
        Next
    End Sub
    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' End terminates the process at once, and no later closing code runs.
        If lblTabs.Text = 0 Then     'If there's no tabs, force close the program
#Disable Warning BC42016 ' Conversion from 'String' to 'Double' implied.
            End
        End If
        Try
            ' Each text tab is asked about in turn, selected first; a web tab has nothing to save.
            For Each page As TabPage In TabControl1.TabPages
                If TypeOf page.Controls(0) Is WebBrowser Then Continue For
                TabControl1.SelectTab(page)
                If CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True Then
                    Dim response As MsgBoxResult
                    response = MsgBox("Save changes to " & TabControl1.SelectedTab.Text & " ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNoCancel, "JunkPad")
                    ' No drops this tab's changes and goes on to the next tab.
                    If response = MsgBoxResult.No Then Continue For         'If you choose no, do nothing
                    If response = MsgBoxResult.Cancel Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    If response = MsgBoxResult.Yes Then
                        If openedfile = "" Then
                            ' Closing is cancelled before the dialog opens, so the form stays open
                            ' after saving.
                            e.Cancel = True
                            frmSave.lblFromSaveBtn.Text = 1                 'Choose which case
                            frmSave.ShowDialog()
                            ' Cleared again, so that a later quick save or save before an open
                            ' does not end the program.
                            frmSave.lblFromSaveBtn.Text = 0
                        Else
                            e.Cancel = True
                            ' Save the file before closing
                            If LCase(openedfile).EndsWith(".dild") Or LCase(openedfile).EndsWith(".rtf") Then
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
                        ' The closing is cancelled, so the other tabs are asked at the next close.
                        Exit Sub
                    End If
                End If
            Next
        Catch ex As Exception
            End
        End Try
    End Sub

    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = True Then
                TabControl1.SelectedTab.ImageIndex = 1   'if changes have been made, change image on tab
            End If
            ' Clearing the text resets Modified, so an emptied tab shows the unchanged image and
            ' is not offered for saving on close.
            If CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Text = "" Then
                CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Modified = False
                TabControl1.SelectedTab.ImageIndex = 0
            End If
            Dim chars As String = CType(TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength   'count characters
            lblCharCount.Text = "Characters: " & chars
            ' A failure while counting words leaves the previous word count shown.
            Try
                chars = CType(TabControl1.SelectedTab.Controls(0), RichTextBox).Text
                Dim WrdCount As Integer
                Dim i As Integer
                Dim length As Integer
                ' LTrim and RTrim strip only spaces, and only spaces count as separators. "one
                ' two three" gives 2 runs plus 1, three words, but tabs and line breaks do not
                ' split words.
                chars = LTrim(chars)
                chars = RTrim(chars)
                length = chars.Length
                i = 0
                WrdCount = 0
                While i < length
                    If chars.Chars(i) = " " Then
                        WrdCount = WrdCount + 1
                        i = i + 1
                        ' RTrim leaves no trailing space, so every run of spaces ends before
                        ' length and this index stays in range.
                        While chars.Chars(i) = " "
                            i = i + 1
                        End While
                    Else
                        i = i + 1
                    End If
                End While
                ' The word count is separators plus one for any non-empty text, and empty text
                ' stays at 0.
                If length > 0 Then WrdCount = WrdCount + 1
                lblWords.Text = "Words: " & WrdCount        'count words
            Catch ex As Exception
            End Try
        Catch ex As Exception 'Catch all errors
        End Try
    End Sub
End Class
