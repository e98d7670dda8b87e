Imports System.Threading
Imports WindowsApplication1.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program for a test. Each test body runs on a thread of its own, and so gets its own
''' default form instances (My.Forms is per thread) and its own VB file numbers; Start gives it fresh
''' settings and its own work folder. Modal dialogs are answered by a timer from a queue.
''' </summary>
Public Module Ui

    Public Const App As String = "BackProtection Platform"
    Public Seen As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private Answerer As Windows.Forms.Timer

    Public ReadOnly Property Main As WindowsApplication1.Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    ' The check helper answers before the next test clears the settings.
                                    WaitFor(Function() Not Main.Timer11.Enabled, 20)
                                    Answerer.Dispose()
                                    Main.Text = "__demo_end"
                                    Main.Dispose()
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

    ''' <summary>The home folder of the whole run: the program reads the environment by index,
    ''' and the VB run-time reads that table once, so HOMEPATH is set once for all tests.</summary>
    Public ReadOnly Home As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Public ReadOnly Work As String = Home & "/BackProtection/"

    ''' <summary>Fresh settings behind the install marker and no work folder; returns a new
    ''' folder for the test's own files.</summary>
    Public Function Prepare() As String
        Try
            DeleteSetting(App)
        Catch
        End Try
        SaveSetting(App, "settings", "unlck", "1024")
        SaveSetting(App, "boot", "eulaaccepted", "1")
        SaveSetting(App, "settings", "MonthUpdateChkEnabled", "0")
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").DeleteValue(App, False)
        Environment.SetEnvironmentVariable("HOMEDRIVE", Nothing)
        Environment.SetEnvironmentVariable("HOMEPATH", Home)
        If IO.Directory.Exists(Work) Then IO.Directory.Delete(Work, True)
        ' The stand-in explorer.exe lies beside the tests and logs what it was asked to open.
        Environment.SetEnvironmentVariable("PATH", AppDomain.CurrentDomain.BaseDirectory & ":" & Environment.GetEnvironmentVariable("PATH"))
        IO.File.Delete(Explorer)
        Seen.Clear()
        Answers.Clear()
        Answerer = New Windows.Forms.Timer With {.Interval = 100}
        AddHandler Answerer.Tick, AddressOf AnswerDialog
        Answerer.Start()
        Return IO.Directory.CreateDirectory(IO.Path.Combine(Home, Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>Starts the main window as the program does; returns the test's own folder.</summary>
    Public Function Start() As String
        Dim data As String = Prepare()
        Main.Show()
        Return data
    End Function

    ''' <summary>Queues the buttons to press in the next modal dialogs; a text with a "/" is typed
    ''' into a file dialog as its file names instead.</summary>
    Public Sub Answer(ByVal ParamArray buttons() As String)
        For Each b In buttons
            Answers.Enqueue(b)
        Next
    End Sub

    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > until Then Return False
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
        Return True
    End Function

    Public ReadOnly Explorer As String = AppDomain.CurrentDomain.BaseDirectory & "explorer.log"

    ''' <summary>Waits until the stand-in explorer.exe was asked to open something; returns what.</summary>
    Public Function Opened() As String
        WaitFor(Function() IO.File.Exists(Explorer))
        Return IO.File.ReadAllText(Explorer)
    End Function

    Public Function Status(ByVal path As String) As String
        Return Main.ListView2.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = path).SubItems(1).Text
    End Function

    Public Sub SelectOnly(ByVal path As String)
        For Each row As ListViewItem In Main.ListView2.Items
            row.Selected = (row.Text = path)
        Next
    End Sub

    Public Function IsLocked(ByVal path As String) As Boolean
        Try
            IO.File.ReadAllText(path)
            Return False
        Catch ex As IO.IOException
            Return True
        End Try
    End Function

    Public Function Protocol() As String
        Return IO.File.ReadAllText(Work & "BackProtection 9 - Protokoll.txt")
    End Function

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse TypeOf f Is WindowsApplication1.Form13 Then Continue For
            If f.Tag IsNot Nothing Then Continue For
            f.Tag = "answered"
            Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Seen.Add(If(text Is Nothing, String.Join(vbLf, {f.Text}.Concat(Controls(f).OfType(Of Label).Select(Function(l) l.Text))), CStr(text.GetValue(f))))
            If Answers.Count = 0 Then
                f.Close()
                Continue For
            End If
            Dim wanted As String = Answers.Dequeue()
            If wanted.Contains("/") Then
                Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = wanted
                wanted = "Open"
            End If
            Controls(f).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = wanted).PerformClick()
        Next
    End Sub

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

End Module
