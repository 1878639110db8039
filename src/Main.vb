Module Main
    Public Sub Main()
        If My.Application.CommandLineArgs.Count > 0 Then
            Dim FileContents As String
            ' The first argument is read as a file path and its whole text is shown.
            FileContents = My.Computer.FileSystem.ReadAllText(My.Application.CommandLineArgs(0))
            MsgBox("Hello, " & FileContents & " world!")
        Else
            ' Maps .dild to JunkPad2, whose open command passes the quoted file path, so Explorer
            ' launches this executable with it.
            My.Computer.Registry.ClassesRoot.CreateSubKey(".dild").SetValue("", "JunkPad2", Microsoft.Win32.RegistryValueKind.String)
            My.Computer.Registry.ClassesRoot.CreateSubKey("JunkPad2\shell\open\command").SetValue("", Application.ExecutablePath & " ""%l"" ", Microsoft.Win32.RegistryValueKind.String)
            MsgBox("This program has been associated with the .dild extension. You may now open a .dild file from Windows Explorer.")
        End If
    End Sub 'Main
End Module
