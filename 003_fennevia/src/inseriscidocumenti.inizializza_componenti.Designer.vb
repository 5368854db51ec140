Partial Class inseriscidocumenti

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BunifuToolTip1 = New Bunifu.UI.WinForms.BunifuToolTip(Me.components)
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.data_ora = New System.Windows.Forms.Timer(Me.components)
        Me.dlgapri = New System.Windows.Forms.OpenFileDialog()
        Me.apri_doc = New System.Windows.Forms.OpenFileDialog()
        Me.apri_xls = New System.Windows.Forms.OpenFileDialog()
        Me.apri_ppt = New System.Windows.Forms.OpenFileDialog()
        Me.apri_zip_rar = New System.Windows.Forms.OpenFileDialog()
        Me.file_conv_pdf = New System.Windows.Forms.OpenFileDialog()
        Me.Allegati = New System.Windows.Forms.OpenFileDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModificaInserimentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.men_allegati = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Men_allegati_edit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.men_documento = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CancellaDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.barra = New DevComponents.DotNetBar.RibbonControl()
        Me.ribbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar3 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar()
        Me.KryptonRibbonTab3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.KryptonRibbon1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbon()
        Me.KryptonRibbonTab1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab()
        Me.KryptonRibbonGroup4 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup()
        Me.KryptonRibbonGroupTriple4 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupTriple()
        Me.p_scadenza = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupButton()
        Me.salva = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_opzioni = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_ins_file = New DevComponents.DotNetBar.ButtonItem()
        Me.scansioneveloce = New DevComponents.DotNetBar.ButtonItem()
        Me.ins_piu_doc = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_email = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_creacarpetta = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_creasottocarpette = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_creafascicoli = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_crea_sottofascicolo = New DevComponents.DotNetBar.ButtonItem()
        Me.GunaPanel2 = New Guna.UI.WinForms.GunaPanel()
        Me.ck_documenti = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.ck_promemoria = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.txt_data_ora = New System.Windows.Forms.Label()
        Me.Panel_principale = New System.Windows.Forms.Panel()
        Me.Panel_promemoria = New System.Windows.Forms.Panel()
        Me.Panel_opzioni = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.titolo_documento = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.note_del_documento = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_data = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ck_entrata = New System.Windows.Forms.RadioButton()
        Me.ck_uscita = New System.Windows.Forms.RadioButton()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_timbro_protocollo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.bt_drag_and_drop_ = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combo_carpetta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.combo_sottocarpetta = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.combo_fascicoli = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.combo_sottofascicoli = New System.Windows.Forms.ComboBox()
        Me.txt_scritta = New System.Windows.Forms.Label()
        Me.bt_documento = New System.Windows.Forms.PictureBox()
        Me.FileName = New System.Windows.Forms.TextBox()
        Me.bt_delte_doc = New System.Windows.Forms.PictureBox()
        Me.tot_allegati = New System.Windows.Forms.Label()
        Me.bt_add = New System.Windows.Forms.PictureBox()
        Me.bt_delete = New System.Windows.Forms.PictureBox()
        Me.lista_allegati = New System.Windows.Forms.ListView()
        Me.bt_aggiungi_documento = New DevComponents.DotNetBar.ButtonX()
        Me.txt_prosegui = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ricorda = New System.Windows.Forms.CheckBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.testo_promemoria = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.data_promemoria = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.giorni_prima_da_ricordare = New System.Windows.Forms.ComboBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.ck_memorizza_impostazioni = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_titolo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_data_dafile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_ultimamodifica = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_qrcode = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_inserisci_salvati_auto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_reset_cat = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_reset_promemoria = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_ricorda_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ComboBoxItem1 = New System.Windows.Forms.ComboBox()
        Me.lista_documenti_da_salvare = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.barra_scorrevole = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.men_allegati.SuspendLayout()
        Me.Men_allegati_edit.SuspendLayout()
        Me.men_documento.SuspendLayout()
        Me.barra.SuspendLayout()
        Me.ribbonPanel1.SuspendLayout()
        Me.GunaPanel2.SuspendLayout()
        Me.Panel_principale.SuspendLayout()
        Me.Panel_promemoria.SuspendLayout()
        Me.Panel_opzioni.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BunifuToolTip1
        '
        Me.BunifuToolTip1.SetToolTip(Me.bt_drag_and_drop_, "Drag and drop")
        Me.BunifuToolTip1.SetToolTip(Me.bt_documento, "Apri il file")
        Me.BunifuToolTip1.SetToolTip(Me.bt_delte_doc, "Rimuovi il file")
        Me.BunifuToolTip1.SetToolTip(Me.bt_add, "Aggiungi un allegato")
        Me.BunifuToolTip1.SetToolTip(Me.bt_delete, "Elimina gli allegati selezionati")
        '
        'data_ora
        '
        Me.data_ora.Interval = 1000
        '
        'Allegati
        '
        Me.Allegati.Multiselect = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaInserimentoToolStripMenuItem, Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem, Me.ToolStripSeparator1, Me.EliminaDocumentoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'ModificaInserimentoToolStripMenuItem
        '
        Me.ModificaInserimentoToolStripMenuItem.Name = "ModificaInserimentoToolStripMenuItem"
        Me.ModificaInserimentoToolStripMenuItem.Text = "Modifica inserimento"
        '
        'VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem
        '
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Name = "VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem"
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Text = "Visualizza con il programma predefinito di Windows"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'EliminaDocumentoToolStripMenuItem
        '
        Me.EliminaDocumentoToolStripMenuItem.Name = "EliminaDocumentoToolStripMenuItem"
        Me.EliminaDocumentoToolStripMenuItem.Text = "Elimina documento"
        '
        'men_allegati
        '
        Me.men_allegati.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiFileToolStripMenuItem})
        Me.men_allegati.Name = "men_allegati"
        '
        'AggiungiFileToolStripMenuItem
        '
        Me.AggiungiFileToolStripMenuItem.Name = "AggiungiFileToolStripMenuItem"
        Me.AggiungiFileToolStripMenuItem.Text = "Aggiungi file"
        '
        'Men_allegati_edit
        '
        Me.Men_allegati_edit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.Men_allegati_edit.Name = "Men_allegati_edit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Modifica titolo"
        '
        'men_documento
        '
        Me.men_documento.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CancellaDocumentoToolStripMenuItem})
        Me.men_documento.Name = "men_documento"
        '
        'CancellaDocumentoToolStripMenuItem
        '
        Me.CancellaDocumentoToolStripMenuItem.Name = "CancellaDocumentoToolStripMenuItem"
        Me.CancellaDocumentoToolStripMenuItem.Text = "Rimuovi il file"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Percorso"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "File"
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Titolo"
        Me.ColumnHeader3.Width = 150
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Promemoria"
        Me.ColumnHeader4.Width = 90
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Testo promemoria"
        Me.ColumnHeader5.Width = 90
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Data scadenza"
        Me.ColumnHeader6.Width = 90
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Carpetta"
        Me.ColumnHeader7.Width = 90
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Descrizione promemoria"
        Me.ColumnHeader8.Width = 90
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Giorni prima"
        Me.ColumnHeader9.Width = 90
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Note"
        Me.ColumnHeader10.Width = 90
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "ID sottocarpetta"
        Me.ColumnHeader11.Width = 90
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "ID fascicolo"
        Me.ColumnHeader12.Width = 90
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "ID carpetta"
        Me.ColumnHeader13.Width = 90
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "ID sottofascicolo"
        Me.ColumnHeader14.Width = 90
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Allegati"
        Me.ColumnHeader15.Width = 90
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Allegato 2"
        Me.ColumnHeader16.Width = 90
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Allegato 3"
        Me.ColumnHeader17.Width = 90
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Data"
        Me.ColumnHeader18.Width = 90
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Email collegata"
        Me.ColumnHeader19.Width = 90
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "N. allegati"
        Me.ColumnHeader20.Width = 90
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Entrata/Uscita"
        Me.ColumnHeader21.Width = 90
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "In rilievo"
        Me.ColumnHeader22.Width = 90
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Nome carpetta"
        Me.ColumnHeader23.Width = 90
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Sottocarpetta"
        Me.ColumnHeader24.Width = 90
        '
        'ColumnHeader25
        '
        Me.ColumnHeader25.Text = "Fascicolo"
        Me.ColumnHeader25.Width = 90
        '
        'ColumnHeader26
        '
        Me.ColumnHeader26.Text = "Sottofascicolo"
        Me.ColumnHeader26.Width = 90
        '
        'ColumnHeader27
        '
        Me.ColumnHeader27.Text = "Timbro protocollo"
        Me.ColumnHeader27.Width = 90
        '
        'barra
        '
        Me.barra.Controls.Add(Me.ribbonPanel1)
        Me.barra.Controls.Add(Me.KryptonRibbon1)
        Me.barra.Dock = System.Windows.Forms.DockStyle.Top
        Me.barra.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.KryptonRibbonTab3})
        Me.barra.Location = New System.Drawing.Point(0, 0)
        Me.barra.Name = "barra"
        Me.barra.Size = New System.Drawing.Size(894, 120)
        Me.barra.TabIndex = 1
        '
        'ribbonPanel1
        '
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar3)
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar2)
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar5)
        Me.ribbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbonPanel1.Location = New System.Drawing.Point(0, 32)
        Me.ribbonPanel1.Name = "ribbonPanel1"
        Me.ribbonPanel1.Size = New System.Drawing.Size(894, 88)
        Me.ribbonPanel1.TabIndex = 2
        '
        'RibbonBar3
        '
        Me.RibbonBar3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar3.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_creacarpetta, Me.bt_creasottocarpette, Me.bt_creafascicoli, Me.bt_crea_sottofascicolo})
        Me.RibbonBar3.Location = New System.Drawing.Point(420, 0)
        Me.RibbonBar3.Name = "RibbonBar3"
        Me.RibbonBar3.Size = New System.Drawing.Size(300, 88)
        Me.RibbonBar3.TabIndex = 3
        Me.RibbonBar3.Text = "Crea contenitori"
        '
        'RibbonBar2
        '
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_ins_file, Me.scansioneveloce, Me.ins_piu_doc, Me.bt_email})
        Me.RibbonBar2.Location = New System.Drawing.Point(160, 0)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(260, 88)
        Me.RibbonBar2.TabIndex = 4
        Me.RibbonBar2.Text = "Documento"
        '
        'RibbonBar5
        '
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.salva, Me.ButtonItem6, Me.bt_opzioni})
        Me.RibbonBar5.Location = New System.Drawing.Point(0, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(160, 88)
        Me.RibbonBar5.TabIndex = 5
        Me.RibbonBar5.Text = "Salva"
        '
        'KryptonRibbonTab3
        '
        Me.KryptonRibbonTab3.Checked = True
        Me.KryptonRibbonTab3.Name = "KryptonRibbonTab3"
        Me.KryptonRibbonTab3.Panel = Me.ribbonPanel1
        Me.KryptonRibbonTab3.Text = "INSERISCI"
        '
        'KryptonRibbon1
        '
        Me.KryptonRibbon1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonRibbon1.Location = New System.Drawing.Point(754, 0)
        Me.KryptonRibbon1.Name = "KryptonRibbon1"
        Me.KryptonRibbon1.RibbonTabs.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab() {Me.KryptonRibbonTab1})
        Me.KryptonRibbon1.Size = New System.Drawing.Size(140, 32)
        Me.KryptonRibbon1.TabIndex = 6
        '
        'KryptonRibbonTab1
        '
        Me.KryptonRibbonTab1.Groups.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup() {Me.KryptonRibbonGroup4})
        Me.KryptonRibbonTab1.Text = "Eventi"
        '
        'KryptonRibbonGroup4
        '
        Me.KryptonRibbonGroup4.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupContainer() {Me.KryptonRibbonGroupTriple4})
        Me.KryptonRibbonGroup4.TextLine1 = "Eventi"
        '
        'KryptonRibbonGroupTriple4
        '
        Me.KryptonRibbonGroupTriple4.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.p_scadenza})
        '
        'p_scadenza
        '
        Me.p_scadenza.TextLine1 = "Scadenza"
        '
        'salva
        '
        Me.salva.Name = "salva"
        Me.salva.Text = "Salva"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "Salva con report"
        '
        'bt_opzioni
        '
        Me.bt_opzioni.Name = "bt_opzioni"
        Me.bt_opzioni.OptionGroup = "opzioni"
        Me.bt_opzioni.Text = "Opzioni"
        '
        'bt_ins_file
        '
        Me.bt_ins_file.Name = "bt_ins_file"
        Me.bt_ins_file.Text = "Inserisci file"
        '
        'scansioneveloce
        '
        Me.scansioneveloce.Name = "scansioneveloce"
        Me.scansioneveloce.Text = "Scansione"
        '
        'ins_piu_doc
        '
        Me.ins_piu_doc.Name = "ins_piu_doc"
        Me.ins_piu_doc.Text = "Più pagine"
        '
        'bt_email
        '
        Me.bt_email.Name = "bt_email"
        Me.bt_email.Text = "Email"
        '
        'bt_creacarpetta
        '
        Me.bt_creacarpetta.Name = "bt_creacarpetta"
        Me.bt_creacarpetta.Text = "Carpetta"
        '
        'bt_creasottocarpette
        '
        Me.bt_creasottocarpette.Name = "bt_creasottocarpette"
        Me.bt_creasottocarpette.Text = "Sottocarpetta"
        '
        'bt_creafascicoli
        '
        Me.bt_creafascicoli.Name = "bt_creafascicoli"
        Me.bt_creafascicoli.Text = "Fascicolo"
        '
        'bt_crea_sottofascicolo
        '
        Me.bt_crea_sottofascicolo.Name = "bt_crea_sottofascicolo"
        Me.bt_crea_sottofascicolo.Text = "Sottofascicolo"
        '
        'GunaPanel2
        '
        Me.GunaPanel2.Controls.Add(Me.ck_documenti)
        Me.GunaPanel2.Controls.Add(Me.ck_promemoria)
        Me.GunaPanel2.Controls.Add(Me.txt_data_ora)
        Me.GunaPanel2.Location = New System.Drawing.Point(8, 124)
        Me.GunaPanel2.Name = "GunaPanel2"
        Me.GunaPanel2.Size = New System.Drawing.Size(878, 34)
        Me.GunaPanel2.TabIndex = 6
        '
        'ck_documenti
        '
        Me.ck_documenti.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.ck_documenti.Location = New System.Drawing.Point(0, 0)
        Me.ck_documenti.Name = "ck_documenti"
        Me.ck_documenti.Size = New System.Drawing.Size(140, 34)
        Me.ck_documenti.TabIndex = 7
        Me.ck_documenti.Text = "Documento"
        '
        'ck_promemoria
        '
        Me.ck_promemoria.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.ck_promemoria.Location = New System.Drawing.Point(140, 0)
        Me.ck_promemoria.Name = "ck_promemoria"
        Me.ck_promemoria.Size = New System.Drawing.Size(140, 34)
        Me.ck_promemoria.TabIndex = 8
        Me.ck_promemoria.Text = "Promemoria"
        '
        'txt_data_ora
        '
        Me.txt_data_ora.AutoSize = True
        Me.txt_data_ora.Location = New System.Drawing.Point(750, 10)
        Me.txt_data_ora.Name = "txt_data_ora"
        Me.txt_data_ora.Size = New System.Drawing.Size(110, 13)
        Me.txt_data_ora.TabIndex = 9
        Me.txt_data_ora.Text = ""
        '
        'Panel_principale
        '
        Me.Panel_principale.Controls.Add(Me.TextBox2)
        Me.Panel_principale.Controls.Add(Me.Label1)
        Me.Panel_principale.Controls.Add(Me.titolo_documento)
        Me.Panel_principale.Controls.Add(Me.Label2)
        Me.Panel_principale.Controls.Add(Me.note_del_documento)
        Me.Panel_principale.Controls.Add(Me.Label3)
        Me.Panel_principale.Controls.Add(Me.txt_data)
        Me.Panel_principale.Controls.Add(Me.GroupBox1)
        Me.Panel_principale.Controls.Add(Me.ck_rilievo)
        Me.Panel_principale.Controls.Add(Me.ck_timbro_protocollo)
        Me.Panel_principale.Controls.Add(Me.bt_drag_and_drop_)
        Me.Panel_principale.Controls.Add(Me.Label5)
        Me.Panel_principale.Controls.Add(Me.combo_carpetta)
        Me.Panel_principale.Controls.Add(Me.Label7)
        Me.Panel_principale.Controls.Add(Me.combo_sottocarpetta)
        Me.Panel_principale.Controls.Add(Me.Label8)
        Me.Panel_principale.Controls.Add(Me.combo_fascicoli)
        Me.Panel_principale.Controls.Add(Me.Label10)
        Me.Panel_principale.Controls.Add(Me.combo_sottofascicoli)
        Me.Panel_principale.Controls.Add(Me.txt_scritta)
        Me.Panel_principale.Controls.Add(Me.bt_documento)
        Me.Panel_principale.Controls.Add(Me.FileName)
        Me.Panel_principale.Controls.Add(Me.bt_delte_doc)
        Me.Panel_principale.Controls.Add(Me.tot_allegati)
        Me.Panel_principale.Controls.Add(Me.bt_add)
        Me.Panel_principale.Controls.Add(Me.bt_delete)
        Me.Panel_principale.Controls.Add(Me.lista_allegati)
        Me.Panel_principale.Controls.Add(Me.bt_aggiungi_documento)
        Me.Panel_principale.Controls.Add(Me.txt_prosegui)
        Me.Panel_principale.Location = New System.Drawing.Point(8, 160)
        Me.Panel_principale.Name = "Panel_principale"
        Me.Panel_principale.Size = New System.Drawing.Size(878, 300)
        Me.Panel_principale.TabIndex = 10
        '
        'Panel_promemoria
        '
        Me.Panel_promemoria.Controls.Add(Me.TextBox1)
        Me.Panel_promemoria.Controls.Add(Me.ricorda)
        Me.Panel_promemoria.Controls.Add(Me.KryptonLabel15)
        Me.Panel_promemoria.Controls.Add(Me.testo_promemoria)
        Me.Panel_promemoria.Controls.Add(Me.KryptonLabel4)
        Me.Panel_promemoria.Controls.Add(Me.data_promemoria)
        Me.Panel_promemoria.Controls.Add(Me.giorni_prima_da_ricordare)
        Me.Panel_promemoria.Location = New System.Drawing.Point(8, 228)
        Me.Panel_promemoria.Name = "Panel_promemoria"
        Me.Panel_promemoria.Size = New System.Drawing.Size(436, 232)
        Me.Panel_promemoria.TabIndex = 11
        '
        'Panel_opzioni
        '
        Me.Panel_opzioni.Controls.Add(Me.TextBox3)
        Me.Panel_opzioni.Controls.Add(Me.bt_chiudi)
        Me.Panel_opzioni.Controls.Add(Me.ck_memorizza_impostazioni)
        Me.Panel_opzioni.Controls.Add(Me.ck_titolo)
        Me.Panel_opzioni.Controls.Add(Me.ck_data_dafile)
        Me.Panel_opzioni.Controls.Add(Me.ck_ultimamodifica)
        Me.Panel_opzioni.Controls.Add(Me.ck_qrcode)
        Me.Panel_opzioni.Controls.Add(Me.ck_inserisci_salvati_auto)
        Me.Panel_opzioni.Controls.Add(Me.ck_reset_cat)
        Me.Panel_opzioni.Controls.Add(Me.ck_reset_promemoria)
        Me.Panel_opzioni.Controls.Add(Me.ck_ricorda_rilievo)
        Me.Panel_opzioni.Controls.Add(Me.ComboBoxItem1)
        Me.Panel_opzioni.Location = New System.Drawing.Point(8, 160)
        Me.Panel_opzioni.Name = "Panel_opzioni"
        Me.Panel_opzioni.Size = New System.Drawing.Size(878, 300)
        Me.Panel_opzioni.TabIndex = 12
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(0, 0)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(878, 20)
        Me.TextBox2.TabIndex = 13
        Me.TextBox2.Text = "Dati del documento"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(110, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Titolo del documento"
        '
        'titolo_documento
        '
        Me.titolo_documento.Location = New System.Drawing.Point(8, 44)
        Me.titolo_documento.Name = "titolo_documento"
        Me.titolo_documento.Size = New System.Drawing.Size(420, 22)
        Me.titolo_documento.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 13)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = "Note del documento"
        '
        'note_del_documento
        '
        Me.note_del_documento.Location = New System.Drawing.Point(8, 88)
        Me.note_del_documento.Multiline = True
        Me.note_del_documento.Name = "note_del_documento"
        Me.note_del_documento.Size = New System.Drawing.Size(420, 60)
        Me.note_del_documento.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 154)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Data del documento"
        '
        'txt_data
        '
        Me.txt_data.Location = New System.Drawing.Point(8, 170)
        Me.txt_data.Name = "txt_data"
        Me.txt_data.Size = New System.Drawing.Size(200, 20)
        Me.txt_data.TabIndex = 19
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ck_entrata)
        Me.GroupBox1.Controls.Add(Me.ck_uscita)
        Me.GroupBox1.Location = New System.Drawing.Point(652, 256)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 44)
        Me.GroupBox1.TabIndex = 20
        Me.GroupBox1.Text = "Protocollo"
        '
        'ck_entrata
        '
        Me.ck_entrata.Checked = True
        Me.ck_entrata.Location = New System.Drawing.Point(10, 18)
        Me.ck_entrata.Name = "ck_entrata"
        Me.ck_entrata.Size = New System.Drawing.Size(80, 20)
        Me.ck_entrata.TabIndex = 21
        Me.ck_entrata.Text = "Entrata"
        '
        'ck_uscita
        '
        Me.ck_uscita.Location = New System.Drawing.Point(100, 18)
        Me.ck_uscita.Name = "ck_uscita"
        Me.ck_uscita.Size = New System.Drawing.Size(80, 20)
        Me.ck_uscita.TabIndex = 22
        Me.ck_uscita.Text = "Uscita"
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Location = New System.Drawing.Point(444, 236)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.Size = New System.Drawing.Size(200, 20)
        Me.ck_rilievo.TabIndex = 23
        Me.ck_rilievo.Text = "Metti il documento in rilievo."
        '
        'ck_timbro_protocollo
        '
        Me.ck_timbro_protocollo.Location = New System.Drawing.Point(660, 236)
        Me.ck_timbro_protocollo.Name = "ck_timbro_protocollo"
        Me.ck_timbro_protocollo.Size = New System.Drawing.Size(200, 20)
        Me.ck_timbro_protocollo.TabIndex = 24
        Me.ck_timbro_protocollo.Text = "Timbro protocollo sul PDF"
        '
        'bt_drag_and_drop_
        '
        Me.bt_drag_and_drop_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_drag_and_drop_.Location = New System.Drawing.Point(8, 258)
        Me.bt_drag_and_drop_.Name = "bt_drag_and_drop_"
        Me.bt_drag_and_drop_.Size = New System.Drawing.Size(32, 32)
        Me.bt_drag_and_drop_.TabIndex = 25
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(444, 28)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Carpetta"
        '
        'combo_carpetta
        '
        Me.combo_carpetta.FormattingEnabled = True
        Me.combo_carpetta.Location = New System.Drawing.Point(444, 44)
        Me.combo_carpetta.Name = "combo_carpetta"
        Me.combo_carpetta.Size = New System.Drawing.Size(200, 21)
        Me.combo_carpetta.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(660, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(70, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Sottocarpetta"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.FormattingEnabled = True
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(660, 44)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(200, 21)
        Me.combo_sottocarpetta.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(444, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "Fascicolo"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.FormattingEnabled = True
        Me.combo_fascicoli.Location = New System.Drawing.Point(444, 88)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.Size = New System.Drawing.Size(200, 21)
        Me.combo_fascicoli.TabIndex = 31
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(660, 72)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Sottofascicolo"
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.FormattingEnabled = True
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(660, 88)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(200, 21)
        Me.combo_sottofascicoli.TabIndex = 33
        '
        'txt_scritta
        '
        Me.txt_scritta.AutoSize = True
        Me.txt_scritta.Location = New System.Drawing.Point(444, 118)
        Me.txt_scritta.Name = "txt_scritta"
        Me.txt_scritta.Size = New System.Drawing.Size(95, 13)
        Me.txt_scritta.TabIndex = 34
        Me.txt_scritta.Text = "File del documento"
        '
        'bt_documento
        '
        Me.bt_documento.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_documento.Location = New System.Drawing.Point(444, 134)
        Me.bt_documento.Name = "bt_documento"
        Me.bt_documento.Size = New System.Drawing.Size(32, 32)
        Me.bt_documento.TabIndex = 35
        '
        'FileName
        '
        Me.FileName.Location = New System.Drawing.Point(482, 140)
        Me.FileName.Name = "FileName"
        Me.FileName.Size = New System.Drawing.Size(340, 20)
        Me.FileName.TabIndex = 36
        '
        'bt_delte_doc
        '
        Me.bt_delte_doc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_delte_doc.Location = New System.Drawing.Point(828, 134)
        Me.bt_delte_doc.Name = "bt_delte_doc"
        Me.bt_delte_doc.Size = New System.Drawing.Size(32, 32)
        Me.bt_delte_doc.TabIndex = 37
        Me.bt_delte_doc.Visible = False
        '
        'tot_allegati
        '
        Me.tot_allegati.AutoSize = True
        Me.tot_allegati.Location = New System.Drawing.Point(444, 174)
        Me.tot_allegati.Name = "tot_allegati"
        Me.tot_allegati.Size = New System.Drawing.Size(95, 13)
        Me.tot_allegati.TabIndex = 38
        Me.tot_allegati.Text = "Allegati ( 0000 )"
        '
        'bt_add
        '
        Me.bt_add.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_add.Location = New System.Drawing.Point(790, 168)
        Me.bt_add.Name = "bt_add"
        Me.bt_add.Size = New System.Drawing.Size(32, 22)
        Me.bt_add.TabIndex = 39
        '
        'bt_delete
        '
        Me.bt_delete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.bt_delete.Location = New System.Drawing.Point(828, 168)
        Me.bt_delete.Name = "bt_delete"
        Me.bt_delete.Size = New System.Drawing.Size(32, 22)
        Me.bt_delete.TabIndex = 40
        '
        'lista_allegati
        '
        Me.lista_allegati.Location = New System.Drawing.Point(444, 194)
        Me.lista_allegati.Name = "lista_allegati"
        Me.lista_allegati.Size = New System.Drawing.Size(416, 38)
        Me.lista_allegati.TabIndex = 41
        Me.lista_allegati.View = System.Windows.Forms.View.List
        '
        'bt_aggiungi_documento
        '
        Me.bt_aggiungi_documento.Enabled = False
        Me.bt_aggiungi_documento.Location = New System.Drawing.Point(444, 266)
        Me.bt_aggiungi_documento.Name = "bt_aggiungi_documento"
        Me.bt_aggiungi_documento.Size = New System.Drawing.Size(180, 28)
        Me.bt_aggiungi_documento.TabIndex = 42
        Me.bt_aggiungi_documento.Text = "Aggiungi alla lista"
        '
        'txt_prosegui
        '
        Me.txt_prosegui.AutoSize = True
        Me.txt_prosegui.Location = New System.Drawing.Point(48, 268)
        Me.txt_prosegui.Name = "txt_prosegui"
        Me.txt_prosegui.Size = New System.Drawing.Size(290, 13)
        Me.txt_prosegui.TabIndex = 43
        Me.txt_prosegui.Text = "Si ricorda di aggiungere un titolo al documento da salvare."
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(878, 20)
        Me.TextBox1.TabIndex = 44
        Me.TextBox1.Text = "Promemoria del Documento (Non Attivo)"
        '
        'ricorda
        '
        Me.ricorda.Location = New System.Drawing.Point(8, 28)
        Me.ricorda.Name = "ricorda"
        Me.ricorda.Size = New System.Drawing.Size(200, 20)
        Me.ricorda.TabIndex = 45
        Me.ricorda.Text = "Attiva il promemoria"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(8, 54)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(420, 20)
        Me.KryptonLabel15.TabIndex = 46
        Me.KryptonLabel15.Text = "Descrizione promemoria"
        '
        'testo_promemoria
        '
        Me.testo_promemoria.Location = New System.Drawing.Point(8, 74)
        Me.testo_promemoria.Multiline = True
        Me.testo_promemoria.Name = "testo_promemoria"
        Me.testo_promemoria.Size = New System.Drawing.Size(420, 80)
        Me.testo_promemoria.TabIndex = 47
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 162)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(420, 20)
        Me.KryptonLabel4.TabIndex = 48
        Me.KryptonLabel4.Text = "Data di scadenza                       Ricordamelo ... giorni prima"
        '
        'data_promemoria
        '
        Me.data_promemoria.Location = New System.Drawing.Point(8, 182)
        Me.data_promemoria.Name = "data_promemoria"
        Me.data_promemoria.Size = New System.Drawing.Size(200, 20)
        Me.data_promemoria.TabIndex = 49
        '
        'giorni_prima_da_ricordare
        '
        Me.giorni_prima_da_ricordare.FormattingEnabled = True
        Me.giorni_prima_da_ricordare.Location = New System.Drawing.Point(228, 182)
        Me.giorni_prima_da_ricordare.Name = "giorni_prima_da_ricordare"
        Me.giorni_prima_da_ricordare.Size = New System.Drawing.Size(200, 21)
        Me.giorni_prima_da_ricordare.TabIndex = 50
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(0, 0)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(878, 20)
        Me.TextBox3.TabIndex = 51
        Me.TextBox3.Text = "Opzioni di inserimento"
        '
        'bt_chiudi
        '
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.Location = New System.Drawing.Point(820, 26)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(40, 13)
        Me.bt_chiudi.TabIndex = 52
        Me.bt_chiudi.Text = "Chiudi"
        '
        'ck_memorizza_impostazioni
        '
        Me.ck_memorizza_impostazioni.Location = New System.Drawing.Point(8, 28)
        Me.ck_memorizza_impostazioni.Name = "ck_memorizza_impostazioni"
        Me.ck_memorizza_impostazioni.Size = New System.Drawing.Size(420, 20)
        Me.ck_memorizza_impostazioni.TabIndex = 53
        Me.ck_memorizza_impostazioni.Text = "Memorizza queste impostazioni"
        '
        'ck_titolo
        '
        Me.ck_titolo.Location = New System.Drawing.Point(8, 52)
        Me.ck_titolo.Name = "ck_titolo"
        Me.ck_titolo.Size = New System.Drawing.Size(420, 20)
        Me.ck_titolo.TabIndex = 54
        Me.ck_titolo.Text = "Titolo dal nome del file"
        '
        'ck_data_dafile
        '
        Me.ck_data_dafile.Location = New System.Drawing.Point(8, 76)
        Me.ck_data_dafile.Name = "ck_data_dafile"
        Me.ck_data_dafile.Size = New System.Drawing.Size(420, 20)
        Me.ck_data_dafile.TabIndex = 55
        Me.ck_data_dafile.Text = "Data dalla creazione del file"
        '
        'ck_ultimamodifica
        '
        Me.ck_ultimamodifica.Location = New System.Drawing.Point(8, 100)
        Me.ck_ultimamodifica.Name = "ck_ultimamodifica"
        Me.ck_ultimamodifica.Size = New System.Drawing.Size(420, 20)
        Me.ck_ultimamodifica.TabIndex = 56
        Me.ck_ultimamodifica.Text = "Data dall'ultima modifica del file"
        '
        'ck_qrcode
        '
        Me.ck_qrcode.Location = New System.Drawing.Point(8, 124)
        Me.ck_qrcode.Name = "ck_qrcode"
        Me.ck_qrcode.Size = New System.Drawing.Size(420, 20)
        Me.ck_qrcode.TabIndex = 57
        Me.ck_qrcode.Text = "Leggi il QR code dalla scansione"
        '
        'ck_inserisci_salvati_auto
        '
        Me.ck_inserisci_salvati_auto.Location = New System.Drawing.Point(8, 148)
        Me.ck_inserisci_salvati_auto.Name = "ck_inserisci_salvati_auto"
        Me.ck_inserisci_salvati_auto.Size = New System.Drawing.Size(420, 20)
        Me.ck_inserisci_salvati_auto.TabIndex = 58
        Me.ck_inserisci_salvati_auto.Text = "Aggiungi alla lista in automatico"
        '
        'ck_reset_cat
        '
        Me.ck_reset_cat.Location = New System.Drawing.Point(444, 28)
        Me.ck_reset_cat.Name = "ck_reset_cat"
        Me.ck_reset_cat.Size = New System.Drawing.Size(360, 20)
        Me.ck_reset_cat.TabIndex = 59
        Me.ck_reset_cat.Text = "Mantieni la carpetta dopo ogni inserimento"
        '
        'ck_reset_promemoria
        '
        Me.ck_reset_promemoria.Location = New System.Drawing.Point(444, 52)
        Me.ck_reset_promemoria.Name = "ck_reset_promemoria"
        Me.ck_reset_promemoria.Size = New System.Drawing.Size(360, 20)
        Me.ck_reset_promemoria.TabIndex = 60
        Me.ck_reset_promemoria.Text = "Mantieni il promemoria dopo ogni inserimento"
        '
        'ck_ricorda_rilievo
        '
        Me.ck_ricorda_rilievo.Location = New System.Drawing.Point(444, 76)
        Me.ck_ricorda_rilievo.Name = "ck_ricorda_rilievo"
        Me.ck_ricorda_rilievo.Size = New System.Drawing.Size(360, 20)
        Me.ck_ricorda_rilievo.TabIndex = 61
        Me.ck_ricorda_rilievo.Text = "Mantieni il rilievo dopo ogni inserimento"
        '
        'ComboBoxItem1
        '
        Me.ComboBoxItem1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxItem1.FormattingEnabled = True
        Me.ComboBoxItem1.Location = New System.Drawing.Point(444, 104)
        Me.ComboBoxItem1.Name = "ComboBoxItem1"
        Me.ComboBoxItem1.Size = New System.Drawing.Size(360, 21)
        Me.ComboBoxItem1.TabIndex = 62
        '
        'lista_documenti_da_salvare
        '
        Me.lista_documenti_da_salvare.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27})
        Me.lista_documenti_da_salvare.FullRowSelect = True
        Me.lista_documenti_da_salvare.Location = New System.Drawing.Point(8, 466)
        Me.lista_documenti_da_salvare.Name = "lista_documenti_da_salvare"
        Me.lista_documenti_da_salvare.Size = New System.Drawing.Size(878, 168)
        Me.lista_documenti_da_salvare.TabIndex = 63
        Me.lista_documenti_da_salvare.View = System.Windows.Forms.View.Details
        '
        'barra_scorrevole
        '
        Me.barra_scorrevole.Location = New System.Drawing.Point(8, 640)
        Me.barra_scorrevole.Name = "barra_scorrevole"
        Me.barra_scorrevole.Size = New System.Drawing.Size(878, 18)
        Me.barra_scorrevole.TabIndex = 64
        Me.barra_scorrevole.Visible = False
        '
        'inseriscidocumenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(894, 664)
        Me.Controls.Add(Me.barra)
        Me.Controls.Add(Me.GunaPanel2)
        Me.Controls.Add(Me.Panel_principale)
        Me.Controls.Add(Me.Panel_promemoria)
        Me.Controls.Add(Me.Panel_opzioni)
        Me.Controls.Add(Me.lista_documenti_da_salvare)
        Me.Controls.Add(Me.barra_scorrevole)
        Me.KeyPreview = True
        Me.Name = "inseriscidocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserisci Documenti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel_opzioni.ResumeLayout(False)
        Me.Panel_opzioni.PerformLayout()
        Me.Panel_promemoria.ResumeLayout(False)
        Me.Panel_promemoria.PerformLayout()
        Me.Panel_principale.ResumeLayout(False)
        Me.Panel_principale.PerformLayout()
        Me.GunaPanel2.ResumeLayout(False)
        Me.GunaPanel2.PerformLayout()
        Me.ribbonPanel1.ResumeLayout(False)
        Me.ribbonPanel1.PerformLayout()
        Me.barra.ResumeLayout(False)
        Me.barra.PerformLayout()
        Me.men_documento.ResumeLayout(False)
        Me.Men_allegati_edit.ResumeLayout(False)
        Me.men_allegati.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonRibbon1 As ComponentFactory.Krypton.Ribbon.KryptonRibbon

End Class
