' Stand-in for the check helper secchk.exe, the maker's own program, which is not part of these
' sources. Form1.UpdateFileStatus starts it after locking the listed files; it reads the work
' folder from the setting ("boot", "workdir"), tries to open each file that ~filelist.inf marks
' with 1, and writes to ~secchk.tmp every path that opened (so is not locked), then "#ok", which
' Form1.Timer11_Tick reads. With /backgr it only answers the heartbeat of Form1.Timer13_Tick.
Module secchk

    Sub Main()
        If Command() = "/backgr" Then
            SaveSetting("BackProtection Platform", "settings", "rchkrev", 0)
            Exit Sub
        End If
        Dim WorkDir As String = GetSetting("BackProtection Platform", "boot", "workdir", "")
        FileOpen(1, WorkDir & "~filelist.inf", OpenMode.Input)
        ' The report is written under another name first, so that it is never read half written.
        FileOpen(2, WorkDir & "~secchk2.tmp", OpenMode.Output)
        Do Until EOF(1)
            Dim Datei As String = LineInput(1)
            If LineInput(1) = "1" Then
                Try
                    FileOpen(3, Datei, OpenMode.Input)
                    FileClose(3)
                    PrintLine(2, Datei)
                Catch
                End Try
            End If
        Loop
        PrintLine(2, "#ok")
        FileClose(1, 2)
        Rename(WorkDir & "~secchk2.tmp", WorkDir & "~secchk.tmp")
    End Sub

End Module
