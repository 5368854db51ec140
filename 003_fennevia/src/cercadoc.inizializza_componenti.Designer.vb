Partial Class cercadoc
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cercadoc))
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.pannello_lancia_scadenziario = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.attiva_ricercacontenuto = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ck_dividi_categorie = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_allegati = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_excel = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_doc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_txt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_pdf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.testo_ricerca_tooltip = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.combo_sottofascicoli = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.combo_fascicoli = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combo_sottocarpetta = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.ordinedivisualizzazione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ordinaper = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cercaper = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.combo_carpette = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter3 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter4 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.men_doc = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.men_extra = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.attiva_sottofascicoli = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.attiva_fascicoli = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.attiva_sottocarpetta = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.totale_documenti_trovati = New System.Windows.Forms.TextBox()
        Me.tot_file_esaminati = New System.Windows.Forms.TextBox()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.cK_cerca_nome_categoria = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.textcerca = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.bt_ferma_ricerca = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_cerca = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.pannello_lancia_scadenziario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pannello_lancia_scadenziario.SuspendLayout()
        CType(Me.combo_sottofascicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_fascicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ordinedivisualizzazione, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ordinaper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cercaper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_carpette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.men_doc.SuspendLayout()
        Me.men_extra.SuspendLayout()
        Me.sopra1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mImageList
        '
        Me.mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'pannello_lancia_scadenziario
        '
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_rilievo)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.attiva_ricercacontenuto)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.TextBox4)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.Label35)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_dividi_categorie)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_allegati)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_excel)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_doc)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_txt)
        Me.pannello_lancia_scadenziario.Controls.Add(Me.ck_pdf)
        Me.pannello_lancia_scadenziario.Location = New System.Drawing.Point(390, 132)
        Me.pannello_lancia_scadenziario.Name = "pannello_lancia_scadenziario"
        Me.pannello_lancia_scadenziario.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.pannello_lancia_scadenziario.Size = New System.Drawing.Size(512, 81)
        Me.pannello_lancia_scadenziario.StateCommon.Color1 = System.Drawing.Color.WhiteSmoke
        Me.pannello_lancia_scadenziario.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pannello_lancia_scadenziario.TabIndex = 2265
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_rilievo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_rilievo.Location = New System.Drawing.Point(167, 29)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_rilievo.Size = New System.Drawing.Size(105, 15)
        Me.ck_rilievo.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        Me.ck_rilievo.TabIndex = 2316
        Me.ck_rilievo.Text = "Solo Doc. in rilievo"
        Me.ck_rilievo.Values.Text = "Solo Doc. in rilievo"
        '
        'attiva_ricercacontenuto
        '
        Me.attiva_ricercacontenuto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_ricercacontenuto.Location = New System.Drawing.Point(441, 6)
        Me.attiva_ricercacontenuto.Name = "attiva_ricercacontenuto"
        Me.attiva_ricercacontenuto.Size = New System.Drawing.Size(66, 13)
        Me.attiva_ricercacontenuto.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.attiva_ricercacontenuto.TabIndex = 2312
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Enabled = False
        Me.TextBox4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox4.ForeColor = System.Drawing.Color.DimGray
        Me.TextBox4.Location = New System.Drawing.Point(265, 5)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(170, 16)
        Me.TextBox4.TabIndex = 2315
        Me.TextBox4.Text = "Ricerca nel contenuto dei file"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(7, 5)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(108, 15)
        Me.Label35.TabIndex = 2282
        Me.Label35.Text = "Opzioni aggiuntive"
        '
        'ck_dividi_categorie
        '
        Me.ck_dividi_categorie.Checked = True
        Me.ck_dividi_categorie.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_dividi_categorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_dividi_categorie.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_dividi_categorie.Location = New System.Drawing.Point(14, 51)
        Me.ck_dividi_categorie.Name = "ck_dividi_categorie"
        Me.ck_dividi_categorie.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_dividi_categorie.Size = New System.Drawing.Size(135, 15)
        Me.ck_dividi_categorie.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        Me.ck_dividi_categorie.TabIndex = 2263
        Me.ck_dividi_categorie.Text = "Dividi per 'Sottocategorie'"
        Me.ck_dividi_categorie.Values.Text = "Dividi per 'Sottocategorie'"
        '
        'ck_allegati
        '
        Me.ck_allegati.Checked = True
        Me.ck_allegati.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_allegati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_allegati.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_allegati.Location = New System.Drawing.Point(14, 29)
        Me.ck_allegati.Name = "ck_allegati"
        Me.ck_allegati.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_allegati.Size = New System.Drawing.Size(147, 15)
        Me.ck_allegati.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.25!)
        Me.ck_allegati.TabIndex = 2262
        Me.ck_allegati.Text = "Ricerca anche negli allegati."
        Me.ck_allegati.Values.Text = "Ricerca anche negli allegati."
        '
        'ck_excel
        '
        Me.ck_excel.Checked = True
        Me.ck_excel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_excel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_excel.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_excel.Location = New System.Drawing.Point(282, 52)
        Me.ck_excel.Name = "ck_excel"
        Me.ck_excel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_excel.Size = New System.Drawing.Size(92, 14)
        Me.ck_excel.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_excel.TabIndex = 2181
        Me.ck_excel.Text = "Documenti Excel"
        Me.ck_excel.Values.Text = "Documenti Excel"
        '
        'ck_doc
        '
        Me.ck_doc.Checked = True
        Me.ck_doc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_doc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_doc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_doc.Location = New System.Drawing.Point(282, 32)
        Me.ck_doc.Name = "ck_doc"
        Me.ck_doc.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_doc.Size = New System.Drawing.Size(91, 14)
        Me.ck_doc.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_doc.TabIndex = 2180
        Me.ck_doc.Text = "Documenti Word"
        Me.ck_doc.Values.Text = "Documenti Word"
        '
        'ck_txt
        '
        Me.ck_txt.Checked = True
        Me.ck_txt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_txt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_txt.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_txt.Location = New System.Drawing.Point(395, 53)
        Me.ck_txt.Name = "ck_txt"
        Me.ck_txt.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_txt.Size = New System.Drawing.Size(102, 14)
        Me.ck_txt.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_txt.TabIndex = 2182
        Me.ck_txt.Text = "Documenti di Testo"
        Me.ck_txt.Values.Text = "Documenti di Testo"
        '
        'ck_pdf
        '
        Me.ck_pdf.Checked = True
        Me.ck_pdf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ck_pdf.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_pdf.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_pdf.Location = New System.Drawing.Point(395, 32)
        Me.ck_pdf.Name = "ck_pdf"
        Me.ck_pdf.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_pdf.Size = New System.Drawing.Size(83, 14)
        Me.ck_pdf.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ck_pdf.TabIndex = 2183
        Me.ck_pdf.Text = "Documenti Pdf"
        Me.ck_pdf.Values.Text = "Documenti Pdf"
        '
        'testo_ricerca_tooltip
        '
        Me.testo_ricerca_tooltip.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.testo_ricerca_tooltip.Font = New System.Drawing.Font("Segoe UI Semibold", 7.75!, System.Drawing.FontStyle.Bold)
        Me.testo_ricerca_tooltip.ForeColor = System.Drawing.Color.Gray
        Me.testo_ricerca_tooltip.Location = New System.Drawing.Point(149, 10)
        Me.testo_ricerca_tooltip.Name = "testo_ricerca_tooltip"
        Me.testo_ricerca_tooltip.Size = New System.Drawing.Size(389, 14)
        Me.testo_ricerca_tooltip.TabIndex = 2264
        Me.testo_ricerca_tooltip.Text = "Esempio di data : 01/01/2015"
        Me.testo_ricerca_tooltip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(707, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 15)
        Me.Label8.TabIndex = 2261
        Me.Label8.Text = "Scegli il Sottofascicolo"
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottofascicoli.DropDownWidth = 140
        Me.combo_sottofascicoli.Enabled = False
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(710, 105)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(192, 21)
        Me.combo_sottofascicoli.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottofascicoli.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_sottofascicoli.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottofascicoli.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottofascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottofascicoli.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_sottofascicoli.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottofascicoli.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottofascicoli.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottofascicoli.TabIndex = 2260
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(490, 84)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 15)
        Me.Label7.TabIndex = 2259
        Me.Label7.Text = "Scegli il Fascicolo"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_fascicoli.DropDownWidth = 140
        Me.combo_fascicoli.Enabled = False
        Me.combo_fascicoli.Location = New System.Drawing.Point(493, 105)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_fascicoli.Size = New System.Drawing.Size(192, 21)
        Me.combo_fascicoli.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_fascicoli.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_fascicoli.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_fascicoli.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.combo_fascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_fascicoli.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_fascicoli.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_fascicoli.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_fascicoli.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_fascicoli.TabIndex = 2258
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(274, 85)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 15)
        Me.Label5.TabIndex = 2257
        Me.Label5.Text = "Scegli la Sottocarpetta"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.DropDownWidth = 140
        Me.combo_sottocarpetta.Enabled = False
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(277, 105)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(192, 21)
        Me.combo_sottocarpetta.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottocarpetta.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_sottocarpetta.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottocarpetta.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottocarpetta.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottocarpetta.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottocarpetta.TabIndex = 2256
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(231, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 15)
        Me.Label4.TabIndex = 2254
        Me.Label4.Text = "Crescente / Decrescente"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(58, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 15)
        Me.Label3.TabIndex = 2253
        Me.Label3.Text = "Ordinare per"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(58, 131)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(179, 15)
        Me.Label1.TabIndex = 2252
        Me.Label1.Text = "Opzioni di ricerca personalizzata"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(58, 84)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(98, 15)
        Me.label2.TabIndex = 2251
        Me.label2.Text = "Scegli la Carpetta"
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(580, 5)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(155, 5)
        Me.Panel7.TabIndex = 2246
        '
        'ordinedivisualizzazione
        '
        Me.ordinedivisualizzazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinedivisualizzazione.DropDownWidth = 140
        Me.ordinedivisualizzazione.Location = New System.Drawing.Point(234, 192)
        Me.ordinedivisualizzazione.Name = "ordinedivisualizzazione"
        Me.ordinedivisualizzazione.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.ordinedivisualizzazione.Size = New System.Drawing.Size(150, 21)
        Me.ordinedivisualizzazione.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.ordinedivisualizzazione.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.ordinedivisualizzazione.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ordinedivisualizzazione.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.ordinedivisualizzazione.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.ordinedivisualizzazione.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.ordinedivisualizzazione.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ordinedivisualizzazione.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ordinedivisualizzazione.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ordinedivisualizzazione.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ordinedivisualizzazione.TabIndex = 1113
        '
        'ordinaper
        '
        Me.ordinaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinaper.DropDownWidth = 140
        Me.ordinaper.Location = New System.Drawing.Point(61, 192)
        Me.ordinaper.Name = "ordinaper"
        Me.ordinaper.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.ordinaper.Size = New System.Drawing.Size(150, 21)
        Me.ordinaper.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.ordinaper.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.ordinaper.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ordinaper.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.ordinaper.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.ordinaper.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.ordinaper.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ordinaper.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ordinaper.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ordinaper.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ordinaper.TabIndex = 1110
        '
        'cercaper
        '
        Me.cercaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cercaper.DropDownWidth = 140
        Me.cercaper.Location = New System.Drawing.Point(61, 148)
        Me.cercaper.Name = "cercaper"
        Me.cercaper.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.cercaper.Size = New System.Drawing.Size(323, 21)
        Me.cercaper.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.cercaper.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.cercaper.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.cercaper.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.cercaper.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.cercaper.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.cercaper.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cercaper.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.cercaper.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cercaper.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cercaper.TabIndex = 1108
        '
        'combo_carpette
        '
        Me.combo_carpette.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carpette.DropDownWidth = 140
        Me.combo_carpette.Location = New System.Drawing.Point(61, 105)
        Me.combo_carpette.Name = "combo_carpette"
        Me.combo_carpette.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_carpette.Size = New System.Drawing.Size(192, 21)
        Me.combo_carpette.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_carpette.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_carpette.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_carpette.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.combo_carpette.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_carpette.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_carpette.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_carpette.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpette.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpette.StateDisabled.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.combo_carpette.StateDisabled.Item.Content.ShortText.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.combo_carpette.TabIndex = 1104
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me
        Me.Highlighter2.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'Highlighter3
        '
        Me.Highlighter3.ContainerControl = Me
        Me.Highlighter3.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Green
        '
        'Highlighter4
        '
        Me.Highlighter4.ContainerControl = Me
        Me.Highlighter4.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Orange
        '
        'Timer1
        '
        Me.Timer1.Interval = 200
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(343, 6)
        '
        'men_doc
        '
        Me.men_doc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_doc.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_doc.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem, Me.ToolStripSeparator5, Me.EliminaDocumentoToolStripMenuItem})
        Me.men_doc.Name = "ContextMenuStrip1"
        Me.men_doc.Size = New System.Drawing.Size(347, 58)
        '
        'men_extra
        '
        Me.men_extra.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_extra.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_extra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2})
        Me.men_extra.Name = "ContextMenuStrip1"
        Me.men_extra.Size = New System.Drawing.Size(181, 28)
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ListView1.Border.BackColor = System.Drawing.Color.White
        Me.ListView1.Border.BackColor2 = System.Drawing.Color.White
        Me.ListView1.Border.BorderColor = System.Drawing.Color.White
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerDiameter = 0
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.mImageList
        Me.ListView1.Location = New System.Drawing.Point(6, 287)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(952, 441)
        Me.ListView1.SmallImageList = Me.mImageList
        Me.ListView1.TabIndex = 1101
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Carpetta"
        Me.ColumnHeader2.Width = 250
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Sottocarpetta"
        Me.ColumnHeader3.Width = 250
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fascicolo"
        Me.ColumnHeader4.Width = 250
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Sottofascicolo"
        Me.ColumnHeader5.Width = 250
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID Carpetta"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ID Sottocarpetta"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "ID Fascicolo"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "ID Sottofascicolo"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "tipologia"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Password"
        Me.ColumnHeader10.Width = 0
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(409, 15)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(132, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Ricerca Avanzata"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Controls.Add(Me.ReflectionImage2)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(963, 49)
        Me.sopra1.TabIndex = 2179
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(836, 68)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(59, 16)
        Me.TextBox3.TabIndex = 2316
        Me.TextBox3.Text = "Visualizza"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(623, 68)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(59, 16)
        Me.TextBox2.TabIndex = 2315
        Me.TextBox2.Text = "Visualizza"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(48, 56)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(176, 16)
        Me.TextBox1.TabIndex = 2314
        Me.TextBox1.Text = "Cerca nel nome delle Categorie"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'attiva_sottofascicoli
        '
        Me.attiva_sottofascicoli.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_sottofascicoli.Location = New System.Drawing.Point(836, 84)
        Me.attiva_sottofascicoli.Name = "attiva_sottofascicoli"
        Me.attiva_sottofascicoli.Size = New System.Drawing.Size(66, 13)
        Me.attiva_sottofascicoli.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.attiva_sottofascicoli.TabIndex = 2313
        '
        'attiva_fascicoli
        '
        Me.attiva_fascicoli.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_fascicoli.Location = New System.Drawing.Point(619, 84)
        Me.attiva_fascicoli.Name = "attiva_fascicoli"
        Me.attiva_fascicoli.Size = New System.Drawing.Size(66, 13)
        Me.attiva_fascicoli.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.attiva_fascicoli.TabIndex = 2312
        '
        'attiva_sottocarpetta
        '
        Me.attiva_sottocarpetta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_sottocarpetta.Location = New System.Drawing.Point(404, 84)
        Me.attiva_sottocarpetta.Name = "attiva_sottocarpetta"
        Me.attiva_sottocarpetta.Size = New System.Drawing.Size(66, 13)
        Me.attiva_sottocarpetta.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.attiva_sottocarpetta.TabIndex = 2311
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.ForeColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(66, 227)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(827, 1)
        Me.Panel2.TabIndex = 2317
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.totale_documenti_trovati)
        Me.Panel1.Controls.Add(Me.tot_file_esaminati)
        Me.Panel1.Location = New System.Drawing.Point(1, 730)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(961, 25)
        Me.Panel1.TabIndex = 2318
        '
        'totale_documenti_trovati
        '
        Me.totale_documenti_trovati.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.totale_documenti_trovati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.totale_documenti_trovati.Enabled = False
        Me.totale_documenti_trovati.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.totale_documenti_trovati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.totale_documenti_trovati.Location = New System.Drawing.Point(4, 5)
        Me.totale_documenti_trovati.Name = "totale_documenti_trovati"
        Me.totale_documenti_trovati.Size = New System.Drawing.Size(337, 16)
        Me.totale_documenti_trovati.TabIndex = 2318
        Me.totale_documenti_trovati.Text = "File trovati dalla ricerca ( 000 )"
        '
        'tot_file_esaminati
        '
        Me.tot_file_esaminati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tot_file_esaminati.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tot_file_esaminati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tot_file_esaminati.Enabled = False
        Me.tot_file_esaminati.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tot_file_esaminati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tot_file_esaminati.Location = New System.Drawing.Point(556, 5)
        Me.tot_file_esaminati.Name = "tot_file_esaminati"
        Me.tot_file_esaminati.Size = New System.Drawing.Size(398, 16)
        Me.tot_file_esaminati.TabIndex = 2317
        Me.tot_file_esaminati.Text = "File esaminati dalla ricerca (  00 / 00 )"
        Me.tot_file_esaminati.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.KryptonPanel1.Controls.Add(Me.TextBox5)
        Me.KryptonPanel1.Controls.Add(Me.cK_cerca_nome_categoria)
        Me.KryptonPanel1.Controls.Add(Me.textcerca)
        Me.KryptonPanel1.Controls.Add(Me.Label6)
        Me.KryptonPanel1.Controls.Add(Me.Panel3)
        Me.KryptonPanel1.Controls.Add(Me.bt_ferma_ricerca)
        Me.KryptonPanel1.Controls.Add(Me.attiva_sottofascicoli)
        Me.KryptonPanel1.Controls.Add(Me.cercaper)
        Me.KryptonPanel1.Controls.Add(Me.combo_carpette)
        Me.KryptonPanel1.Controls.Add(Me.Panel2)
        Me.KryptonPanel1.Controls.Add(Me.ordinaper)
        Me.KryptonPanel1.Controls.Add(Me.pannello_lancia_scadenziario)
        Me.KryptonPanel1.Controls.Add(Me.ordinedivisualizzazione)
        Me.KryptonPanel1.Controls.Add(Me.TextBox3)
        Me.KryptonPanel1.Controls.Add(Me.Panel7)
        Me.KryptonPanel1.Controls.Add(Me.testo_ricerca_tooltip)
        Me.KryptonPanel1.Controls.Add(Me.bt_cerca)
        Me.KryptonPanel1.Controls.Add(Me.TextBox1)
        Me.KryptonPanel1.Controls.Add(Me.Label8)
        Me.KryptonPanel1.Controls.Add(Me.label2)
        Me.KryptonPanel1.Controls.Add(Me.TextBox2)
        Me.KryptonPanel1.Controls.Add(Me.attiva_sottocarpetta)
        Me.KryptonPanel1.Controls.Add(Me.combo_sottofascicoli)
        Me.KryptonPanel1.Controls.Add(Me.Label1)
        Me.KryptonPanel1.Controls.Add(Me.combo_fascicoli)
        Me.KryptonPanel1.Controls.Add(Me.Label3)
        Me.KryptonPanel1.Controls.Add(Me.Label7)
        Me.KryptonPanel1.Controls.Add(Me.attiva_fascicoli)
        Me.KryptonPanel1.Controls.Add(Me.Label4)
        Me.KryptonPanel1.Controls.Add(Me.Label5)
        Me.KryptonPanel1.Controls.Add(Me.combo_sottocarpetta)
        Me.KryptonPanel1.Location = New System.Drawing.Point(1, 51)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonPanel1.Size = New System.Drawing.Size(961, 230)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.Transparent
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.Transparent
        Me.KryptonPanel1.TabIndex = 2319
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox5.Location = New System.Drawing.Point(411, 68)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(59, 16)
        Me.TextBox5.TabIndex = 10952
        Me.TextBox5.Text = "Visualizza"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cK_cerca_nome_categoria
        '
        Me.cK_cerca_nome_categoria.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.cK_cerca_nome_categoria.Location = New System.Drawing.Point(231, 58)
        Me.cK_cerca_nome_categoria.Name = "cK_cerca_nome_categoria"
        Me.cK_cerca_nome_categoria.Size = New System.Drawing.Size(66, 13)
        Me.cK_cerca_nome_categoria.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cK_cerca_nome_categoria.TabIndex = 10951
        '
        'textcerca
        '
        Me.textcerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.textcerca.Location = New System.Drawing.Point(61, 29)
        Me.textcerca.Name = "textcerca"
        Me.textcerca.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textcerca.Size = New System.Drawing.Size(477, 21)
        Me.textcerca.TabIndex = 10950
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(59, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(202, 15)
        Me.Label6.TabIndex = 2321
        Me.Label6.Text = "Inserisci la parola chiave da ricercare."
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(747, 5)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(155, 5)
        Me.Panel3.TabIndex = 2319
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = True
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(233, Byte), Integer))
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Nothing
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReflectionImage2.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage2.Image = CType(resources.GetObject("ReflectionImage2.Image"), System.Drawing.Image)
        Me.ReflectionImage2.Location = New System.Drawing.Point(866, -10)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(90, 113)
        Me.ReflectionImage2.TabIndex = 334
        '
        'bt_ferma_ricerca
        '
        Me.bt_ferma_ricerca.Active = True
        Me.bt_ferma_ricerca.Activecolor = System.Drawing.Color.White
        Me.bt_ferma_ricerca.BackColor = System.Drawing.Color.White
        Me.bt_ferma_ricerca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ferma_ricerca.BorderRadius = 0
        Me.bt_ferma_ricerca.ButtonText = "&Ferma la Ricerca"
        Me.bt_ferma_ricerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ferma_ricerca.DisabledColor = System.Drawing.Color.Gray
        Me.bt_ferma_ricerca.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_ferma_ricerca.Iconimage = CType(resources.GetObject("bt_ferma_ricerca.Iconimage"), System.Drawing.Image)
        Me.bt_ferma_ricerca.Iconimage_right = Nothing
        Me.bt_ferma_ricerca.Iconimage_right_Selected = Nothing
        Me.bt_ferma_ricerca.Iconimage_Selected = Nothing
        Me.bt_ferma_ricerca.IconMarginLeft = 0
        Me.bt_ferma_ricerca.IconMarginRight = 0
        Me.bt_ferma_ricerca.IconRightVisible = True
        Me.bt_ferma_ricerca.IconRightZoom = 0.0R
        Me.bt_ferma_ricerca.IconVisible = True
        Me.bt_ferma_ricerca.IconZoom = 40.0R
        Me.bt_ferma_ricerca.IsTab = False
        Me.bt_ferma_ricerca.Location = New System.Drawing.Point(752, 14)
        Me.bt_ferma_ricerca.Name = "bt_ferma_ricerca"
        Me.bt_ferma_ricerca.Normalcolor = System.Drawing.Color.White
        Me.bt_ferma_ricerca.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ferma_ricerca.OnHoverTextColor = System.Drawing.Color.Black
        Me.bt_ferma_ricerca.selected = True
        Me.bt_ferma_ricerca.Size = New System.Drawing.Size(145, 31)
        Me.bt_ferma_ricerca.TabIndex = 2318
        Me.bt_ferma_ricerca.Text = "&Ferma la Ricerca"
        Me.bt_ferma_ricerca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ferma_ricerca.Textcolor = System.Drawing.Color.Black
        Me.bt_ferma_ricerca.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'bt_cerca
        '
        Me.bt_cerca.Active = False
        Me.bt_cerca.Activecolor = System.Drawing.Color.White
        Me.bt_cerca.BackColor = System.Drawing.Color.White
        Me.bt_cerca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_cerca.BorderRadius = 0
        Me.bt_cerca.ButtonText = "&Lancia la Ricerca"
        Me.bt_cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cerca.DisabledColor = System.Drawing.Color.Gray
        Me.bt_cerca.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_cerca.Iconimage = CType(resources.GetObject("bt_cerca.Iconimage"), System.Drawing.Image)
        Me.bt_cerca.Iconimage_right = Nothing
        Me.bt_cerca.Iconimage_right_Selected = Nothing
        Me.bt_cerca.Iconimage_Selected = Nothing
        Me.bt_cerca.IconMarginLeft = 0
        Me.bt_cerca.IconMarginRight = 0
        Me.bt_cerca.IconRightVisible = True
        Me.bt_cerca.IconRightZoom = 0.0R
        Me.bt_cerca.IconVisible = True
        Me.bt_cerca.IconZoom = 50.0R
        Me.bt_cerca.IsTab = False
        Me.bt_cerca.Location = New System.Drawing.Point(582, 14)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Normalcolor = System.Drawing.Color.White
        Me.bt_cerca.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_cerca.OnHoverTextColor = System.Drawing.Color.Black
        Me.bt_cerca.selected = False
        Me.bt_cerca.Size = New System.Drawing.Size(155, 32)
        Me.bt_cerca.TabIndex = 2245
        Me.bt_cerca.Text = "&Lancia la Ricerca"
        Me.bt_cerca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_cerca.Textcolor = System.Drawing.Color.Black
        Me.bt_cerca.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem
        '
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Image = CType(resources.GetObject("VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Name = "VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem"
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Text = "Visualizza con l'applicazione predefinita di windows"
        '
        'EliminaDocumentoToolStripMenuItem
        '
        Me.EliminaDocumentoToolStripMenuItem.Image = CType(resources.GetObject("EliminaDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaDocumentoToolStripMenuItem.Name = "EliminaDocumentoToolStripMenuItem"
        Me.EliminaDocumentoToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.EliminaDocumentoToolStripMenuItem.Text = "Elimina Documento"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 24)
        Me.ToolStripMenuItem2.Text = "Elimina Documento"
        '
        'cercadoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(963, 756)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.KeyPreview = True
        Me.Name = "cercadoc"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cerca Documenti"
        CType(Me.pannello_lancia_scadenziario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pannello_lancia_scadenziario.ResumeLayout(False)
        Me.pannello_lancia_scadenziario.PerformLayout()
        CType(Me.combo_sottofascicoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_fascicoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ordinedivisualizzazione, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ordinaper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cercaper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_carpette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.men_doc.ResumeLayout(False)
        Me.men_extra.ResumeLayout(False)
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
