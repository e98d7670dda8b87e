Imports WindowsApplication1.My

Public Class StartTests

    <Fact>
    Public Sub WithoutInstallMarkerTheProgramRefusesToStart()
        Run(Sub()
                Prepare()
                ' Prepare sets unlck; without it the start ends with one message, and the window
                ' disposes before any work folder is made.
                DeleteSetting(App, "settings", "unlck")
                Answer("OK")
                Dim window = Main
                window.Show()
                Assert.True(WaitFor(Function() window.IsDisposed))
                Assert.Contains("nicht vollständig installiert", Seen.Single())
                Assert.False(IO.Directory.Exists(Work))
            End Sub)
    End Sub

    <Fact>
    Public Sub BlockedStartOffersTheInformationPageAndCloses()
        Run(Sub()
                Prepare()
                SaveSetting(App, "settings", "persec", "1")
                ' With persec set the start is refused; answering Yes opens the information page
                ' through explorer.exe, and again no work folder is made.
                Answer("Yes")
                Dim window = Main
                window.Show()
                Assert.True(WaitFor(Function() window.IsDisposed))
                Assert.Contains("unterbrochen", Seen.Single())
                Assert.Contains("http://www.vendor.example/backprotection/", Opened())
                Assert.False(IO.Directory.Exists(Work))
            End Sub)
    End Sub

    <Fact>
    Public Sub NormalStartCreatesWorkFolderAndProtocolAndLocksTheListedFiles()
        Run(Sub()
                Dim data = Prepare()
                IO.Directory.CreateDirectory(Work)
                Dim locked = IO.Path.Combine(data, "a.txt"), open = IO.Path.Combine(data, "b.txt")
                IO.File.WriteAllText(locked, "a")
                IO.File.WriteAllText(open, "b")
                ' The list marks a with 1 and b with 0, in a work folder made beforehand.
                IO.File.WriteAllLines(Work & "~filelist.inf", {locked, "1", open, "0"})
                Main.Show()
                Assert.Contains("# BackProtection 9 - Protokoll", Protocol())
                Assert.Contains(": Starten von BackProtection", Protocol())
                Dim rows = Main.ListView2.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
                Assert.Equal("Gesperrt", rows(locked))
                Assert.Equal("Entsperrt", rows(open))
                ' The read runs in the same process as the program, where its share lock holds, so
                ' it throws.
                Assert.Throws(Of IO.IOException)(Sub() IO.File.ReadAllText(locked))
                Assert.Equal("b", IO.File.ReadAllText(open))
                Assert.Equal("Schutz aktiv", Main.ToolStripComboBox1.Text)
                ' A normal start opens no dialog.
                Assert.Empty(Seen)
            End Sub)
    End Sub

    <Fact>
    Public Sub FirstRunShowsTheLicenceThenAsksForAutostart()
        Run(Sub()
                Prepare()
                DeleteSetting(App, "boot", "eulaaccepted")
                ' Answers: the licence with Annehmen, the autostart question with Yes, then OK
                ' twice.
                Answer("Annehmen", "Yes", "OK", "OK")
                Main.Show()
                Assert.Equal("1", GetSetting(App, "boot", "eulaaccepted"))
                Assert.True(WaitFor(Function() Seen.Count = 4))
                ' Seen(1) is the autostart question answered Yes, which stores Auto 1 and a Run
                ' entry ending in " /autorun".
                Assert.Contains("automatisch beim Systemstart", Seen(1))
                Assert.Equal("1", GetSetting(App, "settings", "Auto"))
                Dim run = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                Assert.EndsWith(""" /autorun", CStr(run.GetValue(App)))
                ' Seen(3), the last of the four dialogs, is the update-check message.
                Assert.Contains("nach Aktualisierungen suchen", Seen(3))
            End Sub)
    End Sub

    <Fact>
    Public Sub StartWarnsOfAChangedListAndOfProtectionOff()
        Run(Sub()
                Dim a = PrepareList("a.txt")(0)
                SaveSetting(App, "settings", "fsz", "1")
                ' An fsz of 1 differs from the list file's length, so the start warns of a changed
                ' list; Status 0 starts with protection off.
                SaveSetting(App, "settings", "Status", "0")
                Main.Show()
                Assert.True(WaitFor(Function() Seen.Count = 2))
                Assert.Contains(Seen, Function(m) m.Contains("Liste der zu sperrenden Dateien verändert"))
                Assert.Contains(Seen, Function(m) m.Contains("nicht aktiv"))
                Assert.Equal("Schutz nicht aktiv", Main.ToolStripComboBox1.Text)
                Assert.False(Main.Panel6.Enabled Or Main.Panel7.Enabled Or Main.Panel8.Enabled)
                Assert.False(IsLocked(a))
                ' The warning stores the list file's real length in fsz.
                Assert.Equal(CStr(FileLen(Work & "~filelist.inf")), GetSetting(App, "settings", "fsz"))
            End Sub)
    End Sub

    <Fact>
    Public Sub ALongListShowsTheLockingProgress()
        Run(Sub()
                ' A list of 81 files, each marked 1.
                Dim files = PrepareList(Enumerable.Range(0, 81).Select(Function(i) i & ".txt").ToArray())
                Main.Show()
                Dim progress = MyProject.Forms.Form13
                Assert.False(progress.Visible)
                ' Form13 was shown while locking and is hidden again, with Panel2 at least as wide
                ' as Panel1.
                Assert.True(progress.Panel2.Width >= progress.Panel1.Width)
                Assert.True(files.All(AddressOf IsLocked))
                ' filecnt counts all 81 files.
                Assert.Equal("81", GetSetting(App, "settings", "filecnt"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheBackgroundHelperAnswersTheHeartbeat()
        Run(Sub()
                Prepare()
                ' A 100 ms interval makes Timer13 handle the heartbeat within the wait.
                Main.Timer13.Interval = 100
                Main.Show()
                SaveSetting(App, "settings", "rchk", "1")
                Assert.True(WaitFor(Function() GetSetting(App, "settings", "rchk") = "2"))
                Assert.True(WaitFor(Function() GetSetting(App, "settings", "rchkrev") = "1"))
                ' rchkrev goes to 1 and back to 0; secchk started with /backgr writes the 0.
                Assert.True(WaitFor(Function() GetSetting(App, "settings", "rchkrev") = "0"))
            End Sub)
    End Sub

End Class
