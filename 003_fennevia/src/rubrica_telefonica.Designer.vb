<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rubrica_telefonica
    Inherits DevComponents.DotNetBar.RibbonForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rubrica_telefonica))
        Me.tot_elementi = New System.Windows.Forms.Label()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaIlNominativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.barra = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.bt_cerca = New DevComponents.DotNetBar.ButtonX()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bt_reset = New System.Windows.Forms.PictureBox()
        Me.cerca_nominativo = New Guna.UI.WinForms.GunaTextBox()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_stampa = New DevComponents.DotNetBar.ButtonItem()
        Me.ribbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonTabItem1 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItemGroup2 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.ControlContainerItem1 = New DevComponents.DotNetBar.ControlContainerItem()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.barra.SuspendLayout()
        Me.RibbonPanel1.SuspendLayout()
        CType(Me.bt_reset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'tot_elementi
        '
        Me.tot_elementi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tot_elementi.AutoSize = True
        Me.tot_elementi.BackColor = System.Drawing.Color.Transparent
        Me.tot_elementi.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tot_elementi.ForeColor = System.Drawing.Color.Gray
        Me.tot_elementi.Location = New System.Drawing.Point(2, 5)
        Me.tot_elementi.Name = "tot_elementi"
        Me.tot_elementi.Size = New System.Drawing.Size(61, 13)
        Me.tot_elementi.TabIndex = 0
        Me.tot_elementi.Text = "0 elementi"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader9, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader10})
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(1, 157)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1078, 557)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.StateImageList = Me.ImageList1
        Me.ListView1.TabIndex = 340
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Cognome e Nome"
        Me.ColumnHeader1.Width = 173
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "E-Mail"
        Me.ColumnHeader2.Width = 177
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "  "
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Telefono"
        Me.ColumnHeader4.Width = 149
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Cellulare"
        Me.ColumnHeader5.Width = 133
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fax"
        Me.ColumnHeader9.Width = 109
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Via"
        Me.ColumnHeader6.Width = 128
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Cap"
        Me.ColumnHeader7.Width = 81
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Località"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Nota"
        Me.ColumnHeader10.Width = 160
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "margine.fw.png")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(49, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 12)
        Me.Label4.TabIndex = 361
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(106, 4)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(240, 17)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KryptonLabel3.TabIndex = 196
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Cerca per  :   Nome e Cognome / Tel / Cel ...."
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModificaToolStripMenuItem, Me.EliminaIlNominativoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(189, 48)
        '
        'ModificaToolStripMenuItem
        '
        Me.ModificaToolStripMenuItem.Image = CType(resources.GetObject("ModificaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaToolStripMenuItem.Name = "ModificaToolStripMenuItem"
        Me.ModificaToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ModificaToolStripMenuItem.Text = "Modifica"
        '
        'EliminaIlNominativoToolStripMenuItem
        '
        Me.EliminaIlNominativoToolStripMenuItem.Image = CType(resources.GetObject("EliminaIlNominativoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaIlNominativoToolStripMenuItem.Name = "EliminaIlNominativoToolStripMenuItem"
        Me.EliminaIlNominativoToolStripMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.EliminaIlNominativoToolStripMenuItem.Text = "Elimina il Nominativo"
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
        Me.barra.Size = New System.Drawing.Size(1070, 156)
        Me.barra.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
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
        Me.barra.TabIndex = 383
        '
        'RibbonPanel1
        '
        '
        '
        '
        Me.RibbonPanel1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel1.Controls.Add(Me.bt_cerca)
        Me.RibbonPanel1.Controls.Add(Me.GunaSeparator2)
        Me.RibbonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.RibbonPanel1.Controls.Add(Me.bt_reset)
        Me.RibbonPanel1.Controls.Add(Me.cerca_nominativo)
        Me.RibbonPanel1.Controls.Add(Me.RibbonBar1)
        Me.RibbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel1.Location = New System.Drawing.Point(0, 55)
        Me.RibbonPanel1.Name = "RibbonPanel1"
        Me.RibbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.RibbonPanel1.Size = New System.Drawing.Size(1070, 101)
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
        Me.bt_cerca.Location = New System.Drawing.Point(537, 52)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.bt_cerca.Size = New System.Drawing.Size(130, 23)
        Me.bt_cerca.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.bt_cerca.TabIndex = 1121
        Me.bt_cerca.Text = " &Lancia la Ricerca"
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(281, 38)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(214, 10)
        Me.GunaSeparator2.TabIndex = 1120
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(276, 22)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(248, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 1119
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Cerca per : Cognome e Nome  / Tel / Cell / ecc.."
        '
        'bt_reset
        '
        Me.bt_reset.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt_reset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_reset.Image = CType(resources.GetObject("bt_reset.Image"), System.Drawing.Image)
        Me.bt_reset.Location = New System.Drawing.Point(505, 54)
        Me.bt_reset.Name = "bt_reset"
        Me.bt_reset.Size = New System.Drawing.Size(19, 18)
        Me.bt_reset.TabIndex = 1117
        Me.bt_reset.TabStop = False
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
        Me.cerca_nominativo.Location = New System.Drawing.Point(279, 50)
        Me.cerca_nominativo.Name = "cerca_nominativo"
        Me.cerca_nominativo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.cerca_nominativo.Radius = 2
        Me.cerca_nominativo.SelectedText = ""
        Me.cerca_nominativo.Size = New System.Drawing.Size(248, 26)
        Me.cerca_nominativo.TabIndex = 1118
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
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2, Me.ButtonItem1, Me.bt_stampa})
        Me.RibbonBar1.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(256, 99)
        Me.RibbonBar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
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
        'ButtonItem2
        '
        Me.ButtonItem2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.SubItemsExpandWidth = 14
        Me.ButtonItem2.Text = "Aggiungi un nuovo contatto"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
        Me.ButtonItem1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.SubItemsExpandWidth = 14
        Me.ButtonItem1.Text = "Esporta la lista in PDF"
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
        'ribbonPanel3
        '
        '
        '
        '
        Me.ribbonPanel3.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ribbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbonPanel3.Location = New System.Drawing.Point(0, 0)
        Me.ribbonPanel3.Name = "ribbonPanel3"
        Me.ribbonPanel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.ribbonPanel3.Size = New System.Drawing.Size(1070, 156)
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
        Me.RibbonTabItem1.Text = "Menù Rubrica"
        '
        'RibbonTabItemGroup2
        '
        Me.RibbonTabItemGroup2.Color = CType(2, DevComponents.DotNetBar.eRibbonTabGroupColor)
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
        'ControlContainerItem1
        '
        Me.ControlContainerItem1.AllowItemResize = True
        Me.ControlContainerItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ControlContainerItem1.Name = "ControlContainerItem1"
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
        Me.Panel9.Controls.Add(Me.tot_elementi)
        Me.Panel9.Location = New System.Drawing.Point(1, 715)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1078, 24)
        Me.Panel9.TabIndex = 2321
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = True
        Me.BunifuFormDock1.AllowHidingBottomRegion = True
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = True
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderThickness = 1.0!
        Me.BunifuFormDock1.BorderOptions.BottomBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderThickness = 1.0!
        Me.BunifuFormDock1.BorderOptions.LeftBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderThickness = 1.0!
        Me.BunifuFormDock1.BorderOptions.RightBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderThickness = 1.0!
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
        'rubrica_telefonica
        '
        Me.AcceptButton = Me.bt_cerca
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1080, 740)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.barra)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Label4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "rubrica_telefonica"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fennevia - Software Documentale"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.barra.ResumeLayout(False)
        Me.barra.PerformLayout()
        Me.RibbonPanel1.ResumeLayout(False)
        Me.RibbonPanel1.PerformLayout()
        CType(Me.bt_reset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ModificaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaIlNominativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tot_elementi As System.Windows.Forms.Label
    Private WithEvents barra As DevComponents.DotNetBar.RibbonControl
    Private WithEvents RibbonTabItemGroup2 As DevComponents.DotNetBar.RibbonTabItemGroup
    Friend WithEvents RibbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ribbonPanel3 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents RibbonTabItem1 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents ControlContainerItem1 As DevComponents.DotNetBar.ControlContainerItem
    Friend WithEvents bt_cerca As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents bt_reset As System.Windows.Forms.PictureBox
    Friend WithEvents cerca_nominativo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bt_stampa As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
