''' <summary>
''' Starts the main form with no argument, a plain text path or a rich text path on the command
''' line, and checks the first tab's text, name, path label, counts and modified state.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartsWithOneUnnamedTab()
        Run(Sub(main)
                Assert.Equal(1, main.TabControl1.TabCount)
                Assert.Equal("unnamed", main.TabControl1.SelectedTab.Text)
                Assert.Equal("1", main.lblTabs.Text)
                Assert.Equal("JunkPad II - unnamed", main.Text)
                Assert.True(main.comFont.Items.Count > 0)
                Assert.Empty(Dialogs)
            End Sub)
    End Sub

    <Fact>
    Public Sub StartsWithAPlainTextFile()
        ' The 23 characters are 14 on the first line, the line feed and 8 on the second.
        Dim path As String = Temp("start.txt", "one two  three" & vbLf & "four {0}")
        Run(Sub(main)
                Assert.Equal("one two  three" & vbLf & "four {0}", Box(main).Text)
                Assert.Equal(path, main.TabControl1.SelectedTab.Text)
                Assert.Equal(path, main.lblpath.Text)
                Assert.Equal("Characters: 23", main.lblCharCount.Text)
                Assert.Equal("Words: 4", main.lblWords.Text)
                Assert.Equal(5, main.TabControl1.SelectedTab.ImageIndex)
                Assert.False(Box(main).Modified)
            End Sub, path)
    End Sub

    <Fact>
    Public Sub StartsWithARichTextFile()
        ' Rich text markup with the first word bold; the test checks that the markup is parsed
        ' rather than shown, trimming any trailing line feed before comparing.
        Dim path As String = Temp("start.rtf", "{\rtf1\ansi {\b bold} words\par}")
        Run(Sub(main)
                Assert.Equal("bold words", Box(main).Text.TrimEnd(vbLf))
                Box(main).Select(0, 4)
                Assert.True(Box(main).SelectionFont.Bold)
                Assert.Equal(path, main.TabControl1.SelectedTab.Text)
                Assert.Equal("Words: 2", main.lblWords.Text)
            End Sub, path)
    End Sub
End Class
