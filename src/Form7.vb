Public Class Form7

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Fehler As String = ""
        Dim Nullen(65535) As Byte
        For Each Datei As String In ListBox1.Items
            ' A file is deleted only after its whole content was written over; a file that can't be
            ' written (locked, read-only, gone) stays and is named below.
            Try
                Using Inhalt As New IO.FileStream(Datei, IO.FileMode.Open, IO.FileAccess.Write, IO.FileShare.None)
                    Dim Rest As Long = Inhalt.Length
                    Do While Rest > 0
                        Inhalt.Write(Nullen, 0, CInt(Math.Min(Rest, Nullen.Length)))
                        Rest -= Nullen.Length
                    Loop
                    Inhalt.Flush(True)
                End Using
                IO.File.Delete(Datei)
            Catch
                Fehler = Fehler & vbCrLf & Datei
            End Try
        Next
        If Fehler = "" Then
            MsgBox("Die Dateien wurden sicher gelöscht.", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Diese Dateien konnten nicht gelöscht werden:" & Fehler, MsgBoxStyle.Critical, Me.Text)
        End If
        Me.Close()
    End Sub

End Class
