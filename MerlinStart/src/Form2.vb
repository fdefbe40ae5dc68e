Option Explicit On
Public Class Form2
    ''' <summary>
    ''' Sets the reminder that Form1.checkReminder announces at hour (0 to 23) and minute, then
    ''' hides this window. TextBox4 keeps the text until the reminder has been announced.
    ''' </summary>
    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Form1.hh1 = Val(TextBox1.Text)
        Form1.mm1 = Val(TextBox2.Text)
        Form1.swAnnounceReminder = "y"
        Me.Hide()
    End Sub
End Class
