Imports WindowsApplication1.My

Public Class DialogTests

    <Fact>
    Public Sub SecureDeleteOverwritesAndDeletesTheChosenFilesButNotALockedOne()
        Run(Sub()
                ' PrepareList writes locked.bin into a fresh folder and lists it marked 1, so the
                ' started program holds it locked; plain and link are made in that same folder.
                Dim locked = PrepareList("locked.bin")(0)
                Dim plain = locked.Replace("locked", "plain"), link = locked.Replace("locked", "link")
                IO.File.WriteAllBytes(plain, Enumerable.Repeat(CByte(7), 100000).ToArray())
                ' ln without -s makes a hard link, so link shares plain's content and still shows
                ' the bytes Form7 wrote after plain's name is deleted.
                Process.Start(New ProcessStartInfo("ln", plain & " " & link) With {.UseShellExecute = False}).WaitForExit()
                Main.Show()
                ' The file dialog gets both quoted paths typed in as its file names, the
                ' secure-delete window is answered with "Sicher löschen", and the result message
                ' with OK.
                Answer("""" & plain & """ """ & locked & """", "Sicher löschen", "OK")
                Main.DateienSicherLöschenToolStripMenuItem1.PerformClick()
                Assert.False(IO.File.Exists(plain))
                ' The 100000 bytes of 7 must read back as 100000 zeros: Form7 writes 65536 bytes,
                ' then Rest is 34464 and Math.Min gives 34464, and Flush(True) puts both blocks on
                ' disk before the delete.
                Assert.Equal(100000, IO.File.ReadAllBytes(link).Count(Function(b) b = 0))
                Assert.True(IO.File.Exists(locked))
                ' Seen(2) is the third dialog recorded, after the file dialog and Form7. The
                ' locked file fails and is the only name after the line break.
                Assert.Equal("Diese Dateien konnten nicht gelöscht werden:" & vbCrLf & locked, Seen(2))
            End Sub)
    End Sub

    <Fact>
    Public Sub SystemInformationShowsTheSystemAndTheEnvironment()
        Run(Sub()
                Start()
                Main.SysteminformationenAnzeigenToolStripMenuItem1.PerformClick()
                ' The default instance on this Run's thread is the one the menu item showed.
                Dim info = MyProject.Forms.Form9
                Assert.True(info.Visible)
                Assert.StartsWith("Betriebssystem: ", info.TextBox1.Text)
                Assert.Contains("Bildschirmauflösung:", info.TextBox1.Text)
                ' Home is what Prepare put in HOMEPATH, and the following vbCrLf shows the value
                ' ends there.
                Assert.Contains(": HOMEPATH=" & Home & vbCrLf, info.TextBox2.Text)
                info.Button1.PerformClick()
                Assert.True(info.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAreStoredShownAgainAndTakeEffect()
        Run(Sub()
                Dim data = Start()
                ' The watcher is pointed at the test's folder and started, so the fourth option's
                ' effect on EnableRaisingEvents can be seen.
                Main.FileSystemWatcher1.Path = data
                Main.FileSystemWatcher1.EnableRaisingEvents = True
                Dim run = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
                Dim shown As String = Nothing
                ' Queues one answer for the options dialog and opens it. The answer records the
                ' four boxes as 1s and 0s in shown, flips the named boxes and presses Button1.
                Dim toggle = Sub(boxes() As String)
                                 Answer(Sub(f)
                                            Dim options = CType(f, WindowsApplication1.Form11)
                                            shown = String.Concat({options.CheckBox1, options.CheckBox2, options.CheckBox3, options.CheckBox4}.Select(Function(c) If(c.Checked, "1", "0")))
                                            For Each box In boxes
                                                Dim c = CType(options.Controls(box), CheckBox)
                                                c.Checked = Not c.Checked
                                            Next
                                            options.Button1.PerformClick()
                                        End Sub)
                                 Main.OptionenToolStripMenuItem1.PerformClick()
                             End Sub

                toggle({"CheckBox2", "CheckBox3", "CheckBox4"})
                Assert.Equal("1001", shown)
                ' The boxes map in order to these keys: the stored 1001, with boxes 2, 3 and 4
                ' flipped, becomes 1110.
                Assert.Equal({"1", "1", "1", "0"}, {"Warning", "Auto", "MonthUpdateChkEnabled", "Sysfolder"}.Select(Function(k) GetSetting(App, "settings", k)))
                ' Checking the second box writes a Run entry ending in /autorun; clearing it
                ' removes the entry again.
                Assert.EndsWith(""" /autorun", CStr(run.GetValue(App)))
                ' With the fourth box cleared the watcher stops; setting it again starts it.
                Assert.False(Main.FileSystemWatcher1.EnableRaisingEvents)

                toggle({"CheckBox2", "CheckBox4"})
                ' The dialog opens with what was stored by the previous toggle.
                Assert.Equal("1110", shown)
                Assert.Equal("0", GetSetting(App, "settings", "Auto"))
                Assert.Null(run.GetValue(App))
                Assert.True(Main.FileSystemWatcher1.EnableRaisingEvents)
                ' Switched off again before Run disposes the window.
                Main.FileSystemWatcher1.EnableRaisingEvents = False
            End Sub)
    End Sub

    <Fact>
    Public Sub QuittingAsksAppliesPendingChangesAndSavesTheWindow()
        Dim a As String = Nothing
        Run(Sub()
                a = PrepareList("a.txt")(0)
                Main.Show()
                Dim window = Main
                ' Answering Abbrechen to the quit question cancels the close, so the window stays
                ' alive.
                Answer("Abbrechen")
                window.Close()
                Assert.False(window.IsDisposed)

                window.WindowState = FormWindowState.Minimized
                Assert.True(WaitFor(Function() window.WindowState = FormWindowState.Minimized))
                Answer("Abbrechen")
                window.Close()
                Assert.False(window.IsDisposed)
                ' A close that is cancelled while minimized still keeps the window, and leaves
                ' Form5 TopMost.
                Assert.True(MyProject.Forms.Form5.TopMost)
                window.WindowState = FormWindowState.Normal

                SelectOnly(a)
                ' ToolStripButton3 marks a without ToolStripButton6 applying it, so the change is
                ' still pending when quitting.
                window.ToolStripButton3.PerformClick()
                Answer("Beenden")
                window.Close()
                Assert.True(window.IsDisposed)
                ' Three dialogs: the two cancelled quit questions and this one.
                Assert.Equal(3, Seen.Count)
                Assert.EndsWith(": Beenden von BackProtection" & vbCrLf, Protocol())
                Assert.Equal(CStr(window.Width), GetSetting(App, "settings", "Window_width"))
                ' Quitting applied the pending mark: a stays listed, now with 0.
                Assert.Equal({a, "0"}, IO.File.ReadAllLines(Work & "~filelist.inf"))
            End Sub)
        ' The next start shows the list again, without the warning that it was changed.
        Run(Sub()
                ' A new Run is a new thread with a new Form1, but without Prepare the settings and
                ' the list from the first run remain.
                Main.Show()
                Assert.Equal("Entsperrt", Status(a))
                Assert.True(WaitFor(Function() Not Main.Timer11.Enabled))
                ' Seen is not cleared between the runs, so its first three entries are the earlier
                ' dialogs and nothing new may follow them.
                Assert.Empty(Seen.Skip(3))
            End Sub)
    End Sub

End Class
