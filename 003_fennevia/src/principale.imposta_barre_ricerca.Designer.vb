Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(principale))
        Me.LabelItem35.Name = "LabelItem35"
        Me.LabelItem35.Text = " "
        '
        'ItemContainer14
        '
        Me.ItemContainer14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer14.ItemSpacing = 3
        Me.ItemContainer14.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer14.Name = "ItemContainer14"
        Me.ItemContainer14.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem56, Me.bt_gruppi, Me.LabelItem37})
        Me.ItemContainer14.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer14.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer14.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'ButtonItem56
        '
        Me.ButtonItem56.AutoExpandOnClick = True
        Me.ButtonItem56.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem56.Image = CType(resources.GetObject("ButtonItem56.Image"), System.Drawing.Image)
        Me.ButtonItem56.Name = "ButtonItem56"
        Me.ButtonItem56.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem21, Me.visuale_list, Me.LabelItem32, Me.LabelItem20, Me.LabelItem27, Me.combo_visu_categorie_carpette, Me.LabelItem19, Me.LabelItem28})
        Me.ButtonItem56.Text = "&Visuale Raccoglitori"
        Me.ButtonItem56.Tooltip = "Modifica la visualizzazione dei Raccoglitori (Categorie)"
        '
        'LabelItem21
        '
        Me.LabelItem21.BackColor = System.Drawing.Color.White
        Me.LabelItem21.Image = CType(resources.GetObject("LabelItem21.Image"), System.Drawing.Image)
        Me.LabelItem21.Name = "LabelItem21"
        Me.LabelItem21.Text = "Cambia visuale delle icone"
        '
        'visuale_list
        '
        Me.visuale_list.ComboWidth = 250
        Me.visuale_list.DropDownHeight = 106
        Me.visuale_list.Name = "visuale_list"
        Me.visuale_list.Text = "ComboBoxItem1"
        '
        'LabelItem32
        '
        Me.LabelItem32.BackColor = System.Drawing.Color.White
        Me.LabelItem32.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem32.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem32.Name = "LabelItem32"
        Me.LabelItem32.PaddingBottom = 1
        Me.LabelItem32.PaddingLeft = 10
        Me.LabelItem32.PaddingTop = 1
        Me.LabelItem32.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem32.Text = "  "
        '
        'LabelItem20
        '
        Me.LabelItem20.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem20.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem20.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem20.Name = "LabelItem20"
        Me.LabelItem20.PaddingBottom = 1
        Me.LabelItem20.PaddingLeft = 10
        Me.LabelItem20.PaddingTop = -12
        Me.LabelItem20.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem20.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem26})
        Me.LabelItem20.Text = " "
        '
        'LabelItem26
        '
        Me.LabelItem26.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem26.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem26.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem26.Name = "LabelItem26"
        Me.LabelItem26.PaddingBottom = 1
        Me.LabelItem26.PaddingLeft = 10
        Me.LabelItem26.PaddingTop = 1
        Me.LabelItem26.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem26.Text = " "
        '
        'LabelItem27
        '
        Me.LabelItem27.BackColor = System.Drawing.Color.White
        Me.LabelItem27.Image = CType(resources.GetObject("LabelItem27.Image"), System.Drawing.Image)
        Me.LabelItem27.Name = "LabelItem27"
        Me.LabelItem27.Text = "Carpette divise per categoria"
        '
        'combo_visu_categorie_carpette
        '
        Me.combo_visu_categorie_carpette.ComboWidth = 250
        Me.combo_visu_categorie_carpette.DropDownHeight = 106
        Me.combo_visu_categorie_carpette.Name = "combo_visu_categorie_carpette"
        Me.combo_visu_categorie_carpette.Text = "ComboBoxItem1"
        '
        'LabelItem19
        '
        Me.LabelItem19.BackColor = System.Drawing.Color.White
        Me.LabelItem19.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem19.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem19.ForeColor = System.Drawing.Color.White
        Me.LabelItem19.Name = "LabelItem19"
        Me.LabelItem19.PaddingBottom = 1
        Me.LabelItem19.PaddingLeft = 10
        Me.LabelItem19.PaddingTop = 1
        Me.LabelItem19.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem19.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem22})
        Me.LabelItem19.Text = "    "
        '
        'LabelItem22
        '
        Me.LabelItem22.BackColor = System.Drawing.Color.White
        Me.LabelItem22.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem22.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem22.ForeColor = System.Drawing.Color.White
        Me.LabelItem22.Name = "LabelItem22"
        Me.LabelItem22.PaddingBottom = 1
        Me.LabelItem22.PaddingLeft = 10
        Me.LabelItem22.PaddingTop = 1
        Me.LabelItem22.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem22.Text = "    "
        '
        'LabelItem28
        '
        Me.LabelItem28.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem28.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem28.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem28.Name = "LabelItem28"
        Me.LabelItem28.PaddingBottom = 1
        Me.LabelItem28.PaddingLeft = 10
        Me.LabelItem28.PaddingTop = -12
        Me.LabelItem28.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem28.Text = " "
        '
        'bt_gruppi
        '
        Me.bt_gruppi.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_gruppi.Image = CType(resources.GetObject("bt_gruppi.Image"), System.Drawing.Image)
        Me.bt_gruppi.Name = "bt_gruppi"
        Me.bt_gruppi.Text = "Gestisci Gruppi"
        Me.bt_gruppi.Tooltip = "Crea dei gruppi per riorganizzare meglio le Categorie."
        '
        'LabelItem37
        '
        Me.LabelItem37.Name = "LabelItem37"
        Me.LabelItem37.Text = "                     "
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.RibbonPanel2.Controls.Add(Me.RibbonBar5)
        Me.RibbonPanel2.Controls.Add(Me.RibbonBar4)
        Me.RibbonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel2.Location = New System.Drawing.Point(0, 58)
        Me.RibbonPanel2.Name = "RibbonPanel2"
        Me.RibbonPanel2.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.RibbonPanel2.Size = New System.Drawing.Size(1276, 128)
        Me.RibbonPanel2.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel2.TabIndex = 2
        Me.BunifuToolTip1.SetToolTip(Me.RibbonPanel2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonPanel2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonPanel2, "")
        Me.RibbonPanel2.Visible = False
        '
        'RibbonBar5
        '
        Me.RibbonBar5.AutoOverflowEnabled = True
        Me.RibbonBar5.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.ContainerControlProcessDialogKey = True
        Me.RibbonBar5.DialogLauncherVisible = True
        Me.RibbonBar5.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar5.DragDropSupport = True
        Me.RibbonBar5.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_compatta_db, Me.ButtonItem6, Me.bt_cancella_cache, Me.bt_log})
        Me.RibbonBar5.Location = New System.Drawing.Point(446, 0)
        Me.RibbonBar5.Name = "RibbonBar5"
        Me.RibbonBar5.Size = New System.Drawing.Size(477, 126)
        Me.RibbonBar5.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.RibbonBar5.TabIndex = 24
        Me.RibbonBar5.Text = "Manutenzione"
        Me.RibbonBar5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar5.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuToolTip1.SetToolTip(Me.RibbonBar5, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonBar5, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonBar5, "")
        Me.RibbonBar5.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'bt_compatta_db
        '
        Me.bt_compatta_db.Image = CType(resources.GetObject("bt_compatta_db.Image"), System.Drawing.Image)
        Me.bt_compatta_db.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_compatta_db.ImageSmall = CType(resources.GetObject("bt_compatta_db.ImageSmall"), System.Drawing.Image)
        Me.bt_compatta_db.Name = "bt_compatta_db"
        Me.bt_compatta_db.Text = "&Verifica integrita' del database e compattalo"
        '
        'ButtonItem6
        '
        Me.ButtonItem6.Image = CType(resources.GetObject("ButtonItem6.Image"), System.Drawing.Image)
        Me.ButtonItem6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem6.ImageSmall = CType(resources.GetObject("ButtonItem6.ImageSmall"), System.Drawing.Image)
        Me.ButtonItem6.Name = "ButtonItem6"
        Me.ButtonItem6.Text = "Verifica se tutti i Documenti sono presenti nella cartella"
        '
        'bt_cancella_cache
        '
        Me.bt_cancella_cache.Image = CType(resources.GetObject("bt_cancella_cache.Image"), System.Drawing.Image)
        Me.bt_cancella_cache.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_cancella_cache.ImageSmall = CType(resources.GetObject("bt_cancella_cache.ImageSmall"), System.Drawing.Image)
        Me.bt_cancella_cache.Name = "bt_cancella_cache"
        Me.bt_cancella_cache.SubItemsExpandWidth = 14
        Me.bt_cancella_cache.Text = "&Verifica e cancella eventuali file inutili dalla cartella"
        '
        'bt_log
        '
        Me.bt_log.Image = CType(resources.GetObject("bt_log.Image"), System.Drawing.Image)
        Me.bt_log.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_log.ImageSmall = CType(resources.GetObject("bt_log.ImageSmall"), System.Drawing.Image)
        Me.bt_log.Name = "bt_log"
        Me.bt_log.SubItemsExpandWidth = 14
        Me.bt_log.Text = "&Visualizza i Log delle operazioni principali effettuate"
        '
        'RibbonBar4
        '
        Me.RibbonBar4.AutoOverflowEnabled = True
        Me.RibbonBar4.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.ContainerControlProcessDialogKey = True
        Me.RibbonBar4.DialogLauncherVisible = True
        Me.RibbonBar4.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar4.DragDropSupport = True
        Me.RibbonBar4.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_backdoc, Me.bt_ripristino_cancella_back, Me.bt_bk_ftp, Me.ItemContainer6, Me.ItemContainer20})
        Me.RibbonBar4.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar4.Name = "RibbonBar4"
        Me.RibbonBar4.Size = New System.Drawing.Size(443, 126)
        Me.RibbonBar4.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.RibbonBar4.TabIndex = 2
        Me.RibbonBar4.Text = "Backup"
        Me.RibbonBar4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar4.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuToolTip1.SetToolTip(Me.RibbonBar4, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonBar4, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonBar4, "")
        Me.RibbonBar4.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'bt_backdoc
        '
        Me.bt_backdoc.Image = CType(resources.GetObject("bt_backdoc.Image"), System.Drawing.Image)
        Me.bt_backdoc.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_backdoc.ImageSmall = CType(resources.GetObject("bt_backdoc.ImageSmall"), System.Drawing.Image)
        Me.bt_backdoc.Name = "bt_backdoc"
        Me.bt_backdoc.Text = "Effettua un Backup"
        '
        'bt_ripristino_cancella_back
        '
        Me.bt_ripristino_cancella_back.Image = CType(resources.GetObject("bt_ripristino_cancella_back.Image"), System.Drawing.Image)
        Me.bt_ripristino_cancella_back.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_ripristino_cancella_back.ImageSmall = CType(resources.GetObject("bt_ripristino_cancella_back.ImageSmall"), System.Drawing.Image)
        Me.bt_ripristino_cancella_back.Name = "bt_ripristino_cancella_back"
        Me.bt_ripristino_cancella_back.Text = "Ripristina o Cancella Backup"
        '
        'bt_bk_ftp
        '
        Me.bt_bk_ftp.Image = CType(resources.GetObject("bt_bk_ftp.Image"), System.Drawing.Image)
        Me.bt_bk_ftp.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_bk_ftp.ImageSmall = CType(resources.GetObject("bt_bk_ftp.ImageSmall"), System.Drawing.Image)
        Me.bt_bk_ftp.Name = "bt_bk_ftp"
        Me.bt_bk_ftp.SubItemsExpandWidth = 14
        Me.bt_bk_ftp.Text = "Attiva              Backup via Ftp"
        '
        'ItemContainer6
        '
        Me.ItemContainer6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.ItemSpacing = 3
        Me.ItemContainer6.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer6.Name = "ItemContainer6"
        Me.ItemContainer6.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_esporta_importa, Me.bt_Del_all_back, Me.LabelItem33})
        Me.ItemContainer6.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer6.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'bt_esporta_importa
        '
        Me.bt_esporta_importa.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_esporta_importa.Image = CType(resources.GetObject("bt_esporta_importa.Image"), System.Drawing.Image)
        Me.bt_esporta_importa.Name = "bt_esporta_importa"
        Me.bt_esporta_importa.Text = "&Esporta e Importa archivi"
        '
        'bt_Del_all_back
        '
        Me.bt_Del_all_back.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_Del_all_back.Image = CType(resources.GetObject("bt_Del_all_back.Image"), System.Drawing.Image)
        Me.bt_Del_all_back.Name = "bt_Del_all_back"
        Me.bt_Del_all_back.Text = "&Cancella Vecchi Backup"
        '
        'LabelItem33
        '
        Me.LabelItem33.Name = "LabelItem33"
        Me.LabelItem33.Text = "   "
        '
        'ItemContainer20
        '
        Me.ItemContainer20.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer20.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer20.Name = "ItemContainer20"
        Me.ItemContainer20.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem54})
        Me.ItemContainer20.Text = " "
        Me.ItemContainer20.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer20.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem54
        '
        Me.LabelItem54.Name = "LabelItem54"
        Me.LabelItem54.Text = "  "
        '
        'ApplicationButton1
        '
        Me.ApplicationButton1.AutoExpandOnClick = True
        Me.ApplicationButton1.CanCustomize = False
        Me.ApplicationButton1.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Image
        Me.ApplicationButton1.Image = CType(resources.GetObject("ApplicationButton1.Image"), System.Drawing.Image)
        Me.ApplicationButton1.ImageFixedSize = New System.Drawing.Size(16, 16)
        Me.ApplicationButton1.ImagePaddingHorizontal = 0
        Me.ApplicationButton1.ImagePaddingVertical = 1
        Me.ApplicationButton1.Name = "ApplicationButton1"
        Me.ApplicationButton1.ShowSubItems = False
        Me.ApplicationButton1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer1})
        Me.ApplicationButton1.Text = "&Menu'"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.Class = "RibbonFileMenuContainer"
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.FixedSize = New System.Drawing.Size(910, 650)
        Me.ItemContainer1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2, Me.ItemContainer4})
        Me.ItemContainer1.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.TitleStyle.CornerDiameter = 15
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.TitleVisible = False
        Me.ItemContainer1.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.Class = "RibbonFileMenuTwoColumnContainer"
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.ItemSpacing = 0
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer3, Me.recente_contenitore})
        Me.ItemContainer2.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.Class = "RibbonFileMenuColumnOneContainer"
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer3.MinimumSize = New System.Drawing.Size(120, 465)
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem45, Me.ButtonItem9, Me.ButtonItem10, Me.ButtonItem11, Me.LabelItem10, Me.ButtonItem12, Me.bt_attiva1})
        Me.ItemContainer3.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem45
        '
        Me.LabelItem45.Name = "LabelItem45"
        Me.LabelItem45.Text = vbCrLf
        '
        'ButtonItem9
        '
        Me.ButtonItem9.Image = CType(resources.GetObject("ButtonItem9.Image"), System.Drawing.Image)
        Me.ButtonItem9.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem9.ImageSmall = CType(resources.GetObject("ButtonItem9.ImageSmall"), System.Drawing.Image)
        Me.ButtonItem9.Name = "ButtonItem9"
        Me.ButtonItem9.Text = "Stampa Documenti (F3)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonItem10
        '
        Me.ButtonItem10.Image = CType(resources.GetObject("ButtonItem10.Image"), System.Drawing.Image)
        Me.ButtonItem10.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem10.ImageSmall = CType(resources.GetObject("ButtonItem10.ImageSmall"), System.Drawing.Image)
        Me.ButtonItem10.Name = "ButtonItem10"
        Me.ButtonItem10.Text = "Aggiornamenti (F2)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ButtonItem11
        '
        Me.ButtonItem11.Image = CType(resources.GetObject("ButtonItem11.Image"), System.Drawing.Image)
        Me.ButtonItem11.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem11.ImageSmall = CType(resources.GetObject("ButtonItem11.ImageSmall"), System.Drawing.Image)
        Me.ButtonItem11.Name = "ButtonItem11"
        Me.ButtonItem11.Text = "Modifica Percorsi (F4)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LabelItem10
        '
        Me.LabelItem10.Name = "LabelItem10"
        Me.LabelItem10.Text = "    "
        '
        'ButtonItem12
        '
        Me.ButtonItem12.Image = CType(resources.GetObject("ButtonItem12.Image"), System.Drawing.Image)
        Me.ButtonItem12.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem12.ImageSmall = CType(resources.GetObject("ButtonItem12.ImageSmall"), System.Drawing.Image)
        Me.ButtonItem12.Name = "ButtonItem12"
        Me.ButtonItem12.Text = "Informazioni" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'bt_attiva1
        '
        Me.bt_attiva1.Image = CType(resources.GetObject("bt_attiva1.Image"), System.Drawing.Image)
        Me.bt_attiva1.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_attiva1.ImageSmall = CType(resources.GetObject("bt_attiva1.ImageSmall"), System.Drawing.Image)
        Me.bt_attiva1.Name = "bt_attiva1"
        Me.bt_attiva1.Text = "Attivazione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'recente_contenitore
        '
        Me.recente_contenitore.BackgroundStyle.BackColor = System.Drawing.Color.White
        Me.recente_contenitore.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.recente_contenitore.DefaultSize = New System.Drawing.Size(156, 470)
        Me.recente_contenitore.EnableGalleryPopup = False
        Me.recente_contenitore.EqualItemSize = True
        Me.recente_contenitore.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.recente_contenitore.MinimumSize = New System.Drawing.Size(782, 620)
        Me.recente_contenitore.MultiLine = False
        Me.recente_contenitore.Name = "recente_contenitore"
        Me.recente_contenitore.PopupUsesStandardScrollbars = False
        Me.recente_contenitore.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.recente_contenitore.TitleStyle.BackColor = System.Drawing.Color.White
        Me.recente_contenitore.TitleStyle.BackColor2 = System.Drawing.Color.White
        Me.recente_contenitore.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.recente_contenitore.TitleStyle.TextTrimming = DevComponents.DotNetBar.eStyleTextTrimming.None
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BackgroundStyle.Class = "RibbonFileMenuBottomContainer"
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.HorizontalItemAlignment = DevComponents.DotNetBar.eHorizontalItemsAlignment.Right
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_cronologia_doc, Me.bt_gestione_utenti, Me.ButtonItem13, Me.ButtonItem62})
        Me.ItemContainer4.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'bt_cronologia_doc
        '
        Me.bt_cronologia_doc.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_cronologia_doc.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.bt_cronologia_doc.Image = CType(resources.GetObject("bt_cronologia_doc.Image"), System.Drawing.Image)
        Me.bt_cronologia_doc.Name = "bt_cronologia_doc"
        Me.bt_cronologia_doc.SubItemsExpandWidth = 24
        Me.bt_cronologia_doc.Text = "Cronologia delle modifche sui documenti"
        '
        'bt_gestione_utenti
        '
        Me.bt_gestione_utenti.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_gestione_utenti.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.bt_gestione_utenti.Image = CType(resources.GetObject("bt_gestione_utenti.Image"), System.Drawing.Image)
        Me.bt_gestione_utenti.ImagePaddingHorizontal = 15
        Me.bt_gestione_utenti.Name = "bt_gestione_utenti"
        Me.bt_gestione_utenti.SubItemsExpandWidth = 24
        Me.bt_gestione_utenti.Text = " Gestione Utenti (F10)"
        '
        'ButtonItem13
        '
        Me.ButtonItem13.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem13.Image = CType(resources.GetObject("ButtonItem13.Image"), System.Drawing.Image)
        Me.ButtonItem13.ImagePaddingHorizontal = 15
        Me.ButtonItem13.Name = "ButtonItem13"
        Me.ButtonItem13.SubItemsExpandWidth = 24
        Me.ButtonItem13.Text = " Impo&stazioni (F1)"
        '
        'ButtonItem62
        '
        Me.ButtonItem62.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem62.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonItem62.Image = CType(resources.GetObject("ButtonItem62.Image"), System.Drawing.Image)
        Me.ButtonItem62.Name = "ButtonItem62"
        Me.ButtonItem62.SubItemsExpandWidth = 24
        Me.ButtonItem62.Text = " E&sci dal programma"
        '
        'RibbonTabItem4
        '
        Me.RibbonTabItem4.Checked = True
        Me.RibbonTabItem4.Name = "RibbonTabItem4"
        Me.RibbonTabItem4.Panel = Me.RibbonPanel3
        Me.RibbonTabItem4.Text = "PRINCIPALE"
        '
        'RibbonTabItem3
        '
        Me.RibbonTabItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.RibbonTabItem3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RibbonTabItem3.Image = CType(resources.GetObject("RibbonTabItem3.Image"), System.Drawing.Image)
        Me.RibbonTabItem3.Name = "RibbonTabItem3"
        Me.RibbonTabItem3.Panel = Me.RibbonPanel2
        Me.RibbonTabItem3.Text = "BACKUP E MANUTENZIONE"
        '
        'ButtonItem63
        '
        Me.ButtonItem63.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem63.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem63.Image = CType(resources.GetObject("ButtonItem63.Image"), System.Drawing.Image)
        Me.ButtonItem63.ImageListSizeSelection = DevComponents.DotNetBar.eButtonImageListSelection.Default
        Me.ButtonItem63.Name = "ButtonItem63"
        Me.ButtonItem63.Text = "ORGANIGRAMMA"
        '
        'LabelItem11
        '
        Me.LabelItem11.Name = "LabelItem11"
        Me.LabelItem11.Text = "               "
        '
        'ButtonItem64
        '
        Me.ButtonItem64.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem64.ForeColor = System.Drawing.Color.Silver
        Me.ButtonItem64.HotForeColor = System.Drawing.Color.White
        Me.ButtonItem64.HotTrackingStyle = DevComponents.DotNetBar.eHotTrackingStyle.Color
        Me.ButtonItem64.Name = "ButtonItem64"
        Me.ButtonItem64.Text = "Cosa sono i Raccoglitori  ?!?"
        Me.ButtonItem64.Tooltip = "Raccoglitori o Categorie."
        '
        'ButtonItem68
        '
        Me.ButtonItem68.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem68.Image = CType(resources.GetObject("ButtonItem68.Image"), System.Drawing.Image)
        Me.ButtonItem68.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.ButtonItem68.Name = "ButtonItem68"
        Me.ButtonItem68.Text = "Aggiorna"
        Me.ButtonItem68.Tooltip = "Verifica aggiornamenti"
        '
        'bt_statistiche
        '
        Me.bt_statistiche.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_statistiche.Image = CType(resources.GetObject("bt_statistiche.Image"), System.Drawing.Image)
        Me.bt_statistiche.Name = "bt_statistiche"
        Me.bt_statistiche.Text = "Statistiche"
        Me.bt_statistiche.Tooltip = "Statistiche del programma"
        '
        'bt_web
        '
        Me.bt_web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_web.Image = CType(resources.GetObject("bt_web.Image"), System.Drawing.Image)
        Me.bt_web.Name = "bt_web"
        Me.bt_web.Text = "ButtonItem58"
        '
        'b_attiva
        '
        Me.b_attiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.b_attiva.Image = CType(resources.GetObject("b_attiva.Image"), System.Drawing.Image)
        Me.b_attiva.ImageSmall = CType(resources.GetObject("b_attiva.ImageSmall"), System.Drawing.Image)
        Me.b_attiva.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.b_attiva.Name = "b_attiva"
        Me.b_attiva.Text = "ATTIVA"
        Me.b_attiva.Tooltip = "Attivazione con donazione"
        '
        'bt_impost
        '
        Me.bt_impost.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_impost.Image = CType(resources.GetObject("bt_impost.Image"), System.Drawing.Image)
        Me.bt_impost.ItemAlignment = DevComponents.DotNetBar.eItemAlignment.Far
        Me.bt_impost.Name = "bt_impost"
        Me.bt_impost.Text = "Impostazioni"
        Me.bt_impost.Tooltip = "Impostazioni del programma"
        '
        'bt_about
        '
        Me.bt_about.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_about.Image = CType(resources.GetObject("bt_about.Image"), System.Drawing.Image)
        Me.bt_about.ImagePaddingHorizontal = 6
        Me.bt_about.ImagePaddingVertical = 8
        Me.bt_about.Name = "bt_about"
        Me.bt_about.Text = "INFO"
        Me.bt_about.Tooltip = "Informazioni"
        '
        'ButtonItem1
        '
        Me.ButtonItem1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonItem1.Image = CType(resources.GetObject("ButtonItem1.Image"), System.Drawing.Image)
        Me.ButtonItem1.Name = "ButtonItem1"
        Me.ButtonItem1.Text = "Facebook"
        '
        'RibbonTabItemGroup3
        '
        Me.RibbonTabItemGroup3.Color = DevComponents.DotNetBar.eRibbonTabGroupColor.Blue
        Me.RibbonTabItemGroup3.GroupTitle = "Backup"
        Me.RibbonTabItemGroup3.Name = "RibbonTabItemGroup3"
        Me.RibbonTabItemGroup3.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.RibbonTabItemGroup3.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.RibbonTabItemGroup3.Style.BackColorGradientAngle = 90
        Me.RibbonTabItemGroup3.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup3.Style.BorderBottomWidth = 1
        Me.RibbonTabItemGroup3.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.RibbonTabItemGroup3.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup3.Style.BorderLeftWidth = 1
        Me.RibbonTabItemGroup3.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup3.Style.BorderRightWidth = 1
        Me.RibbonTabItemGroup3.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.RibbonTabItemGroup3.Style.BorderTopWidth = 1
        Me.RibbonTabItemGroup3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonTabItemGroup3.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.RibbonTabItemGroup3.Style.TextColor = System.Drawing.Color.Black
        Me.RibbonTabItemGroup3.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        'men_mail_entrata
        '
        Me.men_mail_entrata.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_mail_entrata.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_mail_entrata.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem12, Me.ToolStripSeparator20, Me.ToolStripMenuItem13})
        Me.men_mail_entrata.Name = "ContextMenuStrip3"
        Me.men_mail_entrata.Size = New System.Drawing.Size(187, 58)
        Me.BunifuToolTip1.SetToolTip(Me.men_mail_entrata, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_mail_entrata, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_mail_entrata, "")
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = CType(resources.GetObject("ToolStripMenuItem12.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(186, 24)
        Me.ToolStripMenuItem12.Text = "Modifica / Sostituisci"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(183, 6)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Image = CType(resources.GetObject("ToolStripMenuItem13.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(186, 24)
        Me.ToolStripMenuItem13.Text = "Elimina Email"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.bt_ricerca_avanzata)
        Me.Panel1.Controls.Add(Me.cercaper)
        Me.Panel1.Controls.Add(Me.BunifuTextBox1)
        Me.Panel1.Controls.Add(Me.text_cerca)
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Location = New System.Drawing.Point(217, 187)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1067, 31)
        Me.Panel1.TabIndex = 226
        Me.BunifuToolTip1.SetToolTip(Me.Panel1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel1, "")
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Transparent
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(513, 6)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(28, 26)
        Me.Button3.TabIndex = 2192
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.Button3, "Resetta le impostazioni di filtro sui documenti solo della barra superiore.")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button3, CType(resources.GetObject("Button3.ToolTipIcon"), System.Drawing.Image))
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button3, "Azzera i parametri")
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'bt_ricerca_avanzata
        '
        Me.bt_ricerca_avanzata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ricerca_avanzata.Image = CType(resources.GetObject("bt_ricerca_avanzata.Image"), System.Drawing.Image)
        Me.bt_ricerca_avanzata.Location = New System.Drawing.Point(17, 11)
        Me.bt_ricerca_avanzata.Name = "bt_ricerca_avanzata"
        Me.bt_ricerca_avanzata.Size = New System.Drawing.Size(20, 19)
        Me.bt_ricerca_avanzata.TabIndex = 2167
        Me.bt_ricerca_avanzata.TabStop = False
        Me.bt_ricerca_avanzata.Tag = "Aggiungi un Utente"
        Me.BunifuToolTip1.SetToolTip(Me.bt_ricerca_avanzata, "Cerca tra i documenti")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_ricerca_avanzata, CType(resources.GetObject("bt_ricerca_avanzata.ToolTipIcon"), System.Drawing.Image))
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_ricerca_avanzata, "Ricerca Avanzata")
        '
        'cercaper
        '
        Me.cercaper.BackColor = System.Drawing.Color.White
        Me.cercaper.BackgroundColor = System.Drawing.Color.White
        Me.cercaper.BorderColor = System.Drawing.Color.White
        Me.cercaper.BorderRadius = 1
        Me.cercaper.Color = System.Drawing.Color.White
        Me.cercaper.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.cercaper.DisabledBackColor = System.Drawing.Color.Gray
        Me.cercaper.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.cercaper.DisabledColor = System.Drawing.Color.Gray
        Me.cercaper.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.cercaper.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.cercaper.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cercaper.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thin
        Me.cercaper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cercaper.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.cercaper.FillDropDown = False
        Me.cercaper.FillIndicator = False
        Me.cercaper.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cercaper.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.cercaper.ForeColor = System.Drawing.Color.Silver
        Me.cercaper.FormattingEnabled = True
        Me.cercaper.Icon = Nothing
        Me.cercaper.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.cercaper.IndicatorColor = System.Drawing.Color.Teal
        Me.cercaper.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.cercaper.IndicatorThickness = 2
        Me.cercaper.IsDropdownOpened = False
        Me.cercaper.ItemBackColor = System.Drawing.Color.White
        Me.cercaper.ItemBorderColor = System.Drawing.Color.White
        Me.cercaper.ItemForeColor = System.Drawing.Color.Black
        Me.cercaper.ItemHeight = 18
        Me.cercaper.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cercaper.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.cercaper.ItemTopMargin = 0
        Me.cercaper.Location = New System.Drawing.Point(38, 7)
        Me.cercaper.Name = "cercaper"
        Me.cercaper.Size = New System.Drawing.Size(129, 24)
        Me.cercaper.TabIndex = 2179
        Me.cercaper.Text = Nothing
        Me.cercaper.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.cercaper.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.cercaper, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.cercaper, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.cercaper, "")
        '
        'BunifuTextBox1
        '
        Me.BunifuTextBox1.BackColor = System.Drawing.Color.White
        Me.BunifuTextBox1.Border.BackgroundImage = CType(resources.GetObject("BunifuTextBox1.Border.BackgroundImage"), System.Drawing.Image)
        Me.BunifuTextBox1.Border.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuTextBox1.Border.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BunifuTextBox1.Border.BorderLightGradientAngle = 0
        Me.BunifuTextBox1.Border.Class = "TextBoxBorder"
        Me.BunifuTextBox1.Border.CornerDiameter = 0
        Me.BunifuTextBox1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuTextBox1.ButtonCustom.Image = CType(resources.GetObject("BunifuTextBox1.ButtonCustom.Image"), System.Drawing.Image)
        Me.BunifuTextBox1.ButtonCustom2.Image = CType(resources.GetObject("BunifuTextBox1.ButtonCustom2.Image"), System.Drawing.Image)
        Me.BunifuTextBox1.DisabledBackColor = System.Drawing.Color.White
        Me.BunifuTextBox1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BunifuTextBox1.ForeColor = System.Drawing.Color.Black
        Me.BunifuTextBox1.Location = New System.Drawing.Point(323, 9)
        Me.BunifuTextBox1.Name = "BunifuTextBox1"
        Me.BunifuTextBox1.PreventEnterBeep = True
        Me.BunifuTextBox1.Size = New System.Drawing.Size(182, 22)
        Me.BunifuTextBox1.TabIndex = 2191
        Me.BunifuToolTip1.SetToolTip(Me.BunifuTextBox1, "Filtra i Documenti e le Categorie contenenti nel nome i caratteri da te digitati.")
        Me.BunifuToolTip1.SetToolTipIcon(Me.BunifuTextBox1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.BunifuTextBox1, "")
        Me.BunifuTextBox1.WatermarkColor = System.Drawing.Color.Silver
        Me.BunifuTextBox1.WatermarkImage = CType(resources.GetObject("BunifuTextBox1.WatermarkImage"), System.Drawing.Image)
        Me.BunifuTextBox1.WatermarkText = "  Filtra Documenti e Categorie"
        '
        'text_cerca
        '
        Me.text_cerca.BackColor = System.Drawing.Color.White
        Me.text_cerca.Border.BackgroundImage = CType(resources.GetObject("text_cerca.Border.BackgroundImage"), System.Drawing.Image)
        Me.text_cerca.Border.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_cerca.Border.BorderColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.text_cerca.Border.BorderLightGradientAngle = 0
        Me.text_cerca.Border.Class = "TextBoxBorder"
        Me.text_cerca.Border.CornerDiameter = 0
        Me.text_cerca.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.text_cerca.ButtonCustom.Image = CType(resources.GetObject("text_cerca.ButtonCustom.Image"), System.Drawing.Image)
        Me.text_cerca.ButtonCustom2.Image = CType(resources.GetObject("text_cerca.ButtonCustom2.Image"), System.Drawing.Image)
        Me.text_cerca.DisabledBackColor = System.Drawing.Color.White
        Me.text_cerca.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.text_cerca.ForeColor = System.Drawing.Color.Black
        Me.text_cerca.Location = New System.Drawing.Point(169, 9)
        Me.text_cerca.Name = "text_cerca"
        Me.text_cerca.PreventEnterBeep = True
        Me.text_cerca.Size = New System.Drawing.Size(152, 22)
        Me.text_cerca.TabIndex = 2189
        Me.BunifuToolTip1.SetToolTip(Me.text_cerca, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.text_cerca, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.text_cerca, "")
        Me.text_cerca.WatermarkColor = System.Drawing.Color.Silver
        Me.text_cerca.WatermarkImage = CType(resources.GetObject("text_cerca.WatermarkImage"), System.Drawing.Image)
        Me.text_cerca.WatermarkText = "  Cerca un Documento"
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Silver
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(925, 10)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(133, 22)
        Me.Button2.TabIndex = 2177
        Me.Button2.Text = "Apri Drag And Drop"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.Button2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button2, "")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'mImageList
        '
        Me.mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ora_attuale
        '
        Me.ora_attuale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ora_attuale.BackColor = System.Drawing.SystemColors.Control
        Me.ora_attuale.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ora_attuale.Enabled = False
        Me.ora_attuale.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.ora_attuale.ForeColor = System.Drawing.Color.Black
        Me.ora_attuale.Location = New System.Drawing.Point(41, 149)
        Me.ora_attuale.Name = "ora_attuale"
        Me.ora_attuale.ReadOnly = True
        Me.ora_attuale.Size = New System.Drawing.Size(131, 16)
        Me.ora_attuale.TabIndex = 2169
        Me.ora_attuale.Text = "00:00"
        Me.ora_attuale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.ora_attuale, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ora_attuale, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ora_attuale, "")
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.OfficeMobile2014
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(1, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(199, Byte), Integer)))
        '
        'elementStyle8
        '
        Me.elementStyle8.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.elementStyle8.Name = "elementStyle8"
        Me.elementStyle8.TextColor = System.Drawing.SystemColors.ControlText
        '
        'men_listview
        '
        Me.men_listview.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_listview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaDocumentoToolStripMenuItem, Me.ToolStripSeparator28, Me.CreaContenitoreToolStripMenuItem, Me.ToolStripSeparator32, Me.ToolStripMenuItem5, Me.ToolStripSeparator11, Me.PluginFondamentaliToolStripMenuItem, Me.ToolStripSeparator38, Me.StampaListaDocumentiToolStripMenuItem, Me.ToolStripSeparator33, Me.BackupToolStripMenuItem, Me.ToolStripSeparator34, Me.ManutenzioneToolStripMenuItem})
        Me.men_listview.Name = "men_listview"
        Me.men_listview.Size = New System.Drawing.Size(204, 194)
        Me.BunifuToolTip1.SetToolTip(Me.men_listview, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_listview, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_listview, "")
        '
        'CreaDocumentoToolStripMenuItem
        '
        Me.CreaDocumentoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuovoDocumentoToolStripMenuItem, Me.ToolStripSeparator31, Me.NuovoPromemoriaToolStripMenuItem, Me.ToolStripSeparator29, Me.NuovaMemoToolStripMenuItem, Me.ToolStripSeparator30, Me.NuovaEmailToolStripMenuItem})
        Me.CreaDocumentoToolStripMenuItem.Image = CType(resources.GetObject("CreaDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreaDocumentoToolStripMenuItem.Name = "CreaDocumentoToolStripMenuItem"
        Me.CreaDocumentoToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CreaDocumentoToolStripMenuItem.Text = "Crea Documento"
        '
        'NuovoDocumentoToolStripMenuItem
        '
        Me.NuovoDocumentoToolStripMenuItem.Image = CType(resources.GetObject("NuovoDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NuovoDocumentoToolStripMenuItem.Name = "NuovoDocumentoToolStripMenuItem"
        Me.NuovoDocumentoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.NuovoDocumentoToolStripMenuItem.Text = "Nuovo Documento"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(177, 6)
        '
        'NuovoPromemoriaToolStripMenuItem
        '
        Me.NuovoPromemoriaToolStripMenuItem.Image = CType(resources.GetObject("NuovoPromemoriaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NuovoPromemoriaToolStripMenuItem.Name = "NuovoPromemoriaToolStripMenuItem"
        Me.NuovoPromemoriaToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.NuovoPromemoriaToolStripMenuItem.Text = "Nuovo Promemoria"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(177, 6)
        '
        'NuovaMemoToolStripMenuItem
        '
        Me.NuovaMemoToolStripMenuItem.Image = CType(resources.GetObject("NuovaMemoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NuovaMemoToolStripMenuItem.Name = "NuovaMemoToolStripMenuItem"
        Me.NuovaMemoToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.NuovaMemoToolStripMenuItem.Text = "Nuova Memo"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(177, 6)
        '
        'NuovaEmailToolStripMenuItem
        '
        Me.NuovaEmailToolStripMenuItem.Image = CType(resources.GetObject("NuovaEmailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NuovaEmailToolStripMenuItem.Name = "NuovaEmailToolStripMenuItem"
        Me.NuovaEmailToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.NuovaEmailToolStripMenuItem.Text = "Nuova Email"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(200, 6)
        '
        'CreaContenitoreToolStripMenuItem
        '
        Me.CreaContenitoreToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CreaCarpettaToolStripMenuItem1, Me.ToolStripSeparator27, Me.CreaSottocarpettaToolStripMenuItem1, Me.ToolStripSeparator26, Me.CreaFascicoloToolStripMenuItem1, Me.ToolStripSeparator25, Me.CreaSottofascicoloToolStripMenuItem})
        Me.CreaContenitoreToolStripMenuItem.Image = CType(resources.GetObject("CreaContenitoreToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreaContenitoreToolStripMenuItem.Name = "CreaContenitoreToolStripMenuItem"
        Me.CreaContenitoreToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CreaContenitoreToolStripMenuItem.Text = "Crea Contenitore"
        '
        'CreaCarpettaToolStripMenuItem1
        '
        Me.CreaCarpettaToolStripMenuItem1.Image = CType(resources.GetObject("CreaCarpettaToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CreaCarpettaToolStripMenuItem1.Name = "CreaCarpettaToolStripMenuItem1"
        Me.CreaCarpettaToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.CreaCarpettaToolStripMenuItem1.Text = "Crea Carpetta"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(173, 6)
        '
        'CreaSottocarpettaToolStripMenuItem1
        '
        Me.CreaSottocarpettaToolStripMenuItem1.Image = CType(resources.GetObject("CreaSottocarpettaToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CreaSottocarpettaToolStripMenuItem1.Name = "CreaSottocarpettaToolStripMenuItem1"
        Me.CreaSottocarpettaToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.CreaSottocarpettaToolStripMenuItem1.Text = "Crea Sottocarpetta"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(173, 6)
        '
        'CreaFascicoloToolStripMenuItem1
        '
        Me.CreaFascicoloToolStripMenuItem1.Image = CType(resources.GetObject("CreaFascicoloToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CreaFascicoloToolStripMenuItem1.Name = "CreaFascicoloToolStripMenuItem1"
        Me.CreaFascicoloToolStripMenuItem1.Size = New System.Drawing.Size(176, 22)
        Me.CreaFascicoloToolStripMenuItem1.Text = "Crea Fascicolo"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(173, 6)
        '
        'CreaSottofascicoloToolStripMenuItem
        '
        Me.CreaSottofascicoloToolStripMenuItem.Image = CType(resources.GetObject("CreaSottofascicoloToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreaSottofascicoloToolStripMenuItem.Name = "CreaSottofascicoloToolStripMenuItem"
        Me.CreaSottofascicoloToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.CreaSottofascicoloToolStripMenuItem.Text = "Crea Sottofascicolo"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(200, 6)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = CType(resources.GetObject("ToolStripMenuItem5.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(203, 22)
        Me.ToolStripMenuItem5.Text = "Gestisci Gruppi"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(200, 6)
        '
        'PluginFondamentaliToolStripMenuItem
        '
        Me.PluginFondamentaliToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdobeReaderToolStripMenuItem, Me.ToolStripSeparator39, Me.ConvertitorePDFToolStripMenuItem})
        Me.PluginFondamentaliToolStripMenuItem.Image = CType(resources.GetObject("PluginFondamentaliToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PluginFondamentaliToolStripMenuItem.Name = "PluginFondamentaliToolStripMenuItem"
        Me.PluginFondamentaliToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.PluginFondamentaliToolStripMenuItem.Text = "Plugin Fondamentali"
        '
        'AdobeReaderToolStripMenuItem
        '
        Me.AdobeReaderToolStripMenuItem.Image = CType(resources.GetObject("AdobeReaderToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AdobeReaderToolStripMenuItem.Name = "AdobeReaderToolStripMenuItem"
        Me.AdobeReaderToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.AdobeReaderToolStripMenuItem.Text = "Adobe Reader"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(161, 6)
        '
        'ConvertitorePDFToolStripMenuItem
        '
        Me.ConvertitorePDFToolStripMenuItem.Image = CType(resources.GetObject("ConvertitorePDFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConvertitorePDFToolStripMenuItem.Name = "ConvertitorePDFToolStripMenuItem"
        Me.ConvertitorePDFToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.ConvertitorePDFToolStripMenuItem.Text = "Convertitore PDF"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(200, 6)
        '
        'StampaListaDocumentiToolStripMenuItem
        '
        Me.StampaListaDocumentiToolStripMenuItem.Image = CType(resources.GetObject("StampaListaDocumentiToolStripMenuItem.Image"), System.Drawing.Image)
    End Sub
End Class
