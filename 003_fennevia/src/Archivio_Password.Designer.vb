<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Archivio_Password
    Inherits DevComponents.DotNetBar.RibbonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Archivio_Password))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("", System.Windows.Forms.HorizontalAlignment.Left)
        Me.barra = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.bt_cerca = New DevComponents.DotNetBar.ButtonX()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bt_reset = New System.Windows.Forms.PictureBox()
        Me.categoria = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_stampa = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.cerca_nominativo = New Guna.UI.WinForms.GunaTextBox()
        Me.ribbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItemGroup2 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ApriSulBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaIlNominativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.totale_documenti_trovati = New System.Windows.Forms.Label()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.barra.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        CType(Me.bt_reset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.categoria, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'barra
        '
        Me.barra.AllowDrop = True
        Me.barra.BackColor = System.Drawing.SystemColors.Control
        '
        '
        '
        Me.barra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barra.CaptionVisible = True
        Me.barra.Controls.Add(Me.RibbonPanel1)
        Me.barra.Controls.Add(Me.ribbonPanel3)
        Me.barra.Dock = System.Windows.Forms.DockStyle.Top
        Me.barra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barra.ForeColor = System.Drawing.Color.Black
        Me.barra.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.RibbonTabItem1})
        Me.barra.KeyTipsFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barra.Location = New System.Drawing.Point(5, 1)
        Me.barra.Name = "barra"
        Me.barra.RibbonStripFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.barra.Size = New System.Drawing.Size(888, 157)
        Me.barra.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.barra.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.barra.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.barra.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.barra.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.barra.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.barra.SystemText.QatDialogAddButton = "&Add >>"
        Me.barra.SystemText.QatDialogCancelButton = "Cancel"
        Me.barra.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.barra.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.barra.SystemText.QatDialogOkButton = "OK"
        Me.barra.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.barra.SystemText.QatDialogRemoveButton = "&Remove"
        Me.barra.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.barra.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.barra.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.barra.TabGroupHeight = 14
        Me.barra.TabGroups.AddRange(New DevComponents.DotNetBar.RibbonTabItemGroup() {Me.RibbonTabItemGroup2})
        Me.barra.TabIndex = 384
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.RibbonPanel1.Controls.Add(Me.bt_cerca)
        Me.RibbonPanel1.Controls.Add(Me.GunaSeparator2)
        Me.RibbonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.RibbonPanel1.Controls.Add(Me.bt_reset)
        Me.RibbonPanel1.Controls.Add(Me.categoria)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar1)
        Me.RibbonPanel1.Controls.Add(Me.cerca_nominativo)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.RibbonPanel1.Size = New System.Drawing.Size(888, 102)
        '
        '
        '
        Me.RibbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel1.TabIndex = 4
        '
        'bt_cerca
        '
        Me.bt_cerca.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bt_cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cerca.Image = CType(resources.GetObject("bt_cerca.Image"), System.Drawing.Image)
        Me.bt_cerca.Location = New System.Drawing.Point(719, 53)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.bt_cerca.Size = New System.Drawing.Size(151, 23)
        Me.bt_cerca.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.bt_cerca.TabIndex = 1115
        Me.bt_cerca.Text = "&Lancia la Ricerca"
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(255, 39)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(362, 10)
        Me.GunaSeparator2.TabIndex = 1077
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(250, 23)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(130, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 1073
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Cerca per : Titolo / Nota"
        '
        'bt_reset
        '
        Me.bt_reset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt_reset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_reset.Image = CType(resources.GetObject("bt_reset.Image"), System.Drawing.Image)
        Me.bt_reset.Location = New System.Drawing.Point(479, 55)
        Me.bt_reset.Name = "bt_reset"
        Me.bt_reset.Size = New System.Drawing.Size(19, 18)
        Me.bt_reset.TabIndex = 379
        Me.bt_reset.TabStop = False
        '
        'categoria
        '
        Me.categoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.categoria.DropDownWidth = 80
        Me.categoria.Location = New System.Drawing.Point(521, 54)
        Me.categoria.Name = "categoria"
        Me.categoria.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.categoria.Size = New System.Drawing.Size(171, 21)
        Me.categoria.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.categoria.TabIndex = 378
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        '
        '
        '
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.DragDropSupport = True
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem14, Me.bt_stampa, Me.ButtonItem1})
        Me.RibbonBar1.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(230, 100)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.RibbonBar1.TabIndex = 0
        Me.RibbonBar1.Text = "     "
        '
        '
        '
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem14
        '
        Me.ButtonItem14.Image = CType(resources.GetObject("ButtonItem14.Image"), System.Drawing.Image)
        Me.ButtonItem14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.SubItemsExpandWidth = 14
        Me.ButtonItem14.Text = "Aggiungi nuova password"
        '
        'bt_stampa
        '
        Me.bt_stampa.Image = CType(resources.GetObject("bt_stampa.Image"), System.Drawing.Image)
        Me.bt_stampa.ImagePaddingHorizontal = 18
        Me.bt_stampa.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_stampa.Name = "bt_stampa"
        Me.bt_stampa.SubItemsExpandWidth = 14
        Me.bt_stampa.Text = "Stampa la lista"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
        Me.ButtonItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.SubItemsExpandWidth = 14
        Me.ButtonItem1.Text = "Esporta la lista in PDF"
        '
        'cerca_nominativo
        '
        Me.cerca_nominativo.BackColor = System.Drawing.Color.Transparent
        Me.cerca_nominativo.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.cerca_nominativo.BorderColor = System.Drawing.Color.Gray
        Me.cerca_nominativo.BorderSize = 1
        Me.cerca_nominativo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cerca_nominativo.FocusedBaseColor = System.Drawing.Color.White
        Me.cerca_nominativo.FocusedBorderColor = System.Drawing.Color.Teal
        Me.cerca_nominativo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.cerca_nominativo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cerca_nominativo.ForeColor = System.Drawing.Color.Black
        Me.cerca_nominativo.Location = New System.Drawing.Point(253, 51)
        Me.cerca_nominativo.Name = "cerca_nominativo"
        Me.cerca_nominativo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.cerca_nominativo.Radius = 2
        Me.cerca_nominativo.SelectedText = ""
        Me.cerca_nominativo.Size = New System.Drawing.Size(248, 26)
        Me.cerca_nominativo.TabIndex = 1072
        '
        'ribbonPanel3
        '
        Me.ribbonPanel3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.ribbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbonPanel3.Location = New System.Drawing.Point(0, 0)
        Me.ribbonPanel3.Name = "ribbonPanel3"
        Me.ribbonPanel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.ribbonPanel3.Size = New System.Drawing.Size(888, 157)
        '
        '
        '
        Me.ribbonPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel3.TabIndex = 3
        '
        'RibbonTabItem1
        '
        Me.RibbonTabItem1.Checked = True
        Me.RibbonTabItem1.Name = "RibbonTabItem1"
        Me.RibbonTabItem1.Panel = Me.RibbonPanel1
        Me.RibbonTabItem1.Text = "Menù"
        '
        'RibbonTabItemGroup2
        '
        Me.RibbonTabItemGroup2.Color = DevComponents.DotNetBar.eRibbonTabGroupColor.Yellow
        Me.RibbonTabItemGroup2.GroupTitle = "Tab Group"
        Me.RibbonTabItemGroup2.Name = "RibbonTabItemGroup2"
        '
        '
        '
        Me.RibbonTabItemGroup2.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.RibbonTabItemGroup2.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.RibbonTabItemGroup2.Style.BackColorGradientAngle = 90
        Me.RibbonTabItemGroup2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup2.Style.BorderBottomWidth = 1
        Me.RibbonTabItemGroup2.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.RibbonTabItemGroup2.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup2.Style.BorderLeftWidth = 1
        Me.RibbonTabItemGroup2.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup2.Style.BorderRightWidth = 1
        Me.RibbonTabItemGroup2.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup2.Style.BorderTopWidth = 1
        Me.RibbonTabItemGroup2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTabItemGroup2.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonTabItemGroup2.Style.TextColor = System.Drawing.Color.Black
        Me.RibbonTabItemGroup2.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader5, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        ListViewGroup1.Header = ""
        ListViewGroup1.Name = "Carpette"
        ListViewGroup2.Header = ""
        ListViewGroup2.Name = "Comandi veloci"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(3, 161)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(894, 475)
        Me.ListView1.TabIndex = 385
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 215
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nota"
        Me.ColumnHeader2.Width = 346
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Username"
        Me.ColumnHeader5.Width = 141
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Password"
        Me.ColumnHeader3.Width = 177
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriSulBrowserToolStripMenuItem, Me.ToolStripSeparator14, Me.EliminaIlNominativoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 54)
        '
        'ApriSulBrowserToolStripMenuItem
        '
        Me.ApriSulBrowserToolStripMenuItem.Image = CType(resources.GetObject("ApriSulBrowserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ApriSulBrowserToolStripMenuItem.Name = "ApriSulBrowserToolStripMenuItem"
        Me.ApriSulBrowserToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ApriSulBrowserToolStripMenuItem.Text = "Apri sul Browser"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(156, 6)
        '
        'EliminaIlNominativoToolStripMenuItem
        '
        Me.EliminaIlNominativoToolStripMenuItem.Image = CType(resources.GetObject("EliminaIlNominativoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaIlNominativoToolStripMenuItem.Name = "EliminaIlNominativoToolStripMenuItem"
        Me.EliminaIlNominativoToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.EliminaIlNominativoToolStripMenuItem.Text = "Elimina"
        '
        'totale_documenti_trovati
        '
        Me.totale_documenti_trovati.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.totale_documenti_trovati.AutoSize = True
        Me.totale_documenti_trovati.Font = New System.Drawing.Font("Segoe UI Light", 8.0!)
        Me.totale_documenti_trovati.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.totale_documenti_trovati.Location = New System.Drawing.Point(3, 6)
        Me.totale_documenti_trovati.Name = "totale_documenti_trovati"
        Me.totale_documenti_trovati.Size = New System.Drawing.Size(121, 13)
        Me.totale_documenti_trovati.TabIndex = 2157
        Me.totale_documenti_trovati.Text = "Password presenti ( 000 )"
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel9.Controls.Add(Me.totale_documenti_trovati)
        Me.Panel9.Location = New System.Drawing.Point(1, 640)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(896, 24)
        Me.Panel9.TabIndex = 2322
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
        '
        'Archivio_Password
        '
        Me.AcceptButton = Me.bt_cerca
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(898, 665)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.barra)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Archivio_Password"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Archivia le tue password"
        Me.barra.ResumeLayout(False)
        Me.barra.PerformLayout()
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel1.PerformLayout()
        CType(Me.bt_reset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.categoria, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents barra As DevComponents.DotNetBar.RibbonControl
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItem14 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ribbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItemGroup2 As DevComponents.DotNetBar.RibbonTabItemGroup
    Public WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents EliminaIlNominativoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents categoria As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents bt_reset As PictureBox
    Friend WithEvents bt_stampa As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cerca_nominativo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents bt_cerca As DevComponents.DotNetBar.ButtonX
    Friend WithEvents totale_documenti_trovati As Label
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents ApriSulBrowserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    Friend WithEvents Panel9 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
