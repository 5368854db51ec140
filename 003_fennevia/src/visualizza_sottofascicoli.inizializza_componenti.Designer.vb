Partial Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.bt_ricerca_avanzata = New System.Windows.Forms.PictureBox()
        Me.cercaper = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.BunifuSeparator1 = New Bunifu.UI.WinForms.BunifuSeparator()
        Me.text_cerca = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.separator_cerca_text = New Bunifu.UI.WinForms.BunifuSeparator()
        Me.BunifuTextBox1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.separator_filtro = New Bunifu.UI.WinForms.BunifuSeparator()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.KryptonPanel8 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel1 = New System.Windows.Forms.PictureBox()
        Me.ordinamento = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.ordinamento1 = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ordina_data_da = New Bunifu.UI.WinForms.BunifuDatePicker()
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ordina_data_a = New Bunifu.UI.WinForms.BunifuDatePicker()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.aggiungi = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.barra_superiore = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txt_Doc = New System.Windows.Forms.Label()
        Me.txt_memo = New System.Windows.Forms.Label()
        Me.txt_titolo = New System.Windows.Forms.TextBox()
        Me.img = New System.Windows.Forms.PictureBox()
        Me.ProgressBarX1 = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.loadingtxt = New System.Windows.Forms.Label()
        Me.menu_documento = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiungiAPreferitiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.DividiUnDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.InviaFilePerEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CondividiConToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.condividiconDropBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloudPersonalizzatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsportazioneFilesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProtezionePdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sproteggi_doc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.men_memo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiungiAPreferitiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.men_listview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NuovoDocumentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuovaMemoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.BunifuToolTip1 = New Bunifu.UI.WinForms.BunifuToolTip(Me.components)
        Me.sopra.SuspendLayout()
        Me.KryptonPanel8.SuspendLayout()
        Me.KryptonPanel3.SuspendLayout()
        Me.KryptonPanel4.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.barra_superiore.SuspendLayout()
        Me.menu_documento.SuspendLayout()
        Me.men_memo.SuspendLayout()
        Me.men_listview.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Controls.Add(Me.bt_ricerca_avanzata)
        Me.sopra.Controls.Add(Me.cercaper)
        Me.sopra.Controls.Add(Me.BunifuSeparator1)
        Me.sopra.Controls.Add(Me.text_cerca)
        Me.sopra.Controls.Add(Me.separator_cerca_text)
        Me.sopra.Controls.Add(Me.BunifuTextBox1)
        Me.sopra.Controls.Add(Me.separator_filtro)
        Me.sopra.Controls.Add(Me.PictureBox3)
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(1000, 32)
        Me.sopra.TabIndex = 1
        '
        'bt_ricerca_avanzata
        '
        Me.bt_ricerca_avanzata.BackColor = System.Drawing.Color.Gainsboro
        Me.bt_ricerca_avanzata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ricerca_avanzata.Location = New System.Drawing.Point(8, 7)
        Me.bt_ricerca_avanzata.Name = "bt_ricerca_avanzata"
        Me.bt_ricerca_avanzata.Size = New System.Drawing.Size(20, 19)
        Me.bt_ricerca_avanzata.TabIndex = 2
        Me.bt_ricerca_avanzata.TabStop = False
        Me.BunifuToolTip1.SetToolTip(Me.bt_ricerca_avanzata, "Ricerca avanzata")
        '
        'cercaper
        '
        Me.cercaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cercaper.FormattingEnabled = True
        Me.cercaper.Location = New System.Drawing.Point(32, 4)
        Me.cercaper.Name = "cercaper"
        Me.cercaper.Size = New System.Drawing.Size(130, 24)
        Me.cercaper.TabIndex = 3
        '
        'BunifuSeparator1
        '
        Me.BunifuSeparator1.Location = New System.Drawing.Point(32, 28)
        Me.BunifuSeparator1.Name = "BunifuSeparator1"
        Me.BunifuSeparator1.Size = New System.Drawing.Size(130, 3)
        Me.BunifuSeparator1.TabIndex = 4
        '
        'text_cerca
        '
        Me.text_cerca.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.text_cerca.Location = New System.Drawing.Point(172, 6)
        Me.text_cerca.Name = "text_cerca"
        Me.text_cerca.Size = New System.Drawing.Size(200, 20)
        Me.text_cerca.TabIndex = 5
        Me.text_cerca.WatermarkText = "Cerca nei documenti"
        '
        'separator_cerca_text
        '
        Me.separator_cerca_text.Location = New System.Drawing.Point(172, 28)
        Me.separator_cerca_text.Name = "separator_cerca_text"
        Me.separator_cerca_text.Size = New System.Drawing.Size(200, 3)
        Me.separator_cerca_text.TabIndex = 6
        '
        'BunifuTextBox1
        '
        Me.BunifuTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BunifuTextBox1.Location = New System.Drawing.Point(384, 6)
        Me.BunifuTextBox1.Name = "BunifuTextBox1"
        Me.BunifuTextBox1.Size = New System.Drawing.Size(200, 20)
        Me.BunifuTextBox1.TabIndex = 7
        Me.BunifuTextBox1.WatermarkText = "Filtra questa lista"
        '
        'separator_filtro
        '
        Me.separator_filtro.Location = New System.Drawing.Point(384, 28)
        Me.separator_filtro.Name = "separator_filtro"
        Me.separator_filtro.Size = New System.Drawing.Size(200, 3)
        Me.separator_filtro.TabIndex = 8
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.Location = New System.Drawing.Point(968, 4)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'KryptonPanel8
        '
        Me.KryptonPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.KryptonPanel8.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel8.Controls.Add(Me.ordinamento)
        Me.KryptonPanel8.Controls.Add(Me.reflectionImage1)
        Me.KryptonPanel8.Controls.Add(Me.ordinamento1)
        Me.KryptonPanel8.Controls.Add(Me.ReflectionImage2)
        Me.KryptonPanel8.Controls.Add(Me.KryptonPanel3)
        Me.KryptonPanel8.Controls.Add(Me.ordina_data_da)
        Me.KryptonPanel8.Controls.Add(Me.KryptonPanel4)
        Me.KryptonPanel8.Controls.Add(Me.ordina_data_a)
        Me.KryptonPanel8.Controls.Add(Me.ck_rilievo)
        Me.KryptonPanel8.Location = New System.Drawing.Point(0, 32)
        Me.KryptonPanel8.Name = "KryptonPanel8"
        Me.KryptonPanel8.Size = New System.Drawing.Size(1000, 32)
        Me.KryptonPanel8.TabIndex = 10
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.BackColor = System.Drawing.Color.Gainsboro
        Me.KryptonLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 6)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(20, 20)
        Me.KryptonLabel1.TabIndex = 11
        Me.KryptonLabel1.TabStop = False
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel1, "Azzera i filtri")
        '
        'ordinamento
        '
        Me.ordinamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinamento.FormattingEnabled = True
        Me.ordinamento.Location = New System.Drawing.Point(34, 4)
        Me.ordinamento.Name = "ordinamento"
        Me.ordinamento.Size = New System.Drawing.Size(150, 24)
        Me.ordinamento.TabIndex = 12
        '
        'reflectionImage1
        '
        Me.reflectionImage1.Location = New System.Drawing.Point(188, 6)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(20, 20)
        Me.reflectionImage1.TabIndex = 13
        '
        'ordinamento1
        '
        Me.ordinamento1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinamento1.FormattingEnabled = True
        Me.ordinamento1.Location = New System.Drawing.Point(214, 4)
        Me.ordinamento1.Name = "ordinamento1"
        Me.ordinamento1.Size = New System.Drawing.Size(110, 24)
        Me.ordinamento1.TabIndex = 14
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.Location = New System.Drawing.Point(328, 6)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(20, 20)
        Me.ReflectionImage2.TabIndex = 15
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel3.Location = New System.Drawing.Point(356, 7)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(30, 18)
        Me.KryptonPanel3.TabIndex = 16
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.ForeColor = System.Drawing.Color.White
        Me.KryptonLabel6.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(28, 16)
        Me.KryptonLabel6.TabIndex = 17
        Me.KryptonLabel6.Values.Text = "Da :"
        '
        'ordina_data_da
        '
        Me.ordina_data_da.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.ordina_data_da.Location = New System.Drawing.Point(388, 6)
        Me.ordina_data_da.Name = "ordina_data_da"
        Me.ordina_data_da.Size = New System.Drawing.Size(120, 20)
        Me.ordina_data_da.TabIndex = 18
        Me.ordina_data_da.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel4.Location = New System.Drawing.Point(516, 7)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(30, 18)
        Me.KryptonPanel4.TabIndex = 19
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.ForeColor = System.Drawing.Color.White
        Me.KryptonLabel7.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(28, 16)
        Me.KryptonLabel7.TabIndex = 20
        Me.KryptonLabel7.Values.Text = "A :"
        '
        'ordina_data_a
        '
        Me.ordina_data_a.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.ordina_data_a.Location = New System.Drawing.Point(548, 6)
        Me.ordina_data_a.Name = "ordina_data_a"
        Me.ordina_data_a.Size = New System.Drawing.Size(120, 20)
        Me.ordina_data_a.TabIndex = 21
        '
        'ck_rilievo
        '
        Me.ck_rilievo.ForeColor = System.Drawing.Color.White
        Me.ck_rilievo.Location = New System.Drawing.Point(680, 6)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.Size = New System.Drawing.Size(190, 20)
        Me.ck_rilievo.TabIndex = 22
        Me.ck_rilievo.Values.Text = "Solo documenti in rilievo"
        '
        'PanelEx3
        '
        Me.PanelEx3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx3.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.PanelEx3.Controls.Add(Me.aggiungi)
        Me.PanelEx3.Controls.Add(Me.ButtonX2)
        Me.PanelEx3.Location = New System.Drawing.Point(0, 64)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(1000, 40)
        Me.PanelEx3.TabIndex = 23
        '
        'aggiungi
        '
        Me.aggiungi.BackColor = System.Drawing.SystemColors.Control
        Me.aggiungi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.aggiungi.Location = New System.Drawing.Point(8, 6)
        Me.aggiungi.Name = "aggiungi"
        Me.aggiungi.Size = New System.Drawing.Size(155, 28)
        Me.aggiungi.TabIndex = 24
        Me.aggiungi.Text = "Nuovo Documento"
        '
        'ButtonX2
        '
        Me.ButtonX2.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX2.Location = New System.Drawing.Point(169, 6)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(120, 28)
        Me.ButtonX2.TabIndex = 25
        Me.ButtonX2.Text = "Nuova Memo"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(0, 104)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1000, 2)
        Me.Panel1.TabIndex = 26
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 106)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1000, 464)
        Me.ListView1.TabIndex = 27
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'barra_superiore
        '
        Me.barra_superiore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barra_superiore.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.barra_superiore.Controls.Add(Me.txt_Doc)
        Me.barra_superiore.Controls.Add(Me.txt_memo)
        Me.barra_superiore.Controls.Add(Me.txt_titolo)
        Me.barra_superiore.Location = New System.Drawing.Point(0, 570)
        Me.barra_superiore.Name = "barra_superiore"
        Me.barra_superiore.Size = New System.Drawing.Size(1000, 30)
        Me.barra_superiore.TabIndex = 28
        '
        'txt_Doc
        '
        Me.txt_Doc.AutoSize = True
        Me.txt_Doc.BackColor = System.Drawing.Color.Transparent
        Me.txt_Doc.ForeColor = System.Drawing.Color.White
        Me.txt_Doc.Location = New System.Drawing.Point(8, 8)
        Me.txt_Doc.Name = "txt_Doc"
        Me.txt_Doc.Size = New System.Drawing.Size(140, 13)
        Me.txt_Doc.TabIndex = 29
        Me.txt_Doc.Text = "Documenti ( 00000 )"
        '
        'txt_memo
        '
        Me.txt_memo.AutoSize = True
        Me.txt_memo.BackColor = System.Drawing.Color.Transparent
        Me.txt_memo.ForeColor = System.Drawing.Color.White
        Me.txt_memo.Location = New System.Drawing.Point(158, 8)
        Me.txt_memo.Name = "txt_memo"
        Me.txt_memo.Size = New System.Drawing.Size(140, 13)
        Me.txt_memo.TabIndex = 30
        Me.txt_memo.Text = "Memo ( 00000 )"
        '
        'txt_titolo
        '
        Me.txt_titolo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_titolo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_titolo.Location = New System.Drawing.Point(318, 8)
        Me.txt_titolo.Name = "txt_titolo"
        Me.txt_titolo.ReadOnly = True
        Me.txt_titolo.Size = New System.Drawing.Size(674, 13)
        Me.txt_titolo.TabIndex = 31
        '
        'img
        '
        Me.img.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.img.Location = New System.Drawing.Point(450, 260)
        Me.img.Name = "img"
        Me.img.Size = New System.Drawing.Size(100, 100)
        Me.img.TabIndex = 32
        Me.img.TabStop = False
        Me.img.Visible = False
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBarX1.Location = New System.Drawing.Point(475, 285)
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.Size = New System.Drawing.Size(50, 50)
        Me.ProgressBarX1.TabIndex = 33
        Me.ProgressBarX1.Visible = False
        '
        'loadingtxt
        '
        Me.loadingtxt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.loadingtxt.AutoSize = True
        Me.loadingtxt.Location = New System.Drawing.Point(440, 365)
        Me.loadingtxt.Name = "loadingtxt"
        Me.loadingtxt.Size = New System.Drawing.Size(120, 13)
        Me.loadingtxt.TabIndex = 34
        Me.loadingtxt.Text = "Caricamento in corso..."
        Me.loadingtxt.Visible = False
        '
        'menu_documento
        '
        Me.menu_documento.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem, Me.ToolStripSeparator4, Me.ToolStripMenuItem16, Me.ToolStripSeparator6, Me.AggiungiAPreferitiToolStripMenuItem, Me.ToolStripSeparator45, Me.DividiUnDocumentoToolStripMenuItem, Me.ToolStripSeparator7, Me.InviaFilePerEmailToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem13, Me.ToolStripSeparator9, Me.CondividiConToolStripMenuItem, Me.ToolStripSeparator10, Me.EsportazioneFilesToolStripMenuItem, Me.ToolStripSeparator11, Me.ProtezionePdfToolStripMenuItem, Me.ToolStripSeparator12, Me.ToolStripMenuItem1})
        Me.menu_documento.Name = "menu_documento"
        Me.menu_documento.Size = New System.Drawing.Size(281, 278)
        '
        'VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem
        '
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Name = "VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem"
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Text = "Visualizza con l'applicazione predefinita di windows"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem16.Text = "Sposta di Categoria"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(277, 6)
        '
        'AggiungiAPreferitiToolStripMenuItem
        '
        Me.AggiungiAPreferitiToolStripMenuItem.Name = "AggiungiAPreferitiToolStripMenuItem"
        Me.AggiungiAPreferitiToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.AggiungiAPreferitiToolStripMenuItem.Text = "Aggiungi a Preferiti"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(277, 6)
        '
        'DividiUnDocumentoToolStripMenuItem
        '
        Me.DividiUnDocumentoToolStripMenuItem.Name = "DividiUnDocumentoToolStripMenuItem"
        Me.DividiUnDocumentoToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.DividiUnDocumentoToolStripMenuItem.Text = "Splitta in più pagine"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(277, 6)
        '
        'InviaFilePerEmailToolStripMenuItem
        '
        Me.InviaFilePerEmailToolStripMenuItem.Name = "InviaFilePerEmailToolStripMenuItem"
        Me.InviaFilePerEmailToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.InviaFilePerEmailToolStripMenuItem.Text = "Invia per email"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem13.Text = "Crea Scorciatoia su Desktop"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(277, 6)
        '
        'CondividiConToolStripMenuItem
        '
        Me.CondividiConToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.condividiconDropBoxToolStripMenuItem, Me.OneDriveToolStripMenuItem, Me.GoogleDriveToolStripMenuItem, Me.CloudPersonalizzatoToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.CondividiConToolStripMenuItem.Name = "CondividiConToolStripMenuItem"
        Me.CondividiConToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.CondividiConToolStripMenuItem.Text = "Condividi su Cloud"
        '
        'condividiconDropBoxToolStripMenuItem
        '
        Me.condividiconDropBoxToolStripMenuItem.Name = "condividiconDropBoxToolStripMenuItem"
        Me.condividiconDropBoxToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.condividiconDropBoxToolStripMenuItem.Text = "DropBox"
        '
        'OneDriveToolStripMenuItem
        '
        Me.OneDriveToolStripMenuItem.Name = "OneDriveToolStripMenuItem"
        Me.OneDriveToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.OneDriveToolStripMenuItem.Text = "OneDrive"
        '
        'GoogleDriveToolStripMenuItem
        '
        Me.GoogleDriveToolStripMenuItem.Name = "GoogleDriveToolStripMenuItem"
        Me.GoogleDriveToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.GoogleDriveToolStripMenuItem.Text = "Google Drive"
        '
        'CloudPersonalizzatoToolStripMenuItem
        '
        Me.CloudPersonalizzatoToolStripMenuItem.Name = "CloudPersonalizzatoToolStripMenuItem"
        Me.CloudPersonalizzatoToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.CloudPersonalizzatoToolStripMenuItem.Text = "Cloud Personalizzato"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem2.Text = "Cambia i Percorsi"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(277, 6)
        '
        'EsportazioneFilesToolStripMenuItem
        '
        Me.EsportazioneFilesToolStripMenuItem.Name = "EsportazioneFilesToolStripMenuItem"
        Me.EsportazioneFilesToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.EsportazioneFilesToolStripMenuItem.Text = "Esporta il Documento"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(277, 6)
        '
        'ProtezionePdfToolStripMenuItem
        '
        Me.ProtezionePdfToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.sproteggi_doc})
        Me.ProtezionePdfToolStripMenuItem.Name = "ProtezionePdfToolStripMenuItem"
        Me.ProtezionePdfToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ProtezionePdfToolStripMenuItem.Text = "Protezione il Documento"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem3.Text = "Inserisci Password"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem4.Text = "Modifica Password"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(220, 22)
        Me.ToolStripMenuItem5.Text = "Rimuovi Password"
        '
        'sproteggi_doc
        '
        Me.sproteggi_doc.Name = "sproteggi_doc"
        Me.sproteggi_doc.Size = New System.Drawing.Size(220, 22)
        Me.sproteggi_doc.Text = "Sproteggi il documento (Admin)"
        Me.sproteggi_doc.Visible = False
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem1.Text = "Elimina Documento"
        '
        'men_memo
        '
        Me.men_memo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripSeparator1, Me.ToolStripMenuItem6, Me.ToolStripSeparator2, Me.AggiungiAPreferitiToolStripMenuItem1, Me.ToolStripSeparator5, Me.ToolStripMenuItem11, Me.ToolStripSeparator13, Me.StampaToolStripMenuItem, Me.ToolStripSeparator18, Me.ToolStripMenuItem9})
        Me.men_memo.Name = "men_memo"
        Me.men_memo.Size = New System.Drawing.Size(281, 166)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem8.Text = "Invia per email"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem6.Text = "Sposta di Categoria"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(277, 6)
        '
        'AggiungiAPreferitiToolStripMenuItem1
        '
        Me.AggiungiAPreferitiToolStripMenuItem1.Name = "AggiungiAPreferitiToolStripMenuItem1"
        Me.AggiungiAPreferitiToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.AggiungiAPreferitiToolStripMenuItem1.Text = "Aggiungi a Preferiti"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem11.Text = "Esporta il Documento"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(277, 6)
        '
        'StampaToolStripMenuItem
        '
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.StampaToolStripMenuItem.Text = "Stampa"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(277, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(280, 22)
        Me.ToolStripMenuItem9.Text = "Elimina"
        '
        'men_listview
        '
        Me.men_listview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoDocumentoToolStripMenuItem1, Me.ToolStripSeparator3, Me.NuovaMemoToolStripMenuItem1})
        Me.men_listview.Name = "men_listview"
        Me.men_listview.Size = New System.Drawing.Size(281, 54)
        '
        'NuovoDocumentoToolStripMenuItem1
        '
        Me.NuovoDocumentoToolStripMenuItem1.Name = "NuovoDocumentoToolStripMenuItem1"
        Me.NuovoDocumentoToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.NuovoDocumentoToolStripMenuItem1.Text = "Nuovo Documento"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(277, 6)
        '
        'NuovaMemoToolStripMenuItem1
        '
        Me.NuovaMemoToolStripMenuItem1.Name = "NuovaMemoToolStripMenuItem1"
        Me.NuovaMemoToolStripMenuItem1.Size = New System.Drawing.Size(280, 22)
        Me.NuovaMemoToolStripMenuItem1.Text = "Nuova Memo"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Esporta il documento"
        '
        'visualizza_sottofascicoli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.img)
        Me.Controls.Add(Me.ProgressBarX1)
        Me.Controls.Add(Me.loadingtxt)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelEx3)
        Me.Controls.Add(Me.KryptonPanel8)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.barra_superiore)
        Me.KeyPreview = True
        Me.Name = "visualizza_sottofascicoli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sottofascicolo"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.KryptonPanel8.ResumeLayout(False)
        Me.KryptonPanel8.PerformLayout()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        Me.PanelEx3.ResumeLayout(False)
        Me.barra_superiore.ResumeLayout(False)
        Me.barra_superiore.PerformLayout()
        Me.menu_documento.ResumeLayout(False)
        Me.men_memo.ResumeLayout(False)
        Me.men_listview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
