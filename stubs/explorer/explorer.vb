' Stand-in for the Windows Explorer, which this machine lacks. The program opens its files and
' pages with Shell("explorer.exe ..."); this records what it was asked to open, as a line on
' standard output and in explorer.log beside it, and ends.
Module explorer

    Sub Main()
        Console.WriteLine(Command())
        IO.File.AppendAllText(AppDomain.CurrentDomain.BaseDirectory & "explorer.log", Command() & vbLf)
    End Sub

End Module
