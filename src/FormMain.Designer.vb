Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdressenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdressenLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdressenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesignSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemLernvideo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.HomepageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NachUpdatesSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FreischaltenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportanfrageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelVisitenkarte = New System.Windows.Forms.Panel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.PanelDesignMitte = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PanelDesignLinks = New System.Windows.Forms.Panel()
        Me.PanelTexteingaben = New System.Windows.Forms.Panel()
        Me.PanelTitelAbsender = New System.Windows.Forms.Panel()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelDesignRechts = New System.Windows.Forms.Panel()
        Me.ButtonMusterZurücksetzen = New System.Windows.Forms.Button()
        Me.LabelHelligkeit = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButtonKartengröße = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSchriftGross = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonHintergrund = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonBild = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonLinks1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZentriert1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRechts1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonLinks2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZentriert2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRechts2 = New System.Windows.Forms.ToolStripButton()
        Me.TrackBarHelligkeit = New System.Windows.Forms.TrackBar()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TrackBarFarbverschiebung = New System.Windows.Forms.TrackBar()
        Me.LabelTransparenz = New System.Windows.Forms.Label()
        Me.TrackBarTransparenz = New System.Windows.Forms.TrackBar()
        Me.PanelTitelEinstellungen = New System.Windows.Forms.Panel()
        Me.PanelMusterSchnitt = New System.Windows.Forms.Panel()
        Me.ButtonDesignStart = New System.Windows.Forms.Button()
        Me.ButtonMusterLöschen = New System.Windows.Forms.Button()
        Me.ButtonSchnittVor = New System.Windows.Forms.Button()
        Me.ButtonSchnittZurück = New System.Windows.Forms.Button()
        Me.PanelMusterBild = New System.Windows.Forms.Panel()
        Me.ButtonMusterBildStart = New System.Windows.Forms.Button()
        Me.ButtonMusterFarbe = New System.Windows.Forms.Button()
        Me.LinkLabelMusterladen = New System.Windows.Forms.LinkLabel()
        Me.ButtonMusterZurück = New System.Windows.Forms.Button()
        Me.ButtonMusterVor = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelBriefRechts = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ButtonVorlageSpeichern = New System.Windows.Forms.Button()
        Me.ComboBoxVorlage = New System.Windows.Forms.ComboBox()
        Me.ButtonLöschen = New System.Windows.Forms.Button()
        Me.PanelTitelBrief = New System.Windows.Forms.Panel()
        Me.PanelBriefLinks = New System.Windows.Forms.Panel()
        Me.PanelDatenbank = New System.Windows.Forms.Panel()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.FirmaDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NachnameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VornameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Position = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postfach = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Straße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Land = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Postleitzahl = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anrede = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kategorie = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AdressenBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataSetAdressen = New SelviNo.DataSetAdressen()
        Me.ButtonAdresseVerwenden = New System.Windows.Forms.Button()
        Me.ButtonAdresseHinzufügen = New System.Windows.Forms.Button()
        Me.ButtonAdresseLöschen = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.PanelTitelEmpfänger = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonSpeichernBrief = New System.Windows.Forms.Button()
        Me.PanelUnten = New System.Windows.Forms.Panel()
        Me.ButtonBrief = New System.Windows.Forms.Button()
        Me.ButtonLaden = New System.Windows.Forms.Button()
        Me.ButtonVorschau = New System.Windows.Forms.Button()
        Me.ButtonDrucken = New System.Windows.Forms.Button()
        Me.ButtonBestellen = New System.Windows.Forms.Button()
        Me.ButtonDesign = New System.Windows.Forms.Button()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.TimerMuster = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.AdressenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextBoxSwift = New System.Windows.Forms.TextBox()
        Me.TextBoxIban = New System.Windows.Forms.TextBox()
        Me.TextBoxBankleitzahl = New System.Windows.Forms.TextBox()
        Me.TextBoxKontonummer = New System.Windows.Forms.TextBox()
        Me.TextBoxBank = New System.Windows.Forms.TextBox()
        Me.TextBoxMail = New System.Windows.Forms.TextBox()
        Me.TextBoxSonstiges1 = New System.Windows.Forms.TextBox()
        Me.TextBoxFax = New System.Windows.Forms.TextBox()
        Me.TextBoxUID = New System.Windows.Forms.TextBox()
        Me.TextBoxHomepage = New System.Windows.Forms.TextBox()
        Me.TextBoxSteuernummer = New System.Windows.Forms.TextBox()
        Me.TextBoxMobil = New System.Windows.Forms.TextBox()
        Me.TextBoxTelefon = New System.Windows.Forms.TextBox()
        Me.TextBoxOrt = New System.Windows.Forms.TextBox()
        Me.TextBoxFirma = New System.Windows.Forms.TextBox()
        Me.TextBoxStraße = New System.Windows.Forms.TextBox()
        Me.TextBoxZusatz = New System.Windows.Forms.TextBox()
        Me.TextBoxName = New System.Windows.Forms.TextBox()
        Me.TextBoxBrief = New System.Windows.Forms.TextBox()
        Me.TextBoxBetreff = New System.Windows.Forms.TextBox()
        Me.TextBoxDatum = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsLand = New System.Windows.Forms.TextBox()
        Me.ComboBoxKategorie = New System.Windows.Forms.ComboBox()
        Me.ComboBoxAnrede = New System.Windows.Forms.ComboBox()
        Me.TextBoxAbsPLZ = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsVorname = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsOrt = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsName = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsPostfach = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsFirma = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsPos = New System.Windows.Forms.TextBox()
        Me.TextBoxAbsStraße = New System.Windows.Forms.TextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelVisitenkarte.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.PanelDesignMitte.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDesignLinks.SuspendLayout()
        Me.PanelTexteingaben.SuspendLayout()
        Me.PanelDesignRechts.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.TrackBarHelligkeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarFarbverschiebung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarTransparenz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMusterSchnitt.SuspendLayout()
        Me.PanelMusterBild.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelBriefRechts.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.PanelBriefLinks.SuspendLayout()
        Me.PanelDatenbank.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdressenBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataSetAdressen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelUnten.SuspendLayout()
        CType(Me.AdressenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.AdressenToolStripMenuItem, Me.DesignToolStripMenuItem, Me.HilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LadenToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.ToolStripSeparator1, Me.DruckenToolStripMenuItem, Me.ToolStripSeparator2, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'LadenToolStripMenuItem
        '
        Me.LadenToolStripMenuItem.Image = CType(resources.GetObject("LadenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LadenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LadenToolStripMenuItem.Name = "LadenToolStripMenuItem"
        Me.LadenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.LadenToolStripMenuItem.Text = "Laden"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Image = CType(resources.GetObject("SpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpeichernToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SpeichernToolStripMenuItem.Text = "Speichern"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(123, 6)
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Image = CType(resources.GetObject("DruckenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DruckenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.DruckenToolStripMenuItem.Text = "Drucken"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(123, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = CType(resources.GetObject("BeendenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeendenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'AdressenToolStripMenuItem
        '
        Me.AdressenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BearbeitenToolStripMenuItem, Me.ToolStripMenuItem1, Me.AdressenLadenToolStripMenuItem, Me.AdressenSpeichernToolStripMenuItem})
        Me.AdressenToolStripMenuItem.Name = "AdressenToolStripMenuItem"
        Me.AdressenToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.AdressenToolStripMenuItem.Text = "Adressen"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.Image = CType(resources.GetObject("BearbeitenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'AdressenLadenToolStripMenuItem
        '
        Me.AdressenLadenToolStripMenuItem.Image = CType(resources.GetObject("AdressenLadenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdressenLadenToolStripMenuItem.Name = "AdressenLadenToolStripMenuItem"
        Me.AdressenLadenToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AdressenLadenToolStripMenuItem.Text = "Laden"
        '
        'AdressenSpeichernToolStripMenuItem
        '
        Me.AdressenSpeichernToolStripMenuItem.Image = CType(resources.GetObject("AdressenSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdressenSpeichernToolStripMenuItem.Name = "AdressenSpeichernToolStripMenuItem"
        Me.AdressenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AdressenSpeichernToolStripMenuItem.Text = "Speichern"
        '
        'DesignToolStripMenuItem
        '
        Me.DesignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DesignLadenToolStripMenuItem, Me.DesignSpeichernToolStripMenuItem})
        Me.DesignToolStripMenuItem.Name = "DesignToolStripMenuItem"
        Me.DesignToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.DesignToolStripMenuItem.Text = "Design"
        '
        'DesignLadenToolStripMenuItem
        '
        Me.DesignLadenToolStripMenuItem.Image = CType(resources.GetObject("DesignLadenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DesignLadenToolStripMenuItem.Name = "DesignLadenToolStripMenuItem"
        Me.DesignLadenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.DesignLadenToolStripMenuItem.Text = "Laden"
        '
        'DesignSpeichernToolStripMenuItem
        '
        Me.DesignSpeichernToolStripMenuItem.Image = CType(resources.GetObject("DesignSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DesignSpeichernToolStripMenuItem.Name = "DesignSpeichernToolStripMenuItem"
        Me.DesignSpeichernToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.DesignSpeichernToolStripMenuItem.Text = "Speichern"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem1, Me.ToolStripMenuItemLernvideo, Me.ToolStripSeparator3, Me.HomepageToolStripMenuItem, Me.NachUpdatesSuchenToolStripMenuItem, Me.BestellenToolStripMenuItem, Me.FreischaltenToolStripMenuItem, Me.SupportanfrageToolStripMenuItem, Me.ToolStripSeparator4, Me.InfoToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HilfeToolStripMenuItem.Text = "Hilfe"
        '
        'HilfeToolStripMenuItem1
        '
        Me.HilfeToolStripMenuItem1.Image = CType(resources.GetObject("HilfeToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HilfeToolStripMenuItem1.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.HilfeToolStripMenuItem1.Name = "HilfeToolStripMenuItem1"
        Me.HilfeToolStripMenuItem1.Size = New System.Drawing.Size(189, 22)
        Me.HilfeToolStripMenuItem1.Text = "Hilfe"
        '
        'ToolStripMenuItemLernvideo
        '
        Me.ToolStripMenuItemLernvideo.Image = CType(resources.GetObject("ToolStripMenuItemLernvideo.Image"), System.Drawing.Image)
        Me.ToolStripMenuItemLernvideo.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ToolStripMenuItemLernvideo.Name = "ToolStripMenuItemLernvideo"
        Me.ToolStripMenuItemLernvideo.Size = New System.Drawing.Size(189, 22)
        Me.ToolStripMenuItemLernvideo.Text = "Lernvideo"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(186, 6)
        '
        'HomepageToolStripMenuItem
        '
        Me.HomepageToolStripMenuItem.Image = CType(resources.GetObject("HomepageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HomepageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.HomepageToolStripMenuItem.Name = "HomepageToolStripMenuItem"
        Me.HomepageToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.HomepageToolStripMenuItem.Text = "Homepage"
        '
        'NachUpdatesSuchenToolStripMenuItem
        '
        Me.NachUpdatesSuchenToolStripMenuItem.Image = CType(resources.GetObject("NachUpdatesSuchenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NachUpdatesSuchenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.NachUpdatesSuchenToolStripMenuItem.Name = "NachUpdatesSuchenToolStripMenuItem"
        Me.NachUpdatesSuchenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.NachUpdatesSuchenToolStripMenuItem.Text = "Nach Updates suchen"
        '
        'BestellenToolStripMenuItem
        '
        Me.BestellenToolStripMenuItem.Name = "BestellenToolStripMenuItem"
        Me.BestellenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.BestellenToolStripMenuItem.Text = "Bestellen"
        '
        'FreischaltenToolStripMenuItem
        '
        Me.FreischaltenToolStripMenuItem.Name = "FreischaltenToolStripMenuItem"
        Me.FreischaltenToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.FreischaltenToolStripMenuItem.Text = "Freischalten"
        '
        'SupportanfrageToolStripMenuItem
        '
        Me.SupportanfrageToolStripMenuItem.Image = CType(resources.GetObject("SupportanfrageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupportanfrageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SupportanfrageToolStripMenuItem.Name = "SupportanfrageToolStripMenuItem"
        Me.SupportanfrageToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SupportanfrageToolStripMenuItem.Text = "Supportanfrage"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(186, 6)
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Image = CType(resources.GetObject("InfoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfoToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.InfoToolStripMenuItem.Text = "Info"
        '
        'PanelVisitenkarte
        '
        Me.PanelVisitenkarte.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelVisitenkarte.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelVisitenkarte.Controls.Add(Me.TabControl1)
        Me.PanelVisitenkarte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVisitenkarte.Location = New System.Drawing.Point(0, 24)
        Me.PanelVisitenkarte.Name = "PanelVisitenkarte"
        Me.PanelVisitenkarte.Size = New System.Drawing.Size(1008, 776)
        Me.PanelVisitenkarte.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1006, 774)
        Me.TabControl1.TabIndex = 36
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.PanelDesignMitte)
        Me.TabPage1.Controls.Add(Me.PanelDesignLinks)
        Me.TabPage1.Controls.Add(Me.PanelDesignRechts)
        Me.TabPage1.Controls.Add(Me.PanelMusterSchnitt)
        Me.TabPage1.Controls.Add(Me.PanelMusterBild)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(998, 748)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Design"
        '
        'PanelDesignMitte
        '
        Me.PanelDesignMitte.Controls.Add(Me.PictureBox1)
        Me.PanelDesignMitte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDesignMitte.Location = New System.Drawing.Point(289, 0)
        Me.PanelDesignMitte.Name = "PanelDesignMitte"
        Me.PanelDesignMitte.Size = New System.Drawing.Size(560, 568)
        Me.PanelDesignMitte.TabIndex = 47
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(560, 568)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'PanelDesignLinks
        '
        Me.PanelDesignLinks.BackColor = System.Drawing.Color.Transparent
        Me.PanelDesignLinks.Controls.Add(Me.PanelTexteingaben)
        Me.PanelDesignLinks.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelDesignLinks.Location = New System.Drawing.Point(0, 0)
        Me.PanelDesignLinks.Name = "PanelDesignLinks"
        Me.PanelDesignLinks.Size = New System.Drawing.Size(289, 568)
        Me.PanelDesignLinks.TabIndex = 46
        '
        'PanelTexteingaben
        '
        Me.PanelTexteingaben.AutoScroll = True
        Me.PanelTexteingaben.BackColor = System.Drawing.Color.Transparent
        Me.PanelTexteingaben.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelTexteingaben.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTexteingaben.Controls.Add(Me.PanelTitelAbsender)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxSwift)
        Me.PanelTexteingaben.Controls.Add(Me.Label18)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxIban)
        Me.PanelTexteingaben.Controls.Add(Me.Label17)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxBankleitzahl)
        Me.PanelTexteingaben.Controls.Add(Me.Label16)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxKontonummer)
        Me.PanelTexteingaben.Controls.Add(Me.Label15)
        Me.PanelTexteingaben.Controls.Add(Me.Label1)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxBank)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxMail)
        Me.PanelTexteingaben.Controls.Add(Me.Label14)
        Me.PanelTexteingaben.Controls.Add(Me.Label9)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxSonstiges1)
        Me.PanelTexteingaben.Controls.Add(Me.Label10)
        Me.PanelTexteingaben.Controls.Add(Me.Label13)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxFax)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxUID)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxHomepage)
        Me.PanelTexteingaben.Controls.Add(Me.Label12)
        Me.PanelTexteingaben.Controls.Add(Me.Label8)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxSteuernummer)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxMobil)
        Me.PanelTexteingaben.Controls.Add(Me.Label11)
        Me.PanelTexteingaben.Controls.Add(Me.Label7)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxTelefon)
        Me.PanelTexteingaben.Controls.Add(Me.Label6)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxOrt)
        Me.PanelTexteingaben.Controls.Add(Me.Label5)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxFirma)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxStraße)
        Me.PanelTexteingaben.Controls.Add(Me.Label4)
        Me.PanelTexteingaben.Controls.Add(Me.Label2)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxZusatz)
        Me.PanelTexteingaben.Controls.Add(Me.Label3)
        Me.PanelTexteingaben.Controls.Add(Me.TextBoxName)
        Me.PanelTexteingaben.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelTexteingaben.Location = New System.Drawing.Point(0, 0)
        Me.PanelTexteingaben.Name = "PanelTexteingaben"
        Me.PanelTexteingaben.Size = New System.Drawing.Size(287, 568)
        Me.PanelTexteingaben.TabIndex = 44
        '
        'PanelTitelAbsender
        '
        Me.PanelTitelAbsender.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelTitelAbsender.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTitelAbsender.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitelAbsender.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitelAbsender.Name = "PanelTitelAbsender"
        Me.PanelTitelAbsender.Size = New System.Drawing.Size(285, 25)
        Me.PanelTitelAbsender.TabIndex = 52
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(16, 500)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(30, 13)
        Me.Label18.TabIndex = 50
        Me.Label18.Text = "Swift"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(16, 474)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(29, 13)
        Me.Label17.TabIndex = 48
        Me.Label17.Text = "IBan"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(16, 448)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(64, 13)
        Me.Label16.TabIndex = 46
        Me.Label16.Text = "Bankleitzahl"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(16, 422)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(72, 13)
        Me.Label15.TabIndex = 44
        Me.Label15.Text = "Kontonummer"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Firma"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(16, 396)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Bank"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(16, 256)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(26, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Mail"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 282)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Homepage"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(16, 360)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Sonstiges"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 334)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 38
        Me.Label12.Text = "USt Id"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(16, 230)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Fax"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(16, 308)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Steuernummer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(16, 204)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Mobil"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(16, 178)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Telefon"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(16, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Ort"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(16, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Straße"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(16, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(16, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Pos./Postf."
        '
        'PanelDesignRechts
        '
        Me.PanelDesignRechts.BackColor = System.Drawing.Color.Transparent
        Me.PanelDesignRechts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelDesignRechts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDesignRechts.Controls.Add(Me.ButtonMusterZurücksetzen)
        Me.PanelDesignRechts.Controls.Add(Me.LabelHelligkeit)
        Me.PanelDesignRechts.Controls.Add(Me.ToolStrip1)
        Me.PanelDesignRechts.Controls.Add(Me.TrackBarHelligkeit)
        Me.PanelDesignRechts.Controls.Add(Me.Label30)
        Me.PanelDesignRechts.Controls.Add(Me.TrackBarFarbverschiebung)
        Me.PanelDesignRechts.Controls.Add(Me.LabelTransparenz)
        Me.PanelDesignRechts.Controls.Add(Me.TrackBarTransparenz)
        Me.PanelDesignRechts.Controls.Add(Me.PanelTitelEinstellungen)
        Me.PanelDesignRechts.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelDesignRechts.Location = New System.Drawing.Point(849, 0)
        Me.PanelDesignRechts.Name = "PanelDesignRechts"
        Me.PanelDesignRechts.Size = New System.Drawing.Size(149, 568)
        Me.PanelDesignRechts.TabIndex = 48
        '
        'ButtonMusterZurücksetzen
        '
        Me.ButtonMusterZurücksetzen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterZurücksetzen.Image = CType(resources.GetObject("ButtonMusterZurücksetzen.Image"), System.Drawing.Image)
        Me.ButtonMusterZurücksetzen.Location = New System.Drawing.Point(105, 488)
        Me.ButtonMusterZurücksetzen.Name = "ButtonMusterZurücksetzen"
        Me.ButtonMusterZurücksetzen.Size = New System.Drawing.Size(36, 37)
        Me.ButtonMusterZurücksetzen.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.ButtonMusterZurücksetzen, "Stellt die Standardwerte wieder her")
        Me.ButtonMusterZurücksetzen.UseVisualStyleBackColor = False
        '
        'LabelHelligkeit
        '
        Me.LabelHelligkeit.BackColor = System.Drawing.Color.Transparent
        Me.LabelHelligkeit.ForeColor = System.Drawing.Color.Black
        Me.LabelHelligkeit.Location = New System.Drawing.Point(15, 380)
        Me.LabelHelligkeit.Name = "LabelHelligkeit"
        Me.LabelHelligkeit.Size = New System.Drawing.Size(86, 20)
        Me.LabelHelligkeit.TabIndex = 5
        Me.LabelHelligkeit.Text = "Musterhelligkeit"
        Me.LabelHelligkeit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripComboBox1, Me.ToolStripButtonKartengröße, Me.ToolStripSeparator6, Me.ToolStripButtonSchriftGross, Me.ToolStripButtonHintergrund, Me.ToolStripButtonBild, Me.ToolStripSeparator5, Me.ToolStripButtonLinks1, Me.ToolStripButtonZentriert1, Me.ToolStripButtonRechts1, Me.ToolStripSeparator7, Me.ToolStripButtonLinks2, Me.ToolStripButtonZentriert2, Me.ToolStripButtonRechts2})
        Me.ToolStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 25)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Padding = New System.Windows.Forms.Padding(2, 10, 1, 0)
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(147, 321)
        Me.ToolStrip1.TabIndex = 46
        Me.ToolStrip1.Text = "ToolStripRechts"
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ToolStripComboBox1.Items.AddRange(New Object() {"Ansicht ganze Seite", "Ansicht Oben", "Ansicht Unten"})
        Me.ToolStripComboBox1.Margin = New System.Windows.Forms.Padding(4, 0, 3, 8)
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Me.ToolStripComboBox1.Size = New System.Drawing.Size(136, 23)
        '
        'ToolStripButtonKartengröße
        '
        Me.ToolStripButtonKartengröße.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonKartengröße.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonKartengröße.Image = CType(resources.GetObject("ToolStripButtonKartengröße.Image"), System.Drawing.Image)
        Me.ToolStripButtonKartengröße.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonKartengröße.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonKartengröße.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonKartengröße.Name = "ToolStripButtonKartengröße"
        Me.ToolStripButtonKartengröße.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonKartengröße.Text = "  Einstellungen"
        Me.ToolStripButtonKartengröße.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(143, 6)
        '
        'ToolStripButtonSchriftGross
        '
        Me.ToolStripButtonSchriftGross.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonSchriftGross.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonSchriftGross.Image = CType(resources.GetObject("ToolStripButtonSchriftGross.Image"), System.Drawing.Image)
        Me.ToolStripButtonSchriftGross.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonSchriftGross.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSchriftGross.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonSchriftGross.Name = "ToolStripButtonSchriftGross"
        Me.ToolStripButtonSchriftGross.RightToLeftAutoMirrorImage = True
        Me.ToolStripButtonSchriftGross.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonSchriftGross.Text = "  Schriftarten"
        Me.ToolStripButtonSchriftGross.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonHintergrund
        '
        Me.ToolStripButtonHintergrund.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonHintergrund.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonHintergrund.Image = CType(resources.GetObject("ToolStripButtonHintergrund.Image"), System.Drawing.Image)
        Me.ToolStripButtonHintergrund.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonHintergrund.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonHintergrund.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonHintergrund.Name = "ToolStripButtonHintergrund"
        Me.ToolStripButtonHintergrund.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonHintergrund.Text = "  Hintergrund"
        Me.ToolStripButtonHintergrund.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonBild
        '
        Me.ToolStripButtonBild.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonBild.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonBild.Image = CType(resources.GetObject("ToolStripButtonBild.Image"), System.Drawing.Image)
        Me.ToolStripButtonBild.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonBild.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonBild.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonBild.Name = "ToolStripButtonBild"
        Me.ToolStripButtonBild.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonBild.Text = "  Bild"
        Me.ToolStripButtonBild.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(143, 6)
        '
        'ToolStripButtonLinks1
        '
        Me.ToolStripButtonLinks1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonLinks1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonLinks1.Image = CType(resources.GetObject("ToolStripButtonLinks1.Image"), System.Drawing.Image)
        Me.ToolStripButtonLinks1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonLinks1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLinks1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonLinks1.Name = "ToolStripButtonLinks1"
        Me.ToolStripButtonLinks1.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonLinks1.Text = "  Oben Linksbündig"
        Me.ToolStripButtonLinks1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonZentriert1
        '
        Me.ToolStripButtonZentriert1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonZentriert1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonZentriert1.Image = CType(resources.GetObject("ToolStripButtonZentriert1.Image"), System.Drawing.Image)
        Me.ToolStripButtonZentriert1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonZentriert1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZentriert1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonZentriert1.Name = "ToolStripButtonZentriert1"
        Me.ToolStripButtonZentriert1.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonZentriert1.Text = "  Oben Zentriert"
        Me.ToolStripButtonZentriert1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripButtonRechts1
        '
        Me.ToolStripButtonRechts1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonRechts1.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonRechts1.Image = CType(resources.GetObject("ToolStripButtonRechts1.Image"), System.Drawing.Image)
        Me.ToolStripButtonRechts1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonRechts1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRechts1.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonRechts1.Name = "ToolStripButtonRechts1"
        Me.ToolStripButtonRechts1.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonRechts1.Text = "  Oben Rechtsb."
        Me.ToolStripButtonRechts1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(143, 6)
        '
        'ToolStripButtonLinks2
        '
        Me.ToolStripButtonLinks2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonLinks2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonLinks2.Image = CType(resources.GetObject("ToolStripButtonLinks2.Image"), System.Drawing.Image)
        Me.ToolStripButtonLinks2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonLinks2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonLinks2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonLinks2.Name = "ToolStripButtonLinks2"
        Me.ToolStripButtonLinks2.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonLinks2.Text = "  Unten Linksbündig"
        Me.ToolStripButtonLinks2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonLinks2.ToolTipText = "Kontodaten werden linksbündig ausgerichtet"
        '
        'ToolStripButtonZentriert2
        '
        Me.ToolStripButtonZentriert2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonZentriert2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonZentriert2.Image = CType(resources.GetObject("ToolStripButtonZentriert2.Image"), System.Drawing.Image)
        Me.ToolStripButtonZentriert2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonZentriert2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonZentriert2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonZentriert2.Name = "ToolStripButtonZentriert2"
        Me.ToolStripButtonZentriert2.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonZentriert2.Text = "  Unten Zentriert"
        Me.ToolStripButtonZentriert2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonZentriert2.ToolTipText = "Kontodaten werden zentriert ausgerichtet"
        '
        'ToolStripButtonRechts2
        '
        Me.ToolStripButtonRechts2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripButtonRechts2.ForeColor = System.Drawing.Color.Black
        Me.ToolStripButtonRechts2.Image = CType(resources.GetObject("ToolStripButtonRechts2.Image"), System.Drawing.Image)
        Me.ToolStripButtonRechts2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonRechts2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRechts2.Margin = New System.Windows.Forms.Padding(5, 1, 5, 5)
        Me.ToolStripButtonRechts2.Name = "ToolStripButtonRechts2"
        Me.ToolStripButtonRechts2.Size = New System.Drawing.Size(133, 20)
        Me.ToolStripButtonRechts2.Text = "  Unten Rechtsb."
        Me.ToolStripButtonRechts2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripButtonRechts2.ToolTipText = "Kontodaten werden rechtsbündig ausgerichtet"
        '
        'TrackBarHelligkeit
        '
        Me.TrackBarHelligkeit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackBarHelligkeit.LargeChange = 10
        Me.TrackBarHelligkeit.Location = New System.Drawing.Point(9, 351)
        Me.TrackBarHelligkeit.Maximum = 19
        Me.TrackBarHelligkeit.Minimum = 1
        Me.TrackBarHelligkeit.Name = "TrackBarHelligkeit"
        Me.TrackBarHelligkeit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TrackBarHelligkeit.RightToLeftLayout = True
        Me.TrackBarHelligkeit.Size = New System.Drawing.Size(126, 45)
        Me.TrackBarHelligkeit.SmallChange = 5
        Me.TrackBarHelligkeit.TabIndex = 4
        Me.TrackBarHelligkeit.TickFrequency = 3
        Me.TrackBarHelligkeit.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBarHelligkeit, "Verändert die Helligkeit des Musters")
        Me.TrackBarHelligkeit.Value = 19
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(15, 482)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(126, 13)
        Me.Label30.TabIndex = 48
        Me.Label30.Text = "Musterfarbe"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrackBarFarbverschiebung
        '
        Me.TrackBarFarbverschiebung.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackBarFarbverschiebung.LargeChange = 10
        Me.TrackBarFarbverschiebung.Location = New System.Drawing.Point(9, 450)
        Me.TrackBarFarbverschiebung.Maximum = 251
        Me.TrackBarFarbverschiebung.Name = "TrackBarFarbverschiebung"
        Me.TrackBarFarbverschiebung.Size = New System.Drawing.Size(126, 45)
        Me.TrackBarFarbverschiebung.SmallChange = 5
        Me.TrackBarFarbverschiebung.TabIndex = 47
        Me.TrackBarFarbverschiebung.TickFrequency = 25
        Me.TrackBarFarbverschiebung.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBarFarbverschiebung, "Verändert die Farbe des Musters")
        Me.TrackBarFarbverschiebung.Value = 1
        '
        'LabelTransparenz
        '
        Me.LabelTransparenz.BackColor = System.Drawing.Color.Transparent
        Me.LabelTransparenz.ForeColor = System.Drawing.Color.Black
        Me.LabelTransparenz.Location = New System.Drawing.Point(15, 431)
        Me.LabelTransparenz.Name = "LabelTransparenz"
        Me.LabelTransparenz.Size = New System.Drawing.Size(126, 13)
        Me.LabelTransparenz.TabIndex = 7
        Me.LabelTransparenz.Text = "Mustertransparenz"
        Me.LabelTransparenz.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrackBarTransparenz
        '
        Me.TrackBarTransparenz.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TrackBarTransparenz.LargeChange = 10
        Me.TrackBarTransparenz.Location = New System.Drawing.Point(9, 399)
        Me.TrackBarTransparenz.Maximum = 251
        Me.TrackBarTransparenz.Minimum = 1
        Me.TrackBarTransparenz.Name = "TrackBarTransparenz"
        Me.TrackBarTransparenz.Size = New System.Drawing.Size(126, 45)
        Me.TrackBarTransparenz.SmallChange = 5
        Me.TrackBarTransparenz.TabIndex = 6
        Me.TrackBarTransparenz.TickFrequency = 25
        Me.TrackBarTransparenz.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.ToolTip1.SetToolTip(Me.TrackBarTransparenz, "Verändert die Transparenz des Musters gegenüber der Hintergrundfarbe")
        Me.TrackBarTransparenz.Value = 1
        '
        'PanelTitelEinstellungen
        '
        Me.PanelTitelEinstellungen.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelTitelEinstellungen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTitelEinstellungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitelEinstellungen.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitelEinstellungen.Name = "PanelTitelEinstellungen"
        Me.PanelTitelEinstellungen.Size = New System.Drawing.Size(147, 25)
        Me.PanelTitelEinstellungen.TabIndex = 53
        '
        'PanelMusterSchnitt
        '
        Me.PanelMusterSchnitt.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelMusterSchnitt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonDesignStart)
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonMusterLöschen)
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonSchnittVor)
        Me.PanelMusterSchnitt.Controls.Add(Me.ButtonSchnittZurück)
        Me.PanelMusterSchnitt.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMusterSchnitt.Location = New System.Drawing.Point(0, 568)
        Me.PanelMusterSchnitt.Name = "PanelMusterSchnitt"
        Me.PanelMusterSchnitt.Size = New System.Drawing.Size(998, 90)
        Me.PanelMusterSchnitt.TabIndex = 3
        '
        'ButtonDesignStart
        '
        Me.ButtonDesignStart.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDesignStart.Image = CType(resources.GetObject("ButtonDesignStart.Image"), System.Drawing.Image)
        Me.ButtonDesignStart.Location = New System.Drawing.Point(14, 20)
        Me.ButtonDesignStart.Name = "ButtonDesignStart"
        Me.ButtonDesignStart.Size = New System.Drawing.Size(54, 50)
        Me.ButtonDesignStart.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.ButtonDesignStart, "Zum Anfang")
        Me.ButtonDesignStart.UseVisualStyleBackColor = False
        '
        'ButtonMusterLöschen
        '
        Me.ButtonMusterLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMusterLöschen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterLöschen.Image = CType(resources.GetObject("ButtonMusterLöschen.Image"), System.Drawing.Image)
        Me.ButtonMusterLöschen.Location = New System.Drawing.Point(935, 20)
        Me.ButtonMusterLöschen.Name = "ButtonMusterLöschen"
        Me.ButtonMusterLöschen.Size = New System.Drawing.Size(54, 50)
        Me.ButtonMusterLöschen.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ButtonMusterLöschen, "Löscht das Muster")
        Me.ButtonMusterLöschen.UseVisualStyleBackColor = False
        '
        'ButtonSchnittVor
        '
        Me.ButtonSchnittVor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSchnittVor.Image = CType(resources.GetObject("ButtonSchnittVor.Image"), System.Drawing.Image)
        Me.ButtonSchnittVor.Location = New System.Drawing.Point(875, 20)
        Me.ButtonSchnittVor.Name = "ButtonSchnittVor"
        Me.ButtonSchnittVor.Size = New System.Drawing.Size(54, 50)
        Me.ButtonSchnittVor.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ButtonSchnittVor, "Selektiert den nächsten Schnitt")
        Me.ButtonSchnittVor.UseVisualStyleBackColor = True
        '
        'ButtonSchnittZurück
        '
        Me.ButtonSchnittZurück.Image = CType(resources.GetObject("ButtonSchnittZurück.Image"), System.Drawing.Image)
        Me.ButtonSchnittZurück.Location = New System.Drawing.Point(74, 20)
        Me.ButtonSchnittZurück.Name = "ButtonSchnittZurück"
        Me.ButtonSchnittZurück.Size = New System.Drawing.Size(56, 50)
        Me.ButtonSchnittZurück.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.ButtonSchnittZurück, "Selektiert den vorrigen Schnitt")
        Me.ButtonSchnittZurück.UseVisualStyleBackColor = True
        '
        'PanelMusterBild
        '
        Me.PanelMusterBild.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelMusterBild.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterBildStart)
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterFarbe)
        Me.PanelMusterBild.Controls.Add(Me.LinkLabelMusterladen)
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterZurück)
        Me.PanelMusterBild.Controls.Add(Me.ButtonMusterVor)
        Me.PanelMusterBild.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelMusterBild.Location = New System.Drawing.Point(0, 658)
        Me.PanelMusterBild.Name = "PanelMusterBild"
        Me.PanelMusterBild.Size = New System.Drawing.Size(998, 90)
        Me.PanelMusterBild.TabIndex = 4
        '
        'ButtonMusterBildStart
        '
        Me.ButtonMusterBildStart.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterBildStart.Image = CType(resources.GetObject("ButtonMusterBildStart.Image"), System.Drawing.Image)
        Me.ButtonMusterBildStart.Location = New System.Drawing.Point(14, 21)
        Me.ButtonMusterBildStart.Name = "ButtonMusterBildStart"
        Me.ButtonMusterBildStart.Size = New System.Drawing.Size(54, 50)
        Me.ButtonMusterBildStart.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.ButtonMusterBildStart, "Zum Anfang")
        Me.ButtonMusterBildStart.UseVisualStyleBackColor = False
        '
        'ButtonMusterFarbe
        '
        Me.ButtonMusterFarbe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMusterFarbe.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMusterFarbe.Image = CType(resources.GetObject("ButtonMusterFarbe.Image"), System.Drawing.Image)
        Me.ButtonMusterFarbe.Location = New System.Drawing.Point(935, 14)
        Me.ButtonMusterFarbe.Name = "ButtonMusterFarbe"
        Me.ButtonMusterFarbe.Size = New System.Drawing.Size(54, 50)
        Me.ButtonMusterFarbe.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.ButtonMusterFarbe, "Eigenes Bild laden")
        Me.ButtonMusterFarbe.UseVisualStyleBackColor = False
        '
        'LinkLabelMusterladen
        '
        Me.LinkLabelMusterladen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabelMusterladen.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabelMusterladen.Location = New System.Drawing.Point(618, 71)
        Me.LinkLabelMusterladen.Name = "LinkLabelMusterladen"
        Me.LinkLabelMusterladen.Size = New System.Drawing.Size(371, 18)
        Me.LinkLabelMusterladen.TabIndex = 2
        Me.LinkLabelMusterladen.TabStop = True
        Me.LinkLabelMusterladen.Text = "Kostenlos mehr Bildmuster (auch Naturmuster) downloaden"
        Me.LinkLabelMusterladen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ButtonMusterZurück
        '
        Me.ButtonMusterZurück.Image = CType(resources.GetObject("ButtonMusterZurück.Image"), System.Drawing.Image)
        Me.ButtonMusterZurück.Location = New System.Drawing.Point(74, 21)
        Me.ButtonMusterZurück.Name = "ButtonMusterZurück"
        Me.ButtonMusterZurück.Size = New System.Drawing.Size(56, 50)
        Me.ButtonMusterZurück.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ButtonMusterZurück, "Selektiert das vorrige Muster")
        Me.ButtonMusterZurück.UseVisualStyleBackColor = True
        '
        'ButtonMusterVor
        '
        Me.ButtonMusterVor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMusterVor.Image = CType(resources.GetObject("ButtonMusterVor.Image"), System.Drawing.Image)
        Me.ButtonMusterVor.Location = New System.Drawing.Point(875, 14)
        Me.ButtonMusterVor.Name = "ButtonMusterVor"
        Me.ButtonMusterVor.Size = New System.Drawing.Size(54, 50)
        Me.ButtonMusterVor.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ButtonMusterVor, "Seleketiert das nächste Muster")
        Me.ButtonMusterVor.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Controls.Add(Me.PanelBriefLinks)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(998, 748)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Brief"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel2)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(314, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Panel4.Size = New System.Drawing.Size(681, 742)
        Me.Panel4.TabIndex = 35
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PanelBriefRechts)
        Me.Panel2.Controls.Add(Me.PanelTitelBrief)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(5, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(676, 742)
        Me.Panel2.TabIndex = 34
        '
        'PanelBriefRechts
        '
        Me.PanelBriefRechts.BackColor = System.Drawing.Color.Transparent
        Me.PanelBriefRechts.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBriefRechts.Controls.Add(Me.TextBoxBrief)
        Me.PanelBriefRechts.Controls.Add(Me.Panel3)
        Me.PanelBriefRechts.Controls.Add(Me.Panel5)
        Me.PanelBriefRechts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBriefRechts.Location = New System.Drawing.Point(0, 25)
        Me.PanelBriefRechts.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelBriefRechts.Name = "PanelBriefRechts"
        Me.PanelBriefRechts.Padding = New System.Windows.Forms.Padding(15)
        Me.PanelBriefRechts.Size = New System.Drawing.Size(676, 717)
        Me.PanelBriefRechts.TabIndex = 35
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.TextBoxBetreff)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.TextBoxDatum)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(15, 15)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(644, 155)
        Me.Panel3.TabIndex = 36
        '
        'Label33
        '
        Me.Label33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(127, 127)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(501, 20)
        Me.Label33.TabIndex = 42
        Me.Label33.Text = "#Anrede, #Vorname und #Name mit den Adressen ersetzt (z.B. Sehr geehrte(r) #Anred" & _
    "e #Nachname"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Black
        Me.Label28.Location = New System.Drawing.Point(327, 14)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(301, 13)
        Me.Label28.TabIndex = 39
        Me.Label28.Text = "Die Eingabe ""#Datum"" wird durch das aktuelle Datum ersetzt"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(-4, 124)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Padding = New System.Windows.Forms.Padding(0, 6, 0, 6)
        Me.Label25.Size = New System.Drawing.Size(77, 32)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "Brieftext"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(-4, 72)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(0, 6, 0, 6)
        Me.Label29.Size = New System.Drawing.Size(65, 32)
        Me.Label29.TabIndex = 40
        Me.Label29.Text = "Betreff"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Black
        Me.Label27.Location = New System.Drawing.Point(-4, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(0, 6, 0, 6)
        Me.Label27.Size = New System.Drawing.Size(62, 32)
        Me.Label27.TabIndex = 37
        Me.Label27.Text = "Datum"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.ButtonVorlageSpeichern)
        Me.Panel5.Controls.Add(Me.ComboBoxVorlage)
        Me.Panel5.Controls.Add(Me.ButtonLöschen)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(15, 657)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(644, 43)
        Me.Panel5.TabIndex = 41
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(-3, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(69, 13)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "Briefvorlagen"
        '
        'ButtonVorlageSpeichern
        '
        Me.ButtonVorlageSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonVorlageSpeichern.Image = CType(resources.GetObject("ButtonVorlageSpeichern.Image"), System.Drawing.Image)
        Me.ButtonVorlageSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonVorlageSpeichern.Location = New System.Drawing.Point(297, 13)
        Me.ButtonVorlageSpeichern.Name = "ButtonVorlageSpeichern"
        Me.ButtonVorlageSpeichern.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ButtonVorlageSpeichern.Size = New System.Drawing.Size(216, 29)
        Me.ButtonVorlageSpeichern.TabIndex = 36
        Me.ButtonVorlageSpeichern.Text = "  Diesen Brief als Vorlage speichern"
        Me.ButtonVorlageSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonVorlageSpeichern, "Speichert den Brief als Vorlage")
        Me.ButtonVorlageSpeichern.UseVisualStyleBackColor = True
        Me.ButtonVorlageSpeichern.Visible = False
        '
        'ComboBoxVorlage
        '
        Me.ComboBoxVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxVorlage.FormattingEnabled = True
        Me.ComboBoxVorlage.Items.AddRange(New Object() {"Vorlage 1", "Vorlage 2", "Vorlage 3", "Vorlage 4", "Vorlage 5", "Vorlage 6", "Vorlage 7", "Vorlage 8", "Vorlage 9", "Vorlage 10"})
        Me.ComboBoxVorlage.Location = New System.Drawing.Point(72, 18)
        Me.ComboBoxVorlage.Name = "ComboBoxVorlage"
        Me.ComboBoxVorlage.Size = New System.Drawing.Size(219, 21)
        Me.ComboBoxVorlage.TabIndex = 35
        '
        'ButtonLöschen
        '
        Me.ButtonLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonLöschen.Image = CType(resources.GetObject("ButtonLöschen.Image"), System.Drawing.Image)
        Me.ButtonLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonLöschen.Location = New System.Drawing.Point(519, 14)
        Me.ButtonLöschen.Name = "ButtonLöschen"
        Me.ButtonLöschen.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ButtonLöschen.Size = New System.Drawing.Size(125, 29)
        Me.ButtonLöschen.TabIndex = 34
        Me.ButtonLöschen.Text = "  Brief löschen"
        Me.ButtonLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonLöschen, "Speichert den kompletten Brief ab")
        Me.ButtonLöschen.UseVisualStyleBackColor = True
        '
        'PanelTitelBrief
        '
        Me.PanelTitelBrief.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelTitelBrief.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTitelBrief.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitelBrief.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitelBrief.Name = "PanelTitelBrief"
        Me.PanelTitelBrief.Size = New System.Drawing.Size(676, 25)
        Me.PanelTitelBrief.TabIndex = 55
        '
        'PanelBriefLinks
        '
        Me.PanelBriefLinks.AutoScroll = True
        Me.PanelBriefLinks.BackColor = System.Drawing.Color.Transparent
        Me.PanelBriefLinks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelBriefLinks.Controls.Add(Me.PanelDatenbank)
        Me.PanelBriefLinks.Controls.Add(Me.Panel1)
        Me.PanelBriefLinks.Controls.Add(Me.PanelTitelEmpfänger)
        Me.PanelBriefLinks.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelBriefLinks.Location = New System.Drawing.Point(3, 3)
        Me.PanelBriefLinks.Name = "PanelBriefLinks"
        Me.PanelBriefLinks.Size = New System.Drawing.Size(311, 742)
        Me.PanelBriefLinks.TabIndex = 33
        '
        'PanelDatenbank
        '
        Me.PanelDatenbank.Controls.Add(Me.DataGridView1)
        Me.PanelDatenbank.Controls.Add(Me.ButtonAdresseVerwenden)
        Me.PanelDatenbank.Controls.Add(Me.ButtonAdresseHinzufügen)
        Me.PanelDatenbank.Controls.Add(Me.ButtonAdresseLöschen)
        Me.PanelDatenbank.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelDatenbank.Location = New System.Drawing.Point(0, 285)
        Me.PanelDatenbank.Name = "PanelDatenbank"
        Me.PanelDatenbank.Size = New System.Drawing.Size(309, 455)
        Me.PanelDatenbank.TabIndex = 35
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.AutoGenerateColumns = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FirmaDataGridViewTextBoxColumn, Me.NachnameDataGridViewTextBoxColumn, Me.VornameDataGridViewTextBoxColumn, Me.Position, Me.Postfach, Me.Straße, Me.Land, Me.Postleitzahl, Me.Ort, Me.Anrede, Me.Kategorie})
        Me.DataGridView1.DataSource = Me.AdressenBindingSource1
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(22, 50)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(247, 317)
        Me.DataGridView1.TabIndex = 39
        '
        'FirmaDataGridViewTextBoxColumn
        '
        Me.FirmaDataGridViewTextBoxColumn.DataPropertyName = "Firma"
        Me.FirmaDataGridViewTextBoxColumn.HeaderText = "Firma"
        Me.FirmaDataGridViewTextBoxColumn.Name = "FirmaDataGridViewTextBoxColumn"
        Me.FirmaDataGridViewTextBoxColumn.ReadOnly = True
        '
        'NachnameDataGridViewTextBoxColumn
        '
        Me.NachnameDataGridViewTextBoxColumn.DataPropertyName = "Nachname"
        Me.NachnameDataGridViewTextBoxColumn.HeaderText = "Nachname"
        Me.NachnameDataGridViewTextBoxColumn.Name = "NachnameDataGridViewTextBoxColumn"
        Me.NachnameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'VornameDataGridViewTextBoxColumn
        '
        Me.VornameDataGridViewTextBoxColumn.DataPropertyName = "Vorname"
        Me.VornameDataGridViewTextBoxColumn.HeaderText = "Vorname"
        Me.VornameDataGridViewTextBoxColumn.Name = "VornameDataGridViewTextBoxColumn"
        Me.VornameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Position
        '
        Me.Position.DataPropertyName = "Position"
        Me.Position.HeaderText = "Position"
        Me.Position.Name = "Position"
        Me.Position.ReadOnly = True
        '
        'Postfach
        '
        Me.Postfach.DataPropertyName = "Postfach"
        Me.Postfach.HeaderText = "Postfach"
        Me.Postfach.Name = "Postfach"
        Me.Postfach.ReadOnly = True
        '
        'Straße
        '
        Me.Straße.DataPropertyName = "Straße"
        Me.Straße.HeaderText = "Straße"
        Me.Straße.Name = "Straße"
        Me.Straße.ReadOnly = True
        '
        'Land
        '
        Me.Land.DataPropertyName = "Land"
        Me.Land.HeaderText = "Land"
        Me.Land.Name = "Land"
        Me.Land.ReadOnly = True
        '
        'Postleitzahl
        '
        Me.Postleitzahl.DataPropertyName = "Postleitzahl"
        Me.Postleitzahl.HeaderText = "Postleitzahl"
        Me.Postleitzahl.Name = "Postleitzahl"
        Me.Postleitzahl.ReadOnly = True
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Ort"
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.ReadOnly = True
        '
        'Anrede
        '
        Me.Anrede.DataPropertyName = "Anrede"
        Me.Anrede.HeaderText = "Anrede"
        Me.Anrede.Name = "Anrede"
        Me.Anrede.ReadOnly = True
        '
        'Kategorie
        '
        Me.Kategorie.DataPropertyName = "Kategorie"
        Me.Kategorie.HeaderText = "Kategorie"
        Me.Kategorie.Name = "Kategorie"
        Me.Kategorie.ReadOnly = True
        '
        'AdressenBindingSource1
        '
        Me.AdressenBindingSource1.DataMember = "Adressen"
        Me.AdressenBindingSource1.DataSource = Me.DataSetAdressen
        '
        'DataSetAdressen
        '
        Me.DataSetAdressen.DataSetName = "DataSetAdressen"
        Me.DataSetAdressen.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'ButtonAdresseVerwenden
        '
        Me.ButtonAdresseVerwenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdresseVerwenden.Image = CType(resources.GetObject("ButtonAdresseVerwenden.Image"), System.Drawing.Image)
        Me.ButtonAdresseVerwenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAdresseVerwenden.Location = New System.Drawing.Point(22, 373)
        Me.ButtonAdresseVerwenden.Name = "ButtonAdresseVerwenden"
        Me.ButtonAdresseVerwenden.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ButtonAdresseVerwenden.Size = New System.Drawing.Size(247, 30)
        Me.ButtonAdresseVerwenden.TabIndex = 37
        Me.ButtonAdresseVerwenden.Text = "    Adresse verwenden"
        Me.ButtonAdresseVerwenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonAdresseVerwenden, "Speichert den kompletten Brief ab")
        Me.ButtonAdresseVerwenden.UseVisualStyleBackColor = True
        '
        'ButtonAdresseHinzufügen
        '
        Me.ButtonAdresseHinzufügen.Image = CType(resources.GetObject("ButtonAdresseHinzufügen.Image"), System.Drawing.Image)
        Me.ButtonAdresseHinzufügen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAdresseHinzufügen.Location = New System.Drawing.Point(22, 14)
        Me.ButtonAdresseHinzufügen.Name = "ButtonAdresseHinzufügen"
        Me.ButtonAdresseHinzufügen.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ButtonAdresseHinzufügen.Size = New System.Drawing.Size(247, 30)
        Me.ButtonAdresseHinzufügen.TabIndex = 36
        Me.ButtonAdresseHinzufügen.Text = "    Adresse hinzufügen"
        Me.ButtonAdresseHinzufügen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonAdresseHinzufügen, "Speichert den kompletten Brief ab")
        Me.ButtonAdresseHinzufügen.UseVisualStyleBackColor = True
        '
        'ButtonAdresseLöschen
        '
        Me.ButtonAdresseLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdresseLöschen.Image = CType(resources.GetObject("ButtonAdresseLöschen.Image"), System.Drawing.Image)
        Me.ButtonAdresseLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonAdresseLöschen.Location = New System.Drawing.Point(22, 409)
        Me.ButtonAdresseLöschen.Name = "ButtonAdresseLöschen"
        Me.ButtonAdresseLöschen.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ButtonAdresseLöschen.Size = New System.Drawing.Size(247, 30)
        Me.ButtonAdresseLöschen.TabIndex = 35
        Me.ButtonAdresseLöschen.Text = "    Adresse löschen"
        Me.ButtonAdresseLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonAdresseLöschen, "Speichert den kompletten Brief ab")
        Me.ButtonAdresseLöschen.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.TextBoxAbsLand)
        Me.Panel1.Controls.Add(Me.Label32)
        Me.Panel1.Controls.Add(Me.ComboBoxKategorie)
        Me.Panel1.Controls.Add(Me.ComboBoxAnrede)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TextBoxAbsPLZ)
        Me.Panel1.Controls.Add(Me.TextBoxAbsVorname)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.TextBoxAbsOrt)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TextBoxAbsName)
        Me.Panel1.Controls.Add(Me.TextBoxAbsPostfach)
        Me.Panel1.Controls.Add(Me.TextBoxAbsFirma)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.TextBoxAbsPos)
        Me.Panel1.Controls.Add(Me.TextBoxAbsStraße)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(309, 260)
        Me.Panel1.TabIndex = 27
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(19, 209)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(52, 13)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "Kategorie"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(19, 26)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Anrede"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(19, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 12
        Me.Label19.Text = "Firma"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(19, 79)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Vor- / Nachname"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(19, 105)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(65, 13)
        Me.Label20.TabIndex = 22
        Me.Label20.Text = "Position etc."
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(19, 157)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(38, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Straße"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(19, 183)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(52, 13)
        Me.Label21.TabIndex = 20
        Me.Label21.Text = "PLZ / Ort"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(19, 131)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "Postfach"
        '
        'PanelTitelEmpfänger
        '
        Me.PanelTitelEmpfänger.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelTitelEmpfänger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTitelEmpfänger.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTitelEmpfänger.Location = New System.Drawing.Point(0, 0)
        Me.PanelTitelEmpfänger.Name = "PanelTitelEmpfänger"
        Me.PanelTitelEmpfänger.Size = New System.Drawing.Size(309, 25)
        Me.PanelTitelEmpfänger.TabIndex = 53
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "Print.bmp")
        Me.ImageList1.Images.SetKeyName(1, "PrintPreview.bmp")
        Me.ImageList1.Images.SetKeyName(2, "eps_open_large.bmp")
        Me.ImageList1.Images.SetKeyName(3, "AlignTableCellMiddleLeftJust.bmp")
        Me.ImageList1.Images.SetKeyName(4, "AlignTableCellMiddleRight.bmp")
        Me.ImageList1.Images.SetKeyName(5, "AlignTableCellMiddleCenter.bmp")
        Me.ImageList1.Images.SetKeyName(6, "GoLtr.bmp")
        Me.ImageList1.Images.SetKeyName(7, "GoRtl.bmp")
        Me.ImageList1.Images.SetKeyName(8, "CanvasScale.bmp")
        Me.ImageList1.Images.SetKeyName(9, "ChooseColor.bmp")
        Me.ImageList1.Images.SetKeyName(10, "Font.bmp")
        Me.ImageList1.Images.SetKeyName(11, "Color_linecolor.bmp")
        Me.ImageList1.Images.SetKeyName(12, "InsertPhotos.bmp")
        Me.ImageList1.Images.SetKeyName(13, "Comment.bmp")
        Me.ImageList1.Images.SetKeyName(14, "Save.bmp")
        '
        'ButtonSpeichernBrief
        '
        Me.ButtonSpeichernBrief.Image = CType(resources.GetObject("ButtonSpeichernBrief.Image"), System.Drawing.Image)
        Me.ButtonSpeichernBrief.Location = New System.Drawing.Point(151, 13)
        Me.ButtonSpeichernBrief.Name = "ButtonSpeichernBrief"
        Me.ButtonSpeichernBrief.Size = New System.Drawing.Size(133, 59)
        Me.ButtonSpeichernBrief.TabIndex = 25
        Me.ButtonSpeichernBrief.Text = " Speichern"
        Me.ButtonSpeichernBrief.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonSpeichernBrief, "Speichert den kompletten Brief ab")
        Me.ButtonSpeichernBrief.UseVisualStyleBackColor = True
        '
        'PanelUnten
        '
        Me.PanelUnten.BackColor = System.Drawing.Color.LightSteelBlue
        Me.PanelUnten.Controls.Add(Me.ButtonBrief)
        Me.PanelUnten.Controls.Add(Me.ButtonLaden)
        Me.PanelUnten.Controls.Add(Me.ButtonVorschau)
        Me.PanelUnten.Controls.Add(Me.ButtonDrucken)
        Me.PanelUnten.Controls.Add(Me.ButtonBestellen)
        Me.PanelUnten.Controls.Add(Me.ButtonSpeichernBrief)
        Me.PanelUnten.Controls.Add(Me.ButtonDesign)
        Me.PanelUnten.Controls.Add(Me.ButtonUpdate)
        Me.PanelUnten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelUnten.Location = New System.Drawing.Point(0, 800)
        Me.PanelUnten.Name = "PanelUnten"
        Me.PanelUnten.Size = New System.Drawing.Size(1008, 82)
        Me.PanelUnten.TabIndex = 2
        '
        'ButtonBrief
        '
        Me.ButtonBrief.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBrief.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBrief.Image = CType(resources.GetObject("ButtonBrief.Image"), System.Drawing.Image)
        Me.ButtonBrief.Location = New System.Drawing.Point(581, 14)
        Me.ButtonBrief.Name = "ButtonBrief"
        Me.ButtonBrief.Size = New System.Drawing.Size(133, 58)
        Me.ButtonBrief.TabIndex = 53
        Me.ButtonBrief.Text = " Brief schreiben"
        Me.ButtonBrief.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonBrief, "Wechselt zur Brieftexteingabe")
        Me.ButtonBrief.UseVisualStyleBackColor = False
        '
        'ButtonLaden
        '
        Me.ButtonLaden.Image = CType(resources.GetObject("ButtonLaden.Image"), System.Drawing.Image)
        Me.ButtonLaden.Location = New System.Drawing.Point(12, 13)
        Me.ButtonLaden.Name = "ButtonLaden"
        Me.ButtonLaden.Size = New System.Drawing.Size(133, 59)
        Me.ButtonLaden.TabIndex = 52
        Me.ButtonLaden.Text = " Laden"
        Me.ButtonLaden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonLaden, "Speichert den kompletten Brief ab")
        Me.ButtonLaden.UseVisualStyleBackColor = True
        '
        'ButtonVorschau
        '
        Me.ButtonVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVorschau.BackColor = System.Drawing.Color.Transparent
        Me.ButtonVorschau.Image = CType(resources.GetObject("ButtonVorschau.Image"), System.Drawing.Image)
        Me.ButtonVorschau.Location = New System.Drawing.Point(720, 13)
        Me.ButtonVorschau.Name = "ButtonVorschau"
        Me.ButtonVorschau.Size = New System.Drawing.Size(133, 58)
        Me.ButtonVorschau.TabIndex = 50
        Me.ButtonVorschau.Text = " Vorschau"
        Me.ButtonVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonVorschau, "Zeigt die Druckvorschau einer Seite")
        Me.ButtonVorschau.UseVisualStyleBackColor = False
        '
        'ButtonDrucken
        '
        Me.ButtonDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDrucken.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDrucken.Image = CType(resources.GetObject("ButtonDrucken.Image"), System.Drawing.Image)
        Me.ButtonDrucken.Location = New System.Drawing.Point(859, 13)
        Me.ButtonDrucken.Name = "ButtonDrucken"
        Me.ButtonDrucken.Size = New System.Drawing.Size(133, 58)
        Me.ButtonDrucken.TabIndex = 49
        Me.ButtonDrucken.Text = " Drucken"
        Me.ButtonDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonDrucken, "Druckt die Visitenkarten aus")
        Me.ButtonDrucken.UseVisualStyleBackColor = False
        '
        'ButtonBestellen
        '
        Me.ButtonBestellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBestellen.BackColor = System.Drawing.Color.Transparent
        Me.ButtonBestellen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonBestellen.Image = CType(resources.GetObject("ButtonBestellen.Image"), System.Drawing.Image)
        Me.ButtonBestellen.Location = New System.Drawing.Point(327, 14)
        Me.ButtonBestellen.Name = "ButtonBestellen"
        Me.ButtonBestellen.Size = New System.Drawing.Size(248, 57)
        Me.ButtonBestellen.TabIndex = 51
        Me.ButtonBestellen.Text = " Vollversion bestellen und Freischalten"
        Me.ButtonBestellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonBestellen, "Mit der Vollversion verschwindet der Hinweis beim Ausdruck")
        Me.ButtonBestellen.UseVisualStyleBackColor = False
        '
        'ButtonDesign
        '
        Me.ButtonDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDesign.BackColor = System.Drawing.Color.Transparent
        Me.ButtonDesign.Image = CType(resources.GetObject("ButtonDesign.Image"), System.Drawing.Image)
        Me.ButtonDesign.Location = New System.Drawing.Point(581, 14)
        Me.ButtonDesign.Name = "ButtonDesign"
        Me.ButtonDesign.Size = New System.Drawing.Size(133, 58)
        Me.ButtonDesign.TabIndex = 54
        Me.ButtonDesign.Text = " Design"
        Me.ButtonDesign.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.ButtonDesign, "Wechselt zum Briefkopfdesign")
        Me.ButtonDesign.UseVisualStyleBackColor = False
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.BackColor = System.Drawing.Color.Transparent
        Me.ButtonUpdate.Image = CType(resources.GetObject("ButtonUpdate.Image"), System.Drawing.Image)
        Me.ButtonUpdate.Location = New System.Drawing.Point(290, 14)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(133, 58)
        Me.ButtonUpdate.TabIndex = 56
        Me.ButtonUpdate.Text = " Aktuallisieren"
        Me.ButtonUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonUpdate.UseVisualStyleBackColor = False
        Me.ButtonUpdate.Visible = False
        '
        'FontDialog1
        '
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        Me.FontDialog1.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!)
        Me.FontDialog1.FontMustExist = True
        '
        'TimerMuster
        '
        Me.TimerMuster.Interval = 500
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.DefaultExt = "*.jpg"
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Jpeg (*.jpg)|*.jpg|Bitmap (*.bmp)|*.bmp|Tiff (*.tif)|*.tif"
        '
        'HelpProvider1
        '
        Me.HelpProvider1.HelpNamespace = "hilfe.chm"
        '
        'TimerRefresh
        '
        Me.TimerRefresh.Interval = 600
        '
        'AdressenBindingSource
        '
        Me.AdressenBindingSource.DataMember = "Adressen"
        Me.AdressenBindingSource.DataSource = Me.DataSetAdressen
        '
        'TextBoxSwift
        '
        Me.TextBoxSwift.BackColor = System.Drawing.Color.White
        Me.TextBoxSwift.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSwift.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Swift", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSwift.Location = New System.Drawing.Point(103, 497)
        Me.TextBoxSwift.Name = "TextBoxSwift"
        Me.TextBoxSwift.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxSwift.TabIndex = 51
        Me.TextBoxSwift.Text = My.MySettings.Default.Swift
        '
        'TextBoxIban
        '
        Me.TextBoxIban.BackColor = System.Drawing.Color.White
        Me.TextBoxIban.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxIban.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Iban", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxIban.Location = New System.Drawing.Point(103, 471)
        Me.TextBoxIban.Name = "TextBoxIban"
        Me.TextBoxIban.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxIban.TabIndex = 49
        Me.TextBoxIban.Text = My.MySettings.Default.Iban
        '
        'TextBoxBankleitzahl
        '
        Me.TextBoxBankleitzahl.BackColor = System.Drawing.Color.White
        Me.TextBoxBankleitzahl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBankleitzahl.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Bankleitzahl", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBankleitzahl.Location = New System.Drawing.Point(103, 445)
        Me.TextBoxBankleitzahl.Name = "TextBoxBankleitzahl"
        Me.TextBoxBankleitzahl.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxBankleitzahl.TabIndex = 47
        Me.TextBoxBankleitzahl.Text = My.MySettings.Default.Bankleitzahl
        '
        'TextBoxKontonummer
        '
        Me.TextBoxKontonummer.BackColor = System.Drawing.Color.White
        Me.TextBoxKontonummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxKontonummer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Kontonummer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxKontonummer.Location = New System.Drawing.Point(103, 419)
        Me.TextBoxKontonummer.Name = "TextBoxKontonummer"
        Me.TextBoxKontonummer.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxKontonummer.TabIndex = 45
        Me.TextBoxKontonummer.Text = My.MySettings.Default.Kontonummer
        '
        'TextBoxBank
        '
        Me.TextBoxBank.BackColor = System.Drawing.Color.White
        Me.TextBoxBank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBank.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Bankverbindung", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBank.Location = New System.Drawing.Point(103, 393)
        Me.TextBoxBank.Name = "TextBoxBank"
        Me.TextBoxBank.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxBank.TabIndex = 43
        Me.TextBoxBank.Text = My.MySettings.Default.Bankverbindung
        '
        'TextBoxMail
        '
        Me.TextBoxMail.BackColor = System.Drawing.Color.White
        Me.TextBoxMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMail.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Mail", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxMail.Location = New System.Drawing.Point(104, 253)
        Me.TextBoxMail.Name = "TextBoxMail"
        Me.TextBoxMail.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxMail.TabIndex = 17
        Me.TextBoxMail.Text = My.MySettings.Default.Mail
        '
        'TextBoxSonstiges1
        '
        Me.TextBoxSonstiges1.BackColor = System.Drawing.Color.White
        Me.TextBoxSonstiges1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSonstiges1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Sonstiges1", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSonstiges1.Location = New System.Drawing.Point(103, 357)
        Me.TextBoxSonstiges1.Name = "TextBoxSonstiges1"
        Me.TextBoxSonstiges1.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxSonstiges1.TabIndex = 41
        Me.TextBoxSonstiges1.Text = My.MySettings.Default.Sonstiges1
        '
        'TextBoxFax
        '
        Me.TextBoxFax.BackColor = System.Drawing.Color.White
        Me.TextBoxFax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFax.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Fax", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFax.Location = New System.Drawing.Point(104, 227)
        Me.TextBoxFax.Name = "TextBoxFax"
        Me.TextBoxFax.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxFax.TabIndex = 15
        Me.TextBoxFax.Text = My.MySettings.Default.Fax
        '
        'TextBoxUID
        '
        Me.TextBoxUID.BackColor = System.Drawing.Color.White
        Me.TextBoxUID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxUID.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "UId", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxUID.Location = New System.Drawing.Point(103, 331)
        Me.TextBoxUID.Name = "TextBoxUID"
        Me.TextBoxUID.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxUID.TabIndex = 39
        Me.TextBoxUID.Text = My.MySettings.Default.UId
        '
        'TextBoxHomepage
        '
        Me.TextBoxHomepage.BackColor = System.Drawing.Color.White
        Me.TextBoxHomepage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxHomepage.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Homepage", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxHomepage.Location = New System.Drawing.Point(103, 279)
        Me.TextBoxHomepage.Name = "TextBoxHomepage"
        Me.TextBoxHomepage.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxHomepage.TabIndex = 19
        Me.TextBoxHomepage.Text = My.MySettings.Default.Homepage
        '
        'TextBoxSteuernummer
        '
        Me.TextBoxSteuernummer.BackColor = System.Drawing.Color.White
        Me.TextBoxSteuernummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSteuernummer.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Steuernummer", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxSteuernummer.Location = New System.Drawing.Point(103, 305)
        Me.TextBoxSteuernummer.Name = "TextBoxSteuernummer"
        Me.TextBoxSteuernummer.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxSteuernummer.TabIndex = 37
        Me.TextBoxSteuernummer.Text = My.MySettings.Default.Steuernummer
        '
        'TextBoxMobil
        '
        Me.TextBoxMobil.BackColor = System.Drawing.Color.White
        Me.TextBoxMobil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMobil.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Mobil", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxMobil.Location = New System.Drawing.Point(104, 201)
        Me.TextBoxMobil.Name = "TextBoxMobil"
        Me.TextBoxMobil.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxMobil.TabIndex = 13
        Me.TextBoxMobil.Text = My.MySettings.Default.Mobil
        '
        'TextBoxTelefon
        '
        Me.TextBoxTelefon.BackColor = System.Drawing.Color.White
        Me.TextBoxTelefon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxTelefon.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Telefon", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxTelefon.Location = New System.Drawing.Point(104, 175)
        Me.TextBoxTelefon.Name = "TextBoxTelefon"
        Me.TextBoxTelefon.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxTelefon.TabIndex = 11
        Me.TextBoxTelefon.Text = My.MySettings.Default.Telefon
        '
        'TextBoxOrt
        '
        Me.TextBoxOrt.BackColor = System.Drawing.Color.White
        Me.TextBoxOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxOrt.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Ort", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxOrt.Location = New System.Drawing.Point(104, 149)
        Me.TextBoxOrt.Name = "TextBoxOrt"
        Me.TextBoxOrt.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxOrt.TabIndex = 9
        Me.TextBoxOrt.Text = My.MySettings.Default.Ort
        '
        'TextBoxFirma
        '
        Me.TextBoxFirma.BackColor = System.Drawing.Color.White
        Me.TextBoxFirma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFirma.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Firma", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxFirma.Location = New System.Drawing.Point(104, 45)
        Me.TextBoxFirma.Name = "TextBoxFirma"
        Me.TextBoxFirma.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxFirma.TabIndex = 1
        Me.TextBoxFirma.Text = My.MySettings.Default.Firma
        '
        'TextBoxStraße
        '
        Me.TextBoxStraße.BackColor = System.Drawing.Color.White
        Me.TextBoxStraße.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxStraße.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Straße", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxStraße.Location = New System.Drawing.Point(104, 123)
        Me.TextBoxStraße.Name = "TextBoxStraße"
        Me.TextBoxStraße.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxStraße.TabIndex = 7
        Me.TextBoxStraße.Text = My.MySettings.Default.Straße
        '
        'TextBoxZusatz
        '
        Me.TextBoxZusatz.BackColor = System.Drawing.Color.White
        Me.TextBoxZusatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxZusatz.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Zusatz", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxZusatz.Location = New System.Drawing.Point(104, 97)
        Me.TextBoxZusatz.Name = "TextBoxZusatz"
        Me.TextBoxZusatz.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxZusatz.TabIndex = 5
        Me.TextBoxZusatz.Text = My.MySettings.Default.Zusatz
        '
        'TextBoxName
        '
        Me.TextBoxName.BackColor = System.Drawing.Color.White
        Me.TextBoxName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Name", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxName.Location = New System.Drawing.Point(104, 71)
        Me.TextBoxName.Name = "TextBoxName"
        Me.TextBoxName.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxName.TabIndex = 3
        Me.TextBoxName.Text = My.MySettings.Default.Name
        '
        'TextBoxBrief
        '
        Me.TextBoxBrief.AcceptsReturn = True
        Me.TextBoxBrief.AcceptsTab = True
        Me.TextBoxBrief.BackColor = System.Drawing.Color.White
        Me.TextBoxBrief.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBrief.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Brieftext", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBrief.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxBrief.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBrief.Location = New System.Drawing.Point(15, 170)
        Me.TextBoxBrief.Margin = New System.Windows.Forms.Padding(20)
        Me.TextBoxBrief.Multiline = True
        Me.TextBoxBrief.Name = "TextBoxBrief"
        Me.TextBoxBrief.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxBrief.Size = New System.Drawing.Size(644, 487)
        Me.TextBoxBrief.TabIndex = 40
        Me.TextBoxBrief.Text = My.MySettings.Default.Brieftext
        '
        'TextBoxBetreff
        '
        Me.TextBoxBetreff.BackColor = System.Drawing.Color.White
        Me.TextBoxBetreff.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBetreff.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Betreff", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxBetreff.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxBetreff.Location = New System.Drawing.Point(0, 101)
        Me.TextBoxBetreff.Margin = New System.Windows.Forms.Padding(10, 3, 10, 3)
        Me.TextBoxBetreff.Name = "TextBoxBetreff"
        Me.TextBoxBetreff.Size = New System.Drawing.Size(628, 23)
        Me.TextBoxBetreff.TabIndex = 39
        Me.TextBoxBetreff.Text = My.MySettings.Default.Betreff
        Me.ToolTip1.SetToolTip(Me.TextBoxBetreff, "Textzeile rechts oben - ""Datum"" wird bei der Ausgabe durch das aktuelle Datum ersetzt")
        '
        'TextBoxDatum
        '
        Me.TextBoxDatum.BackColor = System.Drawing.Color.White
        Me.TextBoxDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDatum.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Briefdatumstext", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDatum.Location = New System.Drawing.Point(0, 32)
        Me.TextBoxDatum.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.TextBoxDatum.Name = "TextBoxDatum"
        Me.TextBoxDatum.Size = New System.Drawing.Size(628, 23)
        Me.TextBoxDatum.TabIndex = 38
        Me.TextBoxDatum.Text = My.MySettings.Default.Briefdatumstext
        Me.ToolTip1.SetToolTip(Me.TextBoxDatum, "Textzeile rechts oben - ""Datum"" wird bei der Ausgabe durch das aktuelle Datum ersetzt")
        '
        'TextBoxAbsLand
        '
        Me.TextBoxAbsLand.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsLand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsLand.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrLand", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsLand.Location = New System.Drawing.Point(114, 180)
        Me.TextBoxAbsLand.Name = "TextBoxAbsLand"
        Me.TextBoxAbsLand.Size = New System.Drawing.Size(24, 20)
        Me.TextBoxAbsLand.TabIndex = 47
        Me.TextBoxAbsLand.Text = My.MySettings.Default.AdrLand
        '
        'ComboBoxKategorie
        '
        Me.ComboBoxKategorie.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrKategorie", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBoxKategorie.FormattingEnabled = True
        Me.ComboBoxKategorie.ItemHeight = 13
        Me.ComboBoxKategorie.Items.AddRange(New Object() {"Privat", "Geschäftlich", "Verein", "Freunde", "Bekannte", "Gruppe 1", "Gruppe 2", "Gruppe 3", "Gruppe 4", "Gruppe 5"})
        Me.ComboBoxKategorie.Location = New System.Drawing.Point(114, 206)
        Me.ComboBoxKategorie.Name = "ComboBoxKategorie"
        Me.ComboBoxKategorie.Size = New System.Drawing.Size(155, 21)
        Me.ComboBoxKategorie.TabIndex = 33
        Me.ComboBoxKategorie.Text = My.MySettings.Default.AdrKategorie
        '
        'ComboBoxAnrede
        '
        Me.ComboBoxAnrede.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrAnrede", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBoxAnrede.FormattingEnabled = True
        Me.ComboBoxAnrede.Items.AddRange(New Object() {"Herr", "Frau", "Fam.", "Firma"})
        Me.ComboBoxAnrede.Location = New System.Drawing.Point(114, 23)
        Me.ComboBoxAnrede.Name = "ComboBoxAnrede"
        Me.ComboBoxAnrede.Size = New System.Drawing.Size(155, 21)
        Me.ComboBoxAnrede.TabIndex = 40
        Me.ComboBoxAnrede.Text = My.MySettings.Default.AdrAnrede
        '
        'TextBoxAbsPLZ
        '
        Me.TextBoxAbsPLZ.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsPLZ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsPLZ.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrPLZ", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsPLZ.Location = New System.Drawing.Point(144, 180)
        Me.TextBoxAbsPLZ.Name = "TextBoxAbsPLZ"
        Me.TextBoxAbsPLZ.Size = New System.Drawing.Size(46, 20)
        Me.TextBoxAbsPLZ.TabIndex = 48
        Me.TextBoxAbsPLZ.Text = My.MySettings.Default.AdrPLZ
        '
        'TextBoxAbsVorname
        '
        Me.TextBoxAbsVorname.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsVorname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsVorname.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrVorname", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsVorname.Location = New System.Drawing.Point(114, 76)
        Me.TextBoxAbsVorname.Name = "TextBoxAbsVorname"
        Me.TextBoxAbsVorname.Size = New System.Drawing.Size(66, 20)
        Me.TextBoxAbsVorname.TabIndex = 42
        Me.TextBoxAbsVorname.Text = My.MySettings.Default.AdrVorname
        '
        'TextBoxAbsOrt
        '
        Me.TextBoxAbsOrt.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsOrt.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrOrt", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsOrt.Location = New System.Drawing.Point(196, 180)
        Me.TextBoxAbsOrt.Name = "TextBoxAbsOrt"
        Me.TextBoxAbsOrt.Size = New System.Drawing.Size(73, 20)
        Me.TextBoxAbsOrt.TabIndex = 49
        Me.TextBoxAbsOrt.Text = My.MySettings.Default.AdrOrt
        '
        'TextBoxAbsName
        '
        Me.TextBoxAbsName.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsName.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrName", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsName.Location = New System.Drawing.Point(186, 76)
        Me.TextBoxAbsName.Name = "TextBoxAbsName"
        Me.TextBoxAbsName.Size = New System.Drawing.Size(83, 20)
        Me.TextBoxAbsName.TabIndex = 43
        Me.TextBoxAbsName.Text = My.MySettings.Default.AdrName
        '
        'TextBoxAbsPostfach
        '
        Me.TextBoxAbsPostfach.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsPostfach.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsPostfach.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrPostfach", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsPostfach.Location = New System.Drawing.Point(114, 128)
        Me.TextBoxAbsPostfach.Name = "TextBoxAbsPostfach"
        Me.TextBoxAbsPostfach.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxAbsPostfach.TabIndex = 45
        Me.TextBoxAbsPostfach.Text = My.MySettings.Default.AdrPostfach
        '
        'TextBoxAbsFirma
        '
        Me.TextBoxAbsFirma.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsFirma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsFirma.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrFirma", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsFirma.Location = New System.Drawing.Point(114, 50)
        Me.TextBoxAbsFirma.Name = "TextBoxAbsFirma"
        Me.TextBoxAbsFirma.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxAbsFirma.TabIndex = 41
        Me.TextBoxAbsFirma.Text = My.MySettings.Default.AdrFirma
        '
        'TextBoxAbsPos
        '
        Me.TextBoxAbsPos.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsPos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsPos.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrPosition", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsPos.Location = New System.Drawing.Point(114, 102)
        Me.TextBoxAbsPos.Name = "TextBoxAbsPos"
        Me.TextBoxAbsPos.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxAbsPos.TabIndex = 44
        Me.TextBoxAbsPos.Text = My.MySettings.Default.AdrPosition
        '
        'TextBoxAbsStraße
        '
        Me.TextBoxAbsStraße.BackColor = System.Drawing.Color.White
        Me.TextBoxAbsStraße.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxAbsStraße.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "AdrStraße", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxAbsStraße.Location = New System.Drawing.Point(114, 154)
        Me.TextBoxAbsStraße.Name = "TextBoxAbsStraße"
        Me.TextBoxAbsStraße.Size = New System.Drawing.Size(155, 20)
        Me.TextBoxAbsStraße.TabIndex = 46
        Me.TextBoxAbsStraße.Text = My.MySettings.Default.AdrStraße
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(1008, 882)
        Me.Controls.Add(Me.PanelVisitenkarte)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.PanelUnten)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(799, 599)
        Me.Name = "FormMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SYDENOR-Fixbrief"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelVisitenkarte.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.PanelDesignMitte.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDesignLinks.ResumeLayout(False)
        Me.PanelTexteingaben.ResumeLayout(False)
        Me.PanelTexteingaben.PerformLayout()
        Me.PanelDesignRechts.ResumeLayout(False)
        Me.PanelDesignRechts.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.TrackBarHelligkeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarFarbverschiebung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarTransparenz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMusterSchnitt.ResumeLayout(False)
        Me.PanelMusterBild.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.PanelBriefRechts.ResumeLayout(False)
        Me.PanelBriefRechts.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.PanelBriefLinks.ResumeLayout(False)
        Me.PanelDatenbank.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdressenBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataSetAdressen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelUnten.ResumeLayout(False)
        CType(Me.AdressenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
