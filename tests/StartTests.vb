''' <summary>
''' Checks the tray form's start, its two default-target menu items, its instructions message and
''' its exit. WithForm's optional action sets the settings before the form is made. Restarts are
''' simulated by reloading the settings and creating a new form.
''' </summary>
Public Class StartTests

    <Fact>
    Sub StartHidesTheFormShowsTheIconAndRestoresTheSettings()
        WithForm(Sub(form)
                     ' The wait gives the form time to minimise and show its balloon.
                     Pump(1000)
                     Dim h As Integer = חפש_באוצר.FindWindowNullClassName(0, form.Text)
                     ' xprop reports the window manager's state for the window found by caption,
                     ' which shows the form was minimised.
                     Assert.Contains("window state: Iconic", Command("xprop", "-id " & h & " WM_STATE"))
                     Assert.True(form.NotifyIcon1.Visible)
                     ' While the balloon tip is shown, it counts among the open forms as a form
                     ' whose type is named BalloonWindow.
                     Assert.Contains(Application.OpenForms.Cast(Of Form)(), Function(open) open.GetType().Name = "BalloonWindow")
                     Assert.True(form.הפעלה_אוטומטית.Checked)
                     Assert.True(form.פרוייקטהשות_מחדל.Checked)
                     Assert.False(form.אוצרהחכמה_מחדל.Checked)
                     Assert.Equal("F9", form.רשימת_מקשים_חמים.Text)
                 End Sub,
                 Sub()
                     ' These run before Save and before the form is made, so the form starts from
                     ' them rather than from the defaults.
                     Saved.הפעל_לבד = True
                     Saved.מחדלשות = True
                     Saved.מחדלאוצר = False
                     Saved.זכור_מקש_חם = "F9"
                 End Sub)
    End Sub

    <Fact>
    Sub CheckingOneDefaultTargetUnchecksTheOtherAndBothComeBackAfterARestart()
        WithForm(Sub(form)
                     ' WithForm's defaults leave the Otzar item checked.
                     Assert.True(form.אוצרהחכמה_מחדל.Checked)
                     form.פרוייקטהשות_מחדל.PerformClick()
                     Assert.False(form.אוצרהחכמה_מחדל.Checked)
                     ' Closing, reloading and creating a new form stands for a restart that reads
                     ' the saved choice.
                     form.Close()
                     Saved.Reload()
                     Dim restarted As New חפש_באוצר
                     restarted.Show()
                     Assert.True(restarted.פרוייקטהשות_מחדל.Checked)
                     Assert.False(restarted.אוצרהחכמה_מחדל.Checked)
                     restarted.אוצרהחכמה_מחדל.PerformClick()
                     Assert.False(restarted.פרוייקטהשות_מחדל.Checked)
                     ' WithForm cleans up only the form it made, so the second form's icon and
                     ' window are cleaned here the same way.
                     restarted.NotifyIcon1.Visible = False
                     restarted.Dispose()
                 End Sub)
    End Sub

    <Fact>
    Sub InstructionsShowTheirMessage()
        WithForm(Sub(form)
                     ' vbCr is the line break inside the message text.
                     Assert.Equal("בס''ד" & vbCr & "בחר והעתק טסקט בכל מקום, ואח''כ לחץ על האייקון של שרות החיפוש",
                                  Message(Sub() form.הוראותשימוש.PerformClick()))
                 End Sub)
    End Sub

    <Fact>
    Sub ExitHidesTheIconAndSavesTheMenusChoices()
        WithForm(Sub(form)
                     form.פרוייקטהשות_מחדל.PerformClick()
                     form.יציאה.PerformClick()
                     ' The wait lets exit finish hiding the icon and disposing the form.
                     Pump(300)
                     Assert.False(form.NotifyIcon1.Visible)
                     Assert.True(form.IsDisposed)
                     Saved.Reload()
                     ' Reload shows that exit saved the menu choice made just before it.
                     Assert.True(Saved.מחדלשות)
                     Assert.False(Saved.מחדלאוצר)
                 End Sub)
    End Sub
End Class
