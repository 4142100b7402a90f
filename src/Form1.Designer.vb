<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewDocStripItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportierenStripItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FelderFestsetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PräfixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrefixFestStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.PrefixStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.GruppennummerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupFestStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.VerlagsnummerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PublisherFestStrip = New System.Windows.Forms.ToolStripMenuItem
        Me.PublisherStripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GruppennummernNurLautListeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WährendDerEingabePrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutomatischZurListeHinzuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HilfeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.UeberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddButton = New System.Windows.Forms.Button
        Me.EanPictureBox = New System.Windows.Forms.PictureBox
        Me.PictureBoxContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.KopierenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveAsItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AppToolStrip = New System.Windows.Forms.ToolStrip
        Me.NewButton = New System.Windows.Forms.ToolStripButton
        Me.SaveButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.TypeChooseComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.ConvertStripButton = New System.Windows.Forms.ToolStripButton
        Me.EanStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.StripTextBox = New System.Windows.Forms.ToolStripTextBox
        Me.StripCheckButton = New System.Windows.Forms.ToolStripButton
        Me.OvertakeToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.RandomButton = New System.Windows.Forms.Button
        Me.myImageFileSaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.IsbnListBox = New System.Windows.Forms.ListBox
        Me.ListBoxMenuStrip = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OverTakeButton = New System.Windows.Forms.ToolStripMenuItem
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AlleLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.EanErzeugenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.ExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.myXmlSaveFileDialog = New System.Windows.Forms.SaveFileDialog
        Me.HistoryLabel = New System.Windows.Forms.Label
        Me.AddToListBoxButton = New System.Windows.Forms.Button
        Me.myIsbnBox = New ISBN_Nummer_Projekt.ISBNBox
        Me.AufWerkseinstellungenZurücksetzenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MainMenu.SuspendLayout()
        CType(Me.EanPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PictureBoxContextMenu.SuspendLayout()
        Me.AppToolStrip.SuspendLayout()
        Me.ListBoxMenuStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ExtrasToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(599, 24)
        Me.MainMenu.TabIndex = 10
        Me.MainMenu.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewDocStripItem, Me.ToolStripSeparator7, Me.ExportierenStripItem, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'NewDocStripItem
        '
        Me.NewDocStripItem.Image = CType(resources.GetObject("NewDocStripItem.Image"), System.Drawing.Image)
        Me.NewDocStripItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewDocStripItem.Name = "NewDocStripItem"
        Me.NewDocStripItem.Size = New System.Drawing.Size(152, 22)
        Me.NewDocStripItem.Text = "Neue Nummer"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(149, 6)
        '
        'ExportierenStripItem
        '
        Me.ExportierenStripItem.Image = CType(resources.GetObject("ExportierenStripItem.Image"), System.Drawing.Image)
        Me.ExportierenStripItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportierenStripItem.Name = "ExportierenStripItem"
        Me.ExportierenStripItem.Size = New System.Drawing.Size(152, 22)
        Me.ExportierenStripItem.Text = "Exportieren"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AusschneidenToolStripMenuItem, Me.KopierenToolStripMenuItem, Me.EinfügenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'AusschneidenToolStripMenuItem
        '
        Me.AusschneidenToolStripMenuItem.Image = CType(resources.GetObject("AusschneidenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AusschneidenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AusschneidenToolStripMenuItem.Name = "AusschneidenToolStripMenuItem"
        Me.AusschneidenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.AusschneidenToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.AusschneidenToolStripMenuItem.Text = "Ausschneiden"
        Me.AusschneidenToolStripMenuItem.ToolTipText = "ISBN ausschneiden"
        '
        'KopierenToolStripMenuItem
        '
        Me.KopierenToolStripMenuItem.Image = CType(resources.GetObject("KopierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KopierenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.KopierenToolStripMenuItem.Name = "KopierenToolStripMenuItem"
        Me.KopierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.KopierenToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.KopierenToolStripMenuItem.Text = "Kopieren"
        Me.KopierenToolStripMenuItem.ToolTipText = "ISBN kopieren"
        '
        'EinfügenToolStripMenuItem
        '
        Me.EinfügenToolStripMenuItem.Image = CType(resources.GetObject("EinfügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EinfügenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EinfügenToolStripMenuItem.Name = "EinfügenToolStripMenuItem"
        Me.EinfügenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.EinfügenToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.EinfügenToolStripMenuItem.Text = "Einfügen"
        Me.EinfügenToolStripMenuItem.ToolTipText = "ISBN einfügen"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FelderFestsetzenToolStripMenuItem, Me.OptionenToolStripMenuItem, Me.ToolStripSeparator10, Me.EinstellungenToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.ExtrasToolStripMenuItem.Text = "Extras"
        '
        'FelderFestsetzenToolStripMenuItem
        '
        Me.FelderFestsetzenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PräfixToolStripMenuItem, Me.GruppennummerToolStripMenuItem, Me.VerlagsnummerToolStripMenuItem})
        Me.FelderFestsetzenToolStripMenuItem.Image = CType(resources.GetObject("FelderFestsetzenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FelderFestsetzenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FelderFestsetzenToolStripMenuItem.Name = "FelderFestsetzenToolStripMenuItem"
        Me.FelderFestsetzenToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.FelderFestsetzenToolStripMenuItem.Text = "Felder festsetzen"
        '
        'PräfixToolStripMenuItem
        '
        Me.PräfixToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrefixFestStrip, Me.PrefixStripTextBox})
        Me.PräfixToolStripMenuItem.Name = "PräfixToolStripMenuItem"
        Me.PräfixToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.PräfixToolStripMenuItem.Text = "Präfix"
        '
        'PrefixFestStrip
        '
        Me.PrefixFestStrip.Checked = True
        Me.PrefixFestStrip.CheckOnClick = True
        Me.PrefixFestStrip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrefixFestStrip.Name = "PrefixFestStrip"
        Me.PrefixFestStrip.Size = New System.Drawing.Size(160, 22)
        Me.PrefixFestStrip.Text = "Festsetzen"
        '
        'PrefixStripTextBox
        '
        Me.PrefixStripTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrefixStripTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.PrefixStripTextBox.MaxLength = 3
        Me.PrefixStripTextBox.Name = "PrefixStripTextBox"
        Me.PrefixStripTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PrefixStripTextBox.Text = "978"
        Me.PrefixStripTextBox.ToolTipText = "Präfix eingeben"
        '
        'GruppennummerToolStripMenuItem
        '
        Me.GruppennummerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GroupFestStrip, Me.GroupStripComboBox})
        Me.GruppennummerToolStripMenuItem.Name = "GruppennummerToolStripMenuItem"
        Me.GruppennummerToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.GruppennummerToolStripMenuItem.Text = "Gruppennummer"
        '
        'GroupFestStrip
        '
        Me.GroupFestStrip.Checked = True
        Me.GroupFestStrip.CheckOnClick = True
        Me.GroupFestStrip.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GroupFestStrip.Name = "GroupFestStrip"
        Me.GroupFestStrip.Size = New System.Drawing.Size(181, 22)
        Me.GroupFestStrip.Text = "Festsetzen"
        '
        'GroupStripComboBox
        '
        Me.GroupStripComboBox.Name = "GroupStripComboBox"
        Me.GroupStripComboBox.Size = New System.Drawing.Size(121, 21)
        '
        'VerlagsnummerToolStripMenuItem
        '
        Me.VerlagsnummerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PublisherFestStrip, Me.PublisherStripTextBox})
        Me.VerlagsnummerToolStripMenuItem.Name = "VerlagsnummerToolStripMenuItem"
        Me.VerlagsnummerToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.VerlagsnummerToolStripMenuItem.Text = "Verlagsnummer"
        '
        'PublisherFestStrip
        '
        Me.PublisherFestStrip.CheckOnClick = True
        Me.PublisherFestStrip.Name = "PublisherFestStrip"
        Me.PublisherFestStrip.Size = New System.Drawing.Size(160, 22)
        Me.PublisherFestStrip.Text = "Festsetzen"
        '
        'PublisherStripTextBox
        '
        Me.PublisherStripTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PublisherStripTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.PublisherStripTextBox.Name = "PublisherStripTextBox"
        Me.PublisherStripTextBox.Size = New System.Drawing.Size(100, 21)
        Me.PublisherStripTextBox.ToolTipText = "Verlagsnummer eingeben"
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GruppennummernNurLautListeToolStripMenuItem, Me.WährendDerEingabePrüfenToolStripMenuItem, Me.PruefzifferAutomatischBerechnenToolStripMenuItem, Me.EnterTasteLöschtAlteNummerToolStripMenuItem, Me.AutomatischZurListeHinzuToolStripMenuItem, Me.AufWerkseinstellungenZurücksetzenToolStripMenuItem})
        Me.OptionenToolStripMenuItem.Image = CType(resources.GetObject("OptionenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OptionenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.OptionenToolStripMenuItem.Text = "Optionen"
        '
        'GruppennummernNurLautListeToolStripMenuItem
        '
        Me.GruppennummernNurLautListeToolStripMenuItem.Checked = True
        Me.GruppennummernNurLautListeToolStripMenuItem.CheckOnClick = True
        Me.GruppennummernNurLautListeToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GruppennummernNurLautListeToolStripMenuItem.Name = "GruppennummernNurLautListeToolStripMenuItem"
        Me.GruppennummernNurLautListeToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.GruppennummernNurLautListeToolStripMenuItem.Text = "Gruppennummern nur laut Liste"
        Me.GruppennummernNurLautListeToolStripMenuItem.ToolTipText = "Gruppennummer nur per rechte Maustaste auswählbar."
        '
        'WährendDerEingabePrüfenToolStripMenuItem
        '
        Me.WährendDerEingabePrüfenToolStripMenuItem.Checked = True
        Me.WährendDerEingabePrüfenToolStripMenuItem.CheckOnClick = True
        Me.WährendDerEingabePrüfenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.WährendDerEingabePrüfenToolStripMenuItem.Name = "WährendDerEingabePrüfenToolStripMenuItem"
        Me.WährendDerEingabePrüfenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.WährendDerEingabePrüfenToolStripMenuItem.Text = "Während der Eingabe prüfen"
        Me.WährendDerEingabePrüfenToolStripMenuItem.ToolTipText = "Nummer wird während der Eingabe auf Plausibilität geprüft. (empfohlen)"
        '
        'PruefzifferAutomatischBerechnenToolStripMenuItem
        '
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.Checked = True
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.CheckOnClick = True
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.Name = "PruefzifferAutomatischBerechnenToolStripMenuItem"
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.Text = "Prüfziffer automatisch berechnen"
        Me.PruefzifferAutomatischBerechnenToolStripMenuItem.ToolTipText = "Prüfziffer wird sofort während der Eingabe berechnet."
        '
        'EnterTasteLöschtAlteNummerToolStripMenuItem
        '
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem.Checked = True
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem.CheckOnClick = True
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem.Name = "EnterTasteLöschtAlteNummerToolStripMenuItem"
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.EnterTasteLöschtAlteNummerToolStripMenuItem.Text = "Enter Taste löscht alte Nummer"
        '
        'AutomatischZurListeHinzuToolStripMenuItem
        '
        Me.AutomatischZurListeHinzuToolStripMenuItem.Checked = True
        Me.AutomatischZurListeHinzuToolStripMenuItem.CheckOnClick = True
        Me.AutomatischZurListeHinzuToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutomatischZurListeHinzuToolStripMenuItem.Name = "AutomatischZurListeHinzuToolStripMenuItem"
        Me.AutomatischZurListeHinzuToolStripMenuItem.Size = New System.Drawing.Size(245, 22)
        Me.AutomatischZurListeHinzuToolStripMenuItem.Text = "Automatisch zur Liste hinzu"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(166, 6)
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Image = CType(resources.GetObject("EinstellungenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EinstellungenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Black
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem1, Me.ToolStripSeparator3, Me.UeberToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'HilfeToolStripMenuItem1
        '
        Me.HilfeToolStripMenuItem1.Enabled = False
        Me.HilfeToolStripMenuItem1.Image = CType(resources.GetObject("HilfeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HilfeToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.HilfeToolStripMenuItem1.Name = "HilfeToolStripMenuItem1"
        Me.HilfeToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem1.Size = New System.Drawing.Size(125, 22)
        Me.HilfeToolStripMenuItem1.Text = "Hilfe"
        Me.HilfeToolStripMenuItem1.ToolTipText = "Hilfe"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(122, 6)
        '
        'UeberToolStripMenuItem
        '
        Me.UeberToolStripMenuItem.Name = "UeberToolStripMenuItem"
        Me.UeberToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.UeberToolStripMenuItem.Text = "Info"
        '
        'AddButton
        '
        Me.AddButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AddButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddButton.Location = New System.Drawing.Point(245, 71)
        Me.AddButton.Name = "AddButton"
        Me.AddButton.Size = New System.Drawing.Size(22, 17)
        Me.AddButton.TabIndex = 11
        Me.AddButton.Text = "+"
        Me.AddButton.UseVisualStyleBackColor = True
        '
        'EanPictureBox
        '
        Me.EanPictureBox.BackColor = System.Drawing.SystemColors.Control
        Me.EanPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EanPictureBox.ContextMenuStrip = Me.PictureBoxContextMenu
        Me.EanPictureBox.Location = New System.Drawing.Point(58, 94)
        Me.EanPictureBox.Name = "EanPictureBox"
        Me.EanPictureBox.Size = New System.Drawing.Size(142, 107)
        Me.EanPictureBox.TabIndex = 12
        Me.EanPictureBox.TabStop = False
        '
        'PictureBoxContextMenu
        '
        Me.PictureBoxContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopierenToolStripMenuItem1, Me.ToolStripSeparator8, Me.SaveAsItem})
        Me.PictureBoxContextMenu.Name = "PictureBoxContextMenu"
        Me.PictureBoxContextMenu.Size = New System.Drawing.Size(174, 54)
        '
        'KopierenToolStripMenuItem1
        '
        Me.KopierenToolStripMenuItem1.Image = CType(resources.GetObject("KopierenToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.KopierenToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.KopierenToolStripMenuItem1.Name = "KopierenToolStripMenuItem1"
        Me.KopierenToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.KopierenToolStripMenuItem1.Text = "Kopieren"
        Me.KopierenToolStripMenuItem1.ToolTipText = "Legt das Bild in der zwischenablage ab."
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(170, 6)
        '
        'SaveAsItem
        '
        Me.SaveAsItem.Image = CType(resources.GetObject("SaveAsItem.Image"), System.Drawing.Image)
        Me.SaveAsItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveAsItem.Name = "SaveAsItem"
        Me.SaveAsItem.Size = New System.Drawing.Size(173, 22)
        Me.SaveAsItem.Text = "Speichern unter..."
        Me.SaveAsItem.ToolTipText = "Bild speichern"
        '
        'AppToolStrip
        '
        Me.AppToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewButton, Me.SaveButton, Me.ToolStripSeparator1, Me.ToolStripLabel2, Me.TypeChooseComboBox, Me.ToolStripSeparator6, Me.ConvertStripButton, Me.EanStripButton, Me.ToolStripSeparator2, Me.CheckStripLabel, Me.StripTextBox, Me.StripCheckButton, Me.OvertakeToolStripButton})
        Me.AppToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.AppToolStrip.Name = "AppToolStrip"
        Me.AppToolStrip.Size = New System.Drawing.Size(599, 25)
        Me.AppToolStrip.TabIndex = 13
        Me.AppToolStrip.Text = "ToolStrip1"
        '
        'NewButton
        '
        Me.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewButton.Image = CType(resources.GetObject("NewButton.Image"), System.Drawing.Image)
        Me.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewButton.Name = "NewButton"
        Me.NewButton.Size = New System.Drawing.Size(23, 22)
        Me.NewButton.Text = "Neu"
        Me.NewButton.ToolTipText = "Neue Nummer"
        '
        'SaveButton
        '
        Me.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveButton.Enabled = False
        Me.SaveButton.Image = CType(resources.GetObject("SaveButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveButton.Text = "Speichern"
        Me.SaveButton.ToolTipText = "EAN Barcode speichern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripLabel2.Text = "Typ:"
        '
        'TypeChooseComboBox
        '
        Me.TypeChooseComboBox.Items.AddRange(New Object() {"ISBN13", "ISBN10"})
        Me.TypeChooseComboBox.Name = "TypeChooseComboBox"
        Me.TypeChooseComboBox.Size = New System.Drawing.Size(121, 25)
        Me.TypeChooseComboBox.Text = "ISBN13"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ConvertStripButton
        '
        Me.ConvertStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ConvertStripButton.Enabled = False
        Me.ConvertStripButton.Image = CType(resources.GetObject("ConvertStripButton.Image"), System.Drawing.Image)
        Me.ConvertStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ConvertStripButton.Name = "ConvertStripButton"
        Me.ConvertStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ConvertStripButton.Text = "Konvertieren"
        Me.ConvertStripButton.ToolTipText = "ISBN10 nach ISBN13 konvertieren"
        '
        'EanStripButton
        '
        Me.EanStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EanStripButton.Image = CType(resources.GetObject("EanStripButton.Image"), System.Drawing.Image)
        Me.EanStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EanStripButton.Name = "EanStripButton"
        Me.EanStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EanStripButton.Text = "ToolStripButton1"
        Me.EanStripButton.ToolTipText = "EAN13 Barcode erzeugen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'CheckStripLabel
        '
        Me.CheckStripLabel.Name = "CheckStripLabel"
        Me.CheckStripLabel.Size = New System.Drawing.Size(82, 22)
        Me.CheckStripLabel.Text = "Schnellprüfung:"
        '
        'StripTextBox
        '
        Me.StripTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StripTextBox.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.StripTextBox.Name = "StripTextBox"
        Me.StripTextBox.Size = New System.Drawing.Size(160, 25)
        '
        'StripCheckButton
        '
        Me.StripCheckButton.Image = CType(resources.GetObject("StripCheckButton.Image"), System.Drawing.Image)
        Me.StripCheckButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.StripCheckButton.Name = "StripCheckButton"
        Me.StripCheckButton.Size = New System.Drawing.Size(59, 22)
        Me.StripCheckButton.Text = "Prüfen"
        '
        'OvertakeToolStripButton
        '
        Me.OvertakeToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OvertakeToolStripButton.Image = CType(resources.GetObject("OvertakeToolStripButton.Image"), System.Drawing.Image)
        Me.OvertakeToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OvertakeToolStripButton.Name = "OvertakeToolStripButton"
        Me.OvertakeToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OvertakeToolStripButton.Text = "In Feld übernehmen."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "ISBN:"
        '
        'RandomButton
        '
        Me.RandomButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.RandomButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RandomButton.Location = New System.Drawing.Point(273, 71)
        Me.RandomButton.Name = "RandomButton"
        Me.RandomButton.Size = New System.Drawing.Size(22, 17)
        Me.RandomButton.TabIndex = 15
        Me.RandomButton.Text = "*"
        Me.RandomButton.UseVisualStyleBackColor = True
        '
        'myImageFileSaveDialog
        '
        Me.myImageFileSaveDialog.DefaultExt = "bmp"
        Me.myImageFileSaveDialog.Filter = "Bitmap-Datei|*.bmp|JPEG Datei|*.jpg|.GIF Datei|*.gif|.PNG Datei|*.png|.Emf Datei|*" & _
            ".emf|Alle Dateien|*.*"
        Me.myImageFileSaveDialog.SupportMultiDottedExtensions = True
        Me.myImageFileSaveDialog.Title = "Bild speichern unter..."
        '
        'IsbnListBox
        '
        Me.IsbnListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IsbnListBox.ContextMenuStrip = Me.ListBoxMenuStrip
        Me.IsbnListBox.FormattingEnabled = True
        Me.IsbnListBox.Location = New System.Drawing.Point(355, 94)
        Me.IsbnListBox.Name = "IsbnListBox"
        Me.IsbnListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.IsbnListBox.Size = New System.Drawing.Size(207, 106)
        Me.IsbnListBox.TabIndex = 16
        '
        'ListBoxMenuStrip
        '
        Me.ListBoxMenuStrip.Enabled = False
        Me.ListBoxMenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OverTakeButton, Me.LöschenToolStripMenuItem, Me.AlleLöschenToolStripMenuItem, Me.ToolStripSeparator5, Me.EanErzeugenToolStripMenuItem, Me.ToolStripSeparator9, Me.ExportierenToolStripMenuItem})
        Me.ListBoxMenuStrip.Name = "ListBoxMenuStrip"
        Me.ListBoxMenuStrip.Size = New System.Drawing.Size(154, 126)
        '
        'OverTakeButton
        '
        Me.OverTakeButton.Enabled = False
        Me.OverTakeButton.Image = CType(resources.GetObject("OverTakeButton.Image"), System.Drawing.Image)
        Me.OverTakeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OverTakeButton.Name = "OverTakeButton"
        Me.OverTakeButton.Size = New System.Drawing.Size(153, 22)
        Me.OverTakeButton.Text = "Übernehmen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Enabled = False
        Me.LöschenToolStripMenuItem.Image = CType(resources.GetObject("LöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LöschenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'AlleLöschenToolStripMenuItem
        '
        Me.AlleLöschenToolStripMenuItem.Enabled = False
        Me.AlleLöschenToolStripMenuItem.Image = CType(resources.GetObject("AlleLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AlleLöschenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlleLöschenToolStripMenuItem.Name = "AlleLöschenToolStripMenuItem"
        Me.AlleLöschenToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.AlleLöschenToolStripMenuItem.Text = "Alle Löschen"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(150, 6)
        '
        'EanErzeugenToolStripMenuItem
        '
        Me.EanErzeugenToolStripMenuItem.Enabled = False
        Me.EanErzeugenToolStripMenuItem.Image = CType(resources.GetObject("EanErzeugenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EanErzeugenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EanErzeugenToolStripMenuItem.Name = "EanErzeugenToolStripMenuItem"
        Me.EanErzeugenToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.EanErzeugenToolStripMenuItem.Text = "EAN erzeugen"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(150, 6)
        '
        'ExportierenToolStripMenuItem
        '
        Me.ExportierenToolStripMenuItem.Enabled = False
        Me.ExportierenToolStripMenuItem.Image = CType(resources.GetObject("ExportierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportierenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ExportierenToolStripMenuItem.Name = "ExportierenToolStripMenuItem"
        Me.ExportierenToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.ExportierenToolStripMenuItem.Text = "Exportieren"
        '
        'myXmlSaveFileDialog
        '
        Me.myXmlSaveFileDialog.DefaultExt = "xml"
        Me.myXmlSaveFileDialog.Filter = ".xml Dateien|*.xml|Alle Dateien|*.*"
        Me.myXmlSaveFileDialog.Title = "Xml Datei Exportieren"
        '
        'HistoryLabel
        '
        Me.HistoryLabel.AutoSize = True
        Me.HistoryLabel.Location = New System.Drawing.Point(355, 73)
        Me.HistoryLabel.Name = "HistoryLabel"
        Me.HistoryLabel.Size = New System.Drawing.Size(138, 13)
        Me.HistoryLabel.TabIndex = 17
        Me.HistoryLabel.Text = "Bisher überprüfte Nummern:"
        '
        'AddToListBoxButton
        '
        Me.AddToListBoxButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AddToListBoxButton.Location = New System.Drawing.Point(329, 94)
        Me.AddToListBoxButton.Name = "AddToListBoxButton"
        Me.AddToListBoxButton.Size = New System.Drawing.Size(20, 107)
        Me.AddToListBoxButton.TabIndex = 18
        Me.AddToListBoxButton.Text = ">"
        Me.AddToListBoxButton.UseVisualStyleBackColor = True
        '
        'myIsbnBox
        '
        Me.myIsbnBox.AutoCalcCheckDigit = True
        Me.myIsbnBox.AutoCheck = True
        Me.myIsbnBox.BackColor = System.Drawing.Color.White
        Me.myIsbnBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.myIsbnBox.DefaultGroupNumber = "3"
        Me.myIsbnBox.DefaultPrefix = "978"
        Me.myIsbnBox.DefaultPublisherNumber = ""
        Me.myIsbnBox.IsValid = False
        Me.myIsbnBox.Location = New System.Drawing.Point(58, 71)
        Me.myIsbnBox.Name = "myIsbnBox"
        Me.myIsbnBox.Size = New System.Drawing.Size(181, 17)
        Me.myIsbnBox.StrictGroups = True
        Me.myIsbnBox.TabIndex = 9
        Me.myIsbnBox.Type = ISBN_Nummer_Projekt.ISBNType.ISBN13
        '
        'AufWerkseinstellungenZurücksetzenToolStripMenuItem
        '
        Me.AufWerkseinstellungenZurücksetzenToolStripMenuItem.Name = "AufWerkseinstellungenZurücksetzenToolStripMenuItem"
        Me.AufWerkseinstellungenZurücksetzenToolStripMenuItem.Size = New System.Drawing.Size(264, 22)
        Me.AufWerkseinstellungenZurücksetzenToolStripMenuItem.Text = "Auf Werkseinstellungen zurücksetzen"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(599, 226)
        Me.Controls.Add(Me.AddToListBoxButton)
        Me.Controls.Add(Me.HistoryLabel)
        Me.Controls.Add(Me.IsbnListBox)
        Me.Controls.Add(Me.RandomButton)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.EanPictureBox)
        Me.Controls.Add(Me.AppToolStrip)
        Me.Controls.Add(Me.AddButton)
        Me.Controls.Add(Me.myIsbnBox)
        Me.Controls.Add(Me.MainMenu)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ISBN Validator"
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        CType(Me.EanPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PictureBoxContextMenu.ResumeLayout(False)
        Me.AppToolStrip.ResumeLayout(False)
        Me.AppToolStrip.PerformLayout()
        Me.ListBoxMenuStrip.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents myIsbnBox As ISBN_Nummer_Projekt.ISBNBox
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AusschneidenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddButton As System.Windows.Forms.Button
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruppennummernNurLautListeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EanPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents AppToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents NewButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents WährendDerEingabePrüfenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TypeChooseComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PruefzifferAutomatischBerechnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FelderFestsetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PräfixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrefixStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents PrefixFestStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GruppennummerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerlagsnummerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublisherStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents GroupFestStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PublisherFestStrip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents HilfeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UeberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EanStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CheckStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents StripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents StripCheckButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OvertakeToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RandomButton As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewDocStripItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ConvertStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBoxContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KopierenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveAsItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myImageFileSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents EnterTasteLöschtAlteNummerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutomatischZurListeHinzuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IsbnListBox As System.Windows.Forms.ListBox
    Friend WithEvents ExportierenStripItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents myXmlSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents HistoryLabel As System.Windows.Forms.Label
    Friend WithEvents AddToListBoxButton As System.Windows.Forms.Button
    Friend WithEvents ListBoxMenuStrip As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EanErzeugenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OverTakeButton As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AufWerkseinstellungenZurücksetzenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
