Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on a new thread, so that the program's default forms (My.Forms) are new for each
''' test, and answers the modal dialogs the program opens, in the order a test queues them.
''' </summary>
Friend Module Ui
    <ThreadStatic> Private answers As Queue(Of Action(Of Form))
    <ThreadStatic> Private seen As List(Of String)
    <ThreadStatic> Private handled As List(Of Form)
    <ThreadStatic> Private answerFailure As Exception

    ''' <summary>The texts of the dialogs that were answered so far.</summary>
    Friend ReadOnly Property Dialogs As List(Of String)
        Get
            Return seen
        End Get
    End Property

    Friend ReadOnly Property Forms As Global.JunkPadII.My.MyProject.MyForms
        Get
            Return Global.JunkPadII.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Starts frmMain as the program does, with the given command line, and runs the test.</summary>
    Friend Sub Run(test As Action(Of frmMain), ParamArray args() As String)
        Dim failure As Exception = Nothing
        Dim log As New List(Of String)
        Dim t As New Thread(
            Sub()
                answers = New Queue(Of Action(Of Form))
                seen = log
                handled = New List(Of Form)
                answerFailure = Nothing
                Dim tick As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler tick.Tick, AddressOf Answer
                tick.Start()
                Try
                    GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Global.JunkPadII.My.MyProject.Application, New ReadOnlyCollection(Of String)(args))
                    Dim main As frmMain = Forms.frmMain
                    main.Show()
                    Application.DoEvents()
                    test(main)
                Catch ex As Exception
                    failure = ex
                Finally
                    If answerFailure IsNot Nothing Then failure = answerFailure
                    tick.Stop()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(30000) Then Throw New TimeoutException("The test did not end. Dialogs: " & String.Join(" | ", log))
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Queues the answer to the next modal dialog.</summary>
    Friend Sub Expect(answer As Action(Of Form))
        answers.Enqueue(answer)
    End Sub

    ''' <summary>A message box answered with a button.</summary>
    Friend Sub Reply(result As DialogResult)
        Expect(Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>A file dialog given a file name and accepted.</summary>
    Friend Sub PickFile(path As String)
        Expect(Sub(f)
                   Dim d As Object = Field(f, "owner")
                   CType(Field(d, "fileNameComboBox"), ComboBox).Text = path
                   CType(Field(d, "openSaveButton"), Button).PerformClick()
               End Sub)
    End Sub

    ''' <summary>An InputBox given a text and accepted.</summary>
    Friend Sub Input(text As String)
        Expect(Sub(f)
                   f.Controls.OfType(Of TextBox).Single().Text = text
                   f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
               End Sub)
    End Sub

    ''' <summary>A colour dialog given a colour and closed with a button, OK unless named.</summary>
    Friend Sub PickColour(colour As Drawing.Color, Optional button As String = "okButton")
        Expect(Sub(f)
                   Dim d As Object = Field(f, "owner")
                   CType(Field(d, "selectedColorPanel"), Panel).BackColor = colour
                   CType(Field(d, button), Button).PerformClick()
               End Sub)
    End Sub

    Private Function Field(target As Object, name As String) As Object
        Dim t As Type = target.GetType()
        While t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) Is Nothing
            t = t.BaseType
        End While
        Return t.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    ''' <summary>Pumps messages until the condition holds or the seconds pass.</summary>
    Friend Sub WaitFor(condition As Func(Of Boolean), Optional seconds As Integer = 5)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < until
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    ''' <summary>Raises a mouse event on a toolbar item the way a click with that button does.</summary>
    Friend Sub MouseUp(item As ToolStripItem, button As MouseButtons)
        Raise(item, "OnMouseUp", New MouseEventArgs(button, 1, 0, 0, 0))
    End Sub

    ''' <summary>Raises an event of a control or item through its protected On method.</summary>
    Friend Sub Raise(target As Object, method As String, e As EventArgs)
        Dim t As Type = target.GetType()
        While t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) Is Nothing
            t = t.BaseType
        End While
        t.GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Invoke(target, {e})
    End Sub

    ''' <summary>Types the text into a text box as key messages: a character and a key release for each.</summary>
    Friend Sub Type(box As Control, text As String)
        Dim wndProc As MethodInfo = box.GetType().GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each c As Char In text
            wndProc.Invoke(box, {Message.Create(box.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero)})
            wndProc.Invoke(box, {Message.Create(box.Handle, &H101, New IntPtr(AscW(Char.ToUpper(c))), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>The text box of the selected tab.</summary>
    Friend Function Box(main As frmMain) As RichTextBox
        Return CType(main.TabControl1.SelectedTab.Controls(0), RichTextBox)
    End Function

    ''' <summary>Writes a file of the given text in a new temporary folder and returns its path.</summary>
    Friend Function Temp(name As String, text As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, name), text)
        Return Path.Combine(folder, name)
    End Function

    ''' <summary>A dialog that was closed is answered again when it is shown again.</summary>
    Private Sub Forget(sender As Object, e As EventArgs)
        RemoveHandler CType(sender, Form).VisibleChanged, AddressOf Forget
        handled.Remove(CType(sender, Form))
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not handled.Contains(f))
        If dialog Is Nothing Then Exit Sub
        handled.Add(dialog)
        AddHandler dialog.VisibleChanged, AddressOf Forget
        ' Posted, so that a dialog the answer opens runs outside this tick and is answered too.
        dialog.BeginInvoke(
            Sub()
                ' A form that closed itself while it loaded stays up until the next message under
                ' Mono: it is no dialog to answer.
                If CBool(GetType(Form).GetField("closing", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog)) Then Exit Sub
                Dim text As String = CStr(If(dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(dialog), dialog.Text))
                seen.Add(text)
                Try
                    If answers.Count = 0 Then Throw New InvalidOperationException("Unexpected dialog: " & String.Join(" | ", seen))
                    answers.Dequeue()(dialog)
                Catch ex As Exception
                    If answerFailure Is Nothing Then answerFailure = ex
                    dialog.Hide()
                End Try
            End Sub)
    End Sub
End Module
