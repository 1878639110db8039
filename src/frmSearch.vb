''' <summary>
''' Runs find, find next, replace and replace all on the rich text of the tab selected in frmMain,
''' always using the first control of that tab as a RichTextBox. Each handler first checks lblTabs
''' for zero and for a WebBrowser tab, because the window stays open while tabs change. Find and
''' Replace always search from the start of the text. Find Next resumes from the current selection.
''' Replace All steps through the text with RichTextBox.Find, and the ticked Match Case box sets the
''' comparison for every action.
''' </summary>
Public Class frmSearch
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' This window stays open while tabs are closed or changed, so each button checks the tab.
        If frmMain.lblTabs.Text = 0 OrElse TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Searching text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim strFind As String = txtFind.Text
        ' InStr returns a 1-based position, or 0 when the text is absent, so a nonzero value means
        ' found. Letter case counts only with Match Case ticked.
        Dim intPosition As Integer = InStr(1, CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, strFind, If(chkMatchCase.Checked, CompareMethod.Binary, CompareMethod.Text))

        ' This check is needed because InStr with empty search text returns the start position, 1,
        ' which would otherwise count as a hit.
        If strFind = String.Empty Then
            Exit Sub
        Else
            ' A nonzero Integer counts as True here. Searching "abcdef" for "cd" gives 3, so the
            ' selection starts at 0-based index 2 and is 2 characters long.
            If intPosition Then
                ' Focus is given to the box first so that the selection just made is shown to the
                ' user.
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Focus()
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionStart = intPosition - 1
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionLength = Len(strFind)
            Else
                MessageBox.Show(strFind + " wasn't found in this tab.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub btnReplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReplace.Click
        If frmMain.lblTabs.Text = 0 OrElse TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Searching text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Replace reads txtFind1, the same box Replace All uses, not txtFind. Only the first match
        ' in the text is changed, however often the button is clicked.
        Dim strFind As String = txtFind1.Text
        Dim intPosition As Integer = InStr(1, CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, strFind, If(chkMatchCase.Checked, CompareMethod.Binary, CompareMethod.Text))
        Dim strReplace As String = txtReplace.Text

        If strFind = String.Empty Then
            Exit Sub
        Else
            If intPosition Then
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Focus()
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionStart = intPosition - 1
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionLength = Len(strFind)
                ' Assigning SelectedText swaps the selected match for the replacement and keeps
                ' the surrounding formatting.
                CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectedText = strReplace
                MessageBox.Show(strFind + " was replaced with " + strReplace, "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                MessageBox.Show(strFind + " wasn't found in this tab.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Hiding rather than closing keeps this instance, so the typed search and replacement text
        ' remain when the window is shown again.
        Me.Hide()
    End Sub
    Private Sub btnFindNext_Click(sender As System.Object, e As System.EventArgs) Handles btnFindNext.Click
        If frmMain.lblTabs.Text = 0 OrElse TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Searching text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' SelectionStart is 0-based and InStr is 1-based, so +1 converts and, when something is
        ' selected, another +1 skips the current match. With a match selected at index 4, the
        ' search resumes at InStr position 6; with only the caret at index 0, at position 1.
        Dim intPosition As Integer = CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionStart + 1
        If CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionLength > 0 Then intPosition = intPosition + 1
        Dim comparetype As CompareMethod

        If chkMatchCase.Checked = True Then
            comparetype = CompareMethod.Binary
        Else
            comparetype = CompareMethod.Text
        End If

        ' There is no wrap-around. Once the start is past the last match, InStr returns 0 and the
        ' not-found message appears, even if earlier matches exist.
        intPosition = InStr(intPosition, CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Text, txtFind.Text, comparetype)

        If intPosition = 0 Then
            MessageBox.Show(txtFind.Text + " wasn't found in this tab.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            ' Select takes a 0-based start, so the 1-based InStr result is reduced by one.
            ' ScrollToCaret then brings the match into view.
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Select(intPosition - 1, txtFind.Text.Length)
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).ScrollToCaret()
            frmMain.Focus()
        End If


    End Sub
    Private Sub btnReplaceAll_Click(sender As Object, e As EventArgs) Handles btnReplaceAll.Click
        If frmMain.lblTabs.Text = 0 OrElse TypeOf frmMain.TabControl1.SelectedTab.Controls(0) Is WebBrowser Then
            MessageBox.Show("Searching text is not available.", "JunkPad II", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim intLocation As Integer
        Dim intLength As Integer
        ' Each match in the text is selected and replaced in turn, so the formatting markup is
        ' left alone. The selection is saved here and restored afterwards.
        intLocation = CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionStart
        intLength = CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionLength
        Dim finds As RichTextBoxFinds = If(chkMatchCase.Checked, RichTextBoxFinds.MatchCase, RichTextBoxFinds.None)
        ' Search text that is blank or only spaces yields -1, so the loop never runs. Both the
        ' search and the replacement text are trimmed at every use.
        Dim intFound As Integer = If(Trim(txtFind1.Text) = "", -1, CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Find(Trim(txtFind1.Text), 0, finds))
        While intFound >= 0
            ' Find selects the match on Windows but not under Mono, so it is selected here.
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Select(intFound, Len(Trim(txtFind1.Text)))
            CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectedText = Trim(txtReplace.Text)
            ' The next search starts after the inserted text, so a replacement that contains the
            ' search text is not matched again. Replacing "a" with "aa" at index 0 resumes the
            ' search at index 2.
            intFound = intFound + Len(Trim(txtReplace.Text))
            ' The loop stops once the next start would reach the end of the text, so Find is never
            ' called with a start at or past TextLength.
            If intFound >= CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).TextLength Then Exit While
            intFound = CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).Find(Trim(txtFind1.Text), intFound, finds)
        End While
        ' The saved start and length are restored as numbers. They are not adjusted for any length
        ' change the replacements caused.
        CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionStart = intLocation
        CType(frmMain.TabControl1.SelectedTab.Controls(0), RichTextBox).SelectionLength = intLength
        frmMain.Focus()
    End Sub
End Class
