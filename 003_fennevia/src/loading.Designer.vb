Partial Class loading
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Il codice non può essere modificato nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(loading))
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.selezionacolore = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.dimensioni_max_zip_import = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.dimensione_importa_scanner = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.dimensione_importa_file = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.livellocompressione = New System.Windows.Forms.TextBox()
        Me.percorsodatabase = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.vis_categorie_carpette = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.vis_categorie = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.visualizza = New System.Windows.Forms.TextBox()
        Me.autosavedropbox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.autosaveonedrive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.autosavepersonalizzato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.autosavegoogledrive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.percorso_personalizzato = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.giorno_ultimobackup = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.percorso_googledrive = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.percorso_onedrive = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.percorsodropbox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.reportupdate = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.controlloaggok = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ultimapulizia = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.smtp_EnableSsl = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.smtp_credentials = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.smtp_porta = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.smtp = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.smtp_psw = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.percorsoversione = New System.Windows.Forms.TextBox()
        Me.percorsoupdate = New System.Windows.Forms.TextBox()
        Me.PercosoStandard = New System.Windows.Forms.TextBox()
        Me.smtp_user = New System.Windows.Forms.TextBox()
        Me.combo_skin = New System.Windows.Forms.ComboBox()
        Me.percorsoback = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.percorsodoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lancia_backup = New System.Windows.Forms.Timer(Me.components)
        Me.loadingtxt = New System.Windows.Forms.TextBox()
        Me.KryptonPanel8 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ProgressBarX1 = New Guna.UI.WinForms.GunaProgressBar()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.lancia_compattazione = New System.Windows.Forms.Timer(Me.components)
        Me.inviastatistiche = New System.Windows.Forms.Timer(Me.components)
        Me.testo_sopra = New System.Windows.Forms.Label()
        Me.prima_installazione = New System.Windows.Forms.Timer(Me.components)
        Me.GunaDragControl1 = New Guna.UI.WinForms.GunaDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.version = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.mImageList_icone_categorie = New System.Windows.Forms.ImageList(Me.components)
        Me.appoggio = New System.Windows.Forms.TextBox()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.selezionacolore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel1.SuspendLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'StyleManager1
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2016
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(199, Byte), Integer)))
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.selezionacolore)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.dimensioni_max_zip_import)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.dimensione_importa_scanner)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me.dimensione_importa_file)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.livellocompressione)
        Me.GroupBox2.Controls.Add(Me.percorsodatabase)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.vis_categorie_carpette)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.vis_categorie)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.visualizza)
        Me.GroupBox2.Controls.Add(Me.autosavedropbox)
        Me.GroupBox2.Controls.Add(Me.autosaveonedrive)
        Me.GroupBox2.Controls.Add(Me.autosavepersonalizzato)
        Me.GroupBox2.Controls.Add(Me.autosavegoogledrive)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.percorso_personalizzato)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.giorno_ultimobackup)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.percorso_googledrive)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.percorso_onedrive)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.percorsodropbox)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txt_email)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.reportupdate)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.controlloaggok)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ultimapulizia)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.smtp_EnableSsl)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.smtp_credentials)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.smtp_porta)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.smtp)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.smtp_psw)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.percorsoversione)
        Me.GroupBox2.Controls.Add(Me.percorsoupdate)
        Me.GroupBox2.Controls.Add(Me.PercosoStandard)
        Me.GroupBox2.Controls.Add(Me.smtp_user)
        Me.GroupBox2.Controls.Add(Me.combo_skin)
        Me.GroupBox2.Controls.Add(Me.percorsoback)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.percorsodoc)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(302, 392)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(10, 12)
        Me.GroupBox2.TabIndex = 405
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Database"
        'selezionacolore
        Me.selezionacolore.DropDownHeight = 158
        Me.selezionacolore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selezionacolore.DropDownWidth = 158
        Me.selezionacolore.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.selezionacolore.Location = New System.Drawing.Point(553, 306)
        Me.selezionacolore.Name = "selezionacolore"
        Me.selezionacolore.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.selezionacolore.Size = New System.Drawing.Size(158, 21)
        Me.selezionacolore.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.selezionacolore.TabIndex = 407
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(550, 256)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(129, 13)
        Me.Label32.TabIndex = 73
        Me.Label32.Text = "dimensione max zip import"
        'dimensioni_max_zip_import
        Me.dimensioni_max_zip_import.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dimensioni_max_zip_import.Location = New System.Drawing.Point(553, 271)
        Me.dimensioni_max_zip_import.Name = "dimensioni_max_zip_import"
        Me.dimensioni_max_zip_import.ReadOnly = True
        Me.dimensioni_max_zip_import.Size = New System.Drawing.Size(158, 20)
        Me.dimensioni_max_zip_import.TabIndex = 72
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(550, 220)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(119, 13)
        Me.Label29.TabIndex = 71
        Me.Label29.Text = "dimensione pdf scanner"
        'dimensione_importa_scanner
        Me.dimensione_importa_scanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dimensione_importa_scanner.Location = New System.Drawing.Point(553, 235)
        Me.dimensione_importa_scanner.Name = "dimensione_importa_scanner"
        Me.dimensione_importa_scanner.ReadOnly = True
        Me.dimensione_importa_scanner.Size = New System.Drawing.Size(158, 20)
        Me.dimensione_importa_scanner.TabIndex = 70
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(550, 181)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(115, 13)
        Me.Label28.TabIndex = 69
        Me.Label28.Text = "dimensione pdf importa"
        'dimensione_importa_file
        Me.dimensione_importa_file.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dimensione_importa_file.Location = New System.Drawing.Point(553, 196)
        Me.dimensione_importa_file.Name = "dimensione_importa_file"
        Me.dimensione_importa_file.ReadOnly = True
        Me.dimensione_importa_file.Size = New System.Drawing.Size(158, 20)
        Me.dimensione_importa_file.TabIndex = 68
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(550, 110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(75, 13)
        Me.Label27.TabIndex = 67
        Me.Label27.Text = "libreriascanner"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(550, 72)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(105, 13)
        Me.Label26.TabIndex = 65
        Me.Label26.Text = "Livello compressione"
        'livellocompressione
        Me.livellocompressione.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.livellocompressione.Location = New System.Drawing.Point(553, 87)
        Me.livellocompressione.Name = "livellocompressione"
        Me.livellocompressione.ReadOnly = True
        Me.livellocompressione.Size = New System.Drawing.Size(158, 20)
        Me.livellocompressione.TabIndex = 64
        'percorsodatabase
        Me.percorsodatabase.Location = New System.Drawing.Point(77, 26)
        Me.percorsodatabase.Name = "percorsodatabase"
        Me.percorsodatabase.ReadOnly = True
        Me.percorsodatabase.Size = New System.Drawing.Size(442, 20)
        Me.percorsodatabase.TabIndex = 63
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Percorso db"
        'vis_categorie_carpette
        Me.vis_categorie_carpette.Location = New System.Drawing.Point(572, 383)
        Me.vis_categorie_carpette.Name = "vis_categorie_carpette"
        Me.vis_categorie_carpette.Size = New System.Drawing.Size(13, 20)
        Me.vis_categorie_carpette.TabIndex = 61
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(569, 367)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(142, 13)
        Me.Label25.TabIndex = 60
        Me.Label25.Text = "Visualizza categorie carpette"
        'vis_categorie
        Me.vis_categorie.Location = New System.Drawing.Point(650, 13)
        Me.vis_categorie.Name = "vis_categorie"
        Me.vis_categorie.Size = New System.Drawing.Size(24, 20)
        Me.vis_categorie.TabIndex = 59
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(550, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 13)
        Me.Label23.TabIndex = 58
        Me.Label23.Text = "Visualizza categorie"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(550, 146)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(161, 13)
        Me.Label22.TabIndex = 57
        Me.Label22.Text = "Visualizza listview form principale"
        'visualizza
        Me.visualizza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.visualizza.Location = New System.Drawing.Point(553, 161)
        Me.visualizza.Name = "visualizza"
        Me.visualizza.ReadOnly = True
        Me.visualizza.Size = New System.Drawing.Size(158, 20)
        Me.visualizza.TabIndex = 56
        'autosavedropbox
        Me.autosavedropbox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosavedropbox.Location = New System.Drawing.Point(139, 0)
        Me.autosavedropbox.Name = "autosavedropbox"
        Me.autosavedropbox.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.autosavedropbox.Size = New System.Drawing.Size(74, 20)
        Me.autosavedropbox.TabIndex = 52
        Me.autosavedropbox.Text = "Attiva"
        Me.autosavedropbox.Values.Image = CType(resources.GetObject("autosavedropbox.Values.Image"), System.Drawing.Image)
        Me.autosavedropbox.Values.Text = "Attiva"
        'autosaveonedrive
        Me.autosaveonedrive.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosaveonedrive.Location = New System.Drawing.Point(219, 3)
        Me.autosaveonedrive.Name = "autosaveonedrive"
        Me.autosaveonedrive.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.autosaveonedrive.Size = New System.Drawing.Size(74, 20)
        Me.autosaveonedrive.TabIndex = 55
        Me.autosaveonedrive.Text = "Attiva"
        Me.autosaveonedrive.Values.Image = CType(resources.GetObject("autosaveonedrive.Values.Image"), System.Drawing.Image)
        Me.autosaveonedrive.Values.Text = "Attiva"
        'autosavepersonalizzato
        Me.autosavepersonalizzato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosavepersonalizzato.Location = New System.Drawing.Point(347, 9)
        Me.autosavepersonalizzato.Name = "autosavepersonalizzato"
        Me.autosavepersonalizzato.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.autosavepersonalizzato.Size = New System.Drawing.Size(74, 20)
        Me.autosavepersonalizzato.TabIndex = 54
        Me.autosavepersonalizzato.Text = "Attiva"
        Me.autosavepersonalizzato.Values.Image = CType(resources.GetObject("autosavepersonalizzato.Values.Image"), System.Drawing.Image)
        Me.autosavepersonalizzato.Values.Text = "Attiva"
        'autosavegoogledrive
        Me.autosavegoogledrive.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosavegoogledrive.Location = New System.Drawing.Point(187, 3)
        Me.autosavegoogledrive.Name = "autosavegoogledrive"
        Me.autosavegoogledrive.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.autosavegoogledrive.Size = New System.Drawing.Size(74, 20)
        Me.autosavegoogledrive.TabIndex = 53
        Me.autosavegoogledrive.Text = "Attiva"
        Me.autosavegoogledrive.Values.Image = CType(resources.GetObject("autosavegoogledrive.Values.Image"), System.Drawing.Image)
        Me.autosavegoogledrive.Values.Text = "Attiva"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 499)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 13)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "P.personalizzato"
        'percorso_personalizzato
        Me.percorso_personalizzato.Location = New System.Drawing.Point(82, 496)
        Me.percorso_personalizzato.Name = "percorso_personalizzato"
        Me.percorso_personalizzato.Size = New System.Drawing.Size(432, 20)
        Me.percorso_personalizzato.TabIndex = 50
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 529)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "Giorno_ultimobackup"
        'giorno_ultimobackup
        Me.giorno_ultimobackup.Location = New System.Drawing.Point(254, 522)
        Me.giorno_ultimobackup.Name = "giorno_ultimobackup"
        Me.giorno_ultimobackup.ReadOnly = True
        Me.giorno_ultimobackup.Size = New System.Drawing.Size(266, 20)
        Me.giorno_ultimobackup.TabIndex = 48
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 474)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "P.Googledrive"
        'percorso_googledrive
        Me.percorso_googledrive.Location = New System.Drawing.Point(82, 471)
        Me.percorso_googledrive.Name = "percorso_googledrive"
        Me.percorso_googledrive.ReadOnly = True
        Me.percorso_googledrive.Size = New System.Drawing.Size(432, 20)
        Me.percorso_googledrive.TabIndex = 46
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 448)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "P.Onedrive"
        'percorso_onedrive
        Me.percorso_onedrive.Location = New System.Drawing.Point(77, 445)
        Me.percorso_onedrive.Name = "percorso_onedrive"
        Me.percorso_onedrive.ReadOnly = True
        Me.percorso_onedrive.Size = New System.Drawing.Size(442, 20)
        Me.percorso_onedrive.TabIndex = 44
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 422)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "P.DropBox"
        'percorsodropbox
        Me.percorsodropbox.Location = New System.Drawing.Point(77, 419)
        Me.percorsodropbox.Name = "percorsodropbox"
        Me.percorsodropbox.ReadOnly = True
        Me.percorsodropbox.Size = New System.Drawing.Size(442, 20)
        Me.percorsodropbox.TabIndex = 42
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(36, 398)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Email"
        'txt_email
        Me.txt_email.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_email.Location = New System.Drawing.Point(78, 393)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.ReadOnly = True
        Me.txt_email.Size = New System.Drawing.Size(441, 20)
        Me.txt_email.TabIndex = 40
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Report"
        'reportupdate
        Me.reportupdate.Location = New System.Drawing.Point(77, 186)
        Me.reportupdate.Multiline = True
        Me.reportupdate.Name = "reportupdate"
        Me.reportupdate.ReadOnly = True
        Me.reportupdate.Size = New System.Drawing.Size(442, 20)
        Me.reportupdate.TabIndex = 38
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 166)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "UpdateOk"
        'controlloaggok
        Me.controlloaggok.Location = New System.Drawing.Point(77, 163)
        Me.controlloaggok.Name = "controlloaggok"
        Me.controlloaggok.ReadOnly = True
        Me.controlloaggok.Size = New System.Drawing.Size(442, 20)
        Me.controlloaggok.TabIndex = 36
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 371)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Ultim.Pulizia"
        'ultimapulizia
        Me.ultimapulizia.Location = New System.Drawing.Point(77, 367)
        Me.ultimapulizia.Name = "ultimapulizia"
        Me.ultimapulizia.ReadOnly = True
        Me.ultimapulizia.Size = New System.Drawing.Size(442, 20)
        Me.ultimapulizia.TabIndex = 34
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(282, 351)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "EnableSsl"
        'smtp_EnableSsl
        Me.smtp_EnableSsl.Location = New System.Drawing.Point(337, 345)
        Me.smtp_EnableSsl.Name = "smtp_EnableSsl"
        Me.smtp_EnableSsl.ReadOnly = True
        Me.smtp_EnableSsl.Size = New System.Drawing.Size(73, 20)
        Me.smtp_EnableSsl.TabIndex = 32
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(136, 350)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Credentials"
        'smtp_credentials
        Me.smtp_credentials.Location = New System.Drawing.Point(201, 346)
        Me.smtp_credentials.Name = "smtp_credentials"
        Me.smtp_credentials.ReadOnly = True
        Me.smtp_credentials.Size = New System.Drawing.Size(73, 20)
        Me.smtp_credentials.TabIndex = 30
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(42, 347)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "porta"
        'smtp_porta
        Me.smtp_porta.Location = New System.Drawing.Point(77, 343)
        Me.smtp_porta.Name = "smtp_porta"
        Me.smtp_porta.ReadOnly = True
        Me.smtp_porta.Size = New System.Drawing.Size(53, 20)
        Me.smtp_porta.TabIndex = 28
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(43, 321)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Smtp"
        'smtp
        Me.smtp.Location = New System.Drawing.Point(78, 317)
        Me.smtp.Name = "smtp"
        Me.smtp.ReadOnly = True
        Me.smtp.Size = New System.Drawing.Size(442, 20)
        Me.smtp.TabIndex = 26
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Smtp_psw"
        'smtp_psw
        Me.smtp_psw.Location = New System.Drawing.Point(78, 291)
        Me.smtp_psw.Name = "smtp_psw"
        Me.smtp_psw.ReadOnly = True
        Me.smtp_psw.Size = New System.Drawing.Size(442, 20)
        Me.smtp_psw.TabIndex = 24
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Smtp_user"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Percorsi"
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(28, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Versione"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Update"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Skin"
        'percorsoversione
        Me.percorsoversione.Location = New System.Drawing.Point(77, 210)
        Me.percorsoversione.Name = "percorsoversione"
        Me.percorsoversione.ReadOnly = True
        Me.percorsoversione.Size = New System.Drawing.Size(442, 20)
        Me.percorsoversione.TabIndex = 18
        'percorsoupdate
        Me.percorsoupdate.Location = New System.Drawing.Point(77, 137)
        Me.percorsoupdate.Name = "percorsoupdate"
        Me.percorsoupdate.ReadOnly = True
        Me.percorsoupdate.Size = New System.Drawing.Size(442, 20)
        Me.percorsoupdate.TabIndex = 17
        'PercosoStandard
        Me.PercosoStandard.Location = New System.Drawing.Point(77, 238)
        Me.PercosoStandard.Name = "PercosoStandard"
        Me.PercosoStandard.ReadOnly = True
        Me.PercosoStandard.Size = New System.Drawing.Size(442, 20)
        Me.PercosoStandard.TabIndex = 16
        'smtp_user
        Me.smtp_user.Location = New System.Drawing.Point(77, 264)
        Me.smtp_user.Name = "smtp_user"
        Me.smtp_user.ReadOnly = True
        Me.smtp_user.Size = New System.Drawing.Size(442, 20)
        Me.smtp_user.TabIndex = 15
        'combo_skin
        Me.combo_skin.FormattingEnabled = True
        Me.combo_skin.Location = New System.Drawing.Point(77, 110)
        Me.combo_skin.Name = "combo_skin"
        Me.combo_skin.Size = New System.Drawing.Size(442, 21)
        Me.combo_skin.TabIndex = 14
        'percorsoback
        Me.percorsoback.Location = New System.Drawing.Point(77, 84)
        Me.percorsoback.Name = "percorsoback"
        Me.percorsoback.ReadOnly = True
        Me.percorsoback.Size = New System.Drawing.Size(442, 20)
        Me.percorsoback.TabIndex = 11
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Percorso Back"
        'percorsodoc
        Me.percorsodoc.Location = New System.Drawing.Point(77, 55)
        Me.percorsodoc.Name = "percorsodoc"
        Me.percorsodoc.ReadOnly = True
        Me.percorsodoc.Size = New System.Drawing.Size(442, 20)
        Me.percorsodoc.TabIndex = 3
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Percorso doc"
        'Timer1
        Me.Timer1.Interval = 1
        'lancia_backup
        Me.lancia_backup.Interval = 1500
        'loadingtxt
        Me.loadingtxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.loadingtxt.BackColor = System.Drawing.Color.White
        Me.loadingtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.loadingtxt.Font = New System.Drawing.Font("Segoe UI Semibold", 7.5!)
        Me.loadingtxt.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.loadingtxt.Location = New System.Drawing.Point(8, 230)
        Me.loadingtxt.Name = "loadingtxt"
        Me.loadingtxt.Size = New System.Drawing.Size(430, 14)
        Me.loadingtxt.TabIndex = 417
        Me.loadingtxt.Text = "Loading......"
        'KryptonPanel8
        Me.KryptonPanel8.Location = New System.Drawing.Point(12, 450)
        Me.KryptonPanel8.Name = "KryptonPanel8"
        Me.KryptonPanel8.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.KryptonPanel8.PanelBackStyle = CType(48, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel8.Size = New System.Drawing.Size(381, 23)
        Me.KryptonPanel8.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel8.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.KryptonPanel8.TabIndex = 407
        'ProgressBarX1
        Me.ProgressBarX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right) _
            Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarX1.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarX1.BorderColor = System.Drawing.Color.Transparent
        Me.ProgressBarX1.BorderSize = 1
        Me.ProgressBarX1.ColorStyle = Guna.UI.WinForms.ColorStyle.[Default]
        Me.ProgressBarX1.IdleColor = System.Drawing.Color.White
        Me.ProgressBarX1.Location = New System.Drawing.Point(-1, 257)
        Me.ProgressBarX1.Maximum = 37
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.ProgressMaxColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBarX1.ProgressMinColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBarX1.Radius = 2
        Me.ProgressBarX1.Size = New System.Drawing.Size(446, 5)
        Me.ProgressBarX1.TabIndex = 623
        'GunaSeparator1
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(111, 200)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 625
        'lancia_compattazione
        Me.lancia_compattazione.Interval = 1500
        'inviastatistiche
        Me.inviastatistiche.Interval = 9000
        'testo_sopra
        Me.testo_sopra.AutoSize = True
        Me.testo_sopra.Font = New System.Drawing.Font("Segoe UI Semibold", 18.25!, System.Drawing.FontStyle.Bold)
        Me.testo_sopra.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.testo_sopra.Location = New System.Drawing.Point(171, 13)
        Me.testo_sopra.Name = "testo_sopra"
        Me.testo_sopra.Size = New System.Drawing.Size(102, 35)
        Me.testo_sopra.TabIndex = 626
        Me.testo_sopra.Text = "A r k i v"
        'prima_installazione
        Me.prima_installazione.Interval = 9000
        'GunaDragControl1
        Me.GunaDragControl1.TargetControl = Nothing
        'BunifuFormDock1
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = False
        Me.BunifuFormDock1.AllowHidingBottomRegion = True
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = True
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.BottomBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.LeftBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.RightBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.TopBorder.ShowBorder = True
        Me.BunifuFormDock1.ContainerControl = Me
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.White
        Me.BunifuFormDock1.DockingIndicatorsOpacity = 0.5R
        Me.BunifuFormDock1.DockingOptions.DockAll = True
        Me.BunifuFormDock1.DockingOptions.DockBottomLeft = True
        Me.BunifuFormDock1.DockingOptions.DockBottomRight = True
        Me.BunifuFormDock1.DockingOptions.DockFullScreen = True
        Me.BunifuFormDock1.DockingOptions.DockLeft = True
        Me.BunifuFormDock1.DockingOptions.DockRight = True
        Me.BunifuFormDock1.DockingOptions.DockTopLeft = True
        Me.BunifuFormDock1.DockingOptions.DockTopRight = True
        Me.BunifuFormDock1.FormDraggingOpacity = 0.9R
        Me.BunifuFormDock1.ParentForm = Me
        Me.BunifuFormDock1.ShowCursorChanges = True
        Me.BunifuFormDock1.ShowDockingIndicators = True
        Me.BunifuFormDock1.TitleBarOptions.AllowFormDragging = True
        Me.BunifuFormDock1.TitleBarOptions.BunifuFormDock = Me.BunifuFormDock1
        Me.BunifuFormDock1.TitleBarOptions.DoubleClickToExpandWindow = False
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        'panel1
        Me.panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel1.BackColor = System.Drawing.Color.Silver
        Me.panel1.Controls.Add(Me.version)
        Me.panel1.Location = New System.Drawing.Point(13, 13)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(85, 18)
        Me.panel1.TabIndex = 2165
        'version
        Me.version.AutoSize = True
        Me.version.BackColor = System.Drawing.Color.Transparent
        Me.version.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!, System.Drawing.FontStyle.Bold)
        Me.version.ForeColor = System.Drawing.Color.White
        Me.version.Location = New System.Drawing.Point(8, 2)
        Me.version.Name = "version"
        Me.version.Size = New System.Drawing.Size(50, 13)
        Me.version.TabIndex = 11
        Me.version.Text = "V 0.0.0.0"
        'bt_chiudi
        Me.bt_chiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold)
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(425, 7)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(12, 12)
        Me.bt_chiudi.TabIndex = 628
        Me.bt_chiudi.Text = "X"
        'mImageList_icone_categorie
        Me.mImageList_icone_categorie.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList_icone_categorie.ImageSize = New System.Drawing.Size(40, 40)
        Me.mImageList_icone_categorie.TransparentColor = System.Drawing.Color.Transparent
        'appoggio
        Me.appoggio.Location = New System.Drawing.Point(282, 312)
        Me.appoggio.Name = "appoggio"
        Me.appoggio.Size = New System.Drawing.Size(0, 20)
        Me.appoggio.TabIndex = 2166
        'pictureBox1
        Me.pictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.pictureBox1.Image = CType(resources.GetObject("pictureBox1.Image"), System.Drawing.Image)
        Me.pictureBox1.Location = New System.Drawing.Point(186, 93)
        Me.pictureBox1.Name = "pictureBox1"
        Me.pictureBox1.Size = New System.Drawing.Size(70, 70)
        Me.pictureBox1.TabIndex = 630
        Me.pictureBox1.TabStop = False
        'loading
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(444, 262)
        Me.Controls.Add(Me.appoggio)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.pictureBox1)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.testo_sopra)
        Me.Controls.Add(Me.loadingtxt)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.ProgressBarX1)
        Me.Controls.Add(Me.KryptonPanel8)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "loading"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fennevia - Document Manager"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.selezionacolore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel1.ResumeLayout(False)
        Me.panel1.PerformLayout()
        CType(Me.pictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
