''' <summary>
''' Closes itself at the first timer tick, stopping the timer first.
''' </summary>
Public Class Form13

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
