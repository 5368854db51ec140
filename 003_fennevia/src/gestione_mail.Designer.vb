Imports System.IO
Imports Microsoft.Win32
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Web.HttpUtility
Imports System.Math
Imports BunifuAnimatorNS
Imports Microsoft.Office
Imports MetodiCondivisi


Partial Class gestione_mail
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form. 
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperTabColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_mail))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties5 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties6 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties7 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties8 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties9 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties10 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties11 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties12 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim SuperTabItemColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabItemColorTable = New DevComponents.DotNetBar.Rendering.SuperTabItemColorTable()
        Dim SuperTabColorStates1 As DevComponents.DotNetBar.Rendering.SuperTabColorStates = New DevComponents.DotNetBar.Rendering.SuperTabColorStates()
        Dim SuperTabItemStateColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabItemStateColorTable = New DevComponents.DotNetBar.Rendering.SuperTabItemStateColorTable()
        Dim SuperTabItemStateColorTable2 As DevComponents.DotNetBar.Rendering.SuperTabItemStateColorTable = New DevComponents.DotNetBar.Rendering.SuperTabItemStateColorTable()
        Dim StateProperties13 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties14 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties15 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties16 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Admin = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabella = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnRight = New System.Windows.Forms.PictureBox()
        Me.btnCenter = New System.Windows.Forms.PictureBox()
        Me.btnLeft = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bt_svuota = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_oggetto = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.ButtonX1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.destinatario = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mittente = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.invio_bt = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lista_allegati = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.testo = New System.Windows.Forms.RichTextBox()
        Me.SuperTabItem5 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonPanel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.bt_reset = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.combo_anno = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.bt_cerca = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.testodaricercare = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.categoria = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EliminaIlDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.men_allegati = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TogliAllegatoDallaMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.tabella, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabella.SuspendLayout()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.btnRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel4.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel7.SuspendLayout()
        CType(Me.bt_reset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_anno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.categoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.sopra1.SuspendLayout()
        Me.men_allegati.SuspendLayout()
        Me.SuspendLayout()
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "Comandi principali"
        '
        'Admin
        '
        Me.Admin.GlobalItem = False
        Me.Admin.Name = "Admin"
        Me.Admin.Text = "Admin"
        Me.Admin.Visible = False
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "Richiedi licenza aggiuntiva"
        Me.SuperTabItem4.Visible = False
        '
        'tabella
        '
        Me.tabella.BackColor = System.Drawing.Color.LightGray
        '
        '
        '
        Me.tabella.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tabella.ControlBox.MenuBox.Name = ""
        Me.tabella.ControlBox.Name = ""
        Me.tabella.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tabella.ControlBox.MenuBox, Me.tabella.ControlBox.CloseBox})
        Me.tabella.Controls.Add(Me.SuperTabControlPanel3)
        Me.tabella.Controls.Add(Me.SuperTabControlPanel4)
        Me.tabella.ForeColor = System.Drawing.Color.Black
        Me.tabella.Location = New System.Drawing.Point(5, 72)
        Me.tabella.Name = "tabella"
        Me.tabella.ReorderTabsEnabled = True
        Me.tabella.SelectedTabFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabella.SelectedTabIndex = 1
        Me.tabella.Size = New System.Drawing.Size(824, 668)
        Me.tabella.TabFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabella.TabIndex = 326
        Me.tabella.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem5, Me.SuperTabItem8})
        SuperTabLinearGradientColorTable1.AdaptiveGradient = New System.Nullable(Of Boolean)(False)
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color(-1) {}
        SuperTabColorTable1.Background = SuperTabLinearGradientColorTable1
        Me.tabella.TabStripColor = SuperTabColorTable1
        Me.tabella.TabStyle = CType(4, DevComponents.DotNetBar.eSuperTabStyle)
        Me.tabella.Text = "Admin"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.KryptonHeaderGroup2)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(824, 642)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem5
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.GroupBackStyle = CType(24, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonHeaderGroup2.GroupBorderStyle = CType(66, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup2.HeaderStyleSecondary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Form
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(7, 16)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        Me.KryptonHeaderGroup2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Panel6)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Panel5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Button2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Panel3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Button1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Panel4)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.bt_svuota)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Label3)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Label2)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.txt_oggetto)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.SidePanel_button)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.ButtonX1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Label1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.destinatario)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Label5)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.mittente)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.invio_bt)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Panel1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.lista_allegati)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.testo)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(808, 618)
        Me.KryptonHeaderGroup2.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.KryptonHeaderGroup2.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.KryptonHeaderGroup2.TabIndex = 339
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Modulo invio email"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup2.ValuesPrimary.Image"), System.Drawing.Image)
        Me.KryptonHeaderGroup2.ValuesSecondary.Heading = " "
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.btnRight)
        Me.Panel6.Controls.Add(Me.btnCenter)
        Me.Panel6.Controls.Add(Me.btnLeft)
        Me.Panel6.Location = New System.Drawing.Point(29, 380)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(549, 24)
        Me.Panel6.TabIndex = 10975
        Me.Panel6.Visible = False
        '
        'btnRight
        '
        Me.btnRight.Image = CType(resources.GetObject("btnRight.Image"), System.Drawing.Image)
        Me.btnRight.Location = New System.Drawing.Point(59, 2)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(21, 21)
        Me.btnRight.TabIndex = 2
        Me.btnRight.TabStop = False
        '
        'btnCenter
        '
        Me.btnCenter.Image = CType(resources.GetObject("btnCenter.Image"), System.Drawing.Image)
        Me.btnCenter.Location = New System.Drawing.Point(30, 1)
        Me.btnCenter.Name = "btnCenter"
        Me.btnCenter.Size = New System.Drawing.Size(21, 21)
        Me.btnCenter.TabIndex = 1
        Me.btnCenter.TabStop = False
        '
        'btnLeft
        '
        Me.btnLeft.Image = CType(resources.GetObject("btnLeft.Image"), System.Drawing.Image)
        Me.btnLeft.Location = New System.Drawing.Point(3, 1)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(21, 21)
        Me.btnLeft.TabIndex = 0
        Me.btnLeft.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Location = New System.Drawing.Point(158, 335)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(5, 28)
        Me.Panel5.TabIndex = 2301
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button2.Location = New System.Drawing.Point(166, 336)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(140, 28)
        Me.Button2.TabIndex = 2300
        Me.Button2.Text = "&Aggiungi testo da Note"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(421, 336)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(5, 28)
        Me.Panel3.TabIndex = 2299
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(429, 336)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(130, 28)
        Me.Button1.TabIndex = 2298
        Me.Button1.Text = "&Ricarica lista allegati"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.Location = New System.Drawing.Point(576, 336)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(5, 28)
        Me.Panel4.TabIndex = 2297
        '
        'bt_svuota
        '
        Me.bt_svuota.BackColor = System.Drawing.Color.White
        Me.bt_svuota.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_svuota.FlatAppearance.BorderSize = 0
        Me.bt_svuota.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_svuota.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.bt_svuota.ForeColor = System.Drawing.Color.Black
        Me.bt_svuota.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_svuota.Location = New System.Drawing.Point(583, 336)
        Me.bt_svuota.Name = "bt_svuota"
        Me.bt_svuota.Size = New System.Drawing.Size(124, 28)
        Me.bt_svuota.TabIndex = 2296
        Me.bt_svuota.Text = "&Svuota lista allegati"
        Me.bt_svuota.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_svuota.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.bt_svuota.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(151, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 17)
        Me.Label3.TabIndex = 2283
        Me.Label3.Text = "Oggetto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(154, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 17)
        Me.Label2.TabIndex = 2282
        Me.Label2.Text = "Allegati"
        '
        'txt_oggetto
        '
        Me.txt_oggetto.AcceptsReturn = False
        Me.txt_oggetto.AcceptsTab = False
        Me.txt_oggetto.AnimationSpeed = 200
        Me.txt_oggetto.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txt_oggetto.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txt_oggetto.AutoSizeHeight = True
        Me.txt_oggetto.BackColor = System.Drawing.Color.White
        Me.txt_oggetto.BackgroundImage = CType(resources.GetObject("txt_oggetto.BackgroundImage"), System.Drawing.Image)
        Me.txt_oggetto.BorderColorActive = System.Drawing.Color.Silver
        Me.txt_oggetto.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.txt_oggetto.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_oggetto.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_oggetto.BorderRadius = 5
        Me.txt_oggetto.BorderThickness = 1
        Me.txt_oggetto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txt_oggetto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_oggetto.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.txt_oggetto.DefaultText = ""
        Me.txt_oggetto.FillColor = System.Drawing.Color.White
        Me.txt_oggetto.HideSelection = True
        Me.txt_oggetto.IconLeft = CType(resources.GetObject("txt_oggetto.IconLeft"), System.Drawing.Image)
        Me.txt_oggetto.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_oggetto.IconPadding = 6
        Me.txt_oggetto.IconRight = Nothing
        Me.txt_oggetto.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_oggetto.Lines = New String(-1) {}
        Me.txt_oggetto.Location = New System.Drawing.Point(154, 145)
        Me.txt_oggetto.MaxLength = 32767
        Me.txt_oggetto.MinimumSize = New System.Drawing.Size(100, 15)
        Me.txt_oggetto.Modified = False
        Me.txt_oggetto.Multiline = False
        Me.txt_oggetto.Name = "txt_oggetto"
        StateProperties1.BorderColor = System.Drawing.Color.Silver
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_oggetto.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.Empty
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_oggetto.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_oggetto.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_oggetto.OnIdleState = StateProperties4
        Me.txt_oggetto.Padding = New System.Windows.Forms.Padding(3)
        Me.txt_oggetto.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_oggetto.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_oggetto.PlaceholderText = "Inserisci l'oggetto della mail."
        Me.txt_oggetto.ReadOnly = False
        Me.txt_oggetto.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txt_oggetto.SelectedText = ""
        Me.txt_oggetto.SelectionLength = 0
        Me.txt_oggetto.SelectionStart = 0
        Me.txt_oggetto.ShortcutsEnabled = True
        Me.txt_oggetto.Size = New System.Drawing.Size(551, 26)
        Me.txt_oggetto.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.txt_oggetto.TabIndex = 2281
        Me.txt_oggetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txt_oggetto.TextMarginBottom = 0
        Me.txt_oggetto.TextMarginLeft = 6
        Me.txt_oggetto.TextMarginTop = 0
        Me.txt_oggetto.TextPlaceholder = "Inserisci l'oggetto della mail."
        Me.txt_oggetto.UseSystemPasswordChar = False
        Me.txt_oggetto.WordWrap = True
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.Silver
        Me.SidePanel_button.Location = New System.Drawing.Point(713, 92)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 28)
        Me.SidePanel_button.TabIndex = 2280
        '
        'ButtonX1
        '
        Me.ButtonX1.BackColor = System.Drawing.Color.White
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.FlatAppearance.BorderSize = 0
        Me.ButtonX1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonX1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.ButtonX1.ForeColor = System.Drawing.Color.Black
        Me.ButtonX1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonX1.Location = New System.Drawing.Point(720, 92)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(59, 28)
        Me.ButtonX1.TabIndex = 2279
        Me.ButtonX1.Text = "&Rubrica"
        Me.ButtonX1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonX1.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(151, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 2278
        Me.Label1.Text = "Destinatario"
        '
        'destinatario
        '
        Me.destinatario.AcceptsReturn = False
        Me.destinatario.AcceptsTab = False
        Me.destinatario.AnimationSpeed = 200
        Me.destinatario.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.destinatario.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.destinatario.AutoSizeHeight = True
        Me.destinatario.BackColor = System.Drawing.Color.White
        Me.destinatario.BackgroundImage = CType(resources.GetObject("destinatario.BackgroundImage"), System.Drawing.Image)
        Me.destinatario.BorderColorActive = System.Drawing.Color.Silver
        Me.destinatario.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.destinatario.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.destinatario.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.destinatario.BorderRadius = 5
        Me.destinatario.BorderThickness = 1
        Me.destinatario.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.destinatario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.destinatario.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.destinatario.DefaultText = ""
        Me.destinatario.FillColor = System.Drawing.Color.White
        Me.destinatario.HideSelection = True
        Me.destinatario.IconLeft = CType(resources.GetObject("destinatario.IconLeft"), System.Drawing.Image)
        Me.destinatario.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.destinatario.IconPadding = 6
        Me.destinatario.IconRight = Nothing
        Me.destinatario.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.destinatario.Lines = New String(-1) {}
        Me.destinatario.Location = New System.Drawing.Point(152, 93)
        Me.destinatario.MaxLength = 32767
        Me.destinatario.MinimumSize = New System.Drawing.Size(100, 15)
        Me.destinatario.Modified = False
        Me.destinatario.Multiline = False
        Me.destinatario.Name = "destinatario"
        StateProperties5.BorderColor = System.Drawing.Color.Silver
        StateProperties5.FillColor = System.Drawing.Color.Empty
        StateProperties5.ForeColor = System.Drawing.Color.Empty
        StateProperties5.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.destinatario.OnActiveState = StateProperties5
        StateProperties6.BorderColor = System.Drawing.Color.Empty
        StateProperties6.FillColor = System.Drawing.Color.White
        StateProperties6.ForeColor = System.Drawing.Color.Empty
        StateProperties6.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.destinatario.OnDisabledState = StateProperties6
        StateProperties7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties7.FillColor = System.Drawing.Color.Empty
        StateProperties7.ForeColor = System.Drawing.Color.Empty
        StateProperties7.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.destinatario.OnHoverState = StateProperties7
        StateProperties8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties8.FillColor = System.Drawing.Color.White
        StateProperties8.ForeColor = System.Drawing.Color.Empty
        StateProperties8.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.destinatario.OnIdleState = StateProperties8
        Me.destinatario.Padding = New System.Windows.Forms.Padding(3)
        Me.destinatario.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.destinatario.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.destinatario.PlaceholderText = "Indirizzi email del destinatario"
        Me.destinatario.ReadOnly = False
        Me.destinatario.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.destinatario.SelectedText = ""
        Me.destinatario.SelectionLength = 0
        Me.destinatario.SelectionStart = 0
        Me.destinatario.ShortcutsEnabled = True
        Me.destinatario.Size = New System.Drawing.Size(551, 26)
        Me.destinatario.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.destinatario.TabIndex = 2277
        Me.destinatario.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.destinatario.TextMarginBottom = 0
        Me.destinatario.TextMarginLeft = 6
        Me.destinatario.TextMarginTop = 0
        Me.destinatario.TextPlaceholder = "Indirizzi email del destinatario"
        Me.destinatario.UseSystemPasswordChar = False
        Me.destinatario.WordWrap = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(151, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 17)
        Me.Label5.TabIndex = 2276
        Me.Label5.Text = "Mittente"
        '
        'mittente
        '
        Me.mittente.AcceptsReturn = False
        Me.mittente.AcceptsTab = False
        Me.mittente.AnimationSpeed = 200
        Me.mittente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.mittente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.mittente.AutoSizeHeight = True
        Me.mittente.BackColor = System.Drawing.Color.White
        Me.mittente.BackgroundImage = CType(resources.GetObject("mittente.BackgroundImage"), System.Drawing.Image)
        Me.mittente.BorderColorActive = System.Drawing.Color.Silver
        Me.mittente.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.mittente.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.mittente.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.mittente.BorderRadius = 5
        Me.mittente.BorderThickness = 1
        Me.mittente.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mittente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.mittente.DefaultText = ""
        Me.mittente.FillColor = System.Drawing.Color.White
        Me.mittente.HideSelection = True
        Me.mittente.IconLeft = CType(resources.GetObject("mittente.IconLeft"), System.Drawing.Image)
        Me.mittente.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.IconPadding = 6
        Me.mittente.IconRight = Nothing
        Me.mittente.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.Lines = New String(-1) {}
        Me.mittente.Location = New System.Drawing.Point(152, 32)
        Me.mittente.MaxLength = 32767
        Me.mittente.MinimumSize = New System.Drawing.Size(100, 15)
        Me.mittente.Modified = False
        Me.mittente.Multiline = False
        Me.mittente.Name = "mittente"
        StateProperties9.BorderColor = System.Drawing.Color.Silver
        StateProperties9.FillColor = System.Drawing.Color.Empty
        StateProperties9.ForeColor = System.Drawing.Color.Empty
        StateProperties9.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.mittente.OnActiveState = StateProperties9
        StateProperties10.BorderColor = System.Drawing.Color.Empty
        StateProperties10.FillColor = System.Drawing.Color.White
        StateProperties10.ForeColor = System.Drawing.Color.Empty
        StateProperties10.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.mittente.OnDisabledState = StateProperties10
        StateProperties11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties11.FillColor = System.Drawing.Color.Empty
        StateProperties11.ForeColor = System.Drawing.Color.Empty
        StateProperties11.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.mittente.OnHoverState = StateProperties11
        StateProperties12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties12.FillColor = System.Drawing.Color.White
        StateProperties12.ForeColor = System.Drawing.Color.Empty
        StateProperties12.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.mittente.OnIdleState = StateProperties12
        Me.mittente.Padding = New System.Windows.Forms.Padding(3)
        Me.mittente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.mittente.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.mittente.PlaceholderText = "Indirizzi email del mittente"
        Me.mittente.ReadOnly = False
        Me.mittente.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.mittente.SelectedText = ""
        Me.mittente.SelectionLength = 0
        Me.mittente.SelectionStart = 0
        Me.mittente.ShortcutsEnabled = True
        Me.mittente.Size = New System.Drawing.Size(551, 26)
        Me.mittente.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.mittente.TabIndex = 2275
        Me.mittente.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.mittente.TextMarginBottom = 0
        Me.mittente.TextMarginLeft = 6
        Me.mittente.TextMarginTop = 0
        Me.mittente.TextPlaceholder = "Indirizzi email del mittente"
        Me.mittente.UseSystemPasswordChar = False
        Me.mittente.WordWrap = True
        '
        'invio_bt
        '
        Me.invio_bt.Active = False
        Me.invio_bt.Activecolor = System.Drawing.Color.White
        Me.invio_bt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.invio_bt.BackColor = System.Drawing.Color.White
        Me.invio_bt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.invio_bt.BorderRadius = 0
        Me.invio_bt.ButtonText = " &Invia Email"
        Me.invio_bt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.invio_bt.DisabledColor = System.Drawing.Color.Gray
        Me.invio_bt.Iconcolor = System.Drawing.Color.Transparent
        Me.invio_bt.Iconimage = Nothing
        Me.invio_bt.Iconimage_right = Nothing
        Me.invio_bt.Iconimage_right_Selected = Nothing
        Me.invio_bt.Iconimage_Selected = Nothing
        Me.invio_bt.IconMarginLeft = 0
        Me.invio_bt.IconMarginRight = 0
        Me.invio_bt.IconRightVisible = False
        Me.invio_bt.IconRightZoom = 0.0R
        Me.invio_bt.IconVisible = False
        Me.invio_bt.IconZoom = 90.0R
        Me.invio_bt.IsTab = False
        Me.invio_bt.Location = New System.Drawing.Point(29, 531)
        Me.invio_bt.Name = "invio_bt"
        Me.invio_bt.Normalcolor = System.Drawing.Color.White
        Me.invio_bt.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.invio_bt.OnHoverTextColor = System.Drawing.Color.White
        Me.invio_bt.selected = False
        Me.invio_bt.Size = New System.Drawing.Size(751, 35)
        Me.invio_bt.TabIndex = 2273
        Me.invio_bt.Text = " &Invia Email"
        Me.invio_bt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.invio_bt.Textcolor = System.Drawing.Color.Black
        Me.invio_bt.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(29, 522)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 5)
        Me.Panel1.TabIndex = 2274
        '
        'lista_allegati
        '
        Me.lista_allegati.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lista_allegati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lista_allegati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader9})
        Me.lista_allegati.FullRowSelect = True
        Me.lista_allegati.HideSelection = False
        Me.lista_allegati.LargeImageList = Me.mImageList
        Me.lista_allegati.Location = New System.Drawing.Point(150, 201)
        Me.lista_allegati.MultiSelect = False
        Me.lista_allegati.Name = "lista_allegati"
        Me.lista_allegati.Size = New System.Drawing.Size(553, 129)
        Me.lista_allegati.SmallImageList = Me.mImageList
        Me.lista_allegati.StateImageList = Me.mImageList
        Me.lista_allegati.TabIndex = 1147
        Me.lista_allegati.UseCompatibleStateImageBehavior = False
        Me.lista_allegati.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Nome file"
        Me.ColumnHeader7.Width = 342
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Dimensione"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 80
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "MD5"
        Me.ColumnHeader9.Width = 130
        '
        'mImageList
        '
        Me.mImageList.ImageStream = CType(resources.GetObject("mImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.mImageList.Images.SetKeyName(0, "Mail_41052.png")
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(27, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(95, 114)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 337
        Me.PictureBox1.TabStop = False
        '
        'testo
        '
        Me.testo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.testo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.testo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.testo.ForeColor = System.Drawing.Color.Black
        Me.testo.Location = New System.Drawing.Point(154, 380)
        Me.testo.Name = "testo"
        Me.testo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(551, 129)
        Me.testo.TabIndex = 10974
        Me.testo.Text = ""
        '
        'SuperTabItem5
        '
        Me.SuperTabItem5.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SuperTabItem5.GlobalItem = False
        Me.SuperTabItem5.Name = "SuperTabItem5"
        SuperTabItemStateColorTable1.InnerBorder = System.Drawing.Color.Black
        SuperTabItemStateColorTable1.OuterBorder = System.Drawing.Color.Black
        SuperTabColorStates1.Disabled = SuperTabItemStateColorTable1
        SuperTabItemStateColorTable2.InnerBorder = System.Drawing.Color.Black
        SuperTabItemStateColorTable2.OuterBorder = System.Drawing.Color.Black
        SuperTabItemStateColorTable2.SelectionMarker = System.Drawing.Color.Black
        SuperTabColorStates1.Normal = SuperTabItemStateColorTable2
        SuperTabItemColorTable1.Bottom = SuperTabColorStates1
        Me.SuperTabItem5.TabColor = SuperTabItemColorTable1
        Me.SuperTabItem5.Text = "Invia E-Mail"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.KryptonHeaderGroup1)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(824, 642)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem8
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.GroupBackStyle = CType(7, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(9, 14)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        Me.KryptonHeaderGroup1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonPanel7)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.ListView1)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(803, 619)
        Me.KryptonHeaderGroup1.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.KryptonHeaderGroup1.StateCommon.Back.Color2 = System.Drawing.Color.White
        Me.KryptonHeaderGroup1.TabIndex = 370
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Lista mail"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = CType(resources.GetObject("KryptonHeaderGroup1.ValuesPrimary.Image"), System.Drawing.Image)
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "Tovate 0 email"
        '
        'KryptonPanel7
        '
        Me.KryptonPanel7.Controls.Add(Me.bt_reset)
        Me.KryptonPanel7.Controls.Add(Me.Label7)
        Me.KryptonPanel7.Controls.Add(Me.combo_anno)
        Me.KryptonPanel7.Controls.Add(Me.Panel2)
        Me.KryptonPanel7.Controls.Add(Me.bt_cerca)
        Me.KryptonPanel7.Controls.Add(Me.Label6)
        Me.KryptonPanel7.Controls.Add(Me.testodaricercare)
        Me.KryptonPanel7.Controls.Add(Me.categoria)
        Me.KryptonPanel7.Location = New System.Drawing.Point(3, 3)
        Me.KryptonPanel7.Name = "KryptonPanel7"
        Me.KryptonPanel7.Size = New System.Drawing.Size(792, 105)
        Me.KryptonPanel7.StateCommon.Color1 = System.Drawing.Color.White
        Me.KryptonPanel7.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel7.TabIndex = 369
        '
        'bt_reset
        '
        Me.bt_reset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt_reset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_reset.Image = CType(resources.GetObject("bt_reset.Image"), System.Drawing.Image)
        Me.bt_reset.Location = New System.Drawing.Point(465, 31)
        Me.bt_reset.Name = "bt_reset"
        Me.bt_reset.Size = New System.Drawing.Size(19, 18)
        Me.bt_reset.TabIndex = 2285
        Me.bt_reset.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Gray
        Me.Label7.Location = New System.Drawing.Point(11, 70)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 17)
        Me.Label7.TabIndex = 2284
        Me.Label7.Text = "Anno"
        '
        'combo_anno
        '
        Me.combo_anno.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_anno.DropDownWidth = 150
        Me.combo_anno.Location = New System.Drawing.Point(55, 68)
        Me.combo_anno.Name = "combo_anno"
        Me.combo_anno.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_anno.Size = New System.Drawing.Size(160, 23)
        Me.combo_anno.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.combo_anno.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_anno.TabIndex = 2283
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(611, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(5, 28)
        Me.Panel2.TabIndex = 2282
        '
        'bt_cerca
        '
        Me.bt_cerca.BackColor = System.Drawing.Color.White
        Me.bt_cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cerca.FlatAppearance.BorderSize = 0
        Me.bt_cerca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cerca.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.bt_cerca.ForeColor = System.Drawing.Color.Black
        Me.bt_cerca.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_cerca.Location = New System.Drawing.Point(618, 27)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Size = New System.Drawing.Size(140, 28)
        Me.bt_cerca.TabIndex = 2281
        Me.bt_cerca.Text = "&Lancia la Ricerca"
        Me.bt_cerca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cerca.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(8, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 2278
        Me.Label6.Text = "Cerca"
        '
        'testodaricercare
        '
        Me.testodaricercare.AcceptsReturn = False
        Me.testodaricercare.AcceptsTab = False
        Me.testodaricercare.AnimationSpeed = 200
        Me.testodaricercare.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.testodaricercare.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.testodaricercare.AutoSizeHeight = True
        Me.testodaricercare.BackColor = System.Drawing.Color.White
        Me.testodaricercare.BackgroundImage = CType(resources.GetObject("testodaricercare.BackgroundImage"), System.Drawing.Image)
        Me.testodaricercare.BorderColorActive = System.Drawing.Color.Silver
        Me.testodaricercare.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.testodaricercare.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testodaricercare.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testodaricercare.BorderRadius = 5
        Me.testodaricercare.BorderThickness = 1
        Me.testodaricercare.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.testodaricercare.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testodaricercare.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.testodaricercare.DefaultText = ""
        Me.testodaricercare.FillColor = System.Drawing.Color.White
        Me.testodaricercare.HideSelection = True
        Me.testodaricercare.IconLeft = CType(resources.GetObject("testodaricercare.IconLeft"), System.Drawing.Image)
        Me.testodaricercare.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.testodaricercare.IconPadding = 6
        Me.testodaricercare.IconRight = Nothing
        Me.testodaricercare.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.testodaricercare.Lines = New String(-1) {}
        Me.testodaricercare.Location = New System.Drawing.Point(9, 27)
        Me.testodaricercare.MaxLength = 32767
        Me.testodaricercare.MinimumSize = New System.Drawing.Size(100, 15)
        Me.testodaricercare.Modified = False
        Me.testodaricercare.Multiline = False
        Me.testodaricercare.Name = "testodaricercare"
        StateProperties13.BorderColor = System.Drawing.Color.Silver
        StateProperties13.FillColor = System.Drawing.Color.Empty
        StateProperties13.ForeColor = System.Drawing.Color.Empty
        StateProperties13.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testodaricercare.OnActiveState = StateProperties13
        StateProperties14.BorderColor = System.Drawing.Color.Empty
        StateProperties14.FillColor = System.Drawing.Color.White
        StateProperties14.ForeColor = System.Drawing.Color.Empty
        StateProperties14.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testodaricercare.OnDisabledState = StateProperties14
        StateProperties15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties15.FillColor = System.Drawing.Color.Empty
        StateProperties15.ForeColor = System.Drawing.Color.Empty
        StateProperties15.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testodaricercare.OnHoverState = StateProperties15
        StateProperties16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties16.FillColor = System.Drawing.Color.White
        StateProperties16.ForeColor = System.Drawing.Color.Empty
        StateProperties16.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testodaricercare.OnIdleState = StateProperties16
        Me.testodaricercare.Padding = New System.Windows.Forms.Padding(3)
        Me.testodaricercare.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testodaricercare.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testodaricercare.PlaceholderText = "Inserisci un riferimento da ricercare"
        Me.testodaricercare.ReadOnly = False
        Me.testodaricercare.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.testodaricercare.SelectedText = ""
        Me.testodaricercare.SelectionLength = 0
        Me.testodaricercare.SelectionStart = 0
        Me.testodaricercare.ShortcutsEnabled = True
        Me.testodaricercare.Size = New System.Drawing.Size(479, 26)
        Me.testodaricercare.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.testodaricercare.TabIndex = 2277
        Me.testodaricercare.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.testodaricercare.TextMarginBottom = 0
        Me.testodaricercare.TextMarginLeft = 6
        Me.testodaricercare.TextMarginTop = 0
        Me.testodaricercare.TextPlaceholder = "Inserisci un riferimento da ricercare"
        Me.testodaricercare.UseSystemPasswordChar = False
        Me.testodaricercare.WordWrap = True
        '
        'categoria
        '
        Me.categoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.categoria.DropDownWidth = 150
        Me.categoria.Location = New System.Drawing.Point(494, 30)
        Me.categoria.Name = "categoria"
        Me.categoria.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.categoria.Size = New System.Drawing.Size(111, 23)
        Me.categoria.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.categoria.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.categoria.TabIndex = 342
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5, Me.ColumnHeader4, Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader8})
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(3, 114)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(792, 458)
        Me.ListView1.SmallImageList = Me.ImageList3
        Me.ListView1.StateImageList = Me.ImageList3
        Me.ListView1.TabIndex = 339
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "E-Mail Mittente (Click per ordinare)"
        Me.ColumnHeader2.Width = 234
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "E-Mail Destinatario"
        Me.ColumnHeader3.Width = 234
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Data/Ora"
        Me.ColumnHeader5.Width = 130
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Allegati"
        Me.ColumnHeader4.Width = 176
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "  "
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Oggetto"
        Me.ColumnHeader6.Width = 260
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "ID Doc"
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "mail_arrivo.png")
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Text = "E-Mail inviate"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EliminaIlDocumentoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 26)
        '
        'EliminaIlDocumentoToolStripMenuItem
        '
        Me.EliminaIlDocumentoToolStripMenuItem.Image = CType(resources.GetObject("EliminaIlDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaIlDocumentoToolStripMenuItem.Name = "EliminaIlDocumentoToolStripMenuItem"
        Me.EliminaIlDocumentoToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.EliminaIlDocumentoToolStripMenuItem.Text = "Elimina l' e-Mail"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(364, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(117, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Gestione Email"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(836, 49)
        Me.sopra1.TabIndex = 2210
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Mail_41052.png")
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "Mail_41052.png")
        '
        'men_allegati
        '
        Me.men_allegati.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_allegati.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TogliAllegatoDallaMailToolStripMenuItem})
        Me.men_allegati.Name = "ContextMenuStrip1"
        Me.men_allegati.Size = New System.Drawing.Size(199, 26)
        '
        'TogliAllegatoDallaMailToolStripMenuItem
        '
        Me.TogliAllegatoDallaMailToolStripMenuItem.Image = CType(resources.GetObject("TogliAllegatoDallaMailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TogliAllegatoDallaMailToolStripMenuItem.Name = "TogliAllegatoDallaMailToolStripMenuItem"
        Me.TogliAllegatoDallaMailToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.TogliAllegatoDallaMailToolStripMenuItem.Text = "Togli allegato dalla mail"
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
        'gestione_mail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(836, 760)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.tabella)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_mail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Email"
        CType(Me.tabella, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabella.ResumeLayout(False)
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        CType(Me.btnRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel4.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel7.ResumeLayout(False)
        Me.KryptonPanel7.PerformLayout()
        CType(Me.bt_reset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_anno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.categoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.men_allegati.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
