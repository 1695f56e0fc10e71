''' <summary>
''' Each test clicks a menu item on the tray form, and that item opens a modal dialog. Dialog
''' reaches the dialog from a timer tick while PerformClick is still blocked inside it. The gematria
''' test sets three texts and reads the three result labels after each one. The about test reads the
''' name and version, with the close button already clicked.
''' </summary>
Public Class DialogTests

    <Fact>
    Sub GematriaShowsTheSimpleAndFilledValuesAndTheAtbashOfTheCleanedText()
        WithForm(Sub(form)
                     Dim shown As New List(Of String)
                     ' The answer function must close the dialog; otherwise PerformClick never
                     ' returns and the test hangs.
                     Dialog(Sub() form.גימטריה.PerformClick(),
                            Function(dialog)
                                Dim gematria As Form1 = dialog
                                ' The first text has pointing and punctuation that cleaning drops.
                                ' The space is kept, which is why the Atbash shows two words. The
                                ' empty text gives 0, 0 and an empty Atbash.
                                For Each text As String In {"שָׁלוֹ֠ם, עוֹלָם.", "טוב", ""}
                                    ' Setting Text raises TextChanged, so the labels are already
                                    ' recomputed when the next line reads them.
                                    gematria.טקסט.Text = text
                                    shown.AddRange({gematria.תוצאה_פשוטה.Text, gematria.תוצאה_במילוי.Text, gematria.תוצאה_אתבש.Text})
                                Next
                                ' Closing ends the modal loop, so PerformClick returns.
                                gematria.Close()
                                Return Nothing
                            End Function)
                     ' שלום: 300+30+6+40, עולם: 70+6+30+40; filled שלום: 360+74+12+80, עולם: 130+12+74+80,
                     ' טוב: 419+12+412.
                     Assert.Equal({"522", "822", "בכפי זפכי", "17", "843", "נפש", "0", "0", ""}, shown)
                 End Sub)
    End Sub

    <Fact>
    Sub AboutShowsTheNameAndVersionAndItsButtonClosesIt()
        WithForm(Sub(form)
                     Dim shown As String = Dialog(Sub() form.אודות.PerformClick(),
                                                  Function(dialog)
                                                      Dim about As Form2 = dialog
                                                      ' A modal form that is closed is hidden, not
                                                      ' disposed, so its labels can still be read after
                                                      ' the click.
                                                      about.סגור.PerformClick()
                                                      Return about.שם_התוכנה.Text & "|" & about.גרסה.Text
                                                  End Function)
                     ' The expected version comes from the assembly that holds Form2, which is
                     ' where Form2_Load reads its version.
                     Assert.Equal("חיפוש מהיר באוצר החכמה|גרסה " & GetType(Form2).Assembly.GetName().Version.ToString(), shown)
                 End Sub)
    End Sub
End Class
