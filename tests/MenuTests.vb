''' <summary>
''' Checks Form1's protocol and help menus. Every file or page they open goes through explorer.exe,
''' whose logged argument Opened waits for and returns. Questions are answered from the queue filled
''' by Answer, and the about box's text is read from the dialogs recorded in Seen.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub ProtocolMenuShowsTheProtocolAndStartsANewOneOnYes()
        Run(Sub()
                Start()
                Main.AnzeigenToolStripMenuItem.PerformClick()
                ' The protocol is opened through explorer.exe with a backslash path ending in the
                ' BackProtection folder.
                Assert.Contains("BackProtection\BackProtection 9 - Protokoll.txt", Opened())
                Dim before = Protocol()

                Answer("No")
                Main.LöschenToolStripMenuItem.PerformClick()
                Assert.Equal(before, Protocol())
                ' Answering No leaves the protocol as it was and makes no .bak copy.
                Assert.False(IO.File.Exists(Work & "BackProtection 9 - Protokoll.bak"))

                Answer("Yes")
                Main.LöschenToolStripMenuItem.PerformClick()
                ' Answering Yes moves the old text into the .bak file and starts a new protocol
                ' with its header and a creation line, but without the start entry.
                Assert.Equal(before, IO.File.ReadAllText(Work & "BackProtection 9 - Protokoll.bak"))
                Assert.StartsWith("# BackProtection 9 - Protokoll", Protocol())
                Assert.Contains(": Erstellen dieser Protokolldatei", Protocol())
                Assert.DoesNotContain("Starten von BackProtection", Protocol())
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpMenuOpensDocumentationAndPagesAndShowsAbout()
        Run(Sub()
                Start()
                Assert.True(Main.Panel10.Visible)
                Main.BackProtectionHilfeToolStripMenuItem.PerformClick()
                Assert.False(Main.Panel10.Visible)
                ' The help item hides Panel10, stores showdoc 0 and opens the PDF.
                Assert.Equal("0", GetSetting(App, "settings", "showdoc"))
                Assert.Contains("\Dokumentation.pdf", Opened())
                Dim pages As New List(Of String)
                For Each item In {Main.SoftwareSupportToolStripMenuItem, Main.TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem, Main.WeitereProdukteToolStripMenuItem}
                    ' The log is deleted before each item, so Opened returns only that item's
                    ' page.
                    IO.File.Delete(Explorer)
                    item.PerformClick()
                    pages.Add(Opened())
                Next
                Assert.All(pages, Sub(page) Assert.StartsWith("http://", page))
                Assert.Contains("http://www.vendor.example/backprotection/tipps/" & vbLf, pages)

                Answer("OK")
                ' Prepare cleared Seen, so the about box is its single entry: the window title,
                ' then its label's text, joined by vbLf.
                Main.ÜberBackProtectionToolStripMenuItem.PerformClick()
                ' Under the test runner the entry assembly, whose title and version Form3 shows, is the runner.
                Assert.Equal("Über BackProtection" & vbLf & My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString, Seen.Single())
            End Sub)
    End Sub

End Class
