<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form10
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.WorkDir = New System.Windows.Forms.TextBox()
        Me.NoUpdateCheckThisSession = New System.Windows.Forms.TextBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Timer1 = New System.Windows.Forms.Timer()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.TabIndex = 0
        '
        'WorkDir
        '
        Me.WorkDir.Name = "WorkDir"
        Me.WorkDir.Visible = False
        '
        'NoUpdateCheckThisSession
        '
        Me.NoUpdateCheckThisSession.Name = "NoUpdateCheckThisSession"
        Me.NoUpdateCheckThisSession.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Form10
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 480)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.WorkDir)
        Me.Controls.Add(Me.NoUpdateCheckThisSession)
        Me.Controls.Add(Me.ListBox1)
        Me.Name = "Form10"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Auf Aktualisierungen prüfen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents WorkDir As System.Windows.Forms.TextBox
    Friend WithEvents NoUpdateCheckThisSession As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
