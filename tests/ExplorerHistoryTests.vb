''' <summary>
''' Checks the Explorer file-name search and the trimming of the history file, both run from the
''' tray form. Hosts sets up the host windows first. The history path is a plain file in the tests'
''' folder, so the test can both seed it and read it back.
''' </summary>
Public Class ExplorerHistoryTests
    ' Without MONO_IOMAP a Windows path is one file of that literal name in the working folder.
    Const history As String = "C:\OTZAR_user_data\FSHistory.TXT"

    <Fact>
    Sub SearchInExplorerTypesTheFileNameCleanedFromACopiedAddress()
        WithForm(Sub(form)
                     ' With no roles, Hosts only installs the opener scripts and closes every
                     ' window. The form then opens the Explorer window itself through its script.
                     Hosts()
                     Copy("file:///D:/a%20b-c%2B(1).pdf")
                     form.חפש_מספר_ספר.PerformClick()
                     ' From "a%20b-c%2B(1).pdf", the "%20" and "-" are dropped, "%2B" stays, and
                     ' the dot before "pdf" becomes a space. F3 is sent ahead of the name.
                     Assert.Equal("{F3}abc%2B(1) pdf", Typed("explorer"))
                 End Sub)
    End Sub

    <Fact>
    Sub TrimmingTheHistoryKeepsItsFirstLinesAndOffersToRestartOtzarHaChochma()
        WithForm(Sub(form)
                     Dim searches As IEnumerable(Of String) = Enumerable.Range(1, 15).Select(Function(n) "חיפוש " & n)
                     ' The limit of 10 against 15 seeded lines means trimming must drop the last
                     ' 5.
                     form.ToolStripComboBox2.Text = "10"
                     Hosts()
                     File.WriteAllLines(history, searches)
                     Assert.Equal("הסטריה ישנה נמחקה בהצלחה ", Message(Sub() form.אישורToolStripMenuItem.PerformClick()))
                     ' Blank lines are ignored, so only the order and count of the kept searches
                     ' are checked.
                     Assert.Equal(searches.Take(10), File.ReadAllLines(history).Where(Function(line) line <> ""))

                     Hosts("otzar")
                     ' pgrep matches the full command line, so this lists the process ids of the
                     ' Otzar window's recorder.
                     Dim before As String = Command("pgrep", "-f ""record otzar""")
                     Assert.Contains("האם לאתחל", Message(Sub() form.אישורToolStripMenuItem.PerformClick(), DialogResult.Yes))
                     Pump(3000)
                     Dim after As String = Command("pgrep", "-f ""record otzar""")
                     Assert.NotEqual("", after)
                     ' No process id appears in both lists, so the recorder running afterward is a
                     ' new process.
                     Assert.Empty(before.Split(vbLf).Where(Function(pid) pid <> "").Intersect(after.Split(vbLf)))
                 End Sub)
    End Sub
End Class
