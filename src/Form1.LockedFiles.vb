' Keeps the files listed in ListView2 locked by holding each one open with a read/write share
' lock, and saves the list with each row's mark to ~filelist.inf in the work directory. The
' toolbar buttons only add, remove or mark rows. The marks take effect when UpdateFileStatus runs,
' either from the apply button or from Timer9 once the protection state in ToolStripComboBox1
' changes. Lock handles use file number 5 plus the row index, so they are tied to row positions.
' Every method runs under On Error Resume Next, so a failing step is skipped and the method goes
' on.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Fehlergef As Object
    Private StartUp As Object
    Private TryIfOk As Object

    ''' <summary>
    ''' Rotates the log so that one previous copy is kept: the old .bak is deleted, the current .txt
    ''' becomes the .bak, and a fresh .txt is started. If a file is missing, that step simply fails
    ''' and is skipped. The method does nothing while no work directory is set.
    ''' </summary>
    Sub StartNewProtocolFile()

        On Error Resume Next


        If Form10.WorkDir.Text = "" Or Form10.WorkDir.Text = "\" Then Exit Sub


        '' Protokolldatei kopieren und löschen
        SetAttr(Form10.WorkDir.Text + "\BackProtection 9 - Protokoll.bak", vbNormal)
        Kill(Form10.WorkDir.Text + "\BackProtection 9 - Protokoll.bak")
        Rename(Form10.WorkDir.Text + "\BackProtection 9 - Protokoll.txt", Form10.WorkDir.Text + "\BackProtection 9 - Protokoll.bak")

        ''Neue Protokolldatei starten
        FileOpen(1, Form10.WorkDir.Text + "\BackProtection 9 - Protokoll.txt", OpenMode.Output)
        PrintLine(1, "# BackProtection 9 - Protokoll")
        PrintLine(1, "")
        PrintLine(1, Format(Now(), "dd.MM.yyyy HH:mm:ss") + ": Erstellen dieser Protokolldatei")


        FileClose(1)


    End Sub

    Sub UpdateFileStatus()

        On Error Resume Next

        ' An empty combo text means no state has been chosen yet, so nothing is written or locked.
        If ToolStripComboBox1.Text = "" Then Exit Sub
        Timer14.Enabled = False

        Dim x As Object

        If ToolStripComboBox1.Text = "Schutz nicht aktiv" Then
            ' Each row takes two lines in the file: the path, then 0 for Entsperrt or 1 for any
            ' other mark. This branch takes no locks and only records the marks.
            FileOpen(1, Form10.WorkDir.Text + "~filelist.inf", OpenMode.Output)

            For x = 0 To ListView2.Items.Count - 1

                ''Platzhalter benutzen
                PrintLine(1, ListView2.Items.Item(x).Text)

                If ListView2.Items.Item(x).SubItems(1).Text = "Entsperrt" Then
                    PrintLine(1, "0")
                Else
                    PrintLine(1, "1")
                End If

            Next

            FileClose(1)

            ''Statistikdaten speichern
            SaveSetting("BackProtection Platform", "settings", "filecnt", ListView2.Items.Count)
            ' The date and size are read after FileClose, so they describe the finished list file.
            SaveSetting("BackProtection Platform", "settings", "fdt", FileDateTime(Form10.WorkDir.Text & "~filelist.inf"))
            SaveSetting("BackProtection Platform", "settings", "fsz", FileLen(Form10.WorkDir.Text & "~filelist.inf"))

        Else

            ''Mauspointer
            Me.Cursor = Cursors.WaitCursor

            Dim inc As Object
            Dim ProgressWidth As Object

            ''sperre alle dateien
            If StartUp = 1 And ListView2.Items.Count > 80 Then

                ' The step is chosen so the progress bar spans Panel1 plus 20 pixels over the
                ' rows. For example, a width of 300 with 101 rows gives 320 / 100 = 3.2 pixels per
                ' locked row.
                inc = ((Form13.Panel1.Width + 20) / (ListView2.Items.Count - 1))
                Form13.Timer1.Enabled = False
                Form13.Panel1.Visible = True
                Form13.Show()

            End If

            Dim fehler


            ' All handles from an earlier run are released first. Rows now marked Entsperrt
            ' therefore lose their lock, and the remaining rows can be reopened under the same
            ' numbers.
            For x = 0 To 250
                FileClose(5 + x)
            Next


            For x = 0 To ListView2.Items.Count - 1
                ''Protokoll erinnern, welche datein noch gesperrt werden müssen
                If ListView2.Items.Item(x).subitems(1).text = "Gesperrt" Then
                    ' This handle stays open after the method returns, and that open handle is
                    ' what holds the lock. Removing or reordering rows changes which number
                    ' belongs to which file.
                    FileOpen(5 + x, ListView2.Items.Item(x).Text, OpenMode.Input, OpenAccess.Default, OpenShare.LockReadWrite)
                    Lock(5 + x)

                    Err.Clear()

                    ' While the lock holds, a second open must fail with error 75 (path/file
                    ' access error). Any other outcome, including success, marks the row as
                    ' failed. Err.Clear above keeps earlier errors from counting.
                    FileOpen(4, ListView2.Items.Item(x).Text, OpenMode.Input)
                    FileClose(4)
                    If Err.Number = 75 Then
                    Else
                        fehler = 1
                        ' A failed row is not Entsperrt, so it is still written as 1 in the list
                        ' below.
                        ListView2.Items.Item(x).subitems(1).text = "Sperren fehlgeschlagen"

                    End If

                    '' Wenn wir mit großen listen zutun haben
                    If StartUp = 1 And ListView2.Items.Count > 80 Then
                        ' ProgressWidth starts empty, which counts as 0 on the first step.
                        ProgressWidth = ProgressWidth + inc
                        Form13.Panel2.Width = ProgressWidth
                        Form13.Refresh()
                    End If

                End If


            Next

            If StartUp = 1 And ListView2.Items.Count > 80 Then
                Form13.Hide()
            End If

            '' schreibe alle dateistatus in liste
            FileOpen(1, Form10.WorkDir.Text + "~filelist.inf", OpenMode.Output)


            For x = 0 To ListView2.Items.Count - 1
                ''Platzhalter benutzen
                PrintLine(1, ListView2.Items.Item(x).text)

                If ListView2.Items.Item(x).subitems(1).text = "Entsperrt" Then
                    PrintLine(1, "0")
                Else
                    PrintLine(1, "1")
                End If

            Next

            FileClose(1)

            ''Statistikdaten speichern
            SaveSetting("BackProtection Platform", "settings", "filecnt", ListView2.Items.Count)
            SaveSetting("BackProtection Platform", "settings", "fdt", FileDateTime(Form10.WorkDir.Text & "~filelist.inf"))
            SaveSetting("BackProtection Platform", "settings", "fsz", FileLen(Form10.WorkDir.Text + "~filelist.inf"))


            ' Fehlergef ends up 1 when at least one lock failed and 0 otherwise.
            Fehlergef = 0
            If fehler = 1 Then Fehlergef = 1
            TryIfOk = 0

            ' The two temporary files are removed, and the work directory is stored under the boot
            ' key, before secchk.exe is started.
            SetAttr(Form10.WorkDir.Text + "~secchk.tmp", vbNormal)
            Kill(Form10.WorkDir.Text + "~secchk.tmp")
            SetAttr(Form10.WorkDir.Text + "~secchk2.tmp", vbNormal)
            Kill(Form10.WorkDir.Text + "~secchk2.tmp")

            SaveSetting("BackProtection Platform", "boot", "workdir", Form10.WorkDir.Text)
            Shell(My.Application.Info.DirectoryPath + "\secchk.exe", AppWinStyle.MinimizedFocus)

            Timer11.Enabled = True
            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        OpenFileDialog1.Title = "Dateien hinzufügen"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
        Else
            Exit Sub
        End If
        Dim i
        For i = 0 To OpenFileDialog1.FileNames.Count - 1
            ' Each added file starts out marked Gesperrt. ToolStrip3 stays visible until
            ' ToolStripButton6 applies the changes and hides it.
            ListView2.Items.Add(OpenFileDialog1.FileNames(i)).SubItems.Add("Gesperrt")
        Next
        ToolStrip3.Visible = True
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        On Error Resume Next
        Do While ListView2.SelectedItems.Count > 0
            ' Removing an item shifts the selection, so index 0 is removed again and again. A loop
            ' over indexes would skip items.
            ListView2.SelectedItems(0).Remove()
        Loop
        ToolStrip3.Visible = True
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, ToolStripButton3.Click
        On Error Resume Next
        ' Sperren and Entsperren only mark the rows; the locks change when the changes are applied.
        For Each Zeile As ListViewItem In ListView2.SelectedItems
            If sender Is ToolStripButton2 Then Zeile.SubItems(1).Text = "Gesperrt" Else Zeile.SubItems(1).Text = "Entsperrt"
        Next
        ToolStrip3.Visible = True
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        On Error Resume Next
        UpdateFileStatus()
        ToolStrip3.Visible = False
    End Sub

    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click, ToolStripComboBox1.DropDown
        ' Mono raises no Click for a tool strip combo box, only DropDown when its list opens.
        On Error Resume Next
        Timer9.Enabled = True
    End Sub

    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        On Error Resume Next
        ' The timer waits until the chosen state differs from the stored one.
        Dim Status = 1
        If ToolStripComboBox1.Text = "Schutz nicht aktiv" Then Status = 0
        ' With no stored Status, the default of 1 means protection counts as active.
        If GetSetting("BackProtection Platform", "settings", "Status", 1) = Status Then Exit Sub
        Timer9.Enabled = False
        SaveSetting("BackProtection Platform", "settings", "Status", Status)
        Panel6.Enabled = (Status = 1)
        Panel7.Enabled = (Status = 1)
        Panel8.Enabled = (Status = 1)
        ' Turning protection off closes handles 5 to 255 and stops all eleven watchers.
        ' UpdateFileStatus then takes its not-active branch and only writes the list.
        If Status = 0 Then
            Dim x
            For x = 0 To 250
                FileClose(5 + x)
            Next
            For Each Watcher As IO.FileSystemWatcher In New IO.FileSystemWatcher() {FileSystemWatcher1, FileSystemWatcher2, FileSystemWatcher3, FileSystemWatcher4, FileSystemWatcher5, FileSystemWatcher6, FileSystemWatcher7, FileSystemWatcher8, FileSystemWatcher9, FileSystemWatcher10, FileSystemWatcher11}
                Watcher.EnableRaisingEvents = False
            Next
        Else
            WatchHDDs()
        End If
        UpdateFileStatus()
    End Sub

End Class
