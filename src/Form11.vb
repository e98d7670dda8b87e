''' <summary>
''' Stores the four option boxes as 1 or 0 settings, keeps the current user's Run entry in line with
''' the autostart box, then reapplies the watchers before closing.
''' </summary>
Public Class Form11

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("BackProtection Platform", "settings", "Warning", IIf(CheckBox1.Checked, 1, 0))
        SaveSetting("BackProtection Platform", "settings", "Auto", IIf(CheckBox2.Checked, 1, 0))
        SaveSetting("BackProtection Platform", "settings", "MonthUpdateChkEnabled", IIf(CheckBox3.Checked, 1, 0))
        SaveSetting("BackProtection Platform", "settings", "Sysfolder", IIf(CheckBox4.Checked, 1, 0))
        ' The Run entry follows "Auto" as Form1.Timer7_Tick writes and removes it.
        Dim regRun As Microsoft.Win32.RegistryKey
        regRun = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
        If CheckBox2.Checked Then
            ' The path is quoted so a folder with spaces stays one argument, with /autorun
            ' following it.
            regRun.SetValue("BackProtection Platform", """" & System.Reflection.Assembly.GetEntryAssembly.Location & """" & " /autorun")
        Else
            regRun.DeleteValue("BackProtection Platform")
        End If
        regRun.Close()
        ' This must follow the saves, since WatchHDDs reads the new Sysfolder value.
        Form1.WatchHDDs()
        Me.Close()
    End Sub

End Class
