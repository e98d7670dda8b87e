''' <summary>
''' The exit question of Form12, asked while the main window is minimized: it shows in the taskbar
''' and stays on top.
''' </summary>
Public Class Form5

End Class
