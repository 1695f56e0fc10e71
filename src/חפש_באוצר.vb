' Runs a tray-icon helper that takes the clipboard text, cleans it, and types it as a search into
' one of two external programs by raising their windows and sending keystrokes. Windows are
' located with FindWindow, shown with ShowWindow, focused with AppActivate and fed input through
' SendKeys, with the shared timer pause between steps to give each window time to respond. Two
' mutually exclusive menu checkboxes choose which program a tray left-click targets, and they
' persist through My.Settings between Load and FormClosing together with the chosen hotkey. Other
' menu items trim a search-history file and create or delete shortcuts through the WScript.Shell
' COM object.
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Text
Imports System.IO
Imports System.Threading


Public Class חפש_באוצר

    ''' <summary>
    ''' One shared timer drives every pause in the form. Its tick flips exitFlag and stops it, and
    ''' each caller resets the flag after the pause.
    ''' </summary>
    Private Shared WithEvents myTimer As New System.Windows.Forms.Timer()
    ''' <summary>
    ''' Set to True only by the timer tick; each pause needs it False on entry, which is why every
    ''' caller sets it back to False right after the pause.
    ''' </summary>
    Private Shared exitFlag As Boolean = False
    ''' <summary>
    ''' Hold the Start-menu folder path and the COM shortcut object from the last hotkey change;
    ''' they are assigned only in the hotkey drop-down handler.
    ''' </summary>
    Private תיקית_הקיצור_דרך As Object
    Private קיצור_דרך_שלי As Object


    <DllImport("user32.dll", CharSet:=CharSet.Ansi, ExactSpelling:=True, SetLastError:=True)>
    Public Shared Function ShowWindow(ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer
    End Function
    Private Declare Function GetWindowText Lib "user32" Alias "GetWindowTextA" (ByVal hwnd As Long, ByVal lpString As String, ByVal cch As Long) As Long
    Private Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWnd1 As Long, ByVal hWnd2 As Long, ByVal lpsz1 As String, ByVal lpsz2 As String) As Long
    ' FindWindow returns the window handle for which the window name 
    ' is complete and case wise (can also be found by using Spy++)

    <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function FindWindowNullClassName(ByVal lpClassName As Integer, ByVal lpWindowName As String) As Integer
    End Function

    ''' <summary>
    ''' The reverse of the declaration above: 0 for the caption, so only the window class name is
    ''' matched.
    ''' </summary>
    <DllImport("user32.dll", EntryPoint:="FindWindow", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Shared Function FindWindowNullWindowCaption(ByVal lpClassName As String, ByVal lpWindowName As Integer) As Integer
    End Function
    ''' <summary>
    ''' Spins on DoEvents until the 300 ms tick sets the flag, so the UI keeps processing messages
    ''' while the external window catches up; two calls in a row give about 600 ms.
    ''' </summary>
    Public Shared Sub השהה()
        myTimer.Interval = 300
        myTimer.Start()
        While (exitFlag = False)
            System.Windows.Forms.Application.DoEvents()
        End While
    End Sub
    Private Shared Sub TimerEventProcessor(ByVal myObject As Object, ByVal myEventArgs As EventArgs) _
                    Handles myTimer.Tick
        ' Toggling rather than assigning True means the flag only comes out True if it was False
        ' when the timer started.
        exitFlag = Not exitFlag
        myTimer.Stop()
    End Sub

    ''' <summary>The text with + ^ % ~ ( ) { } [ ] in braces, so SendKeys types them as written.</summary>
    Private Shared Function כלשונו(ByVal טקסט As String) As String
        ' For example "(x)+1" becomes "{(}x{)}{+}1".
        Return RegularExpressions.Regex.Replace(טקסט, "[+^%~(){}[\]]", "{$0}")
    End Function


    Private Sub הוראותשימושToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles הוראותשימוש.Click
        MsgBox("בס''ד" & Chr(13) & "בחר והעתק טסקט בכל מקום, ואח''כ לחץ על האייקון של שרות החיפוש", vbInformation + vbSystemModal + vbMsgBoxRight, " הוראות שימוש  ")
    End Sub

    Private Sub יציאהToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles יציאה.Click
        NotifyIcon1.Visible = False
        Me.Close()
    End Sub

    Private Sub חפש_באוצר_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.הפעל_לבד = הפעלה_אוטומטית.Checked
        My.Settings.מחדלשות = פרוייקטהשות_מחדל.Checked
        My.Settings.מחדלאוצר = אוצרהחכמה_מחדל.Checked
        My.Settings.Save()
    End Sub

    Private Sub חפש_באוצר_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Reads back the values that FormClosing saved, so the menu checks and hotkey text survive
        ' restarts.
        Me.Hide()
        הפעלה_אוטומטית.Checked = My.Settings.הפעל_לבד
        רשימת_מקשים_חמים.Text = My.Settings.זכור_מקש_חם
        אוצרהחכמה_מחדל.Checked = My.Settings.מחדלאוצר
        פרוייקטהשות_מחדל.Checked = My.Settings.מחדלשות

        ' This line removes the application from the taskbar
        ShowInTaskbar = False

        Dim h As Integer
        h = FindWindowNullClassName(0, "חיפוש מהיר באוצר החכמה")
        ' ShowWindow command 6 minimizes the helper's own window, found by its caption, so only
        ' the tray icon remains.
        ShowWindow(h, 6)


        NotifyIcon1.Visible = True
        NotifyIcon1.ShowBalloonTip(10000)

        ' Both combo boxes start at 30: one is the prefix number in the advanced-search query, the
        ' other the number of history lines kept.
        ToolStripComboBox2.Text = 30
        ToolStripComboBox1.Text = 30


    End Sub

    Private Sub אודות_Click(sender As Object, e As EventArgs) Handles אודות.Click
        Form2.ShowDialog()
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick


        ' When neither default is checked this test fails and a left click goes to the advanced
        ' search in the else branch below.
        If אוצרהחכמה_מחדל.Checked Then

            Dim h As Integer

            h = FindWindowNullClassName(0, "חיפוש מהיר באוצר החכמה")
            ' Command 7 minimizes the helper's window without activating it, so focus can move to
            ' the target program.
            ShowWindow(h, 7)

            If e.Button = MouseButtons.Left Then

                Dim S As String
                ' Only the first 50 characters are used; line breaks and tabs become spaces and =
                ' , ? . are dropped.
                S = Mid(My.Computer.Clipboard.GetText, 1, 50)
                S = Replace(S, Chr(13), " ")
                S = Replace(S, Chr(10), " ")
                S = Replace(S, Chr(9), " ")
                S = Replace(S, "=", "")
                S = Replace(S, ",", "")
                S = Replace(S, "?", "")
                S = Replace(S, ".", "")

                ' Two halving passes fold runs of up to four spaces into one; a run of five spaces
                ' ends as two.
                S = Replace(S, "  ", " ")
                S = Replace(S, "  ", " ")

                h = FindWindowNullClassName(0, "אוצר החכמה")
                ' Command 3 maximizes the target window before the check; the keystrokes are sent
                ' only when a window was found.
                ShowWindow(h, 3)
                If h > 0 Then

                    השהה()
                    exitFlag = False

                    AppActivate("אוצר החכמה")
                    השהה()
                    exitFlag = False


                    Try
                        ' F3 comes first, then Home, Shift+End and Backspace select and erase
                        ' whatever text was there, so the cleaned clipboard text replaces it
                        ' before Enter runs the search.
                        My.Computer.Keyboard.SendKeys("{F3}{DELETE}{HOME}+{END}{BACKSPACE}" & כלשונו(S) & "{ENTER}", True)
                    Catch ex As Exception
                        MsgBox("אם החיפוש לא מתבצע הפעל את אוצר החכמה מחדש ונסה שוב")
                    End Try

                Else
                    MsgBox("בס''ד" & Chr(13) & "יש להפעיל תחילה את תוכנת אוצר החכמה ואח''כ ללחוץ על האייקון", vbInformation + vbSystemModal + vbMsgBoxRight, "החיפוש לא יכול להיתבצע משום ש...  ")
                End If

            End If

        Else

            If e.Button = MouseButtons.Left Then
                חפשבפרוייקט_Click()
            End If

        End If

    End Sub

    Private Sub חפשבפרוייקט_Click() Handles חפשבפרוייקט.Click
        Dim h As Integer
        Dim S2, S3 As String
        If ToolStripComboBox1.Text = "" Then ToolStripComboBox1.Text = "30"
        S3 = ToolStripComboBox1.Text
        ' The clipboard is cleaned as in the tray handler, but eight halving passes fold any run
        ' of spaces that fits in 50 characters down to one.
        S2 = Mid(My.Computer.Clipboard.GetText, 1, 50)
        S2 = Replace(S2, Chr(10), " ")
        S2 = Replace(S2, Chr(13), " ")
        S2 = Replace(S2, Chr(9), " ")
        S2 = Replace(S2, "=", "")
        S2 = Replace(S2, ",", "")
        S2 = Replace(S2, "?", "")
        S2 = Replace(S2, ".", "")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        ' Each word gets wrapped as #!word#: for clipboard "abc def" and count 30 the steps give
        ' "abc# #!def", then "30: #!abc# #!def" and finally "30: #!abc# #!def#".
        S2 = Replace(S2, " ", "# #!")
        S2 = Replace(S2, "##!", "")
        S2 = Replace(S2, "##", "")
        ' These removals drop markers left around an empty word; a leading space turns "30: #!#
        ' #!abc#" into "30:  #!abc#" after the second round.
        S2 = Replace(S2, "#!#", "")
        S2 = S3 & ": #!" & S2
        S2 = S2 & "#"
        S2 = Replace(S2, "##!", "")
        S2 = Replace(S2, "##", "")
        S2 = Replace(S2, "#!#", "")

        ' This window is found by class name, so its caption does not need to match.
        h = FindWindowNullWindowCaption("ResponsaProject", 0)
        ShowWindow(h, 3)
        If h > 0 Then

            השהה()
            exitFlag = False
            AppActivate("פרוייקט השו""ת")
            השהה()
            exitFlag = False
            My.Computer.Keyboard.SendKeys("{F4}", True)

            h = FindWindowNullClassName(0, "חיפוש מתקדם")
            ' Command 10 shows the dialog opened by F4 in its default state; it is then focused so
            ' the keystrokes go to it.
            ShowWindow(h, 10)
            AppActivate("חיפוש מתקדם")

            ' Sixteen Tabs and Enter move through the dialog's tab order to the field the query
            ' goes into; a change in that order would send the text elsewhere.
            My.Computer.Keyboard.SendKeys("{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}", True)

            My.Computer.Keyboard.SendKeys("{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{ENTER}", True)

            My.Computer.Keyboard.SendKeys(כלשונו(S2), True)
            My.Computer.Keyboard.SendKeys("{ENTER}", True)

            ' Command 0 hides the dialog whose handle was found above after the query is
            ' submitted.
            ShowWindow(h, 0)


        Else
            MsgBox("בס''ד" & Chr(13) & "יש להפעיל תחילה את תוכנת פרוייקט השו""ת ואח''כ ללחוץ על האייקון", vbInformation + vbSystemModal + vbMsgBoxRight, "החיפוש לא יכול להיתבצע משום ש...  ")
        End If
    End Sub

    Private Sub גימטריה_Click(sender As Object, e As EventArgs) Handles גימטריה.Click

        Form1.ShowDialog()

    End Sub

    Private Sub ToolStripComboBox1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ToolStripComboBox1.DragEnter

    End Sub

    ''' <summary>
    ''' Repeats the advanced search with the newly picked count, with pauses around the final Enter;
    ''' unlike the menu handler it does not default an empty count to 30, so the prefix would be
    ''' just ": ".
    ''' </summary>
    Private Sub ToolStripComboBox1_DropDownClosed(sender As Object, e As EventArgs) Handles ToolStripComboBox1.DropDownClosed

        Dim S2, S3 As String
        Dim h As Integer
        S3 = ToolStripComboBox1.Text
        S2 = Mid(My.Computer.Clipboard.GetText, 1, 50)
        S2 = Replace(S2, Chr(10), " ")
        S2 = Replace(S2, Chr(13), " ")
        S2 = Replace(S2, Chr(9), " ")
        S2 = Replace(S2, "=", "")
        S2 = Replace(S2, ",", "")
        S2 = Replace(S2, "?", "")
        S2 = Replace(S2, ".", "")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, "  ", " ")
        S2 = Replace(S2, " ", "# #!")
        S2 = Replace(S2, "##!", "")
        S2 = Replace(S2, "##", "")
        S2 = Replace(S2, "#!#", "")
        S2 = S3 & ": #!" & S2
        S2 = S2 & "#"
        S2 = Replace(S2, "##!", "")
        S2 = Replace(S2, "##", "")
        S2 = Replace(S2, "#!#", "")

        h = FindWindowNullWindowCaption("ResponsaProject", 0)
        ShowWindow(h, 3)
        If h > 0 Then

            השהה()
            exitFlag = False

            AppActivate("פרוייקט השו""ת")
            השהה()
            exitFlag = False
            My.Computer.Keyboard.SendKeys("{F4}", True)

            h = FindWindowNullClassName(0, "חיפוש מתקדם")
            ShowWindow(h, 10)
            AppActivate("חיפוש מתקדם")
            My.Computer.Keyboard.SendKeys("{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}", True)
            My.Computer.Keyboard.SendKeys("{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{ENTER}", True)
            My.Computer.Keyboard.SendKeys(כלשונו(S2), True)
            השהה()
            exitFlag = False
            My.Computer.Keyboard.SendKeys("{ENTER}", True)
            השהה()
            exitFlag = False

            ShowWindow(h, 0)

        Else
            MsgBox("בס''ד" & Chr(13) & "יש להפעיל תחילה את תוכנת פרוייקט השו""ת ואח''כ ללחוץ על ""חפש בשו""ת""", vbInformation + vbSystemModal + vbMsgBoxRight, "החיפוש לא יכול להיתבצע משום ש...  ")
        End If

    End Sub
    Private Sub אישורToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles אישורToolStripMenuItem.Click
        Dim i As String = 0
        Dim S2 As String = ""
        Dim s As String

        ' Keeps only the first N lines of the history file, N taken from the second combo box, and
        ' rewrites the file with them.
        FileOpen(1, "C:\OTZAR_user_data\FSHistory.TXT", OpenMode.Input)

        Do While Not EOF(1)
            ' Each line is prefixed with CRLF, so the result starts with a line break and N lines
            ' are counted including empty ones.
            s = Chr(13) & Chr(10) & LineInput(1)
            S2 = S2 + s
            i = i + 1
            ' The String counter is compared with the combo text after VB conversion; with "30"
            ' the loop stops after the thirtieth line or at end of file.
            If i = ToolStripComboBox2.Text Then Exit Do
        Loop

        FileClose(1)

        ' Drops an empty line between entries: lines "a", "", "b" give CRLF a CRLF CRLF b, which
        ' becomes CRLF a CRLF b.
        S2 = Replace(S2, Chr(13) & Chr(10) & Chr(13) & Chr(10), Chr(13) & Chr(10))

        ' Encoding.Default writes in the system ANSI code page, overwriting the whole file.
        My.Computer.FileSystem.WriteAllText("C:\OTZAR_user_data\FSHistory.TXT", S2, False, System.Text.Encoding.Default)

        ' When the target program is running, the user may restart it: the window is raised,
        ' closed with Alt+F4, and the executable launched again minimized with focus.
        Dim h As Integer = FindWindowNullClassName(0, "אוצר החכמה")
        If h = 0 Then
            MsgBox("הסטריה ישנה נמחקה בהצלחה ", vbMsgBoxRight, "שים לב")
        Else
            If MsgBox("הסטריה ישנה נמחקה בהצלחה " & Chr(13) & " כדי שהשינוים ישמרו יש להפעיל מחדש את תוכנת אוצר החכמה לפני שתעשה חיפוש נוסף" + Chr(13) + "האם לאתחל את אוצר חכמה כעת?", vbYesNo + vbMsgBoxRight, "שים לב") = MsgBoxResult.Yes Then
                ShowWindow(h, 3)
                השהה()
                exitFlag = False

                AppActivate("אוצר החכמה")
                השהה()
                exitFlag = False

                My.Computer.Keyboard.SendKeys("%{F4}")
                Shell("C:\OTZAR\OTZAR.exe", AppWinStyle.MinimizedFocus)
            End If
        End If

    End Sub

    Private Sub ToolStripComboBox2_Click(sender As Object, e As EventArgs) Handles ToolStripComboBox2.Click

    End Sub

    ''' <summary>
    ''' Same clipboard cleanup and window steps as the tray handler, but F2 is sent instead of F3,
    ''' the mouse button is not checked and SendKeys errors are not caught.
    ''' </summary>
    Private Sub חפש_בקטלוג_אוצר_Click(sender As Object, e As EventArgs) Handles חפש_בקטלוג_אוצר.Click

        Dim h As Integer
        h = FindWindowNullClassName(0, "חיפוש מהיר באוצר החכמה")
        ShowWindow(h, 7)

        Dim S As String
        S = Mid(My.Computer.Clipboard.GetText, 1, 50)
        S = Replace(S, Chr(13), " ")
        S = Replace(S, Chr(10), " ")
        S = Replace(S, Chr(9), " ")
        S = Replace(S, "=", "")
        S = Replace(S, ",", "")
        S = Replace(S, "?", "")
        S = Replace(S, ".", "")

        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")

        h = FindWindowNullClassName(0, "אוצר החכמה")
        ShowWindow(h, 3)
        If h > 0 Then

            השהה()
            exitFlag = False

            AppActivate("אוצר החכמה")
            השהה()
            exitFlag = False

            My.Computer.Keyboard.SendKeys("{F2}{DELETE}{HOME}+{END}{BACKSPACE}" & כלשונו(S) & "{ENTER}", True)

        Else
            MsgBox("בס''ד" & Chr(13) & "יש להפעיל תחילה את תוכנת אוצר החכמה ואח''כ ללחוץ על ""חפש בקטלוג""", vbInformation + vbSystemModal + vbMsgBoxRight, "החיפוש לא יכול להיתבצע משום ש...  ")
        End If


    End Sub

    ''' <summary>
    ''' Types the cleaned text after F5 with no count prefix or word markers, pausing before Enter.
    ''' </summary>
    Private Sub חפש_בקטלוג_השות_Click(sender As Object, e As EventArgs) Handles חפש_בקטלוג_השות.Click

        Dim S As String
        S = Mid(My.Computer.Clipboard.GetText, 1, 50)
        S = Replace(S, Chr(10), " ")
        S = Replace(S, Chr(13), " ")
        S = Replace(S, Chr(9), " ")
        S = Replace(S, "=", "")
        S = Replace(S, ",", "")
        S = Replace(S, "?", "")
        S = Replace(S, ".", "")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")
        S = Replace(S, "  ", " ")

        Dim h As Integer

        h = FindWindowNullWindowCaption("ResponsaProject", 0)
        ShowWindow(h, 3)
        If h > 0 Then

            השהה()
            exitFlag = False
            AppActivate("פרוייקט השו""ת")
            השהה()
            exitFlag = False
            My.Computer.Keyboard.SendKeys("{F5}", True)

            My.Computer.Keyboard.SendKeys(כלשונו(S), True)
            השהה()
            exitFlag = False
            My.Computer.Keyboard.SendKeys("{ENTER}", True)

        Else
            MsgBox("בס''ד" & Chr(13) & "יש להפעיל תחילה את תוכנת פרוייקט השו""ת ואח''כ ללחוץ על  ""חפש בקטלוג שו""ת""", vbInformation + vbSystemModal + vbMsgBoxRight, "החיפוש לא יכול להיתבצע משום ש...  ")
        End If


    End Sub

    Private Sub חפש_מספר_ספר_Click(sender As Object, e As EventArgs) Handles חפש_מספר_ספר.Click

        Dim txt = My.Computer.Clipboard.GetText

        txt = Replace(txt, "file:///D:/", "")
        txt = Replace(txt, "×", "")
        txt = Replace(txt, "§", "")

        txt = Replace(txt, "™", "")
        txt = Replace(txt, "¦", "")

        txt = Replace(txt, "•", "")
        txt = Replace(txt, "/", "")
        txt = Replace(txt, "%20", "")
        txt = Replace(txt, ".lnk", "")
        txt = Replace(txt, "š", "")
        txt = Replace(txt, "-", "")
        txt = Replace(txt, """", "")
        txt = Replace(txt, "¨", "")

        ' ".pdf" keeps its extension as a separate word, unlike ".lnk" which is removed.
        txt = Replace(txt, ".pdf", " pdf")

        ' Process1 is a form component whose start settings are set elsewhere; the two pauses give
        ' it about 600 ms before F3 and the text are typed into whatever window has focus.
        Process1.Start()
        השהה()
        exitFlag = False
        השהה()
        exitFlag = False
        My.Computer.Keyboard.SendKeys("{F3}", True)
        My.Computer.Keyboard.SendKeys(כלשונו(txt), True)
    End Sub


    Private Sub מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles מחקוהשארכךחיפושיםאחרוניםToolStripMenuItem.Click




    End Sub

    Private Sub דגשדשToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub הפעלה_אוטומטית_Click(sender As Object, e As EventArgs) Handles הפעלה_אוטומטית.Click

        ' The Checked state drives the choice: checked creates a shortcut in the Startup folder,
        ' unchecked deletes it if present.
        Dim WshShell = CreateObject("WScript.Shell")

        ' Creating shortcuts:
        ' -------------------
        'Just define a workingdirectory, a target, and a arguments only if you need to.

        Dim MyStartup = WshShell.SpecialFolders("Startup")
        Dim MyShortcut

        If הפעלה_אוטומטית.Checked Then
            ' Creating a new shortcut 
            MyShortcut = WshShell.CreateShortcut(MyStartup & "\חיפוש מהיר באוצר החכמה.lnk")
            ' Set the shortcut target - WScript.Shell ExpandEnvironmentStrings
            MyShortcut.TargetPath = WshShell.ExpandEnvironmentStrings(Application.StartupPath & "\חיפוש מהיר באוצר החכמה.exe")
            ' Set the shortcut working directory - WScript.Shell ExpandEnvironmentStrings  
            MyShortcut.WorkingDirectory = WshShell.ExpandEnvironmentStrings(Application.StartupPath)
            MyShortcut.WindowStyle = 4 '[[WindowStyle]] ( 1 - Default, 3 - Maximazed, 7 - Minimized )
            ' The startup shortcut always gets F10 as its hotkey and the icon file from the
            ' application folder.
            MyShortcut.Hotkey = "F10"
            MyShortcut.IconLocation = Application.StartupPath & "\SEARCH_O.ico"
            MyShortcut.Save()
        Else
            If File.Exists(MyStartup & "\חיפוש מהיר באוצר החכמה.lnk") Then File.Delete(MyStartup & "\חיפוש מהיר באוצר החכמה.lnk")
        End If

    End Sub

    ''' <summary>
    ''' Overwrites the same Programs-folder shortcut each time, pointing at a second executable in
    ''' the application folder with the chosen text as its hotkey, and saves the text so Load can
    ''' show it again.
    ''' </summary>
    Private Sub רשימת_מקשים_חמים_DropDownClosed(sender As Object, e As EventArgs) Handles רשימת_מקשים_חמים.DropDownClosed

        Dim S As String = רשימת_מקשים_חמים.Text
        Dim WshShell = CreateObject("WScript.Shell")

        ' Creating shortcuts:
        ' -------------------
        'Just define a workingdirectory, a target, and a arguments only if you need to.

        תיקית_הקיצור_דרך = WshShell.SpecialFolders("Programs")

        ' Creating a new shortcut 
        קיצור_דרך_שלי = WshShell.CreateShortcut(תיקית_הקיצור_דרך & "\מקש חם של החיפוש המהיר באוצר החכמה.lnk")
        ' Set the shortcut target - WScript.Shell ExpandEnvironmentStrings
        קיצור_דרך_שלי.TargetPath = WshShell.ExpandEnvironmentStrings(Application.StartupPath & "\עוזר חיפוש מהיר.exe")
        ' Set the shortcut working directory - WScript.Shell ExpandEnvironmentStrings  
        קיצור_דרך_שלי.WorkingDirectory = WshShell.ExpandEnvironmentStrings(Application.StartupPath)
        קיצור_דרך_שלי.WindowStyle = 4 '[[WindowStyle]] ( 1 - Default, 3 - Maximazed, 7 - Minimized )
        קיצור_דרך_שלי.Hotkey = S
        קיצור_דרך_שלי.Save()
        My.Settings.זכור_מקש_חם = S
        My.Settings.Save()

        MsgBox("מקש החם הוא " & S)
    End Sub

    Private Sub הסרמקשחםToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles הסרמקשחםToolStripMenuItem.Click


        ' The path must name the same file created in the hotkey handler; nothing is shown when no
        ' shortcut exists.
        If File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Programs) & "\מקש חם של החיפוש המהיר באוצר החכמה.lnk") Then
            File.Delete(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Programs) & "\מקש חם של החיפוש המהיר באוצר החכמה.lnk")
            MsgBox("המקש החם הוסר בהצלחה ")
        End If
    End Sub

    Private Sub מקש_חם_Click(sender As Object, e As EventArgs) Handles מקש_חם.Click

    End Sub

    ''' <summary>
    ''' This handler and the next keep the two defaults mutually exclusive, though both may be
    ''' unchecked at once.
    ''' </summary>
    Private Sub פרוייקטהשות_מחדל_Click(sender As Object, e As EventArgs) Handles פרוייקטהשות_מחדל.Click
        If פרוייקטהשות_מחדל.Checked Then אוצרהחכמה_מחדל.Checked = False
    End Sub

    Private Sub אוצרהחכמה_מחדל_Click(sender As Object, e As EventArgs) Handles אוצרהחכמה_מחדל.Click
        If אוצרהחכמה_מחדל.Checked Then פרוייקטהשות_מחדל.Checked = False
    End Sub
End Class
