' Menu, timer and link handlers of the main form. Timer2 rebuilds a status text on each tick from
' the fixed drives, the per-drive activity flags HDDActivity0 to HDDActivity7 and the memory
' figures, then clears those flags. The menu items open other forms (options, license, about,
' secure delete, system information) or hand documents and web addresses to explorer.exe. Timers 3
' to 8 each switch themselves off on their first tick. Timer7 runs the autostart prompt and then
' the update check, and Timer8 runs a once-a-month update prompt. Settings go through
' GetSetting/SaveSetting under one application name and the "settings" section, and hidden text
' fields on Form10 supply the working directory and the session's no-update-check flag. Every
' handler starts with On Error Resume Next, so a failing statement is skipped and the next one
' runs.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The index i counts every drive in the Drives collection, not only fixed ones. The flag
    ''' HDDActivityN therefore marks the Nth drive in that collection, and drives past index 7 never
    ''' get a marker.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Dim i
        Dim InfoText As String = "Festplatten-Laufwerke:" & vbCrLf
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            If My.Computer.FileSystem.Drives.Item(i).DriveType = IO.DriveType.Fixed Then
                ' The first character of the drive's ToString gives the letter, e.g. "C:\" becomes
                ' "C", and the colon is added after it.
                InfoText = InfoText & Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).ToString, 1) & ":"
                ' An empty volume label takes the empty branch, so no brackets are written for
                ' that drive.
                If My.Computer.FileSystem.Drives.Item(i).VolumeLabel = "" Then
                Else
                    InfoText = InfoText & " [" & My.Computer.FileSystem.Drives.Item(i).VolumeLabel & "]"
                End If
                ' The free share is 100 / TotalSize * TotalFreeSpace, truncated by Fix. For
                ' example, 500 GB total with 125 GB free gives 25.
                Dim Free As String = Str(Fix((100 / My.Computer.FileSystem.Drives.Item(i).TotalSize * My.Computer.FileSystem.Drives.Item(i).TotalFreeSpace)))
                ' Str puts a leading space before a nonnegative number, and this line removes it
                ' so the text reads "(25% frei)".
                Free = Microsoft.VisualBasic.Right(Free, Len(Free) - 1)
                InfoText = InfoText & "  (" & Free & "% frei)  "
                ' A drive gets the "o" marker only when its flag is exactly 1 and its index
                ' matches the flag's number.
                If HDDActivity0 = 1 And i = 0 Then InfoText = InfoText & "  o"
                If HDDActivity1 = 1 And i = 1 Then InfoText = InfoText & "  o"
                If HDDActivity2 = 1 And i = 2 Then InfoText = InfoText & "  o"
                If HDDActivity3 = 1 And i = 3 Then InfoText = InfoText & "  o"
                If HDDActivity4 = 1 And i = 4 Then InfoText = InfoText & "  o"
                If HDDActivity5 = 1 And i = 5 Then InfoText = InfoText & "  o"
                If HDDActivity6 = 1 And i = 6 Then InfoText = InfoText & "  o"
                If HDDActivity7 = 1 And i = 7 Then InfoText = InfoText & "  o"
                InfoText = InfoText & vbCrLf
            End If
        Next
        ' The flags are cleared after each report, so a marker shows only activity that was
        ' flagged since the previous tick.
        HDDActivity0 = 0
        HDDActivity1 = 0
        HDDActivity2 = 0
        HDDActivity3 = 0
        HDDActivity4 = 0
        HDDActivity5 = 0
        HDDActivity6 = 0
        HDDActivity7 = 0
        InfoText = InfoText & vbCrLf & "Arbeitsspeicher:" & vbCrLf
        ' With 8192 MB total and 2048 MB available, the result is 25. Str keeps its leading space
        ' here, which separates the number from the colon.
        Dim FreeRam As String = Str(Fix((100 / My.Computer.Info.TotalPhysicalMemory * My.Computer.Info.AvailablePhysicalMemory)))
        ' The virtual memory share is computed the same way as the physical memory share above.
        Dim FreeVirtual As String = Str(Fix((100 / My.Computer.Info.TotalVirtualMemory * My.Computer.Info.AvailableVirtualMemory)))
        ' Dividing the byte count by 1048576 (1024 * 1024) gives whole megabytes, e.g. 8589934592
        ' bytes gives 8192 MB.
        InfoText = InfoText & "Verfügbarer physischer Speicher:" & FreeRam & " % von" & Str(Fix(My.Computer.Info.TotalPhysicalMemory / 1048576)) & " MB RAM" & vbCrLf
        InfoText = InfoText & "Verfügbarer virtueller Speicher:" & FreeVirtual & " % von" & Str(Fix(My.Computer.Info.TotalVirtualMemory / 1048576)) & " MB"
        ' When the rebuilt text matches what Label1 already shows, the tick ends without assigning
        ' the text.
        If Label1.Text = InfoText Then
            Exit Sub
        End If
        Label1.Text = InfoText
    End Sub

    ''' <summary>
    ''' This handler only starts Timer3, so Panel5 appears on Timer3's first tick and not right
    ''' away.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        On Error Resume Next
        Timer3.Enabled = True
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' Timer3 is switched off first, so each start shows the panel and re-enables the menu item
        ' exactly once.
        Timer3.Enabled = False
        SysteminformationenAnzeigenToolStripMenuItem.Enabled = True
        Panel5.Visible = True
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' Timer4's first tick only switches the timer off and does nothing else.
        Timer4.Enabled = False
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        ' Calls the form's resize handler directly, passing Me as the sender and forwarding this
        ' event's arguments.
        Form1_Resize(Me, e)
    End Sub

    Public Sub Form1WS()
        On Error Resume Next
        ' LastWS value 1 restores the window to normal and 2 maximizes it. Any other value leaves
        ' the window state as it is.
        If LastWS = 1 Then Me.WindowState = FormWindowState.Normal
        If LastWS = 2 Then Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub OptionenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionenToolStripMenuItem1.Click
        On Error Resume Next
        ' Form11 is closed before its check boxes are set from the stored values. When a setting
        ' is missing, Sysfolder, Warning and MonthUpdateChkEnabled default to 1 and Auto defaults
        ' to 0.
        Form11.Close()
        If GetSetting("BackProtection Platform", "settings", "Sysfolder", 1) = 1 Then Form11.CheckBox4.Checked = True
        If GetSetting("BackProtection Platform", "settings", "Warning", 1) = 1 Then Form11.CheckBox1.Checked = True
        If GetSetting("BackProtection Platform", "settings", "Auto", 0) = 1 Then Form11.CheckBox2.Checked = True
        If GetSetting("BackProtection Platform", "settings", "MonthUpdateChkEnabled", 1) = 1 Then Form11.CheckBox3.Checked = True
        Form11.ShowDialog()
    End Sub

    Private Sub BackProtectionHilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackProtectionHilfeToolStripMenuItem.Click
        On Error Resume Next
        Panel10.Visible = False
        ' Storing showdoc as 0 records that the documentation hint has been dealt with, and the
        ' hint panel is hidden at the same time.
        SaveSetting("BackProtection Platform", "settings", "showdoc", 0)
        ' The doubled quotes wrap the PDF path in quotes, so an install folder that contains
        ' spaces still reaches explorer.exe as one argument.
        Shell("explorer.exe """ & My.Application.Info.DirectoryPath & "\Dokumentation.pdf""", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub AufAktualisierungenPrüfenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AufAktualisierungenPrüfenToolStripMenuItem1.Click
        On Error Resume Next
        ' The update check is started by navigating Form10's embedded browser. This handler does
        ' not show Form10 itself.
        Form10.WebBrowser1.Navigate("http://www.brisario.de/data/bp9updatecheck.html")
    End Sub

    Private Sub ÜberBackProtectionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÜberBackProtectionToolStripMenuItem.Click
        On Error Resume Next
        Form3.ShowDialog()
    End Sub

    Private Sub EndbenutzerLizenzvertragEinsehenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EndbenutzerLizenzvertragEinsehenToolStripMenuItem.Click
        On Error Resume Next
        Form4.ShowDialog()
    End Sub

    Private Sub BeendenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem1.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub DateienSicherLöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateienSicherLöschenToolStripMenuItem1.Click
        On Error Resume Next
        OpenFileDialog1.Title = "Dateien sicher löschen"
        OpenFileDialog1.Multiselect = True
        ' Clearing FileName keeps the previous selection from being prefilled. If the dialog is
        ' cancelled, the handler exits before Form7 is touched.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then 'User selects file from OFD
        Else
            Exit Sub
        End If
        ' Form7 is closed and its list cleared before the new file names are loaded, so the modal
        ' dialog lists only this selection.
        Form7.Close()
        Form7.ListBox1.Items.Clear()
        Dim i
        For i = 0 To OpenFileDialog1.FileNames.Count - 1
            Form7.ListBox1.Items.Add(OpenFileDialog1.FileNames(i))
        Next
        Form7.ShowDialog()
    End Sub

    ''' <summary>
    ''' Fills two text boxes on Form9: TextBox1 gets the OS, memory, IP and screen summary, and
    ''' TextBox2 gets a numbered list of environment variables. Form9 is then shown modeless, next
    ''' to this form.
    ''' </summary>
    Private Sub SysteminformationenAnzeigenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SysteminformationenAnzeigenToolStripMenuItem1.Click
        On Error Resume Next
        Dim i
        Dim Footnote As String = ""
        Form9.TextBox1.Text = ""

        If Not Environment.Is64BitOperatingSystem Then
            Form9.TextBox1.Text = Form9.TextBox1.Text & "Betriebssystem: " & My.Computer.Info.OSFullName & ", Version " & My.Computer.Info.OSVersion & ", 32 bit" & vbCrLf
        Else
            Form9.TextBox1.Text = Form9.TextBox1.Text & "Betriebssystem: " & My.Computer.Info.OSFullName & ", Version " & My.Computer.Info.OSVersion & ", 64 bit" & vbCrLf
        End If

        ' The footnote text treats a total of exactly 3581 MB as the addressing limit of a 32-bit
        ' system and adds an asterisk note under the memory line.
        If Fix(My.Computer.Info.TotalPhysicalMemory / 1048576) = 3581 Then Footnote = "*"
        Form9.TextBox1.Text = Form9.TextBox1.Text & "Physischer Speicher insgesamt:" & Str(Fix(My.Computer.Info.TotalPhysicalMemory / 1048576)) & " MB RAM" & Footnote & vbCrLf
        Form9.TextBox1.Text = Form9.TextBox1.Text & "Virtueller Speicher insgesamt:" & Str(Fix(My.Computer.Info.TotalVirtualMemory / 1048576)) & " MB" & vbCrLf
        If Footnote = "*" Then
            Form9.TextBox1.Text = Form9.TextBox1.Text & "* Dieser Wert stellt die Obergrenze des ansprechbaren Arbeitsspeichers eines 32-bit-Betriebssystems dar. Möglicherweise ist tatsächlich mehr Speicher vorhanden." & vbCrLf
        End If
        ' The asterisk after the heading points to the network note that is appended after the
        ' address loop.
        Form9.TextBox1.Text = Form9.TextBox1.Text & "IP-Adressen:" & "*" & vbCrLf
        Dim v As Object = 1
        ' At most the first 11 entries of the host's address list are written. v numbers only the
        ' lines that are actually written, starting at 1.
        For i = 0 To 10
            If System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList.GetValue(i).ToString = "" Then GoTo NächsteAdresse
            Form9.TextBox1.Text = Form9.TextBox1.Text & Str(v) & ": " & System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList.GetValue(i).ToString & vbCrLf
            v = v + 1
NächsteAdresse:
        Next
        Form9.TextBox1.Text = Form9.TextBox1.Text & "* Wenn sich dieser Computer innerhalb eines Netzwerks befindet, werden in einigen Fällen lokale IP-Adressen angezeigt. Klicken Sie oben rechts auf ""Eigene IP-Adresse ermitteln"", um die IP-Adresse anzuzeigen, welche Ihr Computer beim Zugriff auf das Internet verwendet." & vbCrLf
        ' Each Str value brings its own leading space, which gives text like "Bildschirmauflösung:
        ' 1920 x 1080 Pixel".
        Form9.TextBox1.Text = Form9.TextBox1.Text & "Bildschirmauflösung:" & Str(My.Computer.Screen.Bounds.Width) & " x" & Str(My.Computer.Screen.Bounds.Height) & " Pixel, Farbtiefe:" & Str(My.Computer.Screen.BitsPerPixel) & " bit"
        Form9.TextBox2.Text = ""
        v = 1
        ' Up to 256 environment entries are probed by index. Empty results are skipped, so the
        ' numbering stays continuous.
        For i = 0 To 255
            Dim x As String = Environ(i)
            If x = "" Then GoTo NächsteVariable
            ' Right(Str(v), Len(Str(v)) - 1) drops Str's leading space, so each entry reads like
            ' "1: NAME=value".
            Form9.TextBox2.Text = Form9.TextBox2.Text & Microsoft.VisualBasic.Right(Str(v), Len(Str(v)) - 1) & ": " & x & vbCrLf
            v = v + 1
NächsteVariable:
        Next
        ' Form9 is placed 30 px to the right of and 60 px below this form's top-left corner.
        Form9.Left = Me.Left + 30
        Form9.Top = Me.Top + 60
        Form9.Show()
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
        ' When Form10's flag text is "1", the timer just stays off. Otherwise it starts Timer6,
        ' which also only switches itself off, and minimizes the main window.
        If Form10.NoUpdateCheckThisSession.Text = "1" Then Exit Sub
        Timer6.Enabled = True
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False
    End Sub

    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        On Error Resume Next
        Timer7.Enabled = False
        ' Both answers write the Auto setting and change the current user's Run key, and both then
        ' go on to the update check.
        Dim response
        response = MsgBox("Möchten Sie, dass BackProtection automatisch beim Systemstart ausgeführt wird?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If response = MsgBoxResult.Yes Then
            SaveSetting("BackProtection Platform", "settings", "Auto", 1)
            Dim cu As Microsoft.Win32.RegistryKey
            cu = My.Computer.Registry.CurrentUser
            Dim regRun As Microsoft.Win32.RegistryKey
            regRun = cu.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")

            ' The executable path is quoted so that a path with spaces survives as one argument.
            ' The /autorun switch is passed on the command line at system start.
            regRun.SetValue("BackProtection Platform", """" & System.Reflection.Assembly.GetEntryAssembly.Location & """" & " /autorun")
            regRun.Close()
            MsgBox("BackProtection wird beim Systemstart automatisch ausgeführt." & vbCrLf & vbCrLf & "Sie können diese Einstellung jederzeit unter ""Extras - Optionen"" ändern.", MsgBoxStyle.Information)
        End If
        If response = MsgBoxResult.No Then
            SaveSetting("BackProtection Platform", "settings", "Auto", 0)
            Dim cu As Microsoft.Win32.RegistryKey
            cu = My.Computer.Registry.CurrentUser
            Dim regRun As Microsoft.Win32.RegistryKey
            regRun = cu.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            ' DeleteValue raises an error when the value is absent. On Error Resume Next skips
            ' that error, and the key is still closed and the message still shown.
            regRun.DeleteValue("BackProtection Platform")
            regRun.Close()
            MsgBox("Sie können diese Einstellung jederzeit unter ""Extras - Optionen"" ändern.", MsgBoxStyle.Information)
        End If
        MsgBox("BackProtection wird jetzt nach Aktualisierungen suchen." & Chr(13) & "Bitte stellen Sie sicher, dass Ihr PC mit dem Internet verbunden ist.", MsgBoxStyle.Information, "Auf Aktualisierungen prüfen")
        ' Reusing the menu handler gives the same browser navigation as a manual check.
        AufAktualisierungenPrüfenToolStripMenuItem1_Click(Me, e)
    End Sub

    Private Sub EigeneIPAdresseErmittelnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next
        Timer8.Enabled = False
        ' The checks run in a fixed order: the session flag, then the enable setting (default 1),
        ' then whether this month has already been handled.
        If Form10.NoUpdateCheckThisSession.Text = "1" Then Exit Sub
        If GetSetting("BackProtection Platform", "settings", "MonthUpdateChkEnabled", 1) = 1 Then Else Exit Sub
        ' The month is stored in Str form, e.g. March is saved as " 3", and the comparison uses
        ' the same form so the two match.
        If GetSetting("BackProtection Platform", "settings", "MonthUpdateChk", "") = Str(Date.Today.Month) Then Exit Sub
        ' The month is saved before the question is asked, so answering No also counts as handled
        ' until the month number changes.
        SaveSetting("BackProtection Platform", "settings", "MonthUpdateChk", Str(Date.Today.Month))
        ' A minimized window is restored through LastWS before the message box appears.
        If Me.WindowState = FormWindowState.Minimized Then Form1WS()
        Dim response
        response = MsgBox("Möchten Sie jetzt prüfen, ob Aktualisierungen vorliegen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Auf Aktualisierungen prüfen")
        If response = MsgBoxResult.No Then
            MsgBox("Über die Funktion ""? - Auf Aktualisierungen prüfen"" können Sie jederzeit prüfen, ob Aktualisierungen für dieses Produkt vorliegen.", MsgBoxStyle.Information, "Auf Aktualisierungen prüfen")
            Exit Sub
        End If
        Form10.WebBrowser1.Navigate("http://www.brisario.de/data/bp9updatecheck.html")
    End Sub

    Private Sub TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem.Click
        On Error Resume Next
        ' explorer.exe passes the quoted web address on to the system's default handler.
        Shell("explorer.exe ""http://www.vendor.example/backprotection/tipps/""", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub AnzeigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnzeigenToolStripMenuItem.Click
        On Error Resume Next
        ' WorkDir.Text is joined directly to the file name, so it has to end with a path separator
        ' for the path to be valid.
        Shell("explorer.exe """ & Form10.WorkDir.Text & "BackProtection 9 - Protokoll.txt""", AppWinStyle.NormalFocus)
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        ' StartNewProtocolFile is called only when the user answers Yes. Any other answer leaves
        ' the log as it is.
        If MsgBox("Möchten Sie eine neue Protokolldatei beginnen?" & vbCrLf & "Die bisherige Protokolldatei wird als Sicherungskopie (.bak) aufbewahrt.", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then StartNewProtocolFile()
    End Sub

    Private Sub WeitereProdukteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WeitereProdukteToolStripMenuItem.Click
        On Error Resume Next
        ' The link is opened through explorer.exe in the same way as the tips menu item.
        Shell("explorer.exe ""http://goto.brisario.com/023.html""", AppWinStyle.MaximizedFocus)
    End Sub

End Class
