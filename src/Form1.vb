''' <summary>
''' Gematria dialog. For the typed text, cleaned with נקה_סמלים, shows the simple and the filled
''' gematria and the Atbash. The value functions take one letter at a time, so each letter is
''' passed alone and the values are added; an empty text cleans to Nothing, which Len counts as 0.
''' </summary>
Public Class Form1

    Private Sub טקסט_TextChanged(sender As Object, e As EventArgs) Handles טקסט.TextChanged
        Dim פשוטה, במילוי As Integer
        Dim אתבש As String = ""
        Dim נקי As String = נקה_סמלים(טקסט.Text)
        For i As Integer = 1 To Len(נקי)
            Dim אות As String = Mid(נקי, i, 1)
            If אות >= "א" AndAlso אות <= "ת" Then
                פשוטה += גימטריה_פשוטה(אות)
                במילוי += גימטריה_במילוי(אות)
            End If
            אתבש &= חילוף_אתבש(אות)
        Next
        תוצאה_פשוטה.Text = פשוטה
        תוצאה_במילוי.Text = במילוי
        תוצאה_אתבש.Text = אתבש
    End Sub
End Class
