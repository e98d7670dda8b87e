Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents WeitereProdukteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ProtokollToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndbenutzerLizenzvertragEinsehenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileSystemWatcher2 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher3 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher4 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher5 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher6 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher7 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher8 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher9 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher10 As System.IO.FileSystemWatcher
    Friend WithEvents FileSystemWatcher11 As System.IO.FileSystemWatcher
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Timer9 As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip3 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer11 As System.Windows.Forms.Timer
End Class
