' Checks whether the files listed in ListView2 are really locked and reports the ones that are
' not. Timer11 waits for a report file in Form10's working directory, marks each listed path that
' failed, and then starts Timer14, which keeps reopening every row shown as locked and flags any
' it can open. Timer12 and Timer13 alternate: one writes a setting and the other launches
' secchk.exe in the background if that setting is still 1. Failures are appended with a timestamp
' to the log file in the working directory and shown in a message box.
Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    Private Sub Timer11_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer11.Tick
        On Error Resume Next

        ' Disabled first so that a message box below cannot let another tick start the check
        ' again; only the waiting path re-enables it.
        Timer11.Enabled = False
        ' Sets one second between retries while the report is awaited.
        Timer11.Interval = 1000

        Dim ReportLength As Object = 0
        ' The value decides what Melden does: 1 means some row failed, 2 means no report arrived
        ' in time, and 0 or Empty means no message.
        Dim KFehler

        ' Under On Error Resume Next a missing file leaves ReportLength at 0, so "not there yet"
        ' and "empty" are both treated as waiting.
        ReportLength = FileLen(Form10.WorkDir.Text & "~secchk.tmp")

        If ReportLength = 0 Then
            ' TryIfOk is shared and is not reset here. Starting from 0, it reaches 15 after
            ' fifteen empty ticks, so the sixteenth empty tick reports code 2 instead of waiting
            ' again.
            If TryIfOk >= 15 Then
                KFehler = 2
                GoTo Melden
            End If
            TryIfOk = TryIfOk + 1
            Timer11.Enabled = True
            Exit Sub
        End If

        FileOpen(4, Form10.WorkDir.Text & "~secchk.tmp", OpenMode.Input)
        Dim ZeileF As String
        Dim Index

        ' Each line is the path of a file that could not be locked; the report is only "#ok" when
        ' every file was locked. The helper writes it as ~secchk2.tmp and renames it when done, so
        ' it is never read half written.
        Do While Not EOF(4)
            ZeileF = LineInput(4)
            ' Reading stops at the "#ok" line, but rows matched before it stay marked. Timer14 is
            ' started from here only when Fehlergef is 1; otherwise the sub leaves without
            ' starting it.
            If ZeileF = "#ok" Then
                FileClose(4)
                Kill(Form10.WorkDir.Text & "~secchk.tmp")
                Kill(Form10.WorkDir.Text & "~secchk2.tmp")

                If Fehlergef = 1 Then
                    KFehler = 0
                    GoTo Melden
                End If

                Exit Sub
            End If
            ' The whole line must equal the item text exactly, so a path that differs in case or
            ' spacing marks no row.
            For Index = 0 To ListView2.Items.Count - 1
                If ListView2.Items.Item(Index).text = ZeileF Then
                    ListView2.Items.Item(Index).subitems(1).text = "Sperren fehlgeschlagen"
                    KFehler = 1
                End If
            Next Index
        Loop
        FileClose(4)
' Reached after the full report is read, on timeout, or from "#ok" with Fehlergef 1. In each case
' Timer14 starts and both temporary files are deleted.
Melden:
        Timer14.Enabled = True

        If KFehler = 1 Then
            FileOpen(1, Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt", OpenMode.Append)
            PrintLine(1, Format(Now(), "dd.MM.yyyy HH:mm:ss") & ": (!) Mindestens eine Datei konnte nicht gesperrt werden (!)")
            FileClose(1)
            MsgBox("Mindestens eine Datei konnte nicht gesperrt werden." & vbCrLf & "Bitte überprüfen Sie die Liste ""Gesperrte Dateien"".", MsgBoxStyle.Critical)
        End If

        If KFehler = 2 Then
            FileOpen(1, Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt", OpenMode.Append)
            PrintLine(1, Format(Now(), "dd.MM.yyyy HH:mm:ss") & ": (!) Der erweiterte Dienst konnte nicht gestartet werden (!)")
            FileClose(1)
            MsgBox("Der erweiterte Dienst konnte nicht gestartet werden." & vbCrLf & "Es ist nicht sichergestellt, dass alle ausgewählten Dateien gesperrt sind!" & vbCrLf & vbCrLf & "Lesen Sie den Abschnitt ""Problembehebung"" in der Dokumentation.", MsgBoxStyle.Critical)
        End If

        Kill(Form10.WorkDir.Text & "~secchk.tmp")
        Kill(Form10.WorkDir.Text & "~secchk2.tmp")

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        BackProtectionHilfeToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Timer10_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        On Error Resume Next
        ' GetSetting defaults to 1, so a missing value is also turned into 2.
        If GetSetting("BackProtection Platform", "settings", "rchk", 1) = 1 Then
            SaveSetting("BackProtection Platform", "settings", "rchk", 2)
        End If
    End Sub

    Private Sub Timer12_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer12.Tick
        On Error Resume Next
        Timer12.Enabled = False
        SaveSetting("BackProtection Platform", "settings", "rchkrev", 1)
        Timer13.Enabled = True
    End Sub

    Private Sub Timer13_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer13.Tick
        On Error Resume Next
        Timer13.Enabled = False
        ' Launches only if nothing changed the 1 written by Timer12 in the meantime. Timer12 is
        ' re-armed either way, so the pair keeps alternating.
        If GetSetting("BackProtection Platform", "settings", "rchkrev", 1) = 1 Then
            Shell(My.Application.Info.DirectoryPath & "\secchk.exe /backgr", AppWinStyle.MinimizedFocus)
        End If
        Timer12.Enabled = True
    End Sub

    Private Sub Timer14_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        On Error Resume Next
        ' Skips the recheck while protection is shown as inactive.
        If ToolStripComboBox1.Text = "Schutz nicht aktiv" Then
            Exit Sub
        End If
        Dim Index
        Dim KFehler
        For Index = 0 To ListView2.Items.Count - 1
            If ListView2.Items.Item(Index).SubItems(1).Text = "Gesperrt" Then
                ' Cleared so that Err.Number reflects only this open attempt.
                Err.Clear()
                FileOpen(4, ListView2.Items.Item(Index).Text, OpenMode.Input)
                FileClose(4)
                ' Error 75 is the path/file access error that opening a locked file raises. A
                ' successful open or any other error, such as a missing file, marks the row as
                ' failed.
                If Err.Number = 75 Then
                    Continue For
                End If
                KFehler = 1
                ListView2.Items.Item(Index).SubItems(1).Text = "Sperren fehlgeschlagen"
            End If
        Next Index
        If KFehler = 1 Then
            FileOpen(1, Form10.WorkDir.Text & "\BackProtection 9 - Protokoll.txt", OpenMode.Append)
            PrintLine(1, Format(Now(), "dd.MM.yyyy HH:mm:ss") & ": (!) Mindestens eine Datei konnte nicht gesperrt werden (!)")
            FileClose(1)
            MsgBox("Mindestens eine Datei konnte nicht gesperrt werden." & vbCrLf & "Bitte überprüfen Sie die Liste ""Gesperrte Dateien"".", MsgBoxStyle.Critical)
        End If
    End Sub

    Private Sub Timer15_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer15.Tick
        On Error Resume Next
        Timer15.Enabled = False
        ' One-shot alert, system modal so it stays above other windows.
        MsgBox("Der Schutz ist auf ""nicht aktiv"" gesetzt.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal)
    End Sub

    Private Sub Timer16_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer16.Tick
        On Error Resume Next
        Timer16.Enabled = False
        MsgBox("Möglicherweise wurde die Liste der zu sperrenden Dateien verändert oder beschädigt. Bitte überprüfen Sie vorsichtshalber Ihre Dateiauswahl.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical Or MsgBoxStyle.SystemModal)
    End Sub

    Private Sub SoftwareSupportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoftwareSupportToolStripMenuItem.Click
        On Error Resume Next
        ' Hands the support address to Explorer, which opens it in the default browser.
        Shell("explorer.exe " & Chr(34) & "http://www.brisario.com/support/" & Chr(34), AppWinStyle.MaximizedFocus)
    End Sub
End Class
