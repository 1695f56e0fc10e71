' Plain stand-ins for the host programs that the searches type into: Otzar HaChochma, ResponsaProject
' with its advanced-search dialog, and Windows Explorer. Each is an xterm (Mono forms can't take
' Hebrew keys here) that runs this program, which shows what is typed into it and appends it to
' <role>.txt in the working folder, with keys written as SendKeys names ({F3}, {ENTER}, ...).
'
' Hosts.exe                 in the program's working folder: puts a script that opens the Explorer
'                           window where Process1 starts C:\Windows\explorer.exe, and one that opens
'                           the Otzar window where Shell finds C:\OTZAR\OTZAR.exe, then opens the
'                           Otzar and ResponsaProject windows.
' Hosts.exe ROLE            opens the window of one role: otzar, responsa, advanced or explorer.
' Hosts.exe record ROLE     what runs in that window.
Module Hosts
    Private ReadOnly exe As String = Reflection.Assembly.GetExecutingAssembly().Location
    Private ReadOnly captions As New Dictionary(Of String, String) From {
        {"otzar", "אוצר החכמה"}, {"responsa", "פרוייקט השו""ת"}, {"advanced", "חיפוש מתקדם"}, {"explorer", "סייר Windows"}}
    Private ReadOnly keyNames As New Dictionary(Of String, String) From {
        {ChrW(27) & "OQ", "{F2}"}, {ChrW(27) & "OR", "{F3}"}, {ChrW(27) & "OS", "{F4}"}, {ChrW(27) & "[15~", "{F5}"},
        {ChrW(27) & "[3~", "{DELETE}"}, {ChrW(27) & "[H", "{HOME}"}, {ChrW(27) & "[F", "{END}"}, {ChrW(27) & "[1;2F", "+{END}"},
        {vbTab, "{TAB}"}, {vbCr, "{ENTER}"}, {ChrW(127), "{BACKSPACE}"}, {ChrW(8), "{BACKSPACE}"}}

    Sub Main(ByVal args() As String)
        If args.Length = 2 Then
            Record(args(1))
        ElseIf args.Length = 1 Then
            Window(args(0))
        Else
            Directory.CreateDirectory("/Windows")
            Directory.CreateDirectory("C:/OTZAR")
            Opener("/Windows/explorer.exe", "explorer")
            Opener("C:\OTZAR\OTZAR.exe", "otzar")
            Opener("C:/OTZAR/OTZAR.exe", "otzar")
            Window("otzar")
            Window("responsa")
        End If
    End Sub

    ''' <summary>Writes an executable script at path that opens the window of the role.</summary>
    Sub Opener(ByVal path As String, ByVal role As String)
        File.WriteAllText(path, "#!/bin/sh" & vbLf & "exec mono '" & exe & "' " & role & vbLf)
        Process.Start("chmod", "+x '" & path & "'").WaitForExit()
    End Sub

    ''' <summary>
    ''' Opens an xterm captioned for the role. ResponsaProject's has its class too and comes with
    ''' its advanced-search dialog, minimised, which the search finds after F4 and shows.
    ''' </summary>
    Sub Window(ByVal role As String)
        If role = "responsa" Then Window("advanced")
        Dim arguments As String = If(role = "responsa", "-class ResponsaProject ", "") & If(role = "advanced", "-iconic ", "") &
            "-u8 -fa Monospace -fs 14 -geometry 60x10 -T '" & captions(role) & "' -e mono '" & exe & "' record " & role
        Dim start As New ProcessStartInfo("xterm", arguments) With {.UseShellExecute = False}
        start.EnvironmentVariables("LANG") = "C.UTF-8"
        Process.Start(start)
    End Sub

    ''' <summary>
    ''' Reads the terminal's keys as they come, shows them and appends them to ROLE.txt.
    ''' </summary>
    Sub Record(ByVal role As String)
        Process.Start(New ProcessStartInfo("stty", "raw -echo") With {.UseShellExecute = False}).WaitForExit()
        Dim input As Stream = Console.OpenStandardInput(), output As Stream = Console.OpenStandardOutput()
        Dim decoder As Text.Decoder = Text.Encoding.UTF8.GetDecoder()
        Dim bytes(1023) As Byte, chars(1023) As Char
        Do
            Dim count As Integer = input.Read(bytes, 0, bytes.Length)
            If count <= 0 Then Exit Do
            Dim typed As String = New String(chars, 0, decoder.GetChars(bytes, 0, count, chars, 0))
            Dim shown As String = ""
            While typed <> ""
                Dim length As Integer = 1
                If typed.StartsWith(ChrW(27) & "O") Then length = 3
                If typed.StartsWith(ChrW(27) & "[") Then
                    length = 2
                    While length < typed.Length AndAlso (typed(length) < "@"c OrElse typed(length) > "~"c)
                        length += 1
                    End While
                    length += 1
                End If
                Dim key As String = Left(typed, length)
                typed = Mid(typed, length + 1)
                If keyNames.ContainsKey(key) Then key = keyNames(key)
                shown &= key
            End While
            File.AppendAllText(role & ".txt", shown)
            Dim screen As Byte() = Text.Encoding.UTF8.GetBytes(Replace(shown, "{ENTER}", "{ENTER}" & vbCrLf))
            output.Write(screen, 0, screen.Length)
            output.Flush()
        Loop
    End Sub
End Module
