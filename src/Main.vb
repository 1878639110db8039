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
            ' The program's path is quoted too, for a folder whose name has spaces.
            Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.CreateSubKey(".dild")
                key.SetValue("", "JunkPad2", Microsoft.Win32.RegistryValueKind.String)
            End Using
            Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.ClassesRoot.CreateSubKey("JunkPad2\shell\open\command")
                key.SetValue("", """" & Application.ExecutablePath & """ ""%l"" ", Microsoft.Win32.RegistryValueKind.String)
            End Using
            MsgBox("This program has been associated with the .dild extension. You may now open a .dild file from Windows Explorer.")
        End If
    End Sub 'Main
End Module
