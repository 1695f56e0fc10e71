''' <summary>
''' Checks the shortcuts the form writes through the WScript.Shell object. Here each shortcut is
''' saved as a text file of "name=value" lines that can be read back. The tests also check the
''' hotkey setting that is saved alongside.
''' </summary>
Public Class ShortcutTests
    ' Environment.GetFolderPath gives "" for Startup and Programs here, so the shortcuts are the
    ' files "\<name>.lnk" in the working folder.
    Const startupShortcut As String = "\חיפוש מהיר באוצר החכמה.lnk"
    Const hotkeyShortcut As String = "\מקש חם של החיפוש המהיר באוצר החכמה.lnk"

    <Fact>
    Sub StartWithTheComputerMakesAndRemovesTheStartupShortcut()
        WithForm(Sub(form)
                     form.הפעלה_אוטומטית.PerformClick()
                     ' The shortcut's target is the program's exe in Application.StartupPath.
                     Assert.Contains("TargetPath=" & Application.StartupPath & "\חיפוש מהיר באוצר החכמה.exe", File.ReadAllLines(startupShortcut))
                     ' A second click toggles the item off and deletes the file.
                     form.הפעלה_אוטומטית.PerformClick()
                     Assert.False(File.Exists(startupShortcut))
                 End Sub)
    End Sub

    <Fact>
    Sub AHotkeyPickedFromTheListMakesItsShortcutAndIsSaved()
        WithForm(Sub(form)
                     form.רשימת_מקשים_חמים.SelectedItem = "F9"
                     ' Choose closes the list, and the form acts on that close, showing its
                     ' message.
                     Assert.Equal("מקש החם הוא F9", Message(Sub() Choose(form.רשימת_מקשים_חמים)))
                     Assert.Contains("Hotkey=F9", File.ReadAllLines(hotkeyShortcut))
                     ' Reload reads the saved settings again, so the check proves the value was
                     ' saved, not just held in memory.
                     Saved.Reload()
                     Assert.Equal("F9", Saved.זכור_מקש_חם)
                 End Sub)
    End Sub

    <Fact>
    Sub RemovingTheHotkeyDeletesItsShortcut()
        WithForm(Sub(form)
                     ' The file is made directly, so removal is tested without relying on the form
                     ' having made it.
                     File.WriteAllText(hotkeyShortcut, "Hotkey=F9")
                     Assert.Equal("המקש החם הוסר בהצלחה ", Message(Sub() form.הסרמקשחםToolStripMenuItem.PerformClick()))
                     Assert.False(File.Exists(hotkeyShortcut))
                 End Sub)
    End Sub
End Class
