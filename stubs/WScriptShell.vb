' Stand-in for Windows Script Host's shell object, ProgId "WScript.Shell", which this machine
' lacks: there is no COM here, and this runtime's CreateObject makes the class of the program whose
' ProgId fits. Only the members that the form calls; a shortcut is saved as a small text file.

<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell

    ''' <summary>The folder that Environment.GetFolderPath gives for "Startup" or "Programs".</summary>
    Public Function SpecialFolders(ByVal name As String) As String
        Select Case name
            Case "Startup"
                Return Environment.GetFolderPath(Environment.SpecialFolder.Startup)
            Case "Programs"
                Return Environment.GetFolderPath(Environment.SpecialFolder.Programs)
        End Select
        Return ""
    End Function

    ''' <summary>Each %NAME% replaced from the environment.</summary>
    Public Function ExpandEnvironmentStrings(ByVal text As String) As String
        Return Environment.ExpandEnvironmentVariables(text)
    End Function

    Public Function CreateShortcut(ByVal path As String) As WshShortcut
        Return New WshShortcut(path)
    End Function
End Class

Public Class WshShortcut
    Private ReadOnly path As String
    Public TargetPath, WorkingDirectory, Hotkey, IconLocation As String
    Public WindowStyle As Integer

    Friend Sub New(ByVal path As String)
        Me.path = path
    End Sub

    Public Sub Save()
        IO.File.WriteAllLines(path, {"TargetPath=" & TargetPath, "WorkingDirectory=" & WorkingDirectory,
                                     "WindowStyle=" & WindowStyle, "Hotkey=" & Hotkey, "IconLocation=" & IconLocation})
    End Sub
End Class
