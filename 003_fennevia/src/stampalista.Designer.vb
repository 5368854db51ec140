Partial Class stampalista
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'Modifiable using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Documenti", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Allegati", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stampalista))
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.KryptonRibbonGroupLabel3 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel()
        Me.KryptonRibbonTab1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonTab()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.totale_item = New System.Windows.Forms.Label()
        Me.KryptonPanel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ck_promemoria = New System.Windows.Forms.CheckBox()
        Me.KryptonPanel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.pannello_gestione_scanner = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ck_rilievo = New System.Windows.Forms.CheckBox()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ck_vis_allegati = New System.Windows.Forms.CheckBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.bt_cerca = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.attiva_sottofascicoli = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.attiva_fascicoli = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.attiva_sottocarpetta = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.combo_categorie = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.combo_sottocarpetta = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_fascicoli = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.combo_sottofascicoli = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator5 = New Guna.UI.WinForms.GunaSeparator()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.bt_ferma_ricerca = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.imgicona = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.print = New System.Windows.Forms.Button()
        Me.send = New System.Windows.Forms.Button()
        Me.save = New System.Windows.Forms.Button()
        Me.vis = New System.Windows.Forms.Button()
        Me.KryptonRibbonGroup1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup()
        Me.KryptonRibbonGroupLines1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines()
        Me.KryptonRibbonGroupLabel1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel()
        Me.ComboBox1 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupComboBox()
        Me.KryptonRibbonGroup2 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup()
        Me.KryptonRibbonGroupLines2 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines()
        Me.KryptonRibbonGroupLabel2 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel()
        Me.ordinaper = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupComboBox()
        Me.KryptonRibbonGroupLines3 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLines()
        Me.KryptonRibbonGroupLabel4 = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupLabel()
        Me.ordinedivisualizzazione = New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupComboBox()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel6.SuspendLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel7.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.sopra1.SuspendLayout()
        CType(Me.pannello_gestione_scanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pannello_gestione_scanner.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.combo_categorie, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_fascicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_sottofascicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonRibbonTab1.Groups
        '
        Me.KryptonRibbonTab1.Groups.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroup() {Me.KryptonRibbonGroup1, Me.KryptonRibbonGroup2})
        Me.KryptonRibbonTab1.Text = "Generale"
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
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12})
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        ListViewGroup1.Header = "Documenti"
        ListViewGroup1.Name = "Documenti"
        ListViewGroup2.Header = "Allegati"
        ListViewGroup2.Name = "Allegati"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(10, 109)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1031, 467)
        Me.ListView1.TabIndex = 172
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "N°"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Titolo del file  (Click per ordinare)"
        Me.ColumnHeader2.Width = 300
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Carpetta principale"
        Me.ColumnHeader3.Width = 230
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "SottoCarpetta"
        Me.ColumnHeader4.Width = 230
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Fascicolo"
        Me.ColumnHeader5.Width = 230
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Sotto Fascicolo"
        Me.ColumnHeader6.Width = 230
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Data Documento"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 112
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "   Nome documento"
        Me.ColumnHeader8.Width = 0
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "   flagmemo"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Data Inserimento"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader10.Width = 152
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Protocollo"
        Me.ColumnHeader11.Width = 70
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "idcarpetta"
        Me.ColumnHeader12.Width = 0
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(3, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 295
        Me.Label1.Text = "Totale"
        '
        'totale_item
        '
        Me.totale_item.AutoSize = True
        Me.totale_item.BackColor = System.Drawing.Color.Transparent
        Me.totale_item.ForeColor = System.Drawing.Color.Yellow
        Me.totale_item.Location = New System.Drawing.Point(40, 4)
        Me.totale_item.Name = "totale_item"
        Me.totale_item.Size = New System.Drawing.Size(55, 13)
        Me.totale_item.TabIndex = 296
        Me.totale_item.Text = "00000000"
        '
        'KryptonPanel6
        '
        Me.KryptonPanel6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel6.Controls.Add(Me.Label1)
        Me.KryptonPanel6.Controls.Add(Me.totale_item)
        Me.KryptonPanel6.Location = New System.Drawing.Point(782, 124)
        Me.KryptonPanel6.Name = "KryptonPanel6"
        Me.KryptonPanel6.Size = New System.Drawing.Size(237, 21)
        Me.KryptonPanel6.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel6.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel6.TabIndex = 297
        '
        'Timer2
        '
        Me.Timer2.Interval = 20
        '
        'ck_promemoria
        '
        Me.ck_promemoria.AutoSize = True
        Me.ck_promemoria.BackColor = System.Drawing.Color.Transparent
        Me.ck_promemoria.ForeColor = System.Drawing.Color.Black
        Me.ck_promemoria.Location = New System.Drawing.Point(12, 8)
        Me.ck_promemoria.Name = "ck_promemoria"
        Me.ck_promemoria.Size = New System.Drawing.Size(231, 17)
        Me.ck_promemoria.TabIndex = 1056
        Me.ck_promemoria.Text = "Visualizza solo quelli con promemoria attivo."
        Me.ck_promemoria.UseVisualStyleBackColor = False
        '
        'KryptonPanel7
        '
        Me.KryptonPanel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel7.Controls.Add(Me.ck_promemoria)
        Me.KryptonPanel7.Location = New System.Drawing.Point(510, 165)
        Me.KryptonPanel7.Name = "KryptonPanel7"
        Me.KryptonPanel7.Size = New System.Drawing.Size(254, 33)
        Me.KryptonPanel7.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.KryptonPanel7.StateCommon.Color2 = System.Drawing.Color.Silver
        Me.KryptonPanel7.TabIndex = 1057
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(331, 16)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(250, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "LISTA DEI DOCUMENTI PRESENTI"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.Controls.Add(Me.SidePanel_button)
        Me.PanelEx1.Controls.Add(Me.print)
        Me.PanelEx1.Controls.Add(Me.send)
        Me.PanelEx1.Controls.Add(Me.save)
        Me.PanelEx1.Controls.Add(Me.vis)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(10, 55)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(742, 48)
        '
        '
        '
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 8
        Me.PanelEx1.TabIndex = 1120
        Me.PanelEx1.Text = "11"
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.SidePanel_button.Location = New System.Drawing.Point(3, 2)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 44)
        Me.SidePanel_button.TabIndex = 2186
        Me.SidePanel_button.Visible = False
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Controls.Add(Me.imgicona)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(1049, 49)
        Me.sopra1.TabIndex = 1124
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'pannello_gestione_scanner
        '
        Me.pannello_gestione_scanner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonPanel2)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonPanel1)
        Me.pannello_gestione_scanner.Controls.Add(Me.bt_ferma_ricerca)
        Me.pannello_gestione_scanner.Controls.Add(Me.Panel5)
        Me.pannello_gestione_scanner.Controls.Add(Me.bt_cerca)
        Me.pannello_gestione_scanner.Controls.Add(Me.TextBox3)
        Me.pannello_gestione_scanner.Controls.Add(Me.TextBox2)
        Me.pannello_gestione_scanner.Controls.Add(Me.TextBox1)
        Me.pannello_gestione_scanner.Controls.Add(Me.attiva_sottofascicoli)
        Me.pannello_gestione_scanner.Controls.Add(Me.attiva_fascicoli)
        Me.pannello_gestione_scanner.Controls.Add(Me.attiva_sottocarpetta)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonPanel7)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonPanel6)
        Me.pannello_gestione_scanner.Controls.Add(Me.combo_categorie)
        Me.pannello_gestione_scanner.Controls.Add(Me.combo_sottocarpetta)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonLabel6)
        Me.pannello_gestione_scanner.Controls.Add(Me.combo_fascicoli)
        Me.pannello_gestione_scanner.Controls.Add(Me.GunaSeparator2)
        Me.pannello_gestione_scanner.Controls.Add(Me.combo_sottofascicoli)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonLabel3)
        Me.pannello_gestione_scanner.Controls.Add(Me.GunaSeparator5)
        Me.pannello_gestione_scanner.Controls.Add(Me.GunaSeparator3)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonLabel10)
        Me.pannello_gestione_scanner.Controls.Add(Me.KryptonLabel7)
        Me.pannello_gestione_scanner.Controls.Add(Me.GunaSeparator4)
        Me.pannello_gestione_scanner.Location = New System.Drawing.Point(10, 582)
        Me.pannello_gestione_scanner.Name = "pannello_gestione_scanner"
        Me.pannello_gestione_scanner.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.GridBackgrid
        Me.pannello_gestione_scanner.Size = New System.Drawing.Size(1031, 207)
        Me.pannello_gestione_scanner.StateCommon.Color1 = System.Drawing.Color.WhiteSmoke
        Me.pannello_gestione_scanner.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pannello_gestione_scanner.StateNormal.Color1 = System.Drawing.Color.WhiteSmoke
        Me.pannello_gestione_scanner.TabIndex = 2303
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel2.Controls.Add(Me.ck_rilievo)
        Me.KryptonPanel2.Location = New System.Drawing.Point(510, 126)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(254, 33)
        Me.KryptonPanel2.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.KryptonPanel2.StateCommon.Color2 = System.Drawing.Color.Silver
        Me.KryptonPanel2.TabIndex = 2321
        '
        'ck_rilievo
        '
        Me.ck_rilievo.AutoSize = True
        Me.ck_rilievo.BackColor = System.Drawing.Color.Transparent
        Me.ck_rilievo.ForeColor = System.Drawing.Color.Black
        Me.ck_rilievo.Location = New System.Drawing.Point(12, 8)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.Size = New System.Drawing.Size(194, 17)
        Me.ck_rilievo.TabIndex = 1056
        Me.ck_rilievo.Text = "Visualizza solo quelli messi in rilievo."
        Me.ck_rilievo.UseVisualStyleBackColor = False
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel1.Controls.Add(Me.ck_vis_allegati)
        Me.KryptonPanel1.Location = New System.Drawing.Point(510, 85)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(254, 33)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.Silver
        Me.KryptonPanel1.TabIndex = 2320
        '
        'ck_vis_allegati
        '
        Me.ck_vis_allegati.AutoSize = True
        Me.ck_vis_allegati.BackColor = System.Drawing.Color.Transparent
        Me.ck_vis_allegati.ForeColor = System.Drawing.Color.Black
        Me.ck_vis_allegati.Location = New System.Drawing.Point(12, 8)
        Me.ck_vis_allegati.Name = "ck_vis_allegati"
        Me.ck_vis_allegati.Size = New System.Drawing.Size(227, 17)
        Me.ck_vis_allegati.TabIndex = 1056
        Me.ck_vis_allegati.Text = "Considera anche gli allegati dei documenti."
        Me.ck_vis_allegati.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(782, 159)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(237, 5)
        Me.Panel5.TabIndex = 2312
        '
        'bt_cerca
        '
        Me.bt_cerca.Active = True
        Me.bt_cerca.Activecolor = System.Drawing.Color.White
        Me.bt_cerca.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_cerca.BackColor = System.Drawing.Color.White
        Me.bt_cerca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_cerca.BorderRadius = 0
        Me.bt_cerca.ButtonText = "&Carica la lista"
        Me.bt_cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cerca.DisabledColor = System.Drawing.Color.Gray
        Me.bt_cerca.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_cerca.Iconimage = Nothing
        Me.bt_cerca.Iconimage_right = Nothing
        Me.bt_cerca.Iconimage_right_Selected = Nothing
        Me.bt_cerca.Iconimage_Selected = Nothing
        Me.bt_cerca.IconMarginLeft = 0
        Me.bt_cerca.IconMarginRight = 0
        Me.bt_cerca.IconRightVisible = True
        Me.bt_cerca.IconRightZoom = 0.0R
        Me.bt_cerca.IconVisible = True
        Me.bt_cerca.IconZoom = 90.0R
        Me.bt_cerca.IsTab = False
        Me.bt_cerca.Location = New System.Drawing.Point(782, 168)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Normalcolor = System.Drawing.Color.White
        Me.bt_cerca.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_cerca.OnHoverTextColor = System.Drawing.Color.Black
        Me.bt_cerca.selected = True
        Me.bt_cerca.Size = New System.Drawing.Size(238, 32)
        Me.bt_cerca.TabIndex = 2311
        Me.bt_cerca.Text = "&Carica la lista"
        Me.bt_cerca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_cerca.Textcolor = System.Drawing.Color.Black
        Me.bt_cerca.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Enabled = False
        Me.TextBox3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox3.Location = New System.Drawing.Point(310, 167)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(59, 16)
        Me.TextBox3.TabIndex = 2310
        Me.TextBox3.Text = "Visualizza"
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox2.Location = New System.Drawing.Point(310, 114)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(59, 16)
        Me.TextBox2.TabIndex = 2309
        Me.TextBox2.Text = "Visualizza"
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(310, 65)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(59, 16)
        Me.TextBox1.TabIndex = 2308
        Me.TextBox1.Text = "Visualizza"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'attiva_sottofascicoli
        '
        '
        '
        '
        Me.attiva_sottofascicoli.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_sottofascicoli.Location = New System.Drawing.Point(310, 186)
        Me.attiva_sottofascicoli.Name = "attiva_sottofascicoli"
        Me.attiva_sottofascicoli.Size = New System.Drawing.Size(66, 13)
        Me.attiva_sottofascicoli.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.attiva_sottofascicoli.TabIndex = 2307
        '
        'attiva_fascicoli
        '
        '
        '
        '
        Me.attiva_fascicoli.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_fascicoli.Location = New System.Drawing.Point(310, 134)
        Me.attiva_fascicoli.Name = "attiva_fascicoli"
        Me.attiva_fascicoli.Size = New System.Drawing.Size(66, 13)
        Me.attiva_fascicoli.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.attiva_fascicoli.TabIndex = 2306
        '
        'attiva_sottocarpetta
        '
        '
        '
        '
        Me.attiva_sottocarpetta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.attiva_sottocarpetta.Location = New System.Drawing.Point(310, 85)
        Me.attiva_sottocarpetta.Name = "attiva_sottocarpetta"
        Me.attiva_sottocarpetta.Size = New System.Drawing.Size(66, 13)
        Me.attiva_sottocarpetta.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.attiva_sottocarpetta.TabIndex = 2305
        '
        'combo_categorie
        '
        Me.combo_categorie.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_categorie.DropDownWidth = 121
        Me.combo_categorie.Location = New System.Drawing.Point(10, 28)
        Me.combo_categorie.Name = "combo_categorie"
        Me.combo_categorie.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_categorie.Size = New System.Drawing.Size(282, 23)
        Me.combo_categorie.Sorted = True
        Me.combo_categorie.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_categorie.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_categorie.TabIndex = 2289
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.DropDownWidth = 246
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(10, 75)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(282, 23)
        Me.combo_sottocarpetta.Sorted = True
        Me.combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_sottocarpetta.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottocarpetta.StateDisabled.ComboBox.Content.Color1 = System.Drawing.Color.Black
        Me.combo_sottocarpetta.TabIndex = 2293
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(9, 4)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(58, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2291
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Carpetta :"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_fascicoli.DropDownWidth = 189
        Me.combo_fascicoli.Location = New System.Drawing.Point(10, 124)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_fascicoli.Size = New System.Drawing.Size(282, 23)
        Me.combo_fascicoli.Sorted = True
        Me.combo_fascicoli.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.SteelBlue
        Me.combo_fascicoli.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_fascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_fascicoli.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_fascicoli.StateDisabled.ComboBox.Content.Color1 = System.Drawing.Color.Black
        Me.combo_fascicoli.TabIndex = 2294
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(13, 18)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(218, 10)
        Me.GunaSeparator2.TabIndex = 2292
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottofascicoli.DropDownWidth = 189
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(10, 176)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(282, 23)
        Me.combo_sottofascicoli.Sorted = True
        Me.combo_sottofascicoli.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.SteelBlue
        Me.combo_sottofascicoli.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottofascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_sottofascicoli.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottofascicoli.StateDisabled.ComboBox.Content.Color1 = System.Drawing.Color.Black
        Me.combo_sottofascicoli.TabIndex = 2295
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(10, 52)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(84, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 2296
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Sottocarpetta :"
        '
        'GunaSeparator5
        '
        Me.GunaSeparator5.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator5.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator5.Location = New System.Drawing.Point(14, 167)
        Me.GunaSeparator5.Name = "GunaSeparator5"
        Me.GunaSeparator5.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator5.TabIndex = 2301
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(14, 66)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 2297
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(10, 152)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(82, 19)
        Me.KryptonLabel10.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel10.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel10.TabIndex = 2300
        Me.KryptonLabel10.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel10.Values.Text = "Sottofascicoli :"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(10, 100)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(57, 19)
        Me.KryptonLabel7.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel7.TabIndex = 2298
        Me.KryptonLabel7.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel7.Values.Text = "Fascicoli :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(14, 114)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 2299
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel9.Location = New System.Drawing.Point(1, 795)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1047, 24)
        Me.Panel9.TabIndex = 2323
        '
        'BunifuFormDock1
        '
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
        'bt_ferma_ricerca
        '
        Me.bt_ferma_ricerca.Active = True
        Me.bt_ferma_ricerca.Activecolor = System.Drawing.Color.White
        Me.bt_ferma_ricerca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_ferma_ricerca.BackColor = System.Drawing.Color.White
        Me.bt_ferma_ricerca.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ferma_ricerca.BorderRadius = 0
        Me.bt_ferma_ricerca.ButtonText = "&Ferma il processo"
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
        Me.bt_ferma_ricerca.Location = New System.Drawing.Point(782, 11)
        Me.bt_ferma_ricerca.Name = "bt_ferma_ricerca"
        Me.bt_ferma_ricerca.Normalcolor = System.Drawing.Color.White
        Me.bt_ferma_ricerca.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ferma_ricerca.OnHoverTextColor = System.Drawing.Color.Black
        Me.bt_ferma_ricerca.selected = True
        Me.bt_ferma_ricerca.Size = New System.Drawing.Size(238, 52)
        Me.bt_ferma_ricerca.TabIndex = 2319
        Me.bt_ferma_ricerca.Text = "&Ferma il processo"
        Me.bt_ferma_ricerca.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ferma_ricerca.Textcolor = System.Drawing.Color.Black
        Me.bt_ferma_ricerca.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_ferma_ricerca.Visible = False
        '
        'imgicona
        '
        Me.imgicona.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgicona.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.imgicona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.imgicona.Image = CType(resources.GetObject("imgicona.Image"), System.Drawing.Image)
        Me.imgicona.Location = New System.Drawing.Point(869, -91)
        Me.imgicona.Name = "imgicona"
        Me.imgicona.Size = New System.Drawing.Size(163, 161)
        Me.imgicona.TabIndex = 39
        '
        'print
        '
        Me.print.BackColor = System.Drawing.Color.White
        Me.print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.print.FlatAppearance.BorderSize = 0
        Me.print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.print.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.print.ForeColor = System.Drawing.Color.Black
        Me.print.Image = CType(resources.GetObject("print.Image"), System.Drawing.Image)
        Me.print.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.print.Location = New System.Drawing.Point(464, 3)
        Me.print.Name = "print"
        Me.print.Size = New System.Drawing.Size(163, 44)
        Me.print.TabIndex = 2185
        Me.print.Text = "&Stampa immediata"
        Me.print.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.print.UseVisualStyleBackColor = False
        '
        'send
        '
        Me.send.BackColor = System.Drawing.Color.White
        Me.send.Cursor = System.Windows.Forms.Cursors.Hand
        Me.send.FlatAppearance.BorderSize = 0
        Me.send.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.send.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.send.ForeColor = System.Drawing.Color.Black
        Me.send.Image = CType(resources.GetObject("send.Image"), System.Drawing.Image)
        Me.send.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.send.Location = New System.Drawing.Point(309, 2)
        Me.send.Name = "send"
        Me.send.Size = New System.Drawing.Size(163, 44)
        Me.send.TabIndex = 2184
        Me.send.Text = "&Invia per E-mail"
        Me.send.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.send.UseVisualStyleBackColor = False
        '
        'save
        '
        Me.save.BackColor = System.Drawing.Color.White
        Me.save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.save.FlatAppearance.BorderSize = 0
        Me.save.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.save.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.save.ForeColor = System.Drawing.Color.Black
        Me.save.Image = CType(resources.GetObject("save.Image"), System.Drawing.Image)
        Me.save.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.save.Location = New System.Drawing.Point(160, 2)
        Me.save.Name = "save"
        Me.save.Size = New System.Drawing.Size(163, 44)
        Me.save.TabIndex = 2182
        Me.save.Text = "S&alva lista in PDF"
        Me.save.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.save.UseVisualStyleBackColor = False
        '
        'vis
        '
        Me.vis.BackColor = System.Drawing.Color.White
        Me.vis.Cursor = System.Windows.Forms.Cursors.Hand
        Me.vis.FlatAppearance.BorderSize = 0
        Me.vis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.vis.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.vis.ForeColor = System.Drawing.Color.Black
        Me.vis.Image = CType(resources.GetObject("vis.Image"), System.Drawing.Image)
        Me.vis.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.vis.Location = New System.Drawing.Point(12, 3)
        Me.vis.Name = "vis"
        Me.vis.Size = New System.Drawing.Size(163, 44)
        Me.vis.TabIndex = 2180
        Me.vis.Text = "&Anteprima in PDF"
        Me.vis.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.vis.UseVisualStyleBackColor = False
        '
        'KryptonRibbonGroup1.Items
        '
        Me.KryptonRibbonGroup1.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupContainer() {Me.KryptonRibbonGroupLines1})
        Me.KryptonRibbonGroup1.TextLine1 = "Seleziona Carpetta"
        '
        'KryptonRibbonGroupLines1.Items
        '
        Me.KryptonRibbonGroupLines1.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.KryptonRibbonGroupLabel1, Me.ComboBox1})
        Me.KryptonRibbonGroupLines1.MinimumSize = ComponentFactory.Krypton.Ribbon.GroupItemSize.Large
        '
        'KryptonRibbonGroupLabel1
        '
        Me.KryptonRibbonGroupLabel1.TextLine1 = "Cambia l ordine della stampa"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 200
        Me.ComboBox1.FormattingEnabled = False
        Me.ComboBox1.ItemHeight = 15
        Me.ComboBox1.MinimumSize = New System.Drawing.Size(200, 0)
        Me.ComboBox1.Text = ""
        '
        'KryptonRibbonGroup2.Items
        '
        Me.KryptonRibbonGroup2.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupContainer() {Me.KryptonRibbonGroupLines2, Me.KryptonRibbonGroupLines3})
        Me.KryptonRibbonGroup2.TextLine1 = "Ordina"
        '
        'KryptonRibbonGroupLines2.Items
        '
        Me.KryptonRibbonGroupLines2.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.KryptonRibbonGroupLabel2, Me.ordinaper})
        '
        'KryptonRibbonGroupLabel2
        '
        Me.KryptonRibbonGroupLabel2.TextLine1 = "Opzioni aggiuntive"
        '
        'ordinaper
        '
        Me.ordinaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinaper.DropDownWidth = 130
        Me.ordinaper.FormattingEnabled = False
        Me.ordinaper.ItemHeight = 15
        Me.ordinaper.MinimumSize = New System.Drawing.Size(130, 0)
        Me.ordinaper.Text = ""
        '
        'KryptonRibbonGroupLines3.Items
        '
        Me.KryptonRibbonGroupLines3.Items.AddRange(New ComponentFactory.Krypton.Ribbon.KryptonRibbonGroupItem() {Me.KryptonRibbonGroupLabel4, Me.ordinedivisualizzazione})
        '
        'KryptonRibbonGroupLabel4
        '
        Me.KryptonRibbonGroupLabel4.TextLine1 = "    "
        '
        'ordinedivisualizzazione
        '
        Me.ordinedivisualizzazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinedivisualizzazione.DropDownWidth = 121
        Me.ordinedivisualizzazione.FormattingEnabled = False
        Me.ordinedivisualizzazione.ItemHeight = 15
        Me.ordinedivisualizzazione.Text = ""
        '
        'stampalista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1049, 820)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.pannello_gestione_scanner)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "stampalista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lista dei documenti presenti"
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel6.ResumeLayout(False)
        Me.KryptonPanel6.PerformLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel7.ResumeLayout(False)
        Me.KryptonPanel7.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.pannello_gestione_scanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pannello_gestione_scanner.ResumeLayout(False)
        Me.pannello_gestione_scanner.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.combo_categorie, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_fascicoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_sottofascicoli, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
