Public Class Form12

    ' Form1_FormClosing reads the answer from the title: one trailing space keeps the program
    ' running, two trailing spaces end it without asking again. The designer's title has one, so
    ' closing the window any other way keeps the program running.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Text = "BackProtection beenden  "
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Text = "BackProtection beenden "
        Me.Close()
    End Sub

End Class
