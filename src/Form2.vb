''' <summary>
''' About dialog: the program's name and version. Its button closes it.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        שם_התוכנה.Text = My.Application.Info.Title
        גרסה.Text = "גרסה " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub סגור_Click(sender As Object, e As EventArgs) Handles סגור.Click
        Me.Close()
    End Sub
End Class
