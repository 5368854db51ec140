<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aggiungi_email_entrata_outlook
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
    'Può essere modificata nel controllo Progettazione Windows Form.  
    'Non modificarla mai più usando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aggiungi_email_entrata_outlook))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.slblMess = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ribbonPanel1 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.label_Cerca = New DevComponents.DotNetBar.LabelItem()
        Me.txt_cerca = New DevComponents.DotNetBar.TextBoxItem()
        Me.ComboBoxItem1 = New DevComponents.DotNetBar.ComboBoxItem()
        Me.bt_cerca = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_cancella_ricerca = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.Comboprofilo = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.lista_db = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.combo_cartella = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.Lista_Folders = New DevComponents.DotNetBar.ComboBoxItem()
        Me.RibbonBar2 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_ferma = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_salva_come_doc = New DevComponents.DotNetBar.ButtonItem()
        Me.barra = New DevComponents.DotNetBar.RibbonControl()
        Me.KryptonRibbonTab3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItemGroup2 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.wb1 = New System.Windows.Forms.WebBrowser()
        Me.KryptonPanel24 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.txtDest = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtOg = New System.Windows.Forms.TextBox()
        Me.lblMItt = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.cDa = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cOgg = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CDatap = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cDest = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.listview1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.listview_clone = New System.Windows.Forms.ListView()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VisualizzaLegameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.StatusStrip1.SuspendLayout()
        Me.ribbonPanel1.SuspendLayout()
        Me.barra.SuspendLayout()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel24.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.slblMess, Me.ToolStripProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(5, 830)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 390
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'slblMess
        '
        Me.slblMess.BackColor = System.Drawing.Color.Transparent
        Me.slblMess.Name = "slblMess"
        Me.slblMess.Size = New System.Drawing.Size(119, 17)
        Me.slblMess.Text = "ToolStripStatusLabel1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'ribbonPanel1
        '
        Me.ribbonPanel1.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar1)
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar6)
        Me.ribbonPanel1.Controls.Add(Me.RibbonBar2)
        Me.ribbonPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbonPanel1.Location = New System.Drawing.Point(0, 55)
        Me.ribbonPanel1.Name = "ribbonPanel1"
        Me.ribbonPanel1.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.ribbonPanel1.Size = New System.Drawing.Size(1024, 115)
        Me.ribbonPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonPanel1.TabIndex = 1
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.DragDropSupport = True
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3})
        Me.RibbonBar1.Location = New System.Drawing.Point(670, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(215, 113)
        Me.RibbonBar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonBar1.TabIndex = 6
        Me.RibbonBar1.Text = "Ricerca"
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.label_Cerca, Me.txt_cerca, Me.ComboBoxItem1, Me.bt_cerca})
        Me.ItemContainer3.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'label_Cerca
        '
        Me.label_Cerca.Name = "label_Cerca"
        Me.label_Cerca.Text = "Cerca"
        '
        'txt_cerca
        '
        Me.txt_cerca.Name = "txt_cerca"
        Me.txt_cerca.WatermarkColor = System.Drawing.SystemColors.GrayText
        '
        'ComboBoxItem1
        '
        Me.ComboBoxItem1.ComboWidth = 200
        Me.ComboBoxItem1.DropDownHeight = 106
        Me.ComboBoxItem1.ItemHeight = 17
        Me.ComboBoxItem1.Name = "ComboBoxItem1"
        Me.ComboBoxItem1.Text = "ComboBoxItem1"
        '
        'bt_cerca
        '
        Me.bt_cerca.Image = CType(resources.GetObject("bt_cerca.Image"), System.Drawing.Image)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_cancella_ricerca})
        Me.bt_cerca.Text = "Cerca"
        '
        'bt_cancella_ricerca
        '
        Me.bt_cancella_ricerca.Image = CType(resources.GetObject("bt_cancella_ricerca.Image"), System.Drawing.Image)
        Me.bt_cancella_ricerca.Name = "bt_cancella_ricerca"
        Me.bt_cancella_ricerca.Text = "Cancella ricerca"
        '
        'RibbonBar6
        '
        Me.RibbonBar6.AutoOverflowEnabled = True
        Me.RibbonBar6.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.ContainerControlProcessDialogKey = True
        Me.RibbonBar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar6.DragDropSupport = True
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1, Me.ItemContainer2})
        Me.RibbonBar6.Location = New System.Drawing.Point(254, 0)
        Me.RibbonBar6.Name = "RibbonBar6"
        Me.RibbonBar6.Size = New System.Drawing.Size(416, 113)
        Me.RibbonBar6.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonBar6.TabIndex = 4
        Me.RibbonBar6.Text = "Seleziona Profilo e cartelle desiderate."
        Me.RibbonBar6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem4, Me.Comboprofilo, Me.LabelItem3, Me.lista_db})
        Me.ItemContainer1.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem4
        '
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.Text = "Profilo"
        '
        'Comboprofilo
        '
        Me.Comboprofilo.ComboWidth = 200
        Me.Comboprofilo.DropDownHeight = 106
        Me.Comboprofilo.ItemHeight = 17
        Me.Comboprofilo.Name = "Comboprofilo"
        '
        'LabelItem3
        '
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "Seleziona un Archivio"
        '
        'lista_db
        '
        Me.lista_db.ComboWidth = 200
        Me.lista_db.DropDownHeight = 106
        Me.lista_db.ItemHeight = 17
        Me.lista_db.Name = "lista_db"
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem2, Me.combo_cartella, Me.LabelItem1, Me.Lista_Folders})
        Me.ItemContainer2.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem2
        '
        Me.LabelItem2.Name = "LabelItem2"
        Me.LabelItem2.Text = "Cartella"
        '
        'combo_cartella
        '
        Me.combo_cartella.ComboWidth = 200
        Me.combo_cartella.DropDownHeight = 106
        Me.combo_cartella.ItemHeight = 17
        Me.combo_cartella.Name = "combo_cartella"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.Text = "Folders"
        '
        'Lista_Folders
        '
        Me.Lista_Folders.ComboWidth = 200
        Me.Lista_Folders.DropDownHeight = 106
        Me.Lista_Folders.ItemHeight = 17
        Me.Lista_Folders.Name = "Lista_Folders"
        '
        'RibbonBar2
        '
        Me.RibbonBar2.AutoOverflowEnabled = True
        Me.RibbonBar2.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.ContainerControlProcessDialogKey = True
        Me.RibbonBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar2.DragDropSupport = True
        Me.RibbonBar2.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem2, Me.bt_ferma, Me.bt_salva_come_doc})
        Me.RibbonBar2.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar2.Name = "RibbonBar2"
        Me.RibbonBar2.Size = New System.Drawing.Size(251, 113)
        Me.RibbonBar2.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonBar2.TabIndex = 7
        Me.RibbonBar2.Text = "Comandi Principali"
        Me.RibbonBar2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar2.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem2
        '
        Me.ButtonItem2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.ImagePaddingHorizontal = 19
        Me.ButtonItem2.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.SubItemsExpandWidth = 14
        Me.ButtonItem2.Text = "Leggi da Outlook"
        '
        'bt_ferma
        '
        Me.bt_ferma.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ferma.Image = CType(resources.GetObject("bt_ferma.Image"), System.Drawing.Image)
        Me.bt_ferma.ImagePaddingHorizontal = 19
        Me.bt_ferma.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_ferma.Name = "bt_ferma"
        Me.bt_ferma.SubItemsExpandWidth = 14
        Me.bt_ferma.Text = "Ferma Lettura"
        '
        'bt_salva_come_doc
        '
        Me.bt_salva_come_doc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salva_come_doc.Image = CType(resources.GetObject("bt_salva_come_doc.Image"), System.Drawing.Image)
        Me.bt_salva_come_doc.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_salva_come_doc.Name = "bt_salva_come_doc"
        Me.bt_salva_come_doc.NotificationMarkColor = System.Drawing.Color.Silver
        Me.bt_salva_come_doc.NotificationMarkText = "+"
        Me.bt_salva_come_doc.SubItemsExpandWidth = 14
        Me.bt_salva_come_doc.Text = "Archivia Email come Documento"
        '
        'barra
        '
        Me.barra.AllowDrop = True
        Me.barra.BackColor = System.Drawing.SystemColors.Control
        Me.barra.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barra.CaptionVisible = True
        Me.barra.Controls.Add(Me.ribbonPanel1)
        Me.barra.Dock = System.Windows.Forms.DockStyle.Top
        Me.barra.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barra.ForeColor = System.Drawing.Color.Black
        Me.barra.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.KryptonRibbonTab3})
        Me.barra.KeyTipsFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barra.Location = New System.Drawing.Point(5, 1)
        Me.barra.Name = "barra"
        Me.barra.RibbonStripFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.barra.Size = New System.Drawing.Size(1024, 170)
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
        Me.barra.TabIndex = 419
        '
        'KryptonRibbonTab3
        '
        Me.KryptonRibbonTab3.Checked = True
        Me.KryptonRibbonTab3.Name = "KryptonRibbonTab3"
        Me.KryptonRibbonTab3.Panel = Me.ribbonPanel1
        Me.KryptonRibbonTab3.Text = "&IMPORTA EMAIL DIRETTAMENTE DA OUTLOOK"
        '
        'RibbonTabItemGroup2
        '
        Me.RibbonTabItemGroup2.Color = CType(2, DevComponents.DotNetBar.eRibbonTabGroupColor)
        Me.RibbonTabItemGroup2.GroupTitle = "Tab Group"
        Me.RibbonTabItemGroup2.Name = "RibbonTabItemGroup2"
        Me.RibbonTabItemGroup2.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Int32), CType(CType(158, Byte), Int32), CType(CType(159, Byte), Int32))
        Me.RibbonTabItemGroup2.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Int32), CType(CType(225, Byte), Int32), CType(CType(226, Byte), Int32))
        Me.RibbonTabItemGroup2.Style.BackColorGradientAngle = 90
        Me.RibbonTabItemGroup2.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup2.Style.BorderBottomWidth = 1
        Me.RibbonTabItemGroup2.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Int32), CType(CType(58, Byte), Int32), CType(CType(59, Byte), Int32))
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
        'wb1
        '
        Me.wb1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.wb1.Location = New System.Drawing.Point(6, 454)
        Me.wb1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb1.Name = "wb1"
        Me.wb1.ScriptErrorsSuppressed = True
        Me.wb1.Size = New System.Drawing.Size(1023, 365)
        Me.wb1.TabIndex = 409
        '
        'KryptonPanel24
        '
        Me.KryptonPanel24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel24.Controls.Add(Me.txtDest)
        Me.KryptonPanel24.Controls.Add(Me.Label2)
        Me.KryptonPanel24.Controls.Add(Me.Label3)
        Me.KryptonPanel24.Controls.Add(Me.Label4)
        Me.KryptonPanel24.Controls.Add(Me.txtOg)
        Me.KryptonPanel24.Controls.Add(Me.lblMItt)
        Me.KryptonPanel24.Location = New System.Drawing.Point(385, 235)
        Me.KryptonPanel24.Name = "KryptonPanel24"
        Me.KryptonPanel24.Size = New System.Drawing.Size(632, 82)
        Me.KryptonPanel24.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Int32), CType(CType(133, Byte), Int32), CType(CType(143, Byte), Int32))
        Me.KryptonPanel24.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Int32), CType(CType(103, Byte), Int32), CType(CType(120, Byte), Int32))
        Me.KryptonPanel24.TabIndex = 420
        Me.KryptonPanel24.Visible = False
        '
        'txtDest
        '
        Me.txtDest.BackColor = System.Drawing.Color.White
        Me.txtDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest.Location = New System.Drawing.Point(117, 52)
        Me.txtDest.Multiline = True
        Me.txtDest.Name = "txtDest"
        Me.txtDest.ReadOnly = True
        Me.txtDest.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDest.Size = New System.Drawing.Size(918, 23)
        Me.txtDest.TabIndex = 392
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(32, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 388
        Me.Label2.Text = "Mittente"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(32, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 389
        Me.Label3.Text = "Destinatari"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(32, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 16)
        Me.Label4.TabIndex = 390
        Me.Label4.Text = "Oggetto"
        '
        'txtOg
        '
        Me.txtOg.BackColor = System.Drawing.Color.White
        Me.txtOg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOg.Location = New System.Drawing.Point(117, 27)
        Me.txtOg.Multiline = True
        Me.txtOg.Name = "txtOg"
        Me.txtOg.ReadOnly = True
        Me.txtOg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtOg.Size = New System.Drawing.Size(918, 20)
        Me.txtOg.TabIndex = 391
        '
        'lblMItt
        '
        Me.lblMItt.BackColor = System.Drawing.Color.White
        Me.lblMItt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMItt.Location = New System.Drawing.Point(117, 3)
        Me.lblMItt.Multiline = True
        Me.lblMItt.Name = "lblMItt"
        Me.lblMItt.ReadOnly = True
        Me.lblMItt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.lblMItt.Size = New System.Drawing.Size(918, 20)
        Me.lblMItt.TabIndex = 393
        '
        'cDa
        '
        Me.cDa.Text = "Da  (Click per ordinare)"
        Me.cDa.Width = 300
        '
        'cOgg
        '
        Me.cOgg.Text = "Oggetto"
        Me.cOgg.Width = 190
        '
        'CDatap
        '
        Me.CDatap.Text = "Data"
        Me.CDatap.Width = 160
        '
        'cDest
        '
        Me.cDest.Text = "A"
        Me.cDest.Width = 132
        '
        'listview1
        '
        Me.listview1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listview1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.cDa, Me.cOgg, Me.CDatap, Me.cDest, Me.ColumnHeader9, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader10})
        Me.listview1.ForeColor = System.Drawing.Color.Black
        Me.listview1.FullRowSelect = True
        Me.listview1.GridLines = True
        Me.listview1.HideSelection = False
        Me.listview1.LargeImageList = Me.mImageList
        Me.listview1.Location = New System.Drawing.Point(6, 177)
        Me.listview1.Name = "listview1"
        Me.listview1.ShowItemToolTips = True
        Me.listview1.Size = New System.Drawing.Size(1022, 270)
        Me.listview1.SmallImageList = Me.mImageList
        Me.listview1.TabIndex = 408
        Me.listview1.UseCompatibleStateImageBehavior = False
        Me.listview1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "msg"
        Me.ColumnHeader9.Width = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Allegati Lista"
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Allegati alla mail"
        Me.ColumnHeader2.Width = 125
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Salvataggio"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "stringa_controllo"
        Me.ColumnHeader4.Width = 0
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Dimensione"
        Me.ColumnHeader10.Width = 79
        '
        'mImageList
        '
        Me.mImageList.ImageStream = CType(resources.GetObject("mImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.mImageList.Images.SetKeyName(0, "mail_arrivo.png")
        Me.mImageList.Images.SetKeyName(1, "mail_arrivo_allegato.png")
        Me.mImageList.Images.SetKeyName(2, "open-file_40455.png")
        '
        'listview_clone
        '
        Me.listview_clone.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.listview_clone.FullRowSelect = True
        Me.listview_clone.HideSelection = False
        Me.listview_clone.Location = New System.Drawing.Point(876, 468)
        Me.listview_clone.Name = "listview_clone"
        Me.listview_clone.ShowItemToolTips = True
        Me.listview_clone.Size = New System.Drawing.Size(10, 10)
        Me.listview_clone.TabIndex = 422
        Me.listview_clone.UseCompatibleStateImageBehavior = False
        Me.listview_clone.View = System.Windows.Forms.View.Details
        Me.listview_clone.Visible = False
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Da"
        Me.ColumnHeader5.Width = 200
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Oggetto"
        Me.ColumnHeader6.Width = 190
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Data"
        Me.ColumnHeader7.Width = 160
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "A"
        Me.ColumnHeader8.Width = 132
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "   "
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizzaLegameToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(170, 26)
        '
        'VisualizzaLegameToolStripMenuItem
        '
        Me.VisualizzaLegameToolStripMenuItem.Image = CType(resources.GetObject("VisualizzaLegameToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VisualizzaLegameToolStripMenuItem.Name = "VisualizzaLegameToolStripMenuItem"
        Me.VisualizzaLegameToolStripMenuItem.Size = New System.Drawing.Size(169, 22)
        Me.VisualizzaLegameToolStripMenuItem.Text = "Visualizza Legame"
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Int32), CType(CType(215, Byte), Int32), CType(CType(233, Byte), Int32))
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'aggiungi_email_entrata_outlook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1034, 854)
        Me.Controls.Add(Me.wb1)
        Me.Controls.Add(Me.listview_clone)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.barra)
        Me.Controls.Add(Me.listview1)
        Me.Controls.Add(Me.KryptonPanel24)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "aggiungi_email_entrata_outlook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Email in entrata da Outlook"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ribbonPanel1.ResumeLayout(False)
        Me.barra.ResumeLayout(False)
        Me.barra.PerformLayout()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel24.ResumeLayout(False)
        Me.KryptonPanel24.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents slblMess As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ribbonPanel1 As DevComponents.DotNetBar.RibbonPanel
    Private WithEvents KryptonRibbonTab3 As DevComponents.DotNetBar.RibbonTabItem
    Private WithEvents RibbonTabItemGroup2 As DevComponents.DotNetBar.RibbonTabItemGroup
    Friend WithEvents wb1 As System.Windows.Forms.WebBrowser
    Friend WithEvents KryptonPanel24 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents txtDest As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtOg As System.Windows.Forms.TextBox
    Friend WithEvents lblMItt As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cDa As System.Windows.Forms.ColumnHeader
    Friend WithEvents cOgg As System.Windows.Forms.ColumnHeader
    Friend WithEvents CDatap As System.Windows.Forms.ColumnHeader
    Friend WithEvents cDest As System.Windows.Forms.ColumnHeader
    Friend WithEvents listview1 As System.Windows.Forms.ListView
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents listview_clone As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Private WithEvents RibbonBar6 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents LabelItem4 As DevComponents.DotNetBar.LabelItem
    Private WithEvents Comboprofilo As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents LabelItem3 As DevComponents.DotNetBar.LabelItem
    Private WithEvents barra As DevComponents.DotNetBar.RibbonControl
    Private WithEvents lista_db As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Private WithEvents Lista_Folders As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents LabelItem2 As DevComponents.DotNetBar.LabelItem
    Private WithEvents combo_cartella As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Private WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Private WithEvents label_Cerca As DevComponents.DotNetBar.LabelItem
    Private WithEvents txt_cerca As DevComponents.DotNetBar.TextBoxItem
    Private WithEvents ComboBoxItem1 As DevComponents.DotNetBar.ComboBoxItem
    Private WithEvents bt_cerca As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_cancella_ricerca As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents mImageList As System.Windows.Forms.ImageList
    Friend WithEvents RibbonBar2 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents bt_salva_come_doc As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents ButtonItem1 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents ButtonItem2 As DevComponents.DotNetBar.ButtonItem
    Private WithEvents bt_ferma As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents VisualizzaLegameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
