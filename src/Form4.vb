Public Class Form4

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("BackProtection Platform", "boot", "eulaaccepted", 1)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Declining ends the program at once: nothing is stored and no file gets locked.
        End
    End Sub

    Private Sub Form4_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing the window without accepting declines as well.
        If GetSetting("BackProtection Platform", "boot", "eulaaccepted", 0) = 0 Then End
    End Sub

End Class
