' Runs the main window's startup and handles its resize and warning-timer events, with persisted
' values read and written through GetSetting/SaveSetting. Form1_Load runs a fixed sequence:
' installation check, interruption check, optional Form13 dialog, EULA and marker check,
' work-directory and log setup, autostart entry, loading the file list into ListView2, then window
' restore and UpdateFileStatus/WatchHDDs. StartUp stays 1 for that whole sequence and is only
' reset at its end. Labels and GoTo jumps choose the path, and the "Ende" label ends the load
' early, leaving StartUp at 1.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With errors ignored, failing calls such as MkDir on an existing folder, or FileLen and
        ' FileOpen on a missing file, simply fall through to the next line.
        On Error Resume Next

        StartUp = 1


        ' Startup only continues when "unlck" holds 1024; any other value shows the
        ' incomplete-installation message, closes the form and jumps to Ende.
        If GetSetting("BackProtection Platform", "settings", "unlck", 0) = 1024 Then
            GoTo Weiter


        Else

            MsgBox("Das Programm wurde nicht vollständig installiert. Bitte wiederholen Sie den Setup-Vorgang.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
            Me.Text = "__demo_end"
            Me.Hide()
            Call Me.Close()

            GoTo Ende
        End If

Weiter:

        Dim EULA
        ' The value written here is what the check before Form15 compares against, unless the EULA
        ' branch skips that check.
        SaveSetting("BackProtection Platform", "boot", "$$$", "00090000001000203000429000000000")

        ' When "persec" is 1, the user is told execution was interrupted, is offered the info page
        ' in Explorer, and the form closes; otherwise "rchk" is reset to 0.
        If GetSetting("BackProtection Platform", "settings", "persec", 0) = 1 Then GoTo uid
        SaveSetting("BackProtection Platform", "settings", "rchk", 0)

        GoTo skipuid
uid:
        Dim ans

        ans = MsgBox("Die Ausführung des Programms wurde unterbrochen." & Chr(13) & Chr(13) & "Möchten Sie weitere Informationen erhalten?", MsgBoxStyle.Question + MsgBoxStyle.YesNo)

        If ans = MsgBoxResult.Yes Then
            Shell("explorer.exe ""http://www.vendor.example/backprotection/""", AppWinStyle.NormalFocus)

        End If


        Me.Text = "__demo_end"
        Me.Hide()
        Call Me.Close()

        GoTo Ende

skipuid:

        ' The Form13 dialog is skipped for an /autorun start or when more than 80 files are
        ' recorded in "filecnt".
        If Command$() = "/autorun" Then GoTo StartMainForm
        Dim TotalFiles
        TotalFiles = GetSetting("BackProtection Platform", "settings", "filecnt", 0)

        If TotalFiles > 80 Then
            GoTo StartMainForm
        End If
        Form13.Cursor = Cursors.WaitCursor
        Form13.ShowDialog()

StartMainForm:


        ' On a first run without an accepted EULA, EULA = 1 makes the code skip the Form15 check
        ' and later enable Timer7.
        If GetSetting("BackProtection Platform", "boot", "eulaaccepted", 0) = 0 Then
            EULA = 1
            Form4.ShowDialog()

        End If

        If EULA = 1 Then GoTo skipuidcheck

        ' If the stored value matches the one written above, it is replaced by the default string;
        ' any other stored value opens Form15.
        If GetSetting("BackProtection Platform", "boot", "$$$", "00090000001000203000329000000000") = "00090000001000203000429000000000" Then
            SaveSetting("BackProtection Platform", "boot", "$$$", "00090000001000203000329000000000")
        Else
            Form15.ShowDialog()
        End If


skipuidcheck:

        If EULA = 1 Then Timer7.Enabled = True

        SaveSetting("BackProtection Platform", "boot", "dir", My.Application.Info.DirectoryPath & "\")

        'define the work directory of BackProtection
        Dim i

        ' Builds the work directory from the environment, e.g. HOMEDRIVE=C: gives "C:",
        ' HOMEPATH=\Users\x appends "\Users\x", then a backslash and the program's subfolder are
        ' added.
        For i = 0 To 255
            If LCase(Strings.Left(Environ(i), 10)) = "homedrive=" Then Form10.WorkDir.Text = Strings.Right(Environ(i), Len(Environ(i)) - 10)
        Next

        For i = 0 To 255
            If LCase(Strings.Left(Environ(i), 9)) = "homepath=" Then Form10.WorkDir.Text = Form10.WorkDir.Text & Strings.Right(Environ(i), Len(Environ(i)) - 9)
        Next

        If Not Strings.Right(Form10.WorkDir.Text, 1) = "\" Then
            Form10.WorkDir.Text = Form10.WorkDir.Text & "\"
        End If

        Form10.WorkDir.Text = Form10.WorkDir.Text & "BackProtection\"

        MkDir(Form10.WorkDir.Text)
        Frozen = 0
        ChangeNumber = 10000000

        Dim ProtocolFileLength
        ProtocolFileLength = 0
        ' If the log file is missing, FileLen fails, ProtocolFileLength stays 0 and a new log file
        ' is started.
        ProtocolFileLength = FileLen(Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt")

        If ProtocolFileLength = 0 Then StartNewProtocolFile()


        SaveSetting("BackProtection Platform", "settings", "Bereich1_Pfad", "c:\Windows\")
        ' Autostart is registered only when the EULA is accepted and "Auto" is 1; the Run entry
        ' passes /autorun, which the checks above and Timer5 look for.
        If GetSetting("BackProtection Platform", "boot", "eulaaccepted", 0) = 1 And GetSetting("BackProtection Platform", "settings", "Auto", 0) = 1 Then
            'Autostart
            Dim REG As Microsoft.Win32.RegistryKey
            REG = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            REG.SetValue("BackProtection Platform", """" & System.Reflection.Assembly.GetEntryAssembly().Location & """" & " /autorun")
            REG.Close()
        End If

        If Command() = "/autorun" Then
            Timer5.Enabled = True
        End If

        If GetSetting("BackProtection Platform", "settings", "MonthUpdateChkEnabled", 1) = 1 Then Timer8.Enabled = True


        ' Each start appends a blank line and a timestamped start entry to the log.
        FileOpen(1, Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt", OpenMode.Append)

        PrintLine(1)

        PrintLine(1, Format(Now, "dd.MM.yyyy HH:mm:ss") & ": Starten von BackProtection")

        FileClose(1)

        'file list
        Dim part1, part2 As String
        Dim ListChanged

        ' The file list counts as changed when its date, its time or its size differs from the
        ' stored "fdt"/"fsz"; the check is skipped when neither value is stored yet.
        If GetSetting("BackProtection Platform", "settings", "fdt") = "" And GetSetting("BackProtection Platform", "settings", "fsz") = "" Then GoTo skipfile
        If Format(FileDateTime(Form10.WorkDir.Text & "~filelist.inf"), "Long Date") = Format(GetSetting("BackProtection Platform", "settings", "fdt"), "Long Date") Then GoTo skipfiledatum
        ListChanged = 1
skipfiledatum:
        If Format(FileDateTime(Form10.WorkDir.Text & "~filelist.inf"), "Long Time") = Format(GetSetting("BackProtection Platform", "settings", "fdt"), "Long Time") Then GoTo skipfiledatum1
        ListChanged = 1

skipfiledatum1:

        If Str(FileLen(Form10.WorkDir.Text & "~filelist.inf")) = Str(GetSetting("BackProtection Platform", "settings", "fsz")) Then GoTo skipfilegröße

        ListChanged = 1
skipfilegröße:


        ' The -1 default stays when FileLen fails on a missing list, which also marks the list as
        ' changed.
        Dim ListFileLength As Object = -1
        ListFileLength = FileLen(Form10.WorkDir.Text & "~filelist.inf")

        If ListFileLength = -1 Then ListChanged = 1


        ' A change stores the list's new date and size and enables Timer16.
        If ListChanged = 1 Then SaveSetting("BackProtection Platform", "settings", "fdt", FileDateTime(Form10.WorkDir.Text & "~filelist.inf")) : SaveSetting("BackProtection Platform", "settings", "fsz", FileLen(Form10.WorkDir.Text & "~filelist.inf")) : Timer16.Enabled = True

skipfile:

        FileOpen(1, Form10.WorkDir.Text & "~filelist.inf", OpenMode.Input)

        ' The list holds pairs of lines, a path and then a flag, where "1" shows as locked
        ' (Gesperrt) and anything else as unlocked; at most 251 pairs are read.
        For i = 0 To 250
            part1 = LineInput(1)
            ' An EOF right after the path line drops a final path that has no flag line.
            If EOF(1) = True Then Exit For
            If part1 = "" Then Exit For
            part2 = LineInput(1)

            Dim Entry As ListViewItem = ListView2.Items.Add(part1)
            If part2 = "1" Then
                Entry.SubItems.Add("Gesperrt")
            Else
                Entry.SubItems.Add("Entsperrt")
            End If

            Entry = Nothing
            If EOF(1) = True Then Exit For
        Next

        FileClose(1)

        ' Status 0 shows protection as inactive, disables three panels and starts Timer15.
        If GetSetting("BackProtection Platform", "settings", "Status", 1) = 0 Then
            ToolStripComboBox1.Text = "Schutz nicht aktiv"
            Panel6.Enabled = False
            Panel7.Enabled = False
            Panel8.Enabled = False
            Me.Timer15.Enabled = True
        Else
            ToolStripComboBox1.Text = "Schutz aktiv"
        End If
        ' Defaults come from the working area, e.g. 1920 wide gives Left 28.8 and Width 1862.4.
        Me.Left = GetSetting("BackProtection Platform", "settings", "Window_left", My.Computer.Screen.WorkingArea.Width * 0.015)
        Me.Top = GetSetting("BackProtection Platform", "settings", "Window_top", My.Computer.Screen.WorkingArea.Height * 0.03)
        Me.Width = GetSetting("BackProtection Platform", "settings", "Window_width", My.Computer.Screen.WorkingArea.Width * 0.97)
        Me.Height = GetSetting("BackProtection Platform", "settings", "Window_height", My.Computer.Screen.WorkingArea.Height * 0.8)

        If GetSetting("BackProtection Platform", "settings", "Window", 0) = 1 Then Me.WindowState = FormWindowState.Maximized

        If GetSetting("BackProtection Platform", "settings", "showdoc", 1) = 1 Then Panel10.Visible = True

        Me.Timer12.Enabled = True

        ' The listed files are locked, with Form13 as progress window while StartUp is 1.
        UpdateFileStatus()
        WatchHDDs()

        ' Reached only on the full startup path, so locking during UpdateFileStatus still ran with
        ' StartUp = 1.
        StartUp = 0

Ende:

    End Sub

    Private Sub Form1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        ' LastWS records 1 for normal and 2 for maximized; a minimized window leaves it unchanged.
        If Me.WindowState = FormWindowState.Normal Then LastWS = 1
        If Me.WindowState = FormWindowState.Maximized Then LastWS = 2

        ' Centers Panel5 in Panel4, e.g. widths 800 and 300 give Left 250.
        Panel5.Left = Panel4.Width / 2 - Panel5.Width / 2

        Panel2.Height = Panel4.Height - 8

        Panel8.Height = Panel5.Height - Panel8.Top

        PictureBox1.Width = Panel2.Width
        PictureBox1.Height = 200
        ' Because the width equals Panel2's width, Left is always 0 and the picture sits at
        ' Panel2's bottom edge.
        PictureBox1.Left = Panel2.Width - PictureBox1.Width
        PictureBox1.Top = Panel2.Height - PictureBox1.Height

        ' Form6's checkbox is only reset for a normal or maximized window.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        Form6.CheckBox1.Checked = False

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        ' The timer is one-shot and must be re-enabled elsewhere to fire again.
        Timer1.Enabled = False

        ' Any running Timer6 or Timer4, a disabled "Warning" or "Sysfolder" setting, or a checked
        ' Form6 box suppresses the notice, and a non-minimized window never shows it.
        If Timer6.Enabled = True Then Exit Sub

        If GetSetting("BackProtection Platform", "settings", "Warning", 1) = 0 Then Exit Sub

        If GetSetting("BackProtection Platform", "settings", "Sysfolder", 1) = 0 Then Exit Sub

        If Form6.CheckBox1.Checked = True Then Exit Sub

        If Timer4.Enabled = True Then Exit Sub

        If Me.WindowState = FormWindowState.Minimized Then GoTo KleineMeldung

        Exit Sub

KleineMeldung:

        ' WindowOpen set to "1" keeps a second Form6 notice from opening while one is shown.
        If Form6.WindowOpen.Text = "1" Then Exit Sub

        Beep()
        Form6.WindowOpen.Text = "1"
        Form6.Text = Me.Text
        Form6.Show()
        Exit Sub

    End Sub

End Class
