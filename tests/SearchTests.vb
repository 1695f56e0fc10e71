''' <summary>
''' Checks what each search types into the host windows, read back from each role's record through
''' Typed. The same copied text becomes one cleaned line for the Otzar searches and the catalogue
''' searches. For the advanced search it becomes a list of marked words. Each search reports a
''' message when its window is absent.
''' </summary>
Public Class SearchTests
    ' SendKeys's own signs in the text are typed as written.
    Const copied As String = "תורה, (ומצוות) 2+2%." & vbCrLf & "שו""ת"
    ''' <summary>
    ''' The comma, the final period and the line break are gone. The "+", "%" and quote stay, and
    ''' each reaches the window as a literal character.
    ''' </summary>
    Const cleaned As String = "תורה (ומצוות) 2+2% שו""ת"
    ''' <summary>
    ''' Each cleaned word is wrapped in "#!" and "#", after a leading ": ".
    ''' </summary>
    Const marked As String = ": #!תורה# #!(ומצוות)# #!2+2%# #!שו""ת#"
    ''' <summary>
    ''' The keys the record shows for the advanced-search dialog, ending with Enter, before the
    ''' range is typed.
    ''' </summary>
    Const advancedSearch As String = "{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{TAB}{ENTER}"

    <Fact>
    Sub ALeftClickOnTheIconSearchesOtzarHaChochma()
        WithForm(Sub(form)
                     Hosts("otzar")
                     Copy(copied)
                     ClickIcon(form)
                     ' "+{END}" is Shift+End, recorded from its terminal escape sequence. The text
                     ' is typed once the field is cleared.
                     Assert.Equal("{F3}{DELETE}{HOME}+{END}{BACKSPACE}" & cleaned & "{ENTER}", Typed("otzar"))
                 End Sub)
    End Sub

    <Fact>
    Sub SearchInResponsaProjectTypesTheRangeAndMarkedWordsIntoTheAdvancedSearch()
        WithForm(Sub(form)
                     Hosts("responsa")
                     Copy(copied)
                     form.חפשבפרוייקט.PerformClick()
                     ' Only F4 goes to the ResponsaProject window. It brings up the
                     ' advanced-search dialog, which was opened minimised.
                     Assert.Equal("{F4}", Typed("responsa"))
                     ' "30" is typed when no range was picked; the next test types the chosen item
                     ' there instead.
                     Assert.Equal(advancedSearch & "30" & marked & "{ENTER}", Typed("advanced"))
                 End Sub)
    End Sub

    <Fact>
    Sub ARangeChosenFromTheListSearchesResponsaProjectWithIt()
        WithForm(Sub(form)
                     Hosts("responsa")
                     Copy(copied)
                     form.ToolStripComboBox1.SelectedItem = "משפט"
                     ' Choose opens and closes the list, and the search runs with the selected
                     ' item.
                     Choose(form.ToolStripComboBox1)
                     Assert.Equal(advancedSearch & "משפט" & marked & "{ENTER}", Typed("advanced"))
                 End Sub)
    End Sub

    <Fact>
    Sub TheCatalogueSearchesTypeF2AndF5WithTheText()
        WithForm(Sub(form)
                     Hosts("otzar", "responsa")
                     Copy(copied)
                     form.חפש_בקטלוג_אוצר.PerformClick()
                     ' The two clicks type into different windows, so each record holds one search
                     ' only.
                     form.חפש_בקטלוג_השות.PerformClick()
                     Assert.Equal("{F2}{DELETE}{HOME}+{END}{BACKSPACE}" & cleaned & "{ENTER}", Typed("otzar"))
                     Assert.Equal("{F5}" & cleaned & "{ENTER}", Typed("responsa"))
                 End Sub)
    End Sub

    <Fact>
    Sub WithoutItsProgramEachSearchSaysToStartIt()
        WithForm(Sub(form)
                     Hosts()
                     Copy(copied)
                     ' Each lambda is a distinct delegate, so all five searches are separate keys.
                     For Each search As KeyValuePair(Of Action, String) In New Dictionary(Of Action, String) From {
                             {Sub() ClickIcon(form), "אוצר החכמה"},
                             {Sub() form.חפש_בקטלוג_אוצר.PerformClick(), "אוצר החכמה"},
                             {Sub() form.חפשבפרוייקט.PerformClick(), "פרוייקט השו""ת"},
                             {Sub() Choose(form.ToolStripComboBox1), "פרוייקט השו""ת"},
                             {Sub() form.חפש_בקטלוג_השות.PerformClick(), "פרוייקט השו""ת"}}
                         ' Hosts() closed every window, so each search must find its program
                         ' missing.
                         Assert.Contains("יש להפעיל תחילה את תוכנת " & search.Value, Message(search.Key))
                     Next
                 End Sub)
    End Sub
End Class
