Imports System.Threading
Imports WindowsApplication1.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program for a test. Each Run is one run of the program: its body runs on a thread of
''' its own, and so gets its own default form instances (My.Forms is per thread) and its own VB file
''' numbers. Prepare gives fresh settings and an empty work folder. Modal dialogs are answered by a
''' timer from a queue.
''' </summary>
Public Module Ui

    Public Const App As String = "BackProtection Platform"
    Public Seen As New List(Of String)
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)

    ''' <summary>The home folder of the whole test run: the program reads the environment by
    ''' index, and the VB run-time reads that table once, so HOMEPATH is set once for all tests.</summary>
    Public ReadOnly Home As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Public ReadOnly Work As String = Home & "/BackProtection/"
    Public ReadOnly Explorer As String = AppDomain.CurrentDomain.BaseDirectory & "explorer.log"

    Public ReadOnly Property Main As WindowsApplication1.Form1
        Get
            Return MyProject.Forms.Form1
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Dim answerer As New Windows.Forms.Timer With {.Interval = 100}
                                AddHandler answerer.Tick, AddressOf AnswerDialog
                                answerer.Start()
                                Try
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                Finally
                                    answerer.Dispose()
                                    ' The form in use, without making a new one: each Form1 costs the process
                                    ' eleven inotify instances (see README).
                                    Dim last = MyProject.Forms.m_Form1
                                    If last IsNot Nothing Then
                                        ' The check helper answers before the next test clears the settings.
                                        WaitFor(Function() Not last.Timer11.Enabled, 20)
                                        last.Text = "__demo_end"
                                        last.Dispose()
                                    End If
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
    End Sub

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
        Return IO.Directory.CreateDirectory(IO.Path.Combine(Home, Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>Prepares, writes the named files into the test's own folder and lists them in the
    ''' work folder as locked; returns their paths.</summary>
    Public Function PrepareList(ByVal ParamArray names() As String) As String()
        Dim data As String = Prepare()
        Dim paths = names.Select(Function(n) data & "/" & n).ToArray()
        For Each path In paths
            IO.File.WriteAllText(path, path)
        Next
        IO.Directory.CreateDirectory(Work)
        IO.File.WriteAllLines(Work & "~filelist.inf", paths.SelectMany(Function(path) {path, "1"}))
        Return paths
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
            Answers.Enqueue(Sub(f)
                                Dim wanted As String = b
                                If wanted.Contains("/") Then
                                    Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = wanted
                                    wanted = "Open"
                                End If
                                Controls(f).OfType(Of Button).First(Function(c) c.Text.Replace("&", "") = wanted).PerformClick()
                            End Sub)
        Next
    End Sub

    ''' <summary>Queues what to do in the next modal dialog.</summary>
    Public Sub Answer(ByVal action As Action(Of Form))
        Answers.Enqueue(action)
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

    ''' <summary>Waits until the stand-in explorer.exe was asked to open something; returns what.</summary>
    Public Function Opened() As String
        WaitFor(Function() IO.File.Exists(Explorer) AndAlso New IO.FileInfo(Explorer).Length > 0)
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

    ''' <summary>Records the innermost modal dialog when it is new (a message box's text, else the
    ''' title and labels) and does the next queued answer; with none queued it closes it.</summary>
    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs)
        Answered.RemoveWhere(Function(d) Not d.Visible)
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(d) d.Modal AndAlso d.Visible AndAlso Not TypeOf d Is WindowsApplication1.Form13)
        If f Is Nothing OrElse Not Answered.Add(f) Then Exit Sub
        Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Seen.Add(If(text Is Nothing, String.Join(vbLf, {f.Text}.Concat(Controls(f).OfType(Of Label).Select(Function(l) l.Text))), CStr(text.GetValue(f))))
        ' The answer runs after this tick, so that a dialog it opens is answered too.
        Dim act As Action(Of Form) = If(Answers.Count = 0, Sub(d) d.Close(), Answers.Dequeue())
        f.BeginInvoke(act, f)
    End Sub

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

End Module
