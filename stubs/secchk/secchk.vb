' Stand-in for the check helper secchk.exe, the maker's own program, which is not part of these
' sources. Form1.UpdateFileStatus starts it after locking the listed files; it reads the work
' folder from the setting ("boot", "workdir"), tries to open each file that ~filelist.inf marks
' with 1, and writes to ~secchk.tmp every path that opened (so is not locked), or only "#ok" when
' every file was locked; Form1.Timer11_Tick reads it, and a report without "#ok" brings its
' message. With /backgr it only answers the heartbeat of Form1.Timer13_Tick.
' Under Mono the program's share lock holds only inside its own process, so another process can
' still open a locked file: here a file that opens counts as locked as long as the program that
' started this helper holds it open (its descriptors under /proc/<parent>/fd).
Module secchk

    <Runtime.InteropServices.DllImport("libc")>
    Private Function readlink(ByVal path As String, ByVal buffer As Byte(), ByVal size As Integer) As Integer
    End Function

    <Runtime.InteropServices.DllImport("libc")>
    Private Function realpath(ByVal path As String, ByVal buffer As Byte()) As IntPtr
    End Function

    Sub Main()
        If Command() = "/backgr" Then
            SaveSetting("BackProtection Platform", "settings", "rchkrev", 0)
            Exit Sub
        End If
        Dim Stat As String = IO.File.ReadAllText("/proc/self/stat")
        Dim Parent As String = Stat.Substring(Stat.LastIndexOf(")") + 2).Split(" "c)(1)
        Dim Held As New List(Of String)
        For Each Link As String In IO.Directory.GetFiles("/proc/" & Parent & "/fd")
            Dim Buffer(4095) As Byte
            Dim Length As Integer = readlink(Link, Buffer, Buffer.Length)
            If Length > 0 Then Held.Add(Text.Encoding.UTF8.GetString(Buffer, 0, Length))
        Next
        Dim Failed As Boolean = False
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
                    Dim Buffer(4095) As Byte
                    realpath(Datei, Buffer)
                    If Not Held.Contains(Text.Encoding.UTF8.GetString(Buffer).TrimEnd(Chr(0))) Then
                        PrintLine(2, Datei)
                        Failed = True
                    End If
                Catch
                End Try
            End If
        Loop
        If Not Failed Then PrintLine(2, "#ok")
        FileClose(1, 2)
        Rename(WorkDir & "~secchk2.tmp", WorkDir & "~secchk.tmp")
    End Sub

End Module
