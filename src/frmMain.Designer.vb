<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TextEditContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.localsave = New System.Windows.Forms.SaveFileDialog()
        Me.localopen = New System.Windows.Forms.OpenFileDialog()
        Me.UpdateController1 = New updateSystemDotNet.updateController()
        Me.VistaMenu1 = New wyDay.Controls.VistaMenu(Me.components)
        Me.NeueDateiMenuItem = New System.Windows.Forms.MenuItem()
        Me.LokaleDateiMenuItem = New System.Windows.Forms.MenuItem()
        Me.LUAScriptoeffenenMenuItem = New System.Windows.Forms.MenuItem()
        Me.SpeichernMenuItem = New System.Windows.Forms.MenuItem()
        Me.LokalSpeichernMenuItem = New System.Windows.Forms.MenuItem()
        Me.OnlineSpeichernMenuItem = New System.Windows.Forms.MenuItem()
        Me.AbmeldenMenuItem = New System.Windows.Forms.MenuItem()
        Me.RueckgaengigMenuItem = New System.Windows.Forms.MenuItem()
        Me.WiederholenMenuItem = New System.Windows.Forms.MenuItem()
        Me.AusschneidenMenuItem = New System.Windows.Forms.MenuItem()
        Me.KopierenMenuItem = New System.Windows.Forms.MenuItem()
        Me.EinfuegenMenuItem = New System.Windows.Forms.MenuItem()
        Me.ErsetzenMenuItem = New System.Windows.Forms.MenuItem()
        Me.FehlermeldenMenuItem = New System.Windows.Forms.MenuItem()
        Me.UpdateSucheMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.DateiMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem8 = New System.Windows.Forms.MenuItem()
        Me.MenuItem12 = New System.Windows.Forms.MenuItem()
        Me.BeendenMenuItem = New System.Windows.Forms.MenuItem()
        Me.BearbeitenMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem3 = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.AlleauswaehlenMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem10 = New System.Windows.Forms.MenuItem()
        Me.AnsichtMenuItem = New System.Windows.Forms.MenuItem()
        Me.SymbolleisteMenuItem = New System.Windows.Forms.MenuItem()
        Me.StatusleisteMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuItem5 = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuItem9 = New System.Windows.Forms.MenuItem()
        Me.HilfeMenuItem = New System.Windows.Forms.MenuItem()
        Me.MenuItem11 = New System.Windows.Forms.MenuItem()
        Me.MenuItem14 = New System.Windows.Forms.MenuItem()
        Me.MenuItem15 = New System.Windows.Forms.MenuItem()
        Me.MenuItem16 = New System.Windows.Forms.MenuItem()
        Me.MenuItem17 = New System.Windows.Forms.MenuItem()
        Me.MenuItem18 = New System.Windows.Forms.MenuItem()
        Me.MenuItem19 = New System.Windows.Forms.MenuItem()
        Me.MenuItem20 = New System.Windows.Forms.MenuItem()
        Me.MenuItem21 = New System.Windows.Forms.MenuItem()
        Me.MenuItem22 = New System.Windows.Forms.MenuItem()
        Me.MenuItem23 = New System.Windows.Forms.MenuItem()
        Me.MenuItem24 = New System.Windows.Forms.MenuItem()
        Me.MenuItem25 = New System.Windows.Forms.MenuItem()
        Me.MenuItem26 = New System.Windows.Forms.MenuItem()
        Me.MenuItem27 = New System.Windows.Forms.MenuItem()
        Me.MenuItem28 = New System.Windows.Forms.MenuItem()
        Me.MenuItem29 = New System.Windows.Forms.MenuItem()
        Me.MenuItem30 = New System.Windows.Forms.MenuItem()
        Me.MenuItem31 = New System.Windows.Forms.MenuItem()
        Me.MenuItem32 = New System.Windows.Forms.MenuItem()
        Me.MenuItem33 = New System.Windows.Forms.MenuItem()
        Me.MenuItem34 = New System.Windows.Forms.MenuItem()
        Me.MenuItem35 = New System.Windows.Forms.MenuItem()
        Me.MenuItem36 = New System.Windows.Forms.MenuItem()
        Me.MenuItem37 = New System.Windows.Forms.MenuItem()
        Me.MenuItem38 = New System.Windows.Forms.MenuItem()
        Me.MenuItem39 = New System.Windows.Forms.MenuItem()
        Me.MenuItem13 = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.InfoMenuItem = New System.Windows.Forms.MenuItem()
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.TextEditContext.SuspendLayout()
        CType(Me.VistaMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator2, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripSeparator4, Me.ToolStripButton4, Me.ToolStripButton5})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(742, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = Global.TecEdit.My.Resources.Resources.page
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "Neue Datei"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = Global.TecEdit.My.Resources.Resources.folder_page
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Script öffnen"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = Global.TecEdit.My.Resources.Resources.disk
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Speichern"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = Global.TecEdit.My.Resources.Resources.cut_red
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Ausschneiden"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = Global.TecEdit.My.Resources.Resources.page_copy
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Kopieren"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = Global.TecEdit.My.Resources.Resources.page_paste
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Einfügen"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = Global.TecEdit.My.Resources.Resources.comment_add
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "Auskommentieren"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = Global.TecEdit.My.Resources.Resources.comment_delete
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "Auskommentierung aufheben"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 430)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(742, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(0, 17)
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 25)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(742, 405)
        Me.TabControl1.TabIndex = 8
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "LUA-Script (*.lua)|*.lua"
        '
        'TextEditContext
        '
        Me.TextEditContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AusschneidenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.EinfügenToolStripMenuItem})
        Me.TextEditContext.Name = "TextEditContext"
        Me.TextEditContext.Size = New System.Drawing.Size(149, 70)
        '
        'AusschneidenToolStripMenuItem
        '
        Me.AusschneidenToolStripMenuItem.Image = Global.TecEdit.My.Resources.Resources.cut_red
        Me.AusschneidenToolStripMenuItem.Name = "AusschneidenToolStripMenuItem"
        Me.AusschneidenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.AusschneidenToolStripMenuItem.Text = "Ausschneiden"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Image = Global.TecEdit.My.Resources.Resources.page_copy
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        '
        'EinfügenToolStripMenuItem
        '
        Me.EinfügenToolStripMenuItem.Image = Global.TecEdit.My.Resources.Resources.page_paste
        Me.EinfügenToolStripMenuItem.Name = "EinfügenToolStripMenuItem"
        Me.EinfügenToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.EinfügenToolStripMenuItem.Text = "Einfügen"
        '
        'localsave
        '
        Me.localsave.Filter = "LUA-Script (*.lua)|*.lua"
        '
        'localopen
        '
        Me.localopen.Filter = "LUA-Script (*.lua)|*.lua|Alle Dateien (*.*)|*.*"
        '
        'UpdateController1
        '
        Me.UpdateController1.applicationLocation = ""
        Me.UpdateController1.autoCloseHostApplication = True
        Me.UpdateController1.projectId = "00000000-0000-0000-0000-000000000000"
        Me.UpdateController1.proxyPassword = Nothing
        Me.UpdateController1.proxyUrl = Nothing
        Me.UpdateController1.proxyUsername = Nothing
        Me.UpdateController1.publicKey = resources.GetString("UpdateController1.publicKey")
        Me.UpdateController1.releaseFilter.checkForAlpha = False
        Me.UpdateController1.releaseFilter.checkForBeta = False
        Me.UpdateController1.releaseFilter.checkForFinal = True
        Me.UpdateController1.releaseInfo.Version = ""
        Me.UpdateController1.requestElevation = True
        Me.UpdateController1.restartApplication = True
        Me.UpdateController1.updateUrl = "http://updates.example"
        '
        'VistaMenu1
        '
        Me.VistaMenu1.ContainerControl = Me
        Me.VistaMenu1.SetImage(Me.NeueDateiMenuItem, Global.TecEdit.My.Resources.Resources.page)
        '
        'NeueDateiMenuItem
        '
        Me.NeueDateiMenuItem.Index = 0
        Me.NeueDateiMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.NeueDateiMenuItem.Text = "Neue Datei"
        '
        'LokaleDateiMenuItem
        '
        Me.VistaMenu1.SetImage(Me.LokaleDateiMenuItem, Global.TecEdit.My.Resources.Resources.folder_page)
        Me.LokaleDateiMenuItem.Index = 1
        Me.LokaleDateiMenuItem.Text = "Lokale Datei öffnen"
        '
        'LUAScriptoeffenenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.LUAScriptoeffenenMenuItem, Global.TecEdit.My.Resources.Resources.folder_explore)
        Me.LUAScriptoeffenenMenuItem.Index = 2
        Me.LUAScriptoeffenenMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.LUAScriptoeffenenMenuItem.Text = "LUA-Script öffnen"
        '
        'SpeichernMenuItem
        '
        Me.VistaMenu1.SetImage(Me.SpeichernMenuItem, Global.TecEdit.My.Resources.Resources.disk)
        Me.SpeichernMenuItem.Index = 4
        Me.SpeichernMenuItem.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.SpeichernMenuItem.Text = "Speichern"
        '
        'LokalSpeichernMenuItem
        '
        Me.VistaMenu1.SetImage(Me.LokalSpeichernMenuItem, Global.TecEdit.My.Resources.Resources.drive_disk1)
        Me.LokalSpeichernMenuItem.Index = 5
        Me.LokalSpeichernMenuItem.Text = "Lokal speichern"
        '
        'OnlineSpeichernMenuItem
        '
        Me.VistaMenu1.SetImage(Me.OnlineSpeichernMenuItem, Global.TecEdit.My.Resources.Resources.database_save)
        Me.OnlineSpeichernMenuItem.Index = 6
        Me.OnlineSpeichernMenuItem.Text = "Online speichern"
        '
        'AbmeldenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.AbmeldenMenuItem, Global.TecEdit.My.Resources.Resources.key_delete)
        Me.AbmeldenMenuItem.Index = 8
        Me.AbmeldenMenuItem.Text = "Abmelden"
        '
        'RueckgaengigMenuItem
        '
        Me.VistaMenu1.SetImage(Me.RueckgaengigMenuItem, Global.TecEdit.My.Resources.Resources.arrow_undo)
        Me.RueckgaengigMenuItem.Index = 0
        Me.RueckgaengigMenuItem.Text = "Rückgängig"
        '
        'WiederholenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.WiederholenMenuItem, Global.TecEdit.My.Resources.Resources.arrow_redo)
        Me.WiederholenMenuItem.Index = 1
        Me.WiederholenMenuItem.Text = "Wiederholen"
        '
        'AusschneidenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.AusschneidenMenuItem, Global.TecEdit.My.Resources.Resources.cut_red)
        Me.AusschneidenMenuItem.Index = 3
        Me.AusschneidenMenuItem.Text = "Ausschneiden"
        '
        'KopierenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.KopierenMenuItem, Global.TecEdit.My.Resources.Resources.page_copy)
        Me.KopierenMenuItem.Index = 4
        Me.KopierenMenuItem.Text = "Kopieren"
        '
        'EinfuegenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.EinfuegenMenuItem, Global.TecEdit.My.Resources.Resources.page_paste)
        Me.EinfuegenMenuItem.Index = 5
        Me.EinfuegenMenuItem.Text = "Einfügen"
        '
        'ErsetzenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.ErsetzenMenuItem, Global.TecEdit.My.Resources.Resources.magnifier)
        Me.ErsetzenMenuItem.Index = 9
        Me.ErsetzenMenuItem.Text = "Ersetzen"
        '
        'FehlermeldenMenuItem
        '
        Me.VistaMenu1.SetImage(Me.FehlermeldenMenuItem, Global.TecEdit.My.Resources.Resources.bug_error)
        Me.FehlermeldenMenuItem.Index = 2
        Me.FehlermeldenMenuItem.Text = "Fehler melden"
        '
        'UpdateSucheMenuItem
        '
        Me.VistaMenu1.SetImage(Me.UpdateSucheMenuItem, Global.TecEdit.My.Resources.Resources.transmit_blue)
        Me.UpdateSucheMenuItem.Index = 3
        Me.UpdateSucheMenuItem.Text = "Nach Updates suchen"
        '
        'MenuItem1
        '
        Me.VistaMenu1.SetImage(Me.MenuItem1, Global.TecEdit.My.Resources.Resources.cancel)
        Me.MenuItem1.Index = 0
        Me.MenuItem1.Text = "Beenden"
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.DateiMenuItem, Me.BearbeitenMenuItem, Me.AnsichtMenuItem, Me.MenuItem2, Me.HilfeMenuItem})
        '
        'DateiMenuItem
        '
        Me.DateiMenuItem.Index = 0
        Me.DateiMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.NeueDateiMenuItem, Me.LokaleDateiMenuItem, Me.LUAScriptoeffenenMenuItem, Me.MenuItem8, Me.SpeichernMenuItem, Me.LokalSpeichernMenuItem, Me.OnlineSpeichernMenuItem, Me.MenuItem12, Me.AbmeldenMenuItem, Me.BeendenMenuItem})
        Me.DateiMenuItem.Text = "Datei"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 3
        Me.MenuItem8.Text = "-"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 7
        Me.MenuItem12.Text = "-"
        '
        'BeendenMenuItem
        '
        Me.BeendenMenuItem.Index = 9
        Me.BeendenMenuItem.Text = "Beenden"
        '
        'BearbeitenMenuItem
        '
        Me.BearbeitenMenuItem.Index = 1
        Me.BearbeitenMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.RueckgaengigMenuItem, Me.WiederholenMenuItem, Me.MenuItem3, Me.AusschneidenMenuItem, Me.KopierenMenuItem, Me.EinfuegenMenuItem, Me.MenuItem7, Me.AlleauswaehlenMenuItem, Me.MenuItem10, Me.ErsetzenMenuItem})
        Me.BearbeitenMenuItem.Text = "Bearbeiten"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 6
        Me.MenuItem7.Text = "-"
        '
        'AlleauswaehlenMenuItem
        '
        Me.AlleauswaehlenMenuItem.Index = 7
        Me.AlleauswaehlenMenuItem.Text = "Alle auswählen"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 8
        Me.MenuItem10.Text = "-"
        '
        'AnsichtMenuItem
        '
        Me.AnsichtMenuItem.Index = 2
        Me.AnsichtMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.SymbolleisteMenuItem, Me.StatusleisteMenuItem})
        Me.AnsichtMenuItem.Text = "Ansicht"
        '
        'SymbolleisteMenuItem
        '
        Me.SymbolleisteMenuItem.Checked = True
        Me.SymbolleisteMenuItem.Index = 0
        Me.SymbolleisteMenuItem.Text = "Symbolleiste"
        '
        'StatusleisteMenuItem
        '
        Me.StatusleisteMenuItem.Checked = True
        Me.StatusleisteMenuItem.Index = 1
        Me.StatusleisteMenuItem.Text = "Statusleiste"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6, Me.MenuItem9})
        Me.MenuItem2.Text = "Extras"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "Computerverwaltung"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "-"
        '
        'MenuItem9
        '
        Me.MenuItem9.Enabled = False
        Me.MenuItem9.Index = 2
        Me.MenuItem9.Text = "Optionen"
        '
        'HilfeMenuItem
        '
        Me.HilfeMenuItem.Index = 4
        Me.HilfeMenuItem.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem13, Me.FehlermeldenMenuItem, Me.UpdateSucheMenuItem, Me.MenuItem4, Me.InfoMenuItem})
        Me.HilfeMenuItem.Text = "Hilfe"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem14, Me.MenuItem38})
        Me.MenuItem11.Text = "Dokumentationen"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 0
        Me.MenuItem14.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem15, Me.MenuItem16, Me.MenuItem17, Me.MenuItem18, Me.MenuItem19, Me.MenuItem20, Me.MenuItem21, Me.MenuItem22, Me.MenuItem23, Me.MenuItem24, Me.MenuItem25, Me.MenuItem26, Me.MenuItem27, Me.MenuItem28, Me.MenuItem29, Me.MenuItem30, Me.MenuItem31, Me.MenuItem32, Me.MenuItem33, Me.MenuItem34, Me.MenuItem35, Me.MenuItem36, Me.MenuItem37})
        Me.MenuItem14.Text = "APIs"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 0
        Me.MenuItem15.Text = "Bit"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 1
        Me.MenuItem16.Text = "Colors"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 2
        Me.MenuItem17.Text = "Coroutine"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 3
        Me.MenuItem18.Text = "Disk"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 4
        Me.MenuItem19.Text = "Fs"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 5
        Me.MenuItem20.Text = "Gps"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 6
        Me.MenuItem21.Text = "Help"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 7
        Me.MenuItem22.Text = "HTTP"
        '
        'MenuItem23
        '
        Me.MenuItem23.Index = 8
        Me.MenuItem23.Text = "IO"
        '
        'MenuItem24
        '
        Me.MenuItem24.Index = 9
        Me.MenuItem24.Text = "Math"
        '
        'MenuItem25
        '
        Me.MenuItem25.Index = 10
        Me.MenuItem25.Text = "OS"
        '
        'MenuItem26
        '
        Me.MenuItem26.Index = 11
        Me.MenuItem26.Text = "Paintutils"
        '
        'MenuItem27
        '
        Me.MenuItem27.Index = 12
        Me.MenuItem27.Text = "Parallel"
        '
        'MenuItem28
        '
        Me.MenuItem28.Index = 13
        Me.MenuItem28.Text = "Peripheral"
        '
        'MenuItem29
        '
        Me.MenuItem29.Index = 14
        Me.MenuItem29.Text = "Rednet"
        '
        'MenuItem30
        '
        Me.MenuItem30.Index = 15
        Me.MenuItem30.Text = "Redstone"
        '
        'MenuItem31
        '
        Me.MenuItem31.Index = 16
        Me.MenuItem31.Text = "Shell"
        '
        'MenuItem32
        '
        Me.MenuItem32.Index = 17
        Me.MenuItem32.Text = "String"
        '
        'MenuItem33
        '
        Me.MenuItem33.Index = 18
        Me.MenuItem33.Text = "Table"
        '
        'MenuItem34
        '
        Me.MenuItem34.Index = 19
        Me.MenuItem34.Text = "Term"
        '
        'MenuItem35
        '
        Me.MenuItem35.Index = 20
        Me.MenuItem35.Text = "Textutils"
        '
        'MenuItem36
        '
        Me.MenuItem36.Index = 21
        Me.MenuItem36.Text = "Turtle"
        '
        'MenuItem37
        '
        Me.MenuItem37.Index = 22
        Me.MenuItem37.Text = "Vector"
        '
        'MenuItem38
        '
        Me.MenuItem38.Index = 1
        Me.MenuItem38.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem39})
        Me.MenuItem38.Text = "Foren"
        '
        'MenuItem39
        '
        Me.MenuItem39.Index = 0
        Me.MenuItem39.Text = "ComputerCraft.info"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 1
        Me.MenuItem13.Text = "-"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 4
        Me.MenuItem4.Text = "-"
        '
        'InfoMenuItem
        '
        Me.InfoMenuItem.Index = 5
        Me.InfoMenuItem.Text = "Info..."
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1})
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(742, 452)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.MainMenu1
        Me.MinimumSize = New System.Drawing.Size(360, 190)
        Me.Name = "frmMain"
        Me.Text = "TecEdit"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.TextEditContext.ResumeLayout(False)
        CType(Me.VistaMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextEditContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AusschneidenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents localsave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents localopen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents UpdateController1 As updateSystemDotNet.updateController
    Friend WithEvents VistaMenu1 As wyDay.Controls.VistaMenu
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents DateiMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents NeueDateiMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents LokaleDateiMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents LUAScriptoeffenenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents SpeichernMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents BearbeitenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents AnsichtMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents HilfeMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents LokalSpeichernMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents OnlineSpeichernMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents AbmeldenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents BeendenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents RueckgaengigMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents WiederholenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents AusschneidenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents KopierenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents EinfuegenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents AlleauswaehlenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents ErsetzenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents SymbolleisteMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents StatusleisteMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents FehlermeldenMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents UpdateSucheMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents InfoMenuItem As System.Windows.Forms.MenuItem
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem13 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem14 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem15 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem16 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem17 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem23 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem24 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem25 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem26 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem27 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem28 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem29 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem30 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem31 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem32 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem33 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem34 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem35 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem36 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem37 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem38 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem39 As System.Windows.Forms.MenuItem

End Class
