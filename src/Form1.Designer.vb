Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.BefehleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SysteminformationenAnzeigenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.DateienSicherLöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProtokollToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackProtectionHilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AufAktualisierungenPrüfenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SELRINOCommunicationsImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeitereProdukteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.EndbenutzerLizenzvertragEinsehenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÜberBackProtectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.BefehleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProtokolldateianzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProtokolldateilöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DateienSicherlöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SysteminformationenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackProtectionToolHilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AufAktualisierungenPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÜberBackProtectionToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer8 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.FileSystemWatcher2 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher3 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher4 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher5 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher6 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher7 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher8 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher9 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher10 = New System.IO.FileSystemWatcher()
        Me.FileSystemWatcher11 = New System.IO.FileSystemWatcher()
        Me.Timer9 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer11 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer10 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer12 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer13 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer14 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer15 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer16 = New System.Windows.Forms.Timer(Me.components)
        Me.SoftwareSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        CType(Me.FileSystemWatcher2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.IncludeSubdirectories = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(15, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Letzte Änderungen auf Festplatten-Laufwerken:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BefehleToolStripMenuItem1, Me.ProtokollToolStripMenuItem, Me.ExtrasToolStripMenuItem1, Me.ToolStripMenuItem7, Me.ToolStripComboBox1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1444, 27)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'BefehleToolStripMenuItem1
        '
        Me.BefehleToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SysteminformationenAnzeigenToolStripMenuItem1, Me.ToolStripMenuItem11, Me.DateienSicherLöschenToolStripMenuItem1, Me.ToolStripMenuItem12, Me.BeendenToolStripMenuItem1})
        Me.BefehleToolStripMenuItem1.Name = "BefehleToolStripMenuItem1"
        Me.BefehleToolStripMenuItem1.Size = New System.Drawing.Size(58, 23)
        Me.BefehleToolStripMenuItem1.Text = "&Befehle"
        '
        'SysteminformationenAnzeigenToolStripMenuItem1
        '
        Me.SysteminformationenAnzeigenToolStripMenuItem1.Name = "SysteminformationenAnzeigenToolStripMenuItem1"
        Me.SysteminformationenAnzeigenToolStripMenuItem1.Size = New System.Drawing.Size(318, 22)
        Me.SysteminformationenAnzeigenToolStripMenuItem1.Text = "&Systeminformationen anzeigen"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(315, 6)
        '
        'DateienSicherLöschenToolStripMenuItem1
        '
        Me.DateienSicherLöschenToolStripMenuItem1.Name = "DateienSicherLöschenToolStripMenuItem1"
        Me.DateienSicherLöschenToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.F8), System.Windows.Forms.Keys)
        Me.DateienSicherLöschenToolStripMenuItem1.Size = New System.Drawing.Size(318, 22)
        Me.DateienSicherLöschenToolStripMenuItem1.Text = "&Dateien sicher löschen...     "
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(315, 6)
        '
        'BeendenToolStripMenuItem1
        '
        Me.BeendenToolStripMenuItem1.Name = "BeendenToolStripMenuItem1"
        Me.BeendenToolStripMenuItem1.Size = New System.Drawing.Size(318, 22)
        Me.BeendenToolStripMenuItem1.Text = "&Beenden"
        '
        'ProtokollToolStripMenuItem
        '
        Me.ProtokollToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.LöschenToolStripMenuItem})
        Me.ProtokollToolStripMenuItem.Name = "ProtokollToolStripMenuItem"
        Me.ProtokollToolStripMenuItem.Size = New System.Drawing.Size(67, 23)
        Me.ProtokollToolStripMenuItem.Text = "&Protokoll"
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.AnzeigenToolStripMenuItem.Text = "&Anzeigen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.LöschenToolStripMenuItem.Text = "&Neue Protokolldatei beginnen..."
        '
        'ExtrasToolStripMenuItem1
        '
        Me.ExtrasToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionenToolStripMenuItem1})
        Me.ExtrasToolStripMenuItem1.Name = "ExtrasToolStripMenuItem1"
        Me.ExtrasToolStripMenuItem1.Size = New System.Drawing.Size(49, 23)
        Me.ExtrasToolStripMenuItem1.Text = "&Extras"
        '
        'OptionenToolStripMenuItem1
        '
        Me.OptionenToolStripMenuItem1.Name = "OptionenToolStripMenuItem1"
        Me.OptionenToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.OptionenToolStripMenuItem1.Text = "&Optionen..."
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackProtectionHilfeToolStripMenuItem, Me.ToolStripMenuItem8, Me.AufAktualisierungenPrüfenToolStripMenuItem1, Me.SELRINOCommunicationsImInternetToolStripMenuItem, Me.SoftwareSupportToolStripMenuItem, Me.TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem, Me.WeitereProdukteToolStripMenuItem, Me.ToolStripMenuItem9, Me.EndbenutzerLizenzvertragEinsehenToolStripMenuItem, Me.ToolStripMenuItem13, Me.ÜberBackProtectionToolStripMenuItem})
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(24, 23)
        Me.ToolStripMenuItem7.Text = "&?"
        '
        'BackProtectionHilfeToolStripMenuItem
        '
        Me.BackProtectionHilfeToolStripMenuItem.Name = "BackProtectionHilfeToolStripMenuItem"
        Me.BackProtectionHilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.BackProtectionHilfeToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.BackProtectionHilfeToolStripMenuItem.Text = "&Dokumentation anzeigen          "
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(302, 6)
        '
        'AufAktualisierungenPrüfenToolStripMenuItem1
        '
        Me.AufAktualisierungenPrüfenToolStripMenuItem1.Name = "AufAktualisierungenPrüfenToolStripMenuItem1"
        Me.AufAktualisierungenPrüfenToolStripMenuItem1.Size = New System.Drawing.Size(305, 22)
        Me.AufAktualisierungenPrüfenToolStripMenuItem1.Text = "&Auf Aktualisierungen prüfen"
        '
        'SELRINOCommunicationsImInternetToolStripMenuItem
        '
        Me.SELRINOCommunicationsImInternetToolStripMenuItem.Name = "SELRINOCommunicationsImInternetToolStripMenuItem"
        Me.SELRINOCommunicationsImInternetToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.SELRINOCommunicationsImInternetToolStripMenuItem.Text = "BackProtection-&Portal"
        '
        'TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem
        '
        Me.TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem.Name = "TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem"
        Me.TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.TippsZurSicherheitBeimSurfenImInternetToolStripMenuItem.Text = "&Tipps zur Sicherheit beim Surfen im Internet"
        '
        'WeitereProdukteToolStripMenuItem
        '
        Me.WeitereProdukteToolStripMenuItem.Name = "WeitereProdukteToolStripMenuItem"
        Me.WeitereProdukteToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.WeitereProdukteToolStripMenuItem.Text = "&Weitere Softwareprodukte"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(302, 6)
        '
        'EndbenutzerLizenzvertragEinsehenToolStripMenuItem
        '
        Me.EndbenutzerLizenzvertragEinsehenToolStripMenuItem.Name = "EndbenutzerLizenzvertragEinsehenToolStripMenuItem"
        Me.EndbenutzerLizenzvertragEinsehenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.EndbenutzerLizenzvertragEinsehenToolStripMenuItem.Text = "&Endbenutzer-Lizenzvertrag anzeigen"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(302, 6)
        '
        'ÜberBackProtectionToolStripMenuItem
        '
        Me.ÜberBackProtectionToolStripMenuItem.Name = "ÜberBackProtectionToolStripMenuItem"
        Me.ÜberBackProtectionToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.ÜberBackProtectionToolStripMenuItem.Text = "Ü&ber BackProtection"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripComboBox1.BackColor = System.Drawing.Color.White
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"Schutz aktiv", "Schutz nicht aktiv"})
        Me.ToolStripComboBox1.Margin = New System.Windows.Forms.Padding(0, 0, 20, 0)
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(160, 23)
        '
        'BefehleToolStripMenuItem
        '
        Me.BefehleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProtokolldateianzeigenToolStripMenuItem, Me.ProtokolldateilöschenToolStripMenuItem, Me.ToolStripMenuItem3, Me.DateienSicherlöschenToolStripMenuItem, Me.ToolStripMenuItem4, Me.SysteminformationenAnzeigenToolStripMenuItem, Me.ToolStripMenuItem5, Me.BeendenToolStripMenuItem})
        Me.BefehleToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BefehleToolStripMenuItem.Name = "BefehleToolStripMenuItem"
        Me.BefehleToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.BefehleToolStripMenuItem.Text = "&Befehle"
        '
        'ProtokolldateianzeigenToolStripMenuItem
        '
        Me.ProtokolldateianzeigenToolStripMenuItem.Name = "ProtokolldateianzeigenToolStripMenuItem"
        Me.ProtokolldateianzeigenToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ProtokolldateianzeigenToolStripMenuItem.Text = "Protokolldatei &anzeigen"
        '
        'ProtokolldateilöschenToolStripMenuItem
        '
        Me.ProtokolldateilöschenToolStripMenuItem.Name = "ProtokolldateilöschenToolStripMenuItem"
        Me.ProtokolldateilöschenToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.ProtokolldateilöschenToolStripMenuItem.Text = "Protokolldatei &löschen..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(235, 6)
        '
        'DateienSicherlöschenToolStripMenuItem
        '
        Me.DateienSicherlöschenToolStripMenuItem.Name = "DateienSicherlöschenToolStripMenuItem"
        Me.DateienSicherlöschenToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.DateienSicherlöschenToolStripMenuItem.Text = "Dateien sicher &löschen..."
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(235, 6)
        '
        'SysteminformationenAnzeigenToolStripMenuItem
        '
        Me.SysteminformationenAnzeigenToolStripMenuItem.Name = "SysteminformationenAnzeigenToolStripMenuItem"
        Me.SysteminformationenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.SysteminformationenAnzeigenToolStripMenuItem.Text = "&Systeminformationen anzeigen"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(235, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(238, 22)
        Me.BeendenToolStripMenuItem.Text = "&Beenden"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionenToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ExtrasToolStripMenuItem.Text = "&Extras"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.OptionenToolStripMenuItem.Text = "&Optionen..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BackProtectionToolHilfeToolStripMenuItem, Me.ToolStripMenuItem2, Me.AufAktualisierungenPrüfenToolStripMenuItem, Me.ToolStripMenuItem6, Me.ÜberBackProtectionToolToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "&?"
        '
        'BackProtectionToolHilfeToolStripMenuItem
        '
        Me.BackProtectionToolHilfeToolStripMenuItem.Name = "BackProtectionToolHilfeToolStripMenuItem"
        Me.BackProtectionToolHilfeToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.BackProtectionToolHilfeToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.BackProtectionToolHilfeToolStripMenuItem.Text = "BackProtection &Hilfe"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(220, 6)
        '
        'AufAktualisierungenPrüfenToolStripMenuItem
        '
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Name = "AufAktualisierungenPrüfenToolStripMenuItem"
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.AufAktualisierungenPrüfenToolStripMenuItem.Text = "&Auf Aktualisierungen prüfen"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(220, 6)
        '
        'ÜberBackProtectionToolToolStripMenuItem
        '
        Me.ÜberBackProtectionToolToolStripMenuItem.Name = "ÜberBackProtectionToolToolStripMenuItem"
        Me.ÜberBackProtectionToolToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ÜberBackProtectionToolToolStripMenuItem.Text = "Ü&ber BackProtection"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "..."
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 250
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Location = New System.Drawing.Point(8, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(102, 25)
        Me.ToolStrip2.TabIndex = 11
        Me.ToolStrip2.Text = "ToolStrip2"
        Me.ToolStrip2.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gray
        Me.Panel4.Controls.Add(Me.Panel10)
        Me.Panel4.Controls.Add(Me.Label11)
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(8, 34)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1436, 802)
        Me.Panel4.TabIndex = 12
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel10.Controls.Add(Me.LinkLabel1)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 761)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1436, 33)
        Me.Panel10.TabIndex = 13
        Me.Panel10.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(15, 9)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(584, 13)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Bitte machen Sie sich anhand der Dokumentation mit BackProtection vertraut und bea" & _
    "chten Sie darin enthaltene Hinweise"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.LightGray
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label11.Location = New System.Drawing.Point(0, 794)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(1436, 8)
        Me.Label11.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gray
        Me.Panel2.Controls.Add(Me.Panel5)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1436, 592)
        Me.Panel2.TabIndex = 11
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gray
        Me.Panel5.Controls.Add(Me.Panel7)
        Me.Panel5.Controls.Add(Me.Panel6)
        Me.Panel5.Controls.Add(Me.Panel8)
        Me.Panel5.Location = New System.Drawing.Point(18, 24)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(970, 540)
        Me.Panel5.TabIndex = 0
        Me.Panel5.TabStop = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Location = New System.Drawing.Point(622, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(348, 189)
        Me.Panel7.TabIndex = 34
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.ListView1)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(612, 189)
        Me.Panel6.TabIndex = 33
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.White
        Me.ListView1.Location = New System.Drawing.Point(18, 27)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(571, 142)
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.ListView1.TabIndex = 19
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.DisplayIndex = 3
        Me.ColumnHeader5.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.DisplayIndex = 0
        Me.ColumnHeader1.Text = "Zeitpunkt"
        Me.ColumnHeader1.Width = 145
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.DisplayIndex = 1
        Me.ColumnHeader3.Text = "Aktion"
        Me.ColumnHeader3.Width = 87
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.DisplayIndex = 2
        Me.ColumnHeader4.Text = "Dateiname"
        Me.ColumnHeader4.Width = 331
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.ToolStrip3)
        Me.Panel8.Controls.Add(Me.ToolStrip1)
        Me.Panel8.Controls.Add(Me.Label3)
        Me.Panel8.Controls.Add(Me.ListView2)
        Me.Panel8.Location = New System.Drawing.Point(0, 199)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(970, 338)
        Me.Panel8.TabIndex = 35
        '
        'ToolStrip3
        '
        Me.ToolStrip3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ToolStrip3.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip3.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton6})
        Me.ToolStrip3.Location = New System.Drawing.Point(420, 302)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStrip3.Size = New System.Drawing.Size(160, 25)
        Me.ToolStrip3.TabIndex = 58
        Me.ToolStrip3.Text = "ToolStrip3"
        Me.ToolStrip3.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripButton6.Text = "Änderungen übernehmen"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator1, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(18, 302)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.ToolStrip1.Size = New System.Drawing.Size(382, 25)
        Me.ToolStrip1.TabIndex = 57
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripButton2.Text = "Sperren"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripButton3.Text = "Entsperren"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(114, 22)
        Me.ToolStripButton4.Text = "Dateien hinzufügen"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(132, 22)
        Me.ToolStripButton5.Text = "Aus der Liste entfernen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(15, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Gesperrte Dateien:"
        '
        'ListView2
        '
        Me.ListView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ListView2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListView2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader7})
        Me.ListView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView2.ForeColor = System.Drawing.Color.White
        Me.ListView2.Location = New System.Drawing.Point(18, 28)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(934, 274)
        Me.ListView2.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.ListView2.TabIndex = 51
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Dateiname"
        Me.ColumnHeader2.Width = 710
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Status"
        Me.ColumnHeader7.Width = 160
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(220, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(262, 165)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Timer3
        '
        Me.Timer3.Interval = 250
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Timer4
        '
        Me.Timer4.Interval = 10000
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.LightGray
        Me.Panel11.Controls.Add(Me.Panel3)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel11.Location = New System.Drawing.Point(0, 34)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(8, 802)
        Me.Panel11.TabIndex = 14
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1, 802)
        Me.Panel3.TabIndex = 0
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripButton1.Text = "Schließen"
        '
        'Timer5
        '
        Me.Timer5.Interval = 500
        '
        'Timer6
        '
        Me.Timer6.Interval = 30000
        '
        'Timer7
        '
        Me.Timer7.Interval = 1000
        '
        'Timer8
        '
        Me.Timer8.Interval = 1000
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1444, 3)
        Me.Panel1.TabIndex = 15
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 30)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1444, 4)
        Me.Panel9.TabIndex = 16
        '
        'FileSystemWatcher2
        '
        Me.FileSystemWatcher2.EnableRaisingEvents = True
        Me.FileSystemWatcher2.IncludeSubdirectories = True
        Me.FileSystemWatcher2.SynchronizingObject = Me
        '
        'FileSystemWatcher3
        '
        Me.FileSystemWatcher3.EnableRaisingEvents = True
        Me.FileSystemWatcher3.IncludeSubdirectories = True
        Me.FileSystemWatcher3.SynchronizingObject = Me
        '
        'FileSystemWatcher4
        '
        Me.FileSystemWatcher4.EnableRaisingEvents = True
        Me.FileSystemWatcher4.IncludeSubdirectories = True
        Me.FileSystemWatcher4.SynchronizingObject = Me
        '
        'FileSystemWatcher5
        '
        Me.FileSystemWatcher5.EnableRaisingEvents = True
        Me.FileSystemWatcher5.IncludeSubdirectories = True
        Me.FileSystemWatcher5.SynchronizingObject = Me
        '
        'FileSystemWatcher6
        '
        Me.FileSystemWatcher6.EnableRaisingEvents = True
        Me.FileSystemWatcher6.IncludeSubdirectories = True
        Me.FileSystemWatcher6.SynchronizingObject = Me
        '
        'FileSystemWatcher7
        '
        Me.FileSystemWatcher7.EnableRaisingEvents = True
        Me.FileSystemWatcher7.IncludeSubdirectories = True
        Me.FileSystemWatcher7.SynchronizingObject = Me
        '
        'FileSystemWatcher8
        '
        Me.FileSystemWatcher8.EnableRaisingEvents = True
        Me.FileSystemWatcher8.IncludeSubdirectories = True
        Me.FileSystemWatcher8.SynchronizingObject = Me
        '
        'FileSystemWatcher9
        '
        Me.FileSystemWatcher9.EnableRaisingEvents = True
        Me.FileSystemWatcher9.IncludeSubdirectories = True
        Me.FileSystemWatcher9.SynchronizingObject = Me
        '
        'FileSystemWatcher10
        '
        Me.FileSystemWatcher10.EnableRaisingEvents = True
        Me.FileSystemWatcher10.IncludeSubdirectories = True
        Me.FileSystemWatcher10.SynchronizingObject = Me
        '
        'FileSystemWatcher11
        '
        Me.FileSystemWatcher11.EnableRaisingEvents = True
        Me.FileSystemWatcher11.IncludeSubdirectories = True
        Me.FileSystemWatcher11.SynchronizingObject = Me
        '
        'Timer9
        '
        Me.Timer9.Interval = 500
        '
        'Timer11
        '
        Me.Timer11.Interval = 3000
        '
        'Timer10
        '
        Me.Timer10.Enabled = True
        Me.Timer10.Interval = 5000
        '
        'Timer12
        '
        Me.Timer12.Interval = 1000
        '
        'Timer13
        '
        Me.Timer13.Interval = 30000
        '
        'Timer14
        '
        Me.Timer14.Interval = 10000
        '
        'Timer15
        '
        Me.Timer15.Interval = 1000
        '
        'Timer16
        '
        Me.Timer16.Interval = 1000
        '
        'SoftwareSupportToolStripMenuItem
        '
        Me.SoftwareSupportToolStripMenuItem.Name = "SoftwareSupportToolStripMenuItem"
        Me.SoftwareSupportToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.SoftwareSupportToolStripMenuItem.Text = "&Software-Support"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1444, 836)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel11)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ToolStrip2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BackProtection 9"
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        CType(Me.FileSystemWatcher2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
