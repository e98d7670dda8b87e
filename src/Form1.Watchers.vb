' Puts file system watchers on the Windows folder and on each fixed drive, turns their events into
' a German action label and passes each one to FileChanged. FileChanged drops a repeat of the
' previous event within the same second, and anything under the work folder. Windows-folder
' events, area "1", go to the protocol text file and restart Form10's Timer1. Drive events become
' numbered rows in ListView1 and set per-drive activity flags. Closing may ask for confirmation
' through Form5 or Form12, then saves the window placement and logs the exit.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing while the combo box shows protection as inactive. Fixed drives are counted by
    ''' n, which only advances on a fixed drive, so with C fixed, D a CD-ROM and E fixed, C goes to
    ''' FileSystemWatcher2 and E to FileSystemWatcher3; from the eleventh fixed drive on, a drive is
    ''' only listed in Form10.
    ''' </summary>
    Sub WatchHDDs()
        On Error Resume Next
        If ToolStripComboBox1.Text = "Schutz nicht aktiv" Then Exit Sub
        ' The Windows-folder watcher raises events only while the Sysfolder setting is 1, which is
        ' also the default when the setting is missing.
        FileSystemWatcher1.Path = "c:\Windows\" : If GetSetting("BackProtection Platform", "settings", "Sysfolder", 1) = 1 Then FileSystemWatcher1.EnableRaisingEvents = True Else FileSystemWatcher1.EnableRaisingEvents = False
        Dim n As Object = 0
        Form10.ListBox1.Items.Clear()
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            If My.Computer.FileSystem.Drives(i).DriveType = DriveType.Fixed Then
                ' The first character of the drive's text is its letter, so "C:\" is listed as
                ' "C:".
                Form10.ListBox1.Items.Add(Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":")
                ' In a single-line If, both statements after Then belong to it, so the path is set
                ' and events are enabled only for the matching watcher.
                If n = 0 Then FileSystemWatcher2.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher2.EnableRaisingEvents = True
                If n = 1 Then FileSystemWatcher3.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher3.EnableRaisingEvents = True
                If n = 2 Then FileSystemWatcher4.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher4.EnableRaisingEvents = True
                If n = 3 Then FileSystemWatcher5.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher5.EnableRaisingEvents = True
                If n = 4 Then FileSystemWatcher6.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher6.EnableRaisingEvents = True
                If n = 5 Then FileSystemWatcher7.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher7.EnableRaisingEvents = True
                If n = 6 Then FileSystemWatcher8.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher8.EnableRaisingEvents = True
                If n = 7 Then FileSystemWatcher9.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher9.EnableRaisingEvents = True
                If n = 8 Then FileSystemWatcher10.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher10.EnableRaisingEvents = True
                If n = 9 Then FileSystemWatcher11.Path = Strings.Left(My.Computer.FileSystem.Drives(i).ToString, 1) & ":\" : FileSystemWatcher11.EnableRaisingEvents = True
                n += 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' The four FileSystemWatcher1 handlers pass area "1", which makes FileChanged write to the
    ''' protocol file instead of the list.
    ''' </summary>
    Private Sub FileSystemWatcher1_Changed(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Changed
        On Error Resume Next
        FileChanged("Geändert", e.FullPath, "1")
    End Sub

    Private Sub FileSystemWatcher1_Created(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Created
        On Error Resume Next
        FileChanged("Erstellt", e.FullPath, "1")
    End Sub

    Private Sub FileSystemWatcher1_Deleted(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles FileSystemWatcher1.Deleted
        On Error Resume Next
        FileChanged("Gelöscht", e.FullPath, "1")
    End Sub

    Private Sub FileSystemWatcher1_Renamed(ByVal sender As System.Object, ByVal e As System.IO.RenamedEventArgs) Handles FileSystemWatcher1.Renamed
        On Error Resume Next
        FileChanged("Umbenannt", e.FullPath, "1")
    End Sub

    Private Sub FileSystemWatchers_Changed(ByVal sender As System.Object, ByVal e As System.IO.FileSystemEventArgs) Handles _
            FileSystemWatcher2.Changed, FileSystemWatcher2.Created, FileSystemWatcher2.Deleted, FileSystemWatcher2.Renamed, _
            FileSystemWatcher3.Changed, FileSystemWatcher3.Created, FileSystemWatcher3.Deleted, FileSystemWatcher3.Renamed, _
            FileSystemWatcher4.Changed, FileSystemWatcher4.Created, FileSystemWatcher4.Deleted, FileSystemWatcher4.Renamed, _
            FileSystemWatcher5.Changed, FileSystemWatcher5.Created, FileSystemWatcher5.Deleted, FileSystemWatcher5.Renamed, _
            FileSystemWatcher6.Changed, FileSystemWatcher6.Created, FileSystemWatcher6.Deleted, FileSystemWatcher6.Renamed, _
            FileSystemWatcher7.Changed, FileSystemWatcher7.Created, FileSystemWatcher7.Deleted, FileSystemWatcher7.Renamed, _
            FileSystemWatcher8.Changed, FileSystemWatcher8.Created, FileSystemWatcher8.Deleted, FileSystemWatcher8.Renamed, _
            FileSystemWatcher9.Changed, FileSystemWatcher9.Created, FileSystemWatcher9.Deleted, FileSystemWatcher9.Renamed, _
            FileSystemWatcher10.Changed, FileSystemWatcher10.Created, FileSystemWatcher10.Deleted, FileSystemWatcher10.Renamed, _
            FileSystemWatcher11.Changed, FileSystemWatcher11.Created, FileSystemWatcher11.Deleted, FileSystemWatcher11.Renamed
        On Error Resume Next
        ' Watchers 2 to 11 watch the fixed drives in the order WatchHDDs gives them; the first eight
        ' flag their drive's activity for Timer2.
        Dim n As Object = Array.IndexOf(New Object() {FileSystemWatcher2, FileSystemWatcher3, FileSystemWatcher4, FileSystemWatcher5, FileSystemWatcher6, FileSystemWatcher7, FileSystemWatcher8, FileSystemWatcher9, FileSystemWatcher10, FileSystemWatcher11}, sender)
        ' Changed events keep this default label; the three checks below relabel the other change
        ' types.
        Dim art As String = "Geändert"
        If e.ChangeType = WatcherChangeTypes.Created Then art = "Erstellt"
        If e.ChangeType = WatcherChangeTypes.Deleted Then art = "Gelöscht"
        If e.ChangeType = WatcherChangeTypes.Renamed Then art = "Umbenannt"
        ' The String parameter receives the index plus two, "2" for FileSystemWatcher2 up to "11",
        ' so drive events never take the Windows-folder branch.
        FileChanged(art, e.FullPath, n + 2)
        If n = 0 Then HDDActivity0 = 1
        If n = 1 Then HDDActivity1 = 1
        If n = 2 Then HDDActivity2 = 1
        If n = 3 Then HDDActivity3 = 1
        If n = 4 Then HDDActivity4 = 1
        If n = 5 Then HDDActivity5 = 1
        If n = 6 Then HDDActivity6 = 1
        If n = 7 Then HDDActivity7 = 1
    End Sub

    Sub FileChanged(ByVal art As String, ByVal pfad As String, ByVal bereich As String)
        On Error Resume Next
        ' The time is compared as text to the second, so repeated identical events within one
        ' second give one entry, while the same event a second later is recorded again.
        If AddToList_Chk1 = art And AddToList_Chk2 = pfad And AddToList_Chk3 = Format(Now, "dd.MM.yyyy HH:mm:ss") Then Exit Sub
        ' Case-insensitive prefix test: changes inside the work folder, where the protocol file
        ' lives, are ignored, so writing the log does not report itself.
        If Strings.Left(LCase(pfad), Len(Form10.WorkDir.Text)) = LCase(Form10.WorkDir.Text) Then Exit Sub
        If bereich = "1" Then
            ' Turning the timer off and on restarts its interval, so Form10's Timer1 ticks one
            ' full interval after the latest Windows-folder change.
            Form10.Timer1.Enabled = False
            Form10.Timer1.Enabled = True
            ' File number 1 is closed straight after the line is written, which frees the number
            ' for FormClosing, which uses it too.
            FileOpen(1, Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt", OpenMode.Append)
            PrintLine(1, Format(Now, "dd.MM.yyyy HH:mm:ss") & ": Änderung im Windows-Ordner festgestellt - " & art & " - " & pfad)
            FileClose(1)
        Else
            If ListView1.Items.Count > 5 Then ListView1.Items.RemoveAt(ListView1.Items.Count - 1)
            ' Form1_Load starts the counter at 10000000, so the numbers keep eight digits: the list,
            ' sorted descending, shows the newest first, and the row removed above is the oldest.
            ChangeNumber += 1
            With ListView1.Items.Add(ChangeNumber)
                .SubItems.Add(Format(Now, "dd.MM.yyyy HH:mm:ss"))
                .SubItems.Add(art)
                .SubItems.Add(pfad)
            End With
        End If
        ' Stored after either branch, so the check at the top of the next call compares against
        ' this event.
        AddToList_Chk1 = art : AddToList_Chk2 = pfad : AddToList_Chk3 = Format(Now, "dd.MM.yyyy HH:mm:ss")
        Timer1.Enabled = True
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' With this title the form closes at once, without confirmation, saved settings or a log
        ' entry.
        If Me.Text = "__demo_end" Then Exit Sub
        If ToolStrip3.Visible Then
            ToolStripButton6_Click(Me, e)
        End If
        ' Closing first ensures the dialog is not already showing, because ShowDialog fails on a
        ' visible form. The title Form5 carries afterwards, with one trailing space, means the
        ' user declined to quit.
        If Me.WindowState = FormWindowState.Minimized Then
            Beep()
            Form5.Close()
            Form5.ShowDialog()
            If Form5.Text = "BackProtection beenden " Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            ' Form12's title with two trailing spaces means quitting was already confirmed, so no
            ' dialog is shown; otherwise it asks only while the persec setting is 0.
            If Form12.Text = "BackProtection beenden  " Then
                'ok
            Else
                If GetSetting("BackProtection Platform", "settings", "persec", 0) = 0 Then
                    Form12.Close()
                    Form12.ShowDialog()
                    If Form12.Text = "BackProtection beenden " Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' The maximized state is saved before the window is set back to Normal, so the position
        ' and size saved below are the normal bounds, not the maximized ones.
        If Me.WindowState = FormWindowState.Maximized Then
            SaveSetting("BackProtection Platform", "settings", "Window", 1)
        Else
            SaveSetting("BackProtection Platform", "settings", "Window", 0)
        End If
        Me.WindowState = FormWindowState.Normal
        SaveSetting("BackProtection Platform", "settings", "Window_left", Me.Left)
        SaveSetting("BackProtection Platform", "settings", "Window_top", Me.Top)
        SaveSetting("BackProtection Platform", "settings", "Window_width", Me.Width)
        SaveSetting("BackProtection Platform", "settings", "Window_height", Me.Height)
        FileOpen(1, Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt", OpenMode.Append)
        PrintLine(1, Format(Now, "dd.MM.yyyy HH:mm:ss") & ": Beenden von BackProtection")
        FileClose(1)
        ' Written last, and only reached when closing was not cancelled.
        SaveSetting("BackProtection Platform", "settings", "rchk", 0)
    End Sub

End Class
