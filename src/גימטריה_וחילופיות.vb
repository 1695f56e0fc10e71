' Prepares Hebrew text for letter-value arithmetic and letter substitution. One routine deletes
' Latin letters, punctuation, digits and Hebrew vowel and cantillation marks, and a parallel
' routine turns the same marks into "0" instead. The Atbash routine swaps one letter for its
' mirror in the alphabet. Two numeric routines rewrite each letter as a digit string and convert
' the result with CInt. Option Compare Text makes the Select Case and the Replace calls in this
' module compare without regard to case, so lowercase Latin letters are caught by the uppercase
' entries.
Option Compare Text

Module גימטריה_וחילופיות
    ''' <summary>
    ''' Strips a string down to Hebrew consonants and spaces by running one Replace per unwanted
    ''' character, in sequence. Carriage return, line feed and Chr(182) become a space, not nothing,
    ''' so words split across lines stay separate. Every other listed character is deleted outright.
    ''' Digits are deleted here, unlike in the zeroing routine below. Characters not in any list
    ''' pass through unchanged. An empty input returns empty.
    ''' </summary>
    Public Function נקה_סמלים(ByVal סמל As String) As String
        סמל = Replace(סמל, "=", "")
        סמל = Replace(סמל, "A", "")
        סמל = Replace(סמל, "Q", "")
        סמל = Replace(סמל, "W", "")
        סמל = Replace(סמל, "E", "")
        סמל = Replace(סמל, "R", "")
        סמל = Replace(סמל, "T", "")
        סמל = Replace(סמל, "Y", "")
        סמל = Replace(סמל, "Y", "")
        סמל = Replace(סמל, "U", "")
        סמל = Replace(סמל, "I", "")
        סמל = Replace(סמל, "O", "")
        סמל = Replace(סמל, "P", "")
        סמל = Replace(סמל, "[", "")
        סמל = Replace(סמל, "]", "")
        סמל = Replace(סמל, "S", "")
        סמל = Replace(סמל, "D", "")
        סמל = Replace(סמל, "F", "")
        סמל = Replace(סמל, "G", "")
        סמל = Replace(סמל, "H", "")
        סמל = Replace(סמל, "J", "")
        סמל = Replace(סמל, "K", "")
        סמל = Replace(סמל, "L", "")
        סמל = Replace(סמל, "Z", "")
        סמל = Replace(סמל, "X", "")
        סמל = Replace(סמל, "C", "")
        סמל = Replace(סמל, "V", "")
        סמל = Replace(סמל, "B", "")
        סמל = Replace(סמל, "N", "")
        סמל = Replace(סמל, "M", "")
        סמל = Replace(סמל, "|", "")
        סמל = Replace(סמל, vbCr, " ")
        סמל = Replace(סמל, vbLf, " ")
        סמל = Replace(סמל, Chr(182), " ")
        סמל = Replace(סמל, """", "")
        סמל = Replace(סמל, ":", "")
        סמל = Replace(סמל, ".", "")
        סמל = Replace(סמל, "'", "")
        סמל = Replace(סמל, "(", "")
        סמל = Replace(סמל, ")", "")
        סמל = Replace(סמל, ",", "")
        סמל = Replace(סמל, "/", "")
        סמל = Replace(סמל, "\", "")
        סמל = Replace(סמל, "{", "")
        סמל = Replace(סמל, "}", "")
        סמל = Replace(סמל, "+", "")
        סמל = Replace(סמל, "_", "")
        סמל = Replace(סמל, "-", "")
        סמל = Replace(סמל, "*", "")
        סמל = Replace(סמל, "?", "")
        סמל = Replace(סמל, "%", "")
        סמל = Replace(סמל, "$", "")
        סמל = Replace(סמל, "#", "")
        סמל = Replace(סמל, "@", "")
        סמל = Replace(סמל, "!", "")
        סמל = Replace(סמל, "~", "")
        סמל = Replace(סמל, ";", "")
        סמל = Replace(סמל, ">", "")
        סמל = Replace(סמל, "<", "")
        סמל = Replace(סמל, "&", "")
        סמל = Replace(סמל, "^", "")

        סמל = Replace(סמל, "ּ", "")
        סמל = Replace(סמל, "ֹ", "")
        סמל = Replace(סמל, "ׁ", "")
        סמל = Replace(סמל, "ׂ", "")
        סמל = Replace(סמל, "ָ", "")
        סמל = Replace(סמל, "ַ", "")
        סמל = Replace(סמל, "ֶ", "")
        סמל = Replace(סמל, "ֵ", "")
        סמל = Replace(סמל, "ִ", "")
        סמל = Replace(סמל, "ֳ", "")
        סמל = Replace(סמל, "ֲ", "")
        סמל = Replace(סמל, "ֱ", "")
        סמל = Replace(סמל, "ְ", "")
        סמל = Replace(סמל, "ֻ", "")
        סמל = Replace(סמל, "֮", "")
        סמל = Replace(סמל, "־ֽ", "")
        סמל = Replace(סמל, "֣", "")
        סמל = Replace(סמל, "֤", "")
        סמל = Replace(סמל, "֞", "")
        סמל = Replace(סמל, "֡", "")
        סמל = Replace(סמל, "֔", "")
        סמל = Replace(סמל, "֕", "")
        סמל = Replace(סמל, "֨", "")
        סמל = Replace(סמל, "֗", "")
        סמל = Replace(סמל, "֧", "")
        סמל = Replace(סמל, "֛", "")
        סמל = Replace(סמל, "֩", "")
        סמל = Replace(סמל, "֥", "")
        סמל = Replace(סמל, "֠", "")
        סמל = Replace(סמל, "֭", "")
        סמל = Replace(סמל, "֝", "")
        סמל = Replace(סמל, "֚", "")
        סמל = Replace(סמל, "֦", "")
        סמל = Replace(סמל, "֒", "")
        סמל = Replace(סמל, "֓", "")
        סמל = Replace(סמל, "֟", "")
        סמל = Replace(סמל, "֑", "")

        סמל = Replace(סמל, "1", "")
        סמל = Replace(סמל, "2", "")
        סמל = Replace(סמל, "3", "")
        סמל = Replace(סמל, "4", "")
        סמל = Replace(סמל, "5", "")
        סמל = Replace(סמל, "6", "")
        סמל = Replace(סמל, "7", "")
        סמל = Replace(סמל, "8", "")
        סמל = Replace(סמל, "9", "")
        סמל = Replace(סמל, "0", "")
        ' The result holds only base and final Hebrew letters, spaces and any unlisted characters.
        ' It can be shorter than the input, so positions in it do not line up with positions in
        ' the original text.
        Return סמל
    End Function
    ''' <summary>
    ''' Applies the Atbash swap to exactly one letter. The first letter pairs with the last, the
    ''' second with the next-to-last, and so on, so א becomes ת and כ becomes ל. A string that is
    ''' longer than one character, empty, or not a Hebrew letter matches no Case and is returned
    ''' unchanged.
    ''' </summary>
    Public Function חילוף_אתבש(ByVal אות As String) As String
        Select Case אות
            Case "א"
                אות = "ת"
            Case "ב"
                אות = "ש"
            Case "ג"
                אות = "ר"
            Case "ד"
                אות = "ק"
            Case "ה"
                אות = "צ"
            Case "ו"
                אות = "פ"
            Case "ז"
                אות = "ע"
            Case "ח"
                אות = "ס"
            Case "ט"
                אות = "נ"
            Case "י"
                אות = "מ"
            Case "כ"
                אות = "ל"
            Case "ל"
                אות = "כ"
            Case "מ"
                אות = "י"
            Case "נ"
                אות = "ט"
            Case "ס"
                אות = "ח"
            Case "ע"
                אות = "ז"
            Case "פ"
                אות = "ו"
            Case "צ"
                אות = "ה"
            Case "ק"
                אות = "ד"
            Case "ר"
                אות = "ג"
            Case "ש"
                אות = "ב"
            Case "ת"
                אות = "א"
            ' Final forms have no mirror of their own. Each is mapped as its base letter would be,
            ' so ך gives ל just like כ, and ץ gives ה just like צ. The mapping is therefore not
            ' reversible for final letters.
            Case "ך"
                אות = "ל"
            Case "ם"
                אות = "י"
            Case "ן"
                אות = "ט"
            Case "ף"
                אות = "ו"
            Case "ץ"
                אות = "ה"
        End Select
        ' The parameter is ByVal, so reassigning it inside the Select changes only the returned
        ' value, never the caller's variable.
        Return אות
    End Function
    ''' <summary>
    ''' Replaces each Hebrew letter with a fixed digit string and each space with "0". Final forms
    ''' reuse their base letter's string. Replacing letters one at a time cannot corrupt earlier
    ''' output, because no search string is a digit.
    ''' </summary>
    Public Function גימטריה_במילוי(ByVal אות As String) As Integer
        אות = Replace(אות, "א", "111")
        אות = Replace(אות, "ב", "412")
        אות = Replace(אות, "ג", "83")
        אות = Replace(אות, "ד", "434")
        אות = Replace(אות, "ה", "6")
        אות = Replace(אות, "ו", "12")
        אות = Replace(אות, "ז", "67")
        אות = Replace(אות, "ח", "418")
        אות = Replace(אות, "ט", "419")
        אות = Replace(אות, "י", "20")
        אות = Replace(אות, "כ", "100")
        אות = Replace(אות, "ל", "74")
        אות = Replace(אות, "מ", "80")
        אות = Replace(אות, "נ", "106")
        אות = Replace(אות, "ס", "120")
        אות = Replace(אות, "ע", "130")
        אות = Replace(אות, "פ", "81")
        אות = Replace(אות, "צ", "104")
        אות = Replace(אות, "ק", "186")
        אות = Replace(אות, "ר", "510")
        אות = Replace(אות, "ש", "360")
        אות = Replace(אות, "ת", "406")
        אות = Replace(אות, "ך", "100")
        אות = Replace(אות, "ם", "80")
        אות = Replace(אות, "ן", "106")
        אות = Replace(אות, "ף", "81")
        אות = Replace(אות, "ץ", "104")
        אות = Replace(אות, " ", "0")
        ' The digit strings are joined, not added. A single letter returns its own value, for
        ' example "ב" gives 412. "אב" becomes "111412" and so gives 111412. Any leftover non-digit
        ' character makes CInt throw InvalidCastException, and an empty string does too. A result
        ' above Int32's maximum throws OverflowException.
        Return CInt(אות)
    End Function
    ''' <summary>
    ''' Matches the removal routine list for list, but every mark, including carriage return, line
    ''' feed and Chr(182), becomes "0" instead of vanishing or turning into a space. The string
    ''' keeps one character for each matched mark, apart from a few multi-character entries. Digits
    ''' are not touched. After this pass a string made only of Hebrew letters, spaces, digits and
    ''' listed marks holds nothing the gematria routines cannot turn into digits.
    ''' </summary>
    Public Function אפס_סמלים(ByVal סמל As String) As String
        סמל = Replace(סמל, "=", "0")
        סמל = Replace(סמל, "A", "0")
        סמל = Replace(סמל, "Q", "0")
        סמל = Replace(סמל, "W", "0")
        סמל = Replace(סמל, "E", "0")
        סמל = Replace(סמל, "R", "0")
        סמל = Replace(סמל, "T", "0")
        סמל = Replace(סמל, "Y", "0")
        סמל = Replace(סמל, "Y", "0")
        סמל = Replace(סמל, "U", "0")
        סמל = Replace(סמל, "I", "0")
        סמל = Replace(סמל, "O", "0")
        סמל = Replace(סמל, "P", "0")
        סמל = Replace(סמל, "[", "0")
        סמל = Replace(סמל, "]", "0")
        סמל = Replace(סמל, "S", "0")
        סמל = Replace(סמל, "D", "0")
        סמל = Replace(סמל, "F", "0")
        סמל = Replace(סמל, "G", "0")
        סמל = Replace(סמל, "H", "0")
        סמל = Replace(סמל, "J", "0")
        סמל = Replace(סמל, "K", "0")
        סמל = Replace(סמל, "L", "0")
        סמל = Replace(סמל, "Z", "0")
        סמל = Replace(סמל, "X", "0")
        סמל = Replace(סמל, "C", "0")
        סמל = Replace(סמל, "V", "0")
        סמל = Replace(סמל, "B", "0")
        סמל = Replace(סמל, "N", "0")
        סמל = Replace(סמל, "M", "0")
        סמל = Replace(סמל, "|", "0")
        סמל = Replace(סמל, vbCr, "0")
        סמל = Replace(סמל, vbLf, "0")
        סמל = Replace(סמל, Chr(182), "0")
        סמל = Replace(סמל, """", "0")
        סמל = Replace(סמל, ":", "0")
        סמל = Replace(סמל, ".", "0")
        סמל = Replace(סמל, "'", "0")
        סמל = Replace(סמל, "(", "0")
        סמל = Replace(סמל, ")", "0")
        סמל = Replace(סמל, ",", "0")
        סמל = Replace(סמל, "/", "0")
        סמל = Replace(סמל, "\", "0")
        סמל = Replace(סמל, "{", "0")
        סמל = Replace(סמל, "}", "0")
        סמל = Replace(סמל, "+", "0")
        סמל = Replace(סמל, "_", "0")
        סמל = Replace(סמל, "-", "0")
        סמל = Replace(סמל, "*", "0")
        סמל = Replace(סמל, "?", "0")
        סמל = Replace(סמל, "%", "0")
        סמל = Replace(סמל, "$", "0")
        סמל = Replace(סמל, "#", "0")
        סמל = Replace(סמל, "@", "0")
        סמל = Replace(סמל, "!", "0")
        סמל = Replace(סמל, "~", "0")
        סמל = Replace(סמל, ";", "0")
        סמל = Replace(סמל, ">", "0")
        סמל = Replace(סמל, "<", "0")
        סמל = Replace(סמל, "&", "0")
        סמל = Replace(סמל, "^", "0")

        סמל = Replace(סמל, "ּ", "0")
        סמל = Replace(סמל, "ֹ", "0")
        סמל = Replace(סמל, "ׁ", "0")
        סמל = Replace(סמל, "ׂ", "0")
        סמל = Replace(סמל, "ָ", "0")
        סמל = Replace(סמל, "ַ", "0")
        סמל = Replace(סמל, "ֶ", "0")
        סמל = Replace(סמל, "ֵ", "0")
        סמל = Replace(סמל, "ִ", "0")
        סמל = Replace(סמל, "ֳ", "0")
        סמל = Replace(סמל, "ֲ", "0")
        סמל = Replace(סמל, "ֱ", "0")
        סמל = Replace(סמל, "ְ", "0")
        סמל = Replace(סמל, "ֻ", "0")
        סמל = Replace(סמל, "֮", "0")
        סמל = Replace(סמל, "־ֽ", "0")
        סמל = Replace(סמל, "֣", "0")
        סמל = Replace(סמל, "֤", "0")
        סמל = Replace(סמל, "֞", "0")
        סמל = Replace(סמל, "֡", "0")
        סמל = Replace(סמל, "֔", "0")
        סמל = Replace(סמל, "֕", "0")
        סמל = Replace(סמל, "֨", "0")
        סמל = Replace(סמל, "֗", "0")
        סמל = Replace(סמל, "֧", "0")
        סמל = Replace(סמל, "֛", "0")
        סמל = Replace(סמל, "֩", "0")
        סמל = Replace(סמל, "֥", "0")
        סמל = Replace(סמל, "֠", "0")
        סמל = Replace(סמל, "֭", "0")
        סמל = Replace(סמל, "֝", "0")
        סמל = Replace(סמל, "֚", "0")
        סמל = Replace(סמל, "֦", "0")
        סמל = Replace(סמל, "֒", "0")
        סמל = Replace(סמל, "֓", "0")
        סמל = Replace(סמל, "֟", "0")
        סמל = Replace(סמל, "֑", "0")
        ' Hebrew letters and spaces are left as they are. Converting them is left to a gematria
        ' routine, which treats the inserted "0" characters as ordinary digits.
        Return סמל
    End Function
    ''' <summary>
    ''' Standard letter values, 1 to 9, 10 to 90 and 100 to 400. Final forms count the same as their
    ''' base letter, so ם is 40 like מ. Each space becomes "0". As in the filled variant, letters
    ''' are swapped for digit strings in place.
    ''' </summary>
    Public Function גימטריה_פשוטה(ByVal אות As String) As Integer
        אות = Replace(אות, "א", "1")
        אות = Replace(אות, "ב", "2")
        אות = Replace(אות, "ג", "3")
        אות = Replace(אות, "ד", "4")
        אות = Replace(אות, "ה", "5")
        אות = Replace(אות, "ו", "6")
        אות = Replace(אות, "ז", "7")
        אות = Replace(אות, "ח", "8")
        אות = Replace(אות, "ט", "9")
        אות = Replace(אות, "י", "10")
        אות = Replace(אות, "כ", "20")
        אות = Replace(אות, "ל", "30")
        אות = Replace(אות, "מ", "40")
        אות = Replace(אות, "נ", "50")
        אות = Replace(אות, "ס", "60")
        אות = Replace(אות, "ע", "70")
        אות = Replace(אות, "פ", "80")
        אות = Replace(אות, "צ", "90")
        אות = Replace(אות, "ק", "100")
        אות = Replace(אות, "ר", "200")
        אות = Replace(אות, "ש", "300")
        אות = Replace(אות, "ת", "400")
        אות = Replace(אות, "ך", "20")
        אות = Replace(אות, "ם", "40")
        אות = Replace(אות, "ן", "50")
        אות = Replace(אות, "ף", "80")
        אות = Replace(אות, "ץ", "90")
        אות = Replace(אות, " ", "0")
        ' The digits of each letter are concatenated before conversion. "ה" gives 5, but "יב"
        ' becomes "102" and gives 102, and "אב" gives 12, not 3. Leftover non-digit characters or
        ' an empty string make CInt throw. Past about ten digits it overflows Int32.
        Return CInt(אות)
    End Function
End Module
