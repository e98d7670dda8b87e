''' <summary>
''' Drives the list of protected files through Form1's toolbar: adding files through the file
''' dialog, marking rows, removing them and applying the marks. Rows change at once, but the files
''' are locked or released and ~filelist.inf is rewritten when ToolStripButton6 applies; until then
''' ToolStrip3 is visible. The list file holds each path followed by 1 for locked or 0 for unlocked.
''' After each apply the check helper runs, and the tests wait for Timer11 to stop before reading
''' its outcome from the rows and the protocol.
''' </summary>
Public Class ListTests

    <Fact>
    Public Sub FilesAreAddedLockedUnlockedRemovedAndApplied()
        Run(Sub()
                Dim data = Start()
                Dim a = data & "/a.txt", b = data & "/b.txt"
                IO.File.WriteAllText(a, "a")
                IO.File.WriteAllText(b, "b")
                Answer("""" & a & """ """ & b & """")
                ' The rows read Gesperrt right after adding, yet a is still readable until the
                ' marks are applied.
                Main.ToolStripButton4.PerformClick()
                Assert.Equal("Gesperrt", Status(a))
                Assert.Equal("Gesperrt", Status(b))
                Assert.True(Main.ToolStrip3.Visible)
                Assert.False(IsLocked(a))

                SelectOnly(b)
                Main.ToolStripButton3.PerformClick()
                Main.ToolStripButton6.PerformClick()
                Assert.False(Main.ToolStrip3.Visible)
                Assert.True(IsLocked(a))
                Assert.False(IsLocked(b))
                ' b, marked 0 by ToolStripButton3, comes first in the rewritten list, and a keeps
                ' its 1.
                Assert.Equal({b, "0", a, "1"}, IO.File.ReadAllLines(Work & "~filelist.inf"))
                Assert.True(WaitFor(Function() Not Main.Timer11.Enabled))
                Assert.Equal("Gesperrt", Status(a))
                ' The helper found a locked, so its report file is gone and the protocol has no
                ' "nicht gesperrt".
                Assert.False(IO.File.Exists(Work & "~secchk.tmp"))
                Assert.DoesNotContain("nicht gesperrt", Protocol())

                SelectOnly(b)
                Main.ToolStripButton2.PerformClick()
                SelectOnly(a)
                ' ToolStripButton2 marks b for locking and ToolStripButton5 removes a, so after
                ' applying only b is listed, and filecnt is 1.
                Main.ToolStripButton5.PerformClick()
                Main.ToolStripButton6.PerformClick()
                Assert.False(IsLocked(a))
                Assert.True(IsLocked(b))
                Assert.Equal({b, "1"}, IO.File.ReadAllLines(Work & "~filelist.inf"))
                Assert.Equal("1", GetSetting(App, "settings", "filecnt"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TheHelpersReportMarksAFileThatLostItsLock()
        Run(Sub()
                Dim a = PrepareList("a.txt")(0)
                Main.Show()
                Assert.True(WaitFor(Function() Not Main.Timer11.Enabled))
                SelectOnly(a)
                Main.ToolStripButton2.PerformClick()
                Main.ToolStripButton6.PerformClick()
                ' The file is replaced before the helper looks: the program still holds the old one.
                Answer("OK")
                IO.File.Delete(a)
                ' The new file is not the one whose descriptor the program holds, so the helper
                ' can open it and finds it among none of the held paths; its report triggers the
                ' queued message.
                IO.File.WriteAllText(a, "neu")
                Assert.True(WaitFor(Function() Seen.Contains("Mindestens eine Datei konnte nicht gesperrt werden." & vbCrLf & "Bitte überprüfen Sie die Liste ""Gesperrte Dateien"".")))
                Assert.Equal("Sperren fehlgeschlagen", Status(a))
                Assert.Contains(": (!) Mindestens eine Datei konnte nicht gesperrt werden (!)", Protocol())
                ' The failed report leaves Timer14 enabled.
                Assert.True(Main.Timer14.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub SwitchingProtectionOffReleasesTheLocksAndOnLocksAgain()
        Run(Sub()
                Dim a = PrepareList("a.txt")(0)
                Main.Show()
                Assert.True(IsLocked(a))

                Main.ToolStripComboBox1.PerformClick()
                Main.ToolStripComboBox1.Text = "Schutz nicht aktiv"
                ' Choosing the entry through the combo's text stores Status 0 once the change is
                ' handled.
                Assert.True(WaitFor(Function() GetSetting(App, "settings", "Status") = "0"))
                Assert.False(IsLocked(a))
                Assert.False(Main.Panel8.Enabled)
                ' Switching off releases the lock but keeps a marked 1 in the list, so switching
                ' on again locks it from that list.
                Assert.Equal({a, "1"}, IO.File.ReadAllLines(Work & "~filelist.inf"))

                Main.ToolStripComboBox1.PerformClick()
                Main.ToolStripComboBox1.Text = "Schutz aktiv"
                Assert.True(WaitFor(Function() GetSetting(App, "settings", "Status") = "1"))
                Assert.True(IsLocked(a))
                Assert.True(Main.Panel8.Enabled)
            End Sub)
    End Sub

End Class
