' Stand-in for Visual Basic's AppActivate on this machine, where the runtime's only reaches the
' program's own forms. Finds the window by caption through the form's FindWindow and hands the
' activation on to xdotool.

Public Module AppActivateStandIn

    ''' <summary>Activates the window with that caption; ArgumentException when there is none.</summary>
    Public Sub AppActivate(ByVal Title As String)
        Dim h As Integer = חפש_באוצר.FindWindowNullClassName(0, Title)
        If h = 0 Then Throw New ArgumentException("Process '" & Title & "' was not found.")
        Xdotool("windowactivate", "--sync", h)
    End Sub

    ''' <summary>Runs xdotool with these arguments and returns when it has done.</summary>
    Friend Sub Xdotool(ByVal ParamArray arguments() As String)
        Dim quoted As String = ""
        For Each argument As String In arguments
            quoted &= " '" & Replace(argument, "'", "'\''") & "'"
        Next
        Using xdotool As Process = Process.Start(New ProcessStartInfo("xdotool", quoted) With {.UseShellExecute = False})
            xdotool.WaitForExit()
        End Using
    End Sub
End Module
