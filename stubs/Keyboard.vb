' Stand-in for My.Computer.Keyboard.SendKeys on this machine, where Mono's only reaches the
' program's own forms and fails on Hebrew. Reads the SendKeys syntax that the form uses and hands
' the typing on to xdotool, into the focused window.

Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly xdotoolKeyboard As New XdotoolKeyboard

        Public Shadows ReadOnly Property Keyboard As XdotoolKeyboard
            Get
                Return xdotoolKeyboard
            End Get
        End Property
    End Class
End Namespace

Public Class XdotoolKeyboard
    Private Shared ReadOnly keyNames As New Dictionary(Of String, String) From {
        {"TAB", "Tab"}, {"ENTER", "Return"}, {"HOME", "Home"}, {"END", "End"},
        {"DELETE", "Delete"}, {"DEL", "Delete"}, {"BACKSPACE", "BackSpace"}, {"BS", "BackSpace"},
        {"F1", "F1"}, {"F2", "F2"}, {"F3", "F3"}, {"F4", "F4"}, {"F5", "F5"}, {"F6", "F6"},
        {"F7", "F7"}, {"F8", "F8"}, {"F9", "F9"}, {"F10", "F10"}, {"F11", "F11"}, {"F12", "F12"}}
    Private Shared ReadOnly modifierNames As New Dictionary(Of Char, String) From {
        {"+"c, "shift+"}, {"^"c, "ctrl+"}, {"%"c, "alt+"}}

    ''' <summary>
    ''' Keys in SendKeys syntax: {NAME} for a named key, + ^ % before a key for Shift, Ctrl and Alt,
    ''' and any other text typed as it is. Each step waits for xdotool, so the keys are sent, in
    ''' order, when it returns, with or without wait.
    ''' </summary>
    Public Sub SendKeys(ByVal keys As String, Optional ByVal wait As Boolean = False)
        Dim text As String = "", modifiers As String = ""
        Dim named As New List(Of String)
        Dim i As Integer = 0
        While i < keys.Length
            Dim literal As String = keys(i), key As String = Nothing
            i += 1
            If modifierNames.ContainsKey(literal) Then
                modifiers &= modifierNames(literal)
                Continue While
            End If
            If literal = "{" Then
                Dim closing As Integer = keys.IndexOf("}"c, i + 1)
                literal = keys.Substring(i, closing - i)
                i = closing + 1
                keyNames.TryGetValue(literal.ToUpperInvariant(), key)
            End If
            If key Is Nothing AndAlso modifiers = "" Then
                text &= literal
            Else
                If text <> "" Then Send(named, text) : text = ""
                named.Add(modifiers & If(key, literal))
                modifiers = ""
            End If
        End While
        Send(named, text)
    End Sub

    Private Shared Sub Send(ByVal named As List(Of String), ByVal text As String)
        If named.Count > 0 Then
            named.Insert(0, "key")
            Xdotool(named.ToArray())
            named.Clear()
        End If
        ' At xdotool's default 12 ms between keys, xterm here drops some Hebrew letters.
        If text <> "" Then Xdotool("type", "--delay", "40", "--", text)
    End Sub
End Class
