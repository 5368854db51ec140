Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata mediante Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(principale))
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("", System.Windows.Forms.HorizontalAlignment.Left)
        Me.buttonItem18 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem19 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem22 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem30 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem31 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem32 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem33 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem34 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem35 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem36 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem37 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem38 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem39 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem40 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem41 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem42 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem43 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem44 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem45 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem46 = New DevComponents.DotNetBar.ButtonItem()
        Me.itemContainer7 = New DevComponents.DotNetBar.ItemContainer()
        Me.buttonAlignLeft = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonAlignCenter = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonAlignRight = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonAlignJustify = New DevComponents.DotNetBar.ButtonItem()
        Me.itemContainer8 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem14 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem15 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem16 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem17 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem20 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem21 = New DevComponents.DotNetBar.ButtonItem()
        Me.comboFont = New DevComponents.DotNetBar.ComboBoxItem()
        Me.comboFontSize = New DevComponents.DotNetBar.ComboBoxItem()
        Me.comboItem1 = New DevComponents.Editors.ComboItem()
        Me.comboItem2 = New DevComponents.Editors.ComboItem()
        Me.comboItem3 = New DevComponents.Editors.ComboItem()
        Me.comboItem4 = New DevComponents.Editors.ComboItem()
        Me.comboItem5 = New DevComponents.Editors.ComboItem()
        Me.comboItem6 = New DevComponents.Editors.ComboItem()
        Me.comboItem7 = New DevComponents.Editors.ComboItem()
        Me.comboItem8 = New DevComponents.Editors.ComboItem()
        Me.comboItem9 = New DevComponents.Editors.ComboItem()
        Me.buttonFontBold = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonFontItalic = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonFontUnderline = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonFontStrike = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonTextColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.buttonItem53 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem54 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonCut = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonCopy = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem55 = New DevComponents.DotNetBar.ButtonItem()
        Me.checkBoxItem1 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.checkBoxItem2 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.checkBoxItem3 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.checkBoxItem4 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.checkBoxItem5 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.checkBoxItem6 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.buttonItem50 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem51 = New DevComponents.DotNetBar.ButtonItem()
        Me.buttonItem52 = New DevComponents.DotNetBar.ButtonItem()
        Me.ribbonTabItemGroup1 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.CheckBoxItem7 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem8 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem9 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem10 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem11 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.CheckBoxItem12 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.ButtonItem97 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem98 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem99 = New DevComponents.DotNetBar.ButtonItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.MicroChartItem1 = New DevComponents.DotNetBar.MicroChartItem()
        Me.Timer_Aggiornamenti = New System.Windows.Forms.Timer(Me.components)
        Me.MicroChartItem2 = New DevComponents.DotNetBar.MicroChartItem()
        Me.totaledocumenti = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem3 = New DevComponents.DotNetBar.LabelItem()
        Me.txtDimensioniTotali = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonTabItem2 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.LabelItem2 = New DevComponents.DotNetBar.LabelItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.ComboItem27 = New DevComponents.Editors.ComboItem()
        Me.RibbonTabItemGroup2 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.LabelItem24 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem23 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem25 = New DevComponents.DotNetBar.LabelItem()
        Me.men_documenti = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpostaDiCategoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiungiAPreferitiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.DividiUnDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.InviaFilePerEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.CondividiConToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.condividisuDropBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleDriveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloudPersonalizzatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiaIPercorsiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsportaDocumentoToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_criptafile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProtezionePdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SsssToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sproteggi_doc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LabelItem7 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer10 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem14 = New DevComponents.DotNetBar.LabelItem()
        Me.visualelist = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem15 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer11 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem16 = New DevComponents.DotNetBar.LabelItem()
        Me.combo_vis_categorie_carpette = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem17 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer12 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem18 = New DevComponents.DotNetBar.LabelItem()
        Me.combo_vis_categorie = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem6 = New DevComponents.DotNetBar.LabelItem()
        Me.GalleryContainer2 = New DevComponents.DotNetBar.GalleryContainer()
        Me.LabelItem9 = New DevComponents.DotNetBar.LabelItem()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.men_sotto_carpette = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiUnDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiUnaMemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreaFascicoloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_drop_cloud = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_onedrive_cloud = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_googledrive_cloud = New System.Windows.Forms.ToolStripMenuItem()
        Me.bt_personalizzato_cloud = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpostaInUnaltraCarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.RinominaCarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaCarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.men_promemoria = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EliminaEventoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.men_carpette = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiUnDocumentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConvertiInSottocarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProtezioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModificaPasswordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaPasswordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaCategoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreaScorciatoiaSuDesktopToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.CondividiCarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DropBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneDriveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoogleDriveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloudPersonalizzatoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaCategoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.men_memo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.AggiungiAPreferitiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ribbonControl1 = New DevComponents.DotNetBar.RibbonControl()
        Me.RibbonPanel3 = New DevComponents.DotNetBar.RibbonPanel()
        Me.barra_attivazione = New DevComponents.DotNetBar.RibbonBar()
        Me.bt_attivazione = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar6 = New DevComponents.DotNetBar.RibbonBar()
        Me.ButtonItem3 = New DevComponents.DotNetBar.ButtonItem()
        Me.Bt_add_rubrica = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_gestione_password = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.bt_aggiungi_documenti = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_add_Promemoria = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_add_memo = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_add_email = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer19 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem30 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer5 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer13 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem5 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem43 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem44 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo5 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem48 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo1 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem47 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo6 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem50 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo7 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem51 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo2 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem52 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo3 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem53 = New DevComponents.DotNetBar.LabelItem()
        Me.ck_titolo4 = New DevComponents.DotNetBar.CheckBoxItem()
        Me.LabelItem4 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem5 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem8 = New DevComponents.DotNetBar.LabelItem()
        Me.bt_send_mail = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem2 = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer17 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem36 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer9 = New DevComponents.DotNetBar.ItemContainer()
        Me.barr = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem60 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_stampante = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_prome = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer18 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem39 = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonBar14 = New DevComponents.DotNetBar.RibbonBar()
        Me.bt_aggiungi_carpette = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_aggiungi_sottocarpette = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_aggiungi_fascicolo = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_aggiungi_sottofascicolo = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer15 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem35 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer14 = New DevComponents.DotNetBar.ItemContainer()
        Me.ButtonItem56 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem21 = New DevComponents.DotNetBar.LabelItem()
        Me.visuale_list = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem32 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem20 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem26 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem27 = New DevComponents.DotNetBar.LabelItem()
        Me.combo_visu_categorie_carpette = New DevComponents.DotNetBar.ComboBoxItem()
        Me.LabelItem19 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem22 = New DevComponents.DotNetBar.LabelItem()
        Me.LabelItem28 = New DevComponents.DotNetBar.LabelItem()
        Me.bt_gruppi = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem37 = New DevComponents.DotNetBar.LabelItem()
        Me.RibbonPanel2 = New DevComponents.DotNetBar.RibbonPanel()
        Me.RibbonBar5 = New DevComponents.DotNetBar.RibbonBar()
        Me.bt_compatta_db = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem6 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_cancella_cache = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_log = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonBar4 = New DevComponents.DotNetBar.RibbonBar()
        Me.bt_backdoc = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_ripristino_cancella_back = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_bk_ftp = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer6 = New DevComponents.DotNetBar.ItemContainer()
        Me.bt_esporta_importa = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_Del_all_back = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem33 = New DevComponents.DotNetBar.LabelItem()
        Me.ItemContainer20 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem54 = New DevComponents.DotNetBar.LabelItem()
        Me.ApplicationButton1 = New DevComponents.DotNetBar.ApplicationButton()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.LabelItem45 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem9 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem10 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem11 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem10 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem12 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_attiva1 = New DevComponents.DotNetBar.ButtonItem()
        Me.recente_contenitore = New DevComponents.DotNetBar.GalleryContainer()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.bt_cronologia_doc = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_gestione_utenti = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem13 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem62 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonTabItem4 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.RibbonTabItem3 = New DevComponents.DotNetBar.RibbonTabItem()
        Me.ButtonItem63 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelItem11 = New DevComponents.DotNetBar.LabelItem()
        Me.ButtonItem64 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem68 = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_statistiche = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_web = New DevComponents.DotNetBar.ButtonItem()
        Me.b_attiva = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_impost = New DevComponents.DotNetBar.ButtonItem()
        Me.bt_about = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonItem1 = New DevComponents.DotNetBar.ButtonItem()
        Me.RibbonTabItemGroup3 = New DevComponents.DotNetBar.RibbonTabItemGroup()
        Me.men_mail_entrata = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.bt_ricerca_avanzata = New System.Windows.Forms.PictureBox()
        Me.cercaper = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.BunifuTextBox1 = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.text_cerca = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ora_attuale = New System.Windows.Forms.TextBox()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.elementStyle8 = New DevComponents.DotNetBar.ElementStyle()
        Me.men_listview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CreaDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuovoDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuovoPromemoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuovaMemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuovaEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreaContenitoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreaCarpettaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreaSottocarpettaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreaFascicoloToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreaSottofascicoloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.PluginFondamentaliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdobeReaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConvertitorePDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.StampaListaDocumentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.BackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EffettuaBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.RipristinaBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.ManutenzioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerificaIntegritàDelDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerificaECancellaTemporaneiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisualizzaLogToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBoxItem1 = New DevComponents.DotNetBar.TextBoxItem()
        Me.LabelItem34 = New DevComponents.DotNetBar.LabelItem()
        Me.BunifuToolTip1 = New Bunifu.UI.WinForms.BunifuToolTip(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BunifuShadowPanel3 = New Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.bt_aiutaci_a_crescere = New System.Windows.Forms.Button()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.bt_sito_web = New System.Windows.Forms.Button()
        Me.bt_assistenza_chat = New System.Windows.Forms.Button()
        Me.bt_contatta_programmatore = New System.Windows.Forms.Button()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BunifuShadowPanel2 = New Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.label_txt_user = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.user_logo = New Bunifu.UI.WinForms.BunifuPictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.bt_add_user = New System.Windows.Forms.PictureBox()
        Me.bt_user_edit = New System.Windows.Forms.PictureBox()
        Me.bt_logout = New System.Windows.Forms.PictureBox()
        Me.BunifuShadowPanel1 = New Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ordina_data_da = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.ordinamento1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.KryptonPanel10 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ordinamento = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ordina_data_a = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bar1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nomecarpetta = New System.Windows.Forms.TextBox()
        Me.total_doc_dimensione = New System.Windows.Forms.Label()
        Me.separatore = New System.Windows.Forms.Label()
        Me.tot_documenti = New System.Windows.Forms.Label()
        Me.dlgapri = New System.Windows.Forms.OpenFileDialog()
        Me.apri_scorciatoia = New System.Windows.Forms.Timer(Me.components)
        Me.LabelItem38 = New DevComponents.DotNetBar.LabelItem()
        Me.aggiorna_recenti = New System.Windows.Forms.Timer(Me.components)
        Me.aggiorna_orario = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.men_documenti.SuspendLayout()
        Me.men_sotto_carpette.SuspendLayout()
        Me.men_promemoria.SuspendLayout()
        Me.men_carpette.SuspendLayout()
        Me.men_memo.SuspendLayout()
        Me.ribbonControl1.SuspendLayout()
        Me.RibbonPanel3.SuspendLayout()
        Me.RibbonPanel2.SuspendLayout()
        Me.men_mail_entrata.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.bt_ricerca_avanzata, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.men_listview.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.BunifuShadowPanel3.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        Me.BunifuShadowPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.user_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.bt_add_user, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bt_user_edit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bt_logout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BunifuShadowPanel1.SuspendLayout()
        Me.Panel12.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.ordinamento1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel10.SuspendLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel7.SuspendLayout()
        CType(Me.ordinamento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel4.SuspendLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        Me.bar1.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonItem18
        '
        Me.buttonItem18.Name = "buttonItem18"
        Me.buttonItem18.Text = "Apex"
        Me.buttonItem18.Tooltip = "Apex"
        '
        'buttonItem19
        '
        Me.buttonItem19.Name = "buttonItem19"
        Me.buttonItem19.Text = "Aspect"
        Me.buttonItem19.Tooltip = "Aspect"
        '
        'buttonItem22
        '
        Me.buttonItem22.Name = "buttonItem22"
        Me.buttonItem22.Text = "Concourse"
        Me.buttonItem22.Tooltip = "Concourse"
        '
        'buttonItem30
        '
        Me.buttonItem30.Name = "buttonItem30"
        Me.buttonItem30.Text = "Currency"
        Me.buttonItem30.Tooltip = "Currency"
        '
        'buttonItem31
        '
        Me.buttonItem31.Name = "buttonItem31"
        Me.buttonItem31.Text = "Deluxe"
        Me.buttonItem31.Tooltip = "Deluxe"
        '
        'buttonItem32
        '
        Me.buttonItem32.Name = "buttonItem32"
        Me.buttonItem32.Text = "Equity"
        Me.buttonItem32.Tooltip = "Equity"
        '
        'buttonItem33
        '
        Me.buttonItem33.Name = "buttonItem33"
        Me.buttonItem33.Text = "Flow"
        Me.buttonItem33.Tooltip = "Flow"
        '
        'buttonItem34
        '
        Me.buttonItem34.Name = "buttonItem34"
        Me.buttonItem34.Text = "Foundry"
        Me.buttonItem34.Tooltip = "Foundry"
        '
        'buttonItem35
        '
        Me.buttonItem35.Name = "buttonItem35"
        Me.buttonItem35.Text = "Median"
        Me.buttonItem35.Tooltip = "Median"
        '
        'buttonItem36
        '
        Me.buttonItem36.Name = "buttonItem36"
        Me.buttonItem36.Text = "Metro"
        Me.buttonItem36.Tooltip = "Metro"
        '
        'buttonItem37
        '
        Me.buttonItem37.Name = "buttonItem37"
        Me.buttonItem37.Text = "Office"
        Me.buttonItem37.Tooltip = "Office"
        '
        'buttonItem38
        '
        Me.buttonItem38.Name = "buttonItem38"
        Me.buttonItem38.Text = "Opulent"
        Me.buttonItem38.Tooltip = "Opulent"
        '
        'buttonItem39
        '
        Me.buttonItem39.Name = "buttonItem39"
        Me.buttonItem39.Text = "Oriel"
        Me.buttonItem39.Tooltip = "Oriel"
        '
        'buttonItem40
        '
        Me.buttonItem40.Name = "buttonItem40"
        Me.buttonItem40.Text = "Origin"
        Me.buttonItem40.Tooltip = "Origin"
        '
        'buttonItem41
        '
        Me.buttonItem41.Name = "buttonItem41"
        Me.buttonItem41.Text = "Civic"
        Me.buttonItem41.Tooltip = "Civic"
        '
        'buttonItem42
        '
        Me.buttonItem42.Name = "buttonItem42"
        Me.buttonItem42.Text = "Solstice"
        Me.buttonItem42.Tooltip = "Solstice"
        '
        'buttonItem43
        '
        Me.buttonItem43.Name = "buttonItem43"
        Me.buttonItem43.Text = "Technic"
        Me.buttonItem43.Tooltip = "Technic"
        '
        'buttonItem44
        '
        Me.buttonItem44.Name = "buttonItem44"
        Me.buttonItem44.Text = "Trek"
        Me.buttonItem44.Tooltip = "Trek"
        '
        'buttonItem45
        '
        Me.buttonItem45.Name = "buttonItem45"
        Me.buttonItem45.Text = "Urban"
        Me.buttonItem45.Tooltip = "Urban"
        '
        'buttonItem46
        '
        Me.buttonItem46.Name = "buttonItem46"
        Me.buttonItem46.Text = "Verve"
        Me.buttonItem46.Tooltip = "Verve"
        '
        'itemContainer7
        '
        Me.itemContainer7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer7.BeginGroup = True
        Me.itemContainer7.Name = "itemContainer7"
        Me.itemContainer7.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.buttonAlignLeft, Me.buttonAlignCenter, Me.buttonAlignRight, Me.buttonAlignJustify})
        Me.itemContainer7.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer7.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'buttonAlignLeft
        '
        Me.buttonAlignLeft.Enabled = False
        Me.buttonAlignLeft.Name = "buttonAlignLeft"
        Me.buttonAlignLeft.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlL)
        Me.buttonAlignLeft.Text = "Align &Left"
        '
        'buttonAlignCenter
        '
        Me.buttonAlignCenter.Enabled = False
        Me.buttonAlignCenter.Name = "buttonAlignCenter"
        Me.buttonAlignCenter.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlE)
        Me.buttonAlignCenter.Text = "Align &Center"
        '
        'buttonAlignRight
        '
        Me.buttonAlignRight.Enabled = False
        Me.buttonAlignRight.Name = "buttonAlignRight"
        Me.buttonAlignRight.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlR)
        Me.buttonAlignRight.Text = "Align &Right"
        '
        'buttonAlignJustify
        '
        Me.buttonAlignJustify.Enabled = False
        Me.buttonAlignJustify.Name = "buttonAlignJustify"
        Me.buttonAlignJustify.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlJ)
        Me.buttonAlignJustify.Text = "&Justify"
        '
        'itemContainer8
        '
        Me.itemContainer8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer8.BeginGroup = True
        Me.itemContainer8.Name = "itemContainer8"
        Me.itemContainer8.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem14, Me.ButtonItem15, Me.ButtonItem16, Me.ButtonItem17})
        Me.itemContainer8.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.itemContainer8.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'ButtonItem14
        '
        Me.ButtonItem14.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem14.Name = "ButtonItem14"
        Me.ButtonItem14.SubItemsExpandWidth = 24
        Me.ButtonItem14.Text = "&Numbered Bullets"
        '
        'ButtonItem15
        '
        Me.ButtonItem15.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem15.Name = "ButtonItem15"
        Me.ButtonItem15.SubItemsExpandWidth = 24
        Me.ButtonItem15.Text = "&Bullets"
        '
        'ButtonItem16
        '
        Me.ButtonItem16.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem16.Name = "ButtonItem16"
        Me.ButtonItem16.SubItemsExpandWidth = 24
        Me.ButtonItem16.Text = "&Indent"
        '
        'ButtonItem17
        '
        Me.ButtonItem17.BeginGroup = True
        Me.ButtonItem17.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem17.Name = "ButtonItem17"
        Me.ButtonItem17.SubItemsExpandWidth = 24
        Me.ButtonItem17.Text = "&Outdent"
        '
        'ButtonItem20
        '
        Me.ButtonItem20.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem20.Name = "ButtonItem20"
        Me.ButtonItem20.NotificationMarkText = "4"
        Me.ButtonItem20.SubItemsExpandWidth = 24
        Me.ButtonItem20.Text = "&Borders"
        '
        'ButtonItem21
        '
        Me.ButtonItem21.BeginGroup = True
        Me.ButtonItem21.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem21.Name = "ButtonItem21"
        Me.ButtonItem21.SubItemsExpandWidth = 24
        Me.ButtonItem21.Text = "&Shading"
        '
        'comboFont
        '
        Me.comboFont.ComboWidth = 96
        Me.comboFont.DropDownHeight = 106
        Me.comboFont.DropDownWidth = 242
        Me.comboFont.Enabled = False
        Me.comboFont.FontCombo = True
        Me.comboFont.ItemHeight = 14
        Me.comboFont.Name = "comboFont"
        '
        'comboFontSize
        '
        Me.comboFontSize.ComboWidth = 40
        Me.comboFontSize.DropDownHeight = 106
        Me.comboFontSize.Enabled = False
        Me.comboFontSize.ItemHeight = 16
        Me.comboFontSize.Items.AddRange(New Object() {Me.comboItem1, Me.comboItem2, Me.comboItem3, Me.comboItem4, Me.comboItem5, Me.comboItem6, Me.comboItem7, Me.comboItem8, Me.comboItem9})
        Me.comboFontSize.Name = "comboFontSize"
        '
        'comboItem1
        '
        Me.comboItem1.Text = "6"
        '
        'comboItem2
        '
        Me.comboItem2.Text = "7"
        '
        'comboItem3
        '
        Me.comboItem3.Text = "8"
        '
        'comboItem4
        '
        Me.comboItem4.Text = "9"
        '
        'comboItem5
        '
        Me.comboItem5.Text = "10"
        '
        'comboItem6
        '
        Me.comboItem6.Text = "11"
        '
        'comboItem7
        '
        Me.comboItem7.Text = "12"
        '
        'comboItem8
        '
        Me.comboItem8.Text = "13"
        '
        'comboItem9
        '
        Me.comboItem9.Text = "14"
        '
        'buttonFontBold
        '
        Me.buttonFontBold.Enabled = False
        Me.buttonFontBold.Name = "buttonFontBold"
        Me.buttonFontBold.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlB)
        Me.buttonFontBold.Text = "&Bold"
        '
        'buttonFontItalic
        '
        Me.buttonFontItalic.Enabled = False
        Me.buttonFontItalic.Name = "buttonFontItalic"
        Me.buttonFontItalic.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlI)
        Me.buttonFontItalic.Text = "&Italic"
        '
        'buttonFontUnderline
        '
        Me.buttonFontUnderline.Enabled = False
        Me.buttonFontUnderline.Name = "buttonFontUnderline"
        Me.buttonFontUnderline.Shortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlU)
        Me.buttonFontUnderline.Text = "&Underline"
        '
        'buttonFontStrike
        '
        Me.buttonFontStrike.Enabled = False
        Me.buttonFontStrike.Name = "buttonFontStrike"
        Me.buttonFontStrike.Text = "&Strike"
        '
        'buttonTextColor
        '
        Me.buttonTextColor.Enabled = False
        Me.buttonTextColor.Name = "buttonTextColor"
        Me.buttonTextColor.SelectedColorImageRectangle = New System.Drawing.Rectangle(0, 13, 16, 3)
        Me.buttonTextColor.Text = "Text &Color"
        '
        'buttonItem53
        '
        Me.buttonItem53.Enabled = False
        Me.buttonItem53.Name = "buttonItem53"
        Me.buttonItem53.Text = "&Paste"
        '
        'buttonItem54
        '
        Me.buttonItem54.Name = "buttonItem54"
        Me.buttonItem54.Text = "Paste &Special..."
        '
        'buttonCut
        '
        Me.buttonCut.Enabled = False
        Me.buttonCut.Name = "buttonCut"
        Me.buttonCut.Text = "Cu&t"
        '
        'buttonCopy
        '
        Me.buttonCopy.Enabled = False
        Me.buttonCopy.Name = "buttonCopy"
        Me.buttonCopy.Text = "&Copy"
        '
        'buttonItem55
        '
        Me.buttonItem55.Name = "buttonItem55"
        Me.buttonItem55.Text = "Format Painter"
        '
        'checkBoxItem1
        '
        Me.checkBoxItem1.Checked = True
        Me.checkBoxItem1.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.checkBoxItem1.Name = "checkBoxItem1"
        Me.checkBoxItem1.Text = "Header"
        Me.checkBoxItem1.ThreeState = True
        '
        'checkBoxItem2
        '
        Me.checkBoxItem2.Name = "checkBoxItem2"
        Me.checkBoxItem2.Text = "Footer"
        '
        'checkBoxItem3
        '
        Me.checkBoxItem3.Checked = True
        Me.checkBoxItem3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBoxItem3.Name = "checkBoxItem3"
        Me.checkBoxItem3.Text = "Margins"
        '
        'checkBoxItem4
        '
        Me.checkBoxItem4.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.checkBoxItem4.Name = "checkBoxItem4"
        Me.checkBoxItem4.Text = "Horizontal Layout"
        '
        'checkBoxItem5
        '
        Me.checkBoxItem5.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.checkBoxItem5.Name = "checkBoxItem5"
        Me.checkBoxItem5.Text = "Vertical Layout"
        '
        'checkBoxItem6
        '
        Me.checkBoxItem6.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.checkBoxItem6.Checked = True
        Me.checkBoxItem6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBoxItem6.Name = "checkBoxItem6"
        Me.checkBoxItem6.Text = "Automatic Layout"
        '
        'buttonItem50
        '
        Me.buttonItem50.Checked = True
        Me.buttonItem50.Name = "buttonItem50"
        Me.buttonItem50.OptionGroup = "orientation"
        Me.buttonItem50.Text = "Auto"
        '
        'buttonItem51
        '
        Me.buttonItem51.Name = "buttonItem51"
        Me.buttonItem51.OptionGroup = "orientation"
        Me.buttonItem51.Text = "Horizontal"
        '
        'buttonItem52
        '
        Me.buttonItem52.Name = "buttonItem52"
        Me.buttonItem52.OptionGroup = "orientation"
        Me.buttonItem52.Text = "Vertical"
        '
        'ribbonTabItemGroup1
        '
        Me.ribbonTabItemGroup1.Color = DevComponents.DotNetBar.eRibbonTabGroupColor.Pink
        Me.ribbonTabItemGroup1.GroupTitle = "Tab Group"
        Me.ribbonTabItemGroup1.Name = "ribbonTabItemGroup1"
        Me.ribbonTabItemGroup1.Style.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(159, Byte), Integer))
        Me.ribbonTabItemGroup1.Style.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.ribbonTabItemGroup1.Style.BackColorGradientAngle = 90
        Me.ribbonTabItemGroup1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ribbonTabItemGroup1.Style.BorderBottomWidth = 1
        Me.ribbonTabItemGroup1.Style.BorderColor = System.Drawing.Color.FromArgb(CType(CType(154, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.ribbonTabItemGroup1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ribbonTabItemGroup1.Style.BorderLeftWidth = 1
        Me.ribbonTabItemGroup1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ribbonTabItemGroup1.Style.BorderRightWidth = 1
        Me.ribbonTabItemGroup1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ribbonTabItemGroup1.Style.BorderTopWidth = 1
        Me.ribbonTabItemGroup1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonTabItemGroup1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ribbonTabItemGroup1.Style.TextColor = System.Drawing.Color.Black
        Me.ribbonTabItemGroup1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        '
        'CheckBoxItem7
        '
        Me.CheckBoxItem7.Checked = True
        Me.CheckBoxItem7.CheckState = System.Windows.Forms.CheckState.Indeterminate
        Me.CheckBoxItem7.Name = "CheckBoxItem7"
        Me.CheckBoxItem7.Text = "Header"
        Me.CheckBoxItem7.ThreeState = True
        '
        'CheckBoxItem8
        '
        Me.CheckBoxItem8.Name = "CheckBoxItem8"
        Me.CheckBoxItem8.Text = "Footer"
        '
        'CheckBoxItem9
        '
        Me.CheckBoxItem9.Checked = True
        Me.CheckBoxItem9.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxItem9.Name = "CheckBoxItem9"
        Me.CheckBoxItem9.Text = "Margins"
        '
        'CheckBoxItem10
        '
        Me.CheckBoxItem10.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem10.Name = "CheckBoxItem10"
        Me.CheckBoxItem10.Text = "Horizontal Layout"
        '
        'CheckBoxItem11
        '
        Me.CheckBoxItem11.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem11.Name = "CheckBoxItem11"
        Me.CheckBoxItem11.Text = "Vertical Layout"
        '
        'CheckBoxItem12
        '
        Me.CheckBoxItem12.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.CheckBoxItem12.Checked = True
        Me.CheckBoxItem12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxItem12.Name = "CheckBoxItem12"
        Me.CheckBoxItem12.Text = "Automatic Layout"
        '
        'ButtonItem97
        '
        Me.ButtonItem97.Checked = True
        Me.ButtonItem97.Name = "ButtonItem97"
        Me.ButtonItem97.OptionGroup = "orientation"
        Me.ButtonItem97.Text = "Auto"
        '
        'ButtonItem98
        '
        Me.ButtonItem98.Name = "ButtonItem98"
        Me.ButtonItem98.OptionGroup = "orientation"
        Me.ButtonItem98.Text = "Horizontal"
        '
        'ButtonItem99
        '
        Me.ButtonItem99.Name = "ButtonItem99"
        Me.ButtonItem99.OptionGroup = "orientation"
        Me.ButtonItem99.Text = "Vertical"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "6"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "7"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "8"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "9"
        '
        'ComboItem14
        '
        Me.ComboItem14.Text = "10"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "11"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "12"
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "13"
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "14"
        '
        'MicroChartItem1
        '
        Me.MicroChartItem1.Name = "MicroChartItem1"
        '
        'Timer_Aggiornamenti
        '
        Me.Timer_Aggiornamenti.Interval = 4000
        '
        'MicroChartItem2
        '
        Me.MicroChartItem2.Name = "MicroChartItem2"
        '
        'totaledocumenti
        '
        Me.totaledocumenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.totaledocumenti.Name = "totaledocumenti"
        Me.totaledocumenti.Text = "( 100 )"
        '
        'LabelItem3
        '
        Me.LabelItem3.Name = "LabelItem3"
        Me.LabelItem3.Text = "     |    "
        '
        'txtDimensioniTotali
        '
        Me.txtDimensioniTotali.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDimensioniTotali.Name = "txtDimensioniTotali"
        Me.txtDimensioniTotali.Text = "( 100 )"
        '
        'RibbonTabItem2
        '
        Me.RibbonTabItem2.Checked = True
        Me.RibbonTabItem2.Name = "RibbonTabItem2"
        Me.RibbonTabItem2.Text = "RibbonTabItem2"
        '
        'LabelItem2
        '
        Me.LabelItem2.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem2.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem2.CanCustomize = False
        Me.LabelItem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem2.Name = "LabelItem2"
        '
        'ComboItem19
        '
        Me.ComboItem19.Text = "6"
        '
        'ComboItem20
        '
        Me.ComboItem20.Text = "7"
        '
        'ComboItem21
        '
        Me.ComboItem21.Text = "8"
        '
        'ComboItem22
        '
        Me.ComboItem22.Text = "9"
        '
        'ComboItem23
        '
        Me.ComboItem23.Text = "10"
        '
        'ComboItem24
        '
        Me.ComboItem24.Text = "11"
        '
        'ComboItem25
        '
        Me.ComboItem25.Text = "12"
        '
        'ComboItem26
        '
        Me.ComboItem26.Text = "13"
        '
        'ComboItem27
        '
        Me.ComboItem27.Text = "14"
        '
        'RibbonTabItemGroup2
        '
        Me.RibbonTabItemGroup2.Color = DevComponents.DotNetBar.eRibbonTabGroupColor.Pink
        Me.RibbonTabItemGroup2.GroupTitle = "Tab Group"
        Me.RibbonTabItemGroup2.Name = "RibbonTabItemGroup2"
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
        'LabelItem24
        '
        Me.LabelItem24.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem24.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem24.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem24.Name = "LabelItem24"
        Me.LabelItem24.PaddingBottom = 1
        Me.LabelItem24.PaddingLeft = 10
        Me.LabelItem24.PaddingTop = 1
        Me.LabelItem24.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem24.Text = "      "
        '
        'LabelItem23
        '
        Me.LabelItem23.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem23.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem23.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem23.Name = "LabelItem23"
        Me.LabelItem23.PaddingBottom = 1
        Me.LabelItem23.PaddingLeft = 10
        Me.LabelItem23.PaddingTop = 1
        Me.LabelItem23.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem23.Text = "                      "
        '
        'LabelItem25
        '
        Me.LabelItem25.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem25.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem25.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem25.Name = "LabelItem25"
        Me.LabelItem25.PaddingBottom = 1
        Me.LabelItem25.PaddingLeft = 10
        Me.LabelItem25.PaddingTop = 1
        Me.LabelItem25.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem25.Text = "      "
        '
        'men_documenti
        '
        Me.men_documenti.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_documenti.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_documenti.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem, Me.ToolStripSeparator6, Me.SpostaDiCategoriaToolStripMenuItem, Me.ToolStripSeparator7, Me.AggiungiAPreferitiToolStripMenuItem, Me.ToolStripSeparator44, Me.DividiUnDocumentoToolStripMenuItem, Me.ToolStripSeparator46, Me.InviaFilePerEmailToolStripMenuItem, Me.ToolStripSeparator8, Me.ToolStripMenuItem9, Me.ToolStripSeparator42, Me.CondividiConToolStripMenuItem, Me.ToolStripSeparator12, Me.EsportaDocumentoToolStripMenu, Me.ToolStripSeparator23, Me.bt_criptafile, Me.ToolStripSeparator10, Me.ProtezionePdfToolStripMenuItem, Me.ToolStripSeparator9, Me.ToolStripMenuItem1})
        Me.men_documenti.Name = "ContextMenuStrip1"
        Me.men_documenti.Size = New System.Drawing.Size(347, 328)
        Me.BunifuToolTip1.SetToolTip(Me.men_documenti, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_documenti, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_documenti, "")
        '
        'VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem
        '
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Image = CType(resources.GetObject("VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Name = "VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem"
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Text = "Visualizza con l'applicazione predefinita di windows"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(343, 6)
        '
        'SpostaDiCategoriaToolStripMenuItem
        '
        Me.SpostaDiCategoriaToolStripMenuItem.Image = CType(resources.GetObject("SpostaDiCategoriaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpostaDiCategoriaToolStripMenuItem.Name = "SpostaDiCategoriaToolStripMenuItem"
        Me.SpostaDiCategoriaToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.SpostaDiCategoriaToolStripMenuItem.Text = "Sposta di Categoria"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(343, 6)
        '
        'AggiungiAPreferitiToolStripMenuItem
        '
        Me.AggiungiAPreferitiToolStripMenuItem.Image = CType(resources.GetObject("AggiungiAPreferitiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AggiungiAPreferitiToolStripMenuItem.Name = "AggiungiAPreferitiToolStripMenuItem"
        Me.AggiungiAPreferitiToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.AggiungiAPreferitiToolStripMenuItem.Text = "Aggiungi a Preferiti"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(343, 6)
        '
        'DividiUnDocumentoToolStripMenuItem
        '
        Me.DividiUnDocumentoToolStripMenuItem.Image = CType(resources.GetObject("DividiUnDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DividiUnDocumentoToolStripMenuItem.Name = "DividiUnDocumentoToolStripMenuItem"
        Me.DividiUnDocumentoToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.DividiUnDocumentoToolStripMenuItem.Text = "Splitta in più pagine"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(343, 6)
        '
        'InviaFilePerEmailToolStripMenuItem
        '
        Me.InviaFilePerEmailToolStripMenuItem.Image = CType(resources.GetObject("InviaFilePerEmailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InviaFilePerEmailToolStripMenuItem.Name = "InviaFilePerEmailToolStripMenuItem"
        Me.InviaFilePerEmailToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.InviaFilePerEmailToolStripMenuItem.Text = "Invia per email"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(343, 6)
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = CType(resources.GetObject("ToolStripMenuItem9.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(346, 24)
        Me.ToolStripMenuItem9.Text = "Crea Scorciatoia su Desktop"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(343, 6)
        '
        'CondividiConToolStripMenuItem
        '
        Me.CondividiConToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.condividisuDropBoxToolStripMenuItem, Me.OneDriveToolStripMenuItem, Me.GoogleDriveToolStripMenuItem1, Me.CloudPersonalizzatoToolStripMenuItem, Me.CambiaIPercorsiToolStripMenuItem})
        Me.CondividiConToolStripMenuItem.Image = CType(resources.GetObject("CondividiConToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CondividiConToolStripMenuItem.Name = "CondividiConToolStripMenuItem"
        Me.CondividiConToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.CondividiConToolStripMenuItem.Text = "Condividi su Cloud"
        '
        'condividisuDropBoxToolStripMenuItem
        '
        Me.condividisuDropBoxToolStripMenuItem.Image = CType(resources.GetObject("condividisuDropBoxToolStripMenuItem.Image"), System.Drawing.Image)
        Me.condividisuDropBoxToolStripMenuItem.Name = "condividisuDropBoxToolStripMenuItem"
        Me.condividisuDropBoxToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.condividisuDropBoxToolStripMenuItem.Text = "DropBox"
        '
        'OneDriveToolStripMenuItem
        '
        Me.OneDriveToolStripMenuItem.Image = CType(resources.GetObject("OneDriveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OneDriveToolStripMenuItem.Name = "OneDriveToolStripMenuItem"
        Me.OneDriveToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.OneDriveToolStripMenuItem.Text = "OneDrive"
        '
        'GoogleDriveToolStripMenuItem1
        '
        Me.GoogleDriveToolStripMenuItem1.Image = CType(resources.GetObject("GoogleDriveToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.GoogleDriveToolStripMenuItem1.Name = "GoogleDriveToolStripMenuItem1"
        Me.GoogleDriveToolStripMenuItem1.Size = New System.Drawing.Size(185, 24)
        Me.GoogleDriveToolStripMenuItem1.Text = "Google Drive"
        '
        'CloudPersonalizzatoToolStripMenuItem
        '
        Me.CloudPersonalizzatoToolStripMenuItem.Image = CType(resources.GetObject("CloudPersonalizzatoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CloudPersonalizzatoToolStripMenuItem.Name = "CloudPersonalizzatoToolStripMenuItem"
        Me.CloudPersonalizzatoToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.CloudPersonalizzatoToolStripMenuItem.Text = "Cloud Personalizzato"
        '
        'CambiaIPercorsiToolStripMenuItem
        '
        Me.CambiaIPercorsiToolStripMenuItem.Image = CType(resources.GetObject("CambiaIPercorsiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CambiaIPercorsiToolStripMenuItem.Name = "CambiaIPercorsiToolStripMenuItem"
        Me.CambiaIPercorsiToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.CambiaIPercorsiToolStripMenuItem.Text = "Cambia i Percorsi"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(343, 6)
        '
        'EsportaDocumentoToolStripMenu
        '
        Me.EsportaDocumentoToolStripMenu.Image = CType(resources.GetObject("EsportaDocumentoToolStripMenu.Image"), System.Drawing.Image)
        Me.EsportaDocumentoToolStripMenu.Name = "EsportaDocumentoToolStripMenu"
        Me.EsportaDocumentoToolStripMenu.Size = New System.Drawing.Size(346, 24)
        Me.EsportaDocumentoToolStripMenu.Text = "Esporta il Documento"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(343, 6)
        '
        'bt_criptafile
        '
        Me.bt_criptafile.Image = CType(resources.GetObject("bt_criptafile.Image"), System.Drawing.Image)
        Me.bt_criptafile.Name = "bt_criptafile"
        Me.bt_criptafile.Size = New System.Drawing.Size(346, 24)
        Me.bt_criptafile.Text = "Cripta il File "
        Me.bt_criptafile.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(343, 6)
        Me.ToolStripSeparator10.Visible = False
        '
        'ProtezionePdfToolStripMenuItem
        '
        Me.ProtezionePdfToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SsssToolStripMenuItem, Me.ModificaPasswordToolStripMenuItem, Me.EliminaPasswordToolStripMenuItem, Me.sproteggi_doc})
        Me.ProtezionePdfToolStripMenuItem.Image = CType(resources.GetObject("ProtezionePdfToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProtezionePdfToolStripMenuItem.Name = "ProtezionePdfToolStripMenuItem"
        Me.ProtezionePdfToolStripMenuItem.Size = New System.Drawing.Size(346, 24)
        Me.ProtezionePdfToolStripMenuItem.Text = "Protezione il Documento"
        '
        'SsssToolStripMenuItem
        '
        Me.SsssToolStripMenuItem.Image = CType(resources.GetObject("SsssToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SsssToolStripMenuItem.Name = "SsssToolStripMenuItem"
        Me.SsssToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.SsssToolStripMenuItem.Text = "Inserisci Password"
        '
        'ModificaPasswordToolStripMenuItem
        '
        Me.ModificaPasswordToolStripMenuItem.Image = CType(resources.GetObject("ModificaPasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaPasswordToolStripMenuItem.Name = "ModificaPasswordToolStripMenuItem"
        Me.ModificaPasswordToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.ModificaPasswordToolStripMenuItem.Text = "Modifica Password"
        '
        'EliminaPasswordToolStripMenuItem
        '
        Me.EliminaPasswordToolStripMenuItem.Image = CType(resources.GetObject("EliminaPasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaPasswordToolStripMenuItem.Name = "EliminaPasswordToolStripMenuItem"
        Me.EliminaPasswordToolStripMenuItem.Size = New System.Drawing.Size(247, 24)
        Me.EliminaPasswordToolStripMenuItem.Text = "Rimuovi Password"
        '
        'sproteggi_doc
        '
        Me.sproteggi_doc.Image = CType(resources.GetObject("sproteggi_doc.Image"), System.Drawing.Image)
        Me.sproteggi_doc.Name = "sproteggi_doc"
        Me.sproteggi_doc.Size = New System.Drawing.Size(247, 24)
        Me.sproteggi_doc.Text = "Sproteggi il documento (Admin)"
        Me.sproteggi_doc.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(343, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(346, 24)
        Me.ToolStripMenuItem1.Text = "Elimina Documento"
        '
        'LabelItem7
        '
        Me.LabelItem7.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem7.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem7.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem7.Name = "LabelItem7"
        Me.LabelItem7.PaddingBottom = 1
        Me.LabelItem7.PaddingLeft = 10
        Me.LabelItem7.PaddingTop = 1
        Me.LabelItem7.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        '
        'ItemContainer10
        '
        Me.ItemContainer10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer10.Name = "ItemContainer10"
        Me.ItemContainer10.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem14, Me.visualelist})
        Me.ItemContainer10.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer10.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem14
        '
        Me.LabelItem14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelItem14.Image = CType(resources.GetObject("LabelItem14.Image"), System.Drawing.Image)
        Me.LabelItem14.Name = "LabelItem14"
        Me.LabelItem14.Text = "Cambia visuale delle icone"
        '
        'visualelist
        '
        Me.visualelist.ComboWidth = 250
        Me.visualelist.DropDownHeight = 106
        Me.visualelist.ItemHeight = 14
        Me.visualelist.Name = "visualelist"
        Me.visualelist.Text = "ComboBoxItem1"
        '
        'LabelItem15
        '
        Me.LabelItem15.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem15.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem15.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem15.Name = "LabelItem15"
        Me.LabelItem15.PaddingBottom = 1
        Me.LabelItem15.PaddingLeft = 10
        Me.LabelItem15.PaddingTop = 1
        Me.LabelItem15.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem15.Text = " "
        '
        'ItemContainer11
        '
        Me.ItemContainer11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer11.Name = "ItemContainer11"
        Me.ItemContainer11.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem16, Me.combo_vis_categorie_carpette})
        Me.ItemContainer11.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer11.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem16
        '
        Me.LabelItem16.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelItem16.Image = CType(resources.GetObject("LabelItem16.Image"), System.Drawing.Image)
        Me.LabelItem16.Name = "LabelItem16"
        Me.LabelItem16.Text = "Carpette divise per categoria"
        '
        'combo_vis_categorie_carpette
        '
        Me.combo_vis_categorie_carpette.ComboWidth = 250
        Me.combo_vis_categorie_carpette.DropDownHeight = 106
        Me.combo_vis_categorie_carpette.ItemHeight = 14
        Me.combo_vis_categorie_carpette.Name = "combo_vis_categorie_carpette"
        Me.combo_vis_categorie_carpette.Text = "ComboBoxItem1"
        '
        'LabelItem17
        '
        Me.LabelItem17.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem17.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem17.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem17.Name = "LabelItem17"
        Me.LabelItem17.PaddingBottom = 1
        Me.LabelItem17.PaddingLeft = 10
        Me.LabelItem17.PaddingTop = 1
        Me.LabelItem17.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem17.Text = " "
        '
        'ItemContainer12
        '
        Me.ItemContainer12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer12.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer12.Name = "ItemContainer12"
        Me.ItemContainer12.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem18, Me.combo_vis_categorie})
        Me.ItemContainer12.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer12.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem18
        '
        Me.LabelItem18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LabelItem18.Image = CType(resources.GetObject("LabelItem18.Image"), System.Drawing.Image)
        Me.LabelItem18.Name = "LabelItem18"
        Me.LabelItem18.Text = "Documenti divisi per categoria"
        '
        'combo_vis_categorie
        '
        Me.combo_vis_categorie.ComboWidth = 250
        Me.combo_vis_categorie.DropDownHeight = 106
        Me.combo_vis_categorie.ItemHeight = 14
        Me.combo_vis_categorie.Name = "combo_vis_categorie"
        Me.combo_vis_categorie.Text = "ComboBoxItem1"
        '
        'LabelItem6
        '
        Me.LabelItem6.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LabelItem6.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem6.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem6.Name = "LabelItem6"
        Me.LabelItem6.PaddingBottom = 1
        Me.LabelItem6.PaddingLeft = 10
        Me.LabelItem6.PaddingTop = 1
        Me.LabelItem6.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem6.Text = " "
        '
        'GalleryContainer2
        '
        Me.GalleryContainer2.BackgroundStyle.Class = "RibbonFileMenuColumnTwoContainer"
        Me.GalleryContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GalleryContainer2.EnableGalleryPopup = False
        Me.GalleryContainer2.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.GalleryContainer2.MinimumSize = New System.Drawing.Size(180, 240)
        Me.GalleryContainer2.MultiLine = False
        Me.GalleryContainer2.Name = "GalleryContainer2"
        Me.GalleryContainer2.PopupUsesStandardScrollbars = False
        Me.GalleryContainer2.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GalleryContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'LabelItem9
        '
        Me.LabelItem9.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem9.BorderType = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.LabelItem9.CanCustomize = False
        Me.LabelItem9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelItem9.Name = "LabelItem9"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        ListViewGroup1.Header = ""
        ListViewGroup1.Name = "Carpette"
        ListViewGroup2.Header = ""
        ListViewGroup2.Name = "Comandi veloci"
        Me.ListView1.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup2})
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
