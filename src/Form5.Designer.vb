<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form5
    Inherits Form12

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Form5
        '
        Me.Name = "Form5"
        Me.ShowInTaskbar = True
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
