Imports System.Threading
Imports WindowsApplication1.My

Public Class WatchTests

    <Fact>
    Public Sub DriveChangesFillTheLastSixRowsAndMarkTheDrive()
        Run(Sub()
                Dim data = Start()
                ' FileSystemWatcher2 is pointed at the test's folder and started.
                Main.FileSystemWatcher2.Path = data
                Main.FileSystemWatcher2.EnableRaisingEvents = True
                For Each name In {"a", "b", "c", "d", "e"}
                    IO.File.WriteAllText(data & "/" & name, name)
                    ' The 300 ms pauses keep the five writes as separate events in order.
                    Thread.Sleep(300)
                Next
                IO.File.Delete(data & "/c")
                ' Label1 changes to show the drive mark once events arrive.
                Assert.True(WaitFor(Function() Main.Label1.Text.Contains("(") AndAlso Main.Label1.Text.Contains("  o")))
                Assert.True(WaitFor(Function() Main.ListView1.Items.Cast(Of ListViewItem).Any(Function(i) i.SubItems(2).Text = "Gelöscht")))
                Dim rows = Main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text & " " & i.SubItems(3).Text).ToList()
                Main.FileSystemWatcher2.EnableRaisingEvents = False
                ' ListView1 keeps only six rows.
                Assert.Equal(6, rows.Count)
                Assert.Equal("Gelöscht " & data & "/c", rows(0))
                ' Writing raises more than six events, creations and changes, so a's creation, the
                ' earliest, has dropped out. c's deletion, the newest, is on top.
                Assert.DoesNotContain("Erstellt " & data & "/a", rows)
            End Sub)
    End Sub

    <Fact>
    Public Sub WindowsFolderChangesAreLoggedAndWarnOnceWhileMinimized()
        Run(Sub()
                Dim data = Start()
                Main.FileSystemWatcher1.Path = data
                Main.FileSystemWatcher1.EnableRaisingEvents = True
                IO.File.WriteAllText(data & "/sys.dll", "a")
                ' Each change in FileSystemWatcher1's folder is logged with its kind and path.
                Assert.True(WaitFor(Function() Protocol().Contains("Änderung im Windows-Ordner festgestellt - Erstellt - " & data & "/sys.dll")))
                Dim warning = MyProject.Forms.Form6
                ' While the window is not minimized, no warning window appears.
                Assert.False(warning.Visible)

                Main.WindowState = FormWindowState.Minimized
                Assert.True(WaitFor(Function() Main.WindowState = FormWindowState.Minimized))
                IO.File.WriteAllText(data & "/sys2.dll", "b")
                Assert.True(WaitFor(Function() warning.Visible))
                ' Minimized, the next change shows Form6 with WindowOpen at 1.
                Assert.Equal("1", warning.WindowOpen.Text)
                warning.CheckBox1.Checked = True
                warning.Button1.PerformClick()
                Main.FileSystemWatcher1.EnableRaisingEvents = False
                Assert.True(WaitFor(Function() Main.WindowState = FormWindowState.Normal))
                Assert.False(warning.Visible)
                Assert.Equal("", warning.WindowOpen.Text)
                ' Checking the box and pressing Button1 restores the main window and hides the
                ' warning, then clears WindowOpen and, a little later, the box.
                Assert.True(WaitFor(Function() Not warning.CheckBox1.Checked))
            End Sub)
    End Sub

End Class
