Partial Class visualizza

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BunifuToolTip1 = New Bunifu.UI.WinForms.BunifuToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.dlgapri = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileALLEGATI = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.verifica = New System.Windows.Forms.Timer(Me.components)
        Me.carica_documento = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SpostasopraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpostaSottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaElementoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SostituisciIlDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AcquisisciDaScannerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiUnaPaginaAlDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.timbroProtocolloSulFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SalvaAllegatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.bt_del_allegato = New System.Windows.Forms.ToolStripMenuItem()
        Me.men_allegati = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pdfViewerContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.copyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.selectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.barra_sopra = New System.Windows.Forms.TextBox()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.edit = New System.Windows.Forms.Button()
        Me.bt_salva_chiudi = New System.Windows.Forms.Button()
        Me.exprort = New System.Windows.Forms.Button()
        Me.stampa = New System.Windows.Forms.Button()
        Me.invia_mail = New System.Windows.Forms.Button()
        Me.ButtonX1 = New System.Windows.Forms.Button()
        Me.bt_apri = New System.Windows.Forms.Button()
        Me.bt_cronologia = New System.Windows.Forms.Button()
        Me.bt_email_inviate = New System.Windows.Forms.Button()
        Me.ck_preferiti = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.pannello_lettore_pdf = New System.Windows.Forms.Panel()
        Me.lettorepdf = New PdfiumViewer.PdfViewer()
        Me.pannello_toolbox_pdf_destra = New System.Windows.Forms.Panel()
        Me.KryptonRadioButton7 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton6 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton5 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.bt_apri_file = New Guna.UI.WinForms.GunaButton()
        Me.pannello_toolbox_pdf = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.txt_tot_page_pdf = New System.Windows.Forms.Label()
        Me.pannello_picture = New System.Windows.Forms.Panel()
        Me.pannello_strumenti_img = New System.Windows.Forms.Panel()
        Me.bt_radio_picture_adatta = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.bt_radio_picture_allarga = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonRadioButton1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.bt_ruota = New System.Windows.Forms.Button()
        Me.anteprima_img = New System.Windows.Forms.PictureBox()
        Me.GunaPanel2 = New Guna.UI.WinForms.GunaPanel()
        Me.nav_dati_doc = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.nav_profile = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.bt_allegati_men = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.pannel_dati = New System.Windows.Forms.Panel()
        Me.panel_promemoria = New System.Windows.Forms.Panel()
        Me.pannel_Allegati = New System.Windows.Forms.Panel()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo = New System.Windows.Forms.TextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.data = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DateTimePicker_Inserimento = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_carpette = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_sottocarpetta = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_fascicoli = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_sottofascicoli = New System.Windows.Forms.ComboBox()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bt_espa = New System.Windows.Forms.Button()
        Me.note_file = New System.Windows.Forms.RichTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lista_documenti = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.allarme = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.datascadenza = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.giorni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.testo = New Guna.UI.WinForms.GunaTextBox()
        Me.fileallegato1 = New DevComponents.DotNetBar.ButtonX()
        Me.agg_file_scanner = New DevComponents.DotNetBar.ButtonX()
        Me.lista_allegati = New System.Windows.Forms.ListView()
        Me.ProgressBar1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.men_allegati.SuspendLayout()
        Me.pdfViewerContextMenu.SuspendLayout()
        Me.sopra.SuspendLayout()
        Me.pannello_lettore_pdf.SuspendLayout()
        Me.pannello_toolbox_pdf_destra.SuspendLayout()
        Me.pannello_toolbox_pdf.SuspendLayout()
        Me.pannello_picture.SuspendLayout()
        Me.pannello_strumenti_img.SuspendLayout()
        Me.GunaPanel2.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.pannel_dati.SuspendLayout()
        Me.panel_promemoria.SuspendLayout()
        Me.pannel_Allegati.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileALLEGATI
        '
        Me.OpenFileALLEGATI.Multiselect = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpostasopraToolStripMenuItem, Me.SpostaSottoToolStripMenuItem, Me.ToolStripSeparator1, Me.EliminaElementoToolStripMenuItem, Me.ToolStripSeparator2, Me.SostituisciIlDocumentoToolStripMenuItem, Me.AggiungiUnaPaginaAlDocumentoToolStripMenuItem, Me.ToolStripSeparator3, Me.timbroProtocolloSulFileToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'SpostasopraToolStripMenuItem
        '
        Me.SpostasopraToolStripMenuItem.Name = "SpostasopraToolStripMenuItem"
        Me.SpostasopraToolStripMenuItem.Text = "Sposta sopra"
        '
        'SpostaSottoToolStripMenuItem
        '
        Me.SpostaSottoToolStripMenuItem.Name = "SpostaSottoToolStripMenuItem"
        Me.SpostaSottoToolStripMenuItem.Text = "Sposta sotto"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'EliminaElementoToolStripMenuItem
        '
        Me.EliminaElementoToolStripMenuItem.Name = "EliminaElementoToolStripMenuItem"
        Me.EliminaElementoToolStripMenuItem.Text = "Elimina elemento"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'SostituisciIlDocumentoToolStripMenuItem
        '
        Me.SostituisciIlDocumentoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem, Me.AcquisisciDaScannerToolStripMenuItem})
        Me.SostituisciIlDocumentoToolStripMenuItem.Name = "SostituisciIlDocumentoToolStripMenuItem"
        Me.SostituisciIlDocumentoToolStripMenuItem.Text = "Sostituisci il documento"
        '
        'ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem
        '
        Me.ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem.Name = "ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem"
        Me.ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem.Text = "Importa qualsiasi file senza cambiare il formato originale"
        '
        'AcquisisciDaScannerToolStripMenuItem
        '
        Me.AcquisisciDaScannerToolStripMenuItem.Name = "AcquisisciDaScannerToolStripMenuItem"
        Me.AcquisisciDaScannerToolStripMenuItem.Text = "Acquisisci da scanner"
        '
        'AggiungiUnaPaginaAlDocumentoToolStripMenuItem
        '
        Me.AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Name = "AggiungiUnaPaginaAlDocumentoToolStripMenuItem"
        Me.AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Text = "Aggiungi una pagina al documento"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'timbroProtocolloSulFileToolStripMenuItem
        '
        Me.timbroProtocolloSulFileToolStripMenuItem.Name = "timbroProtocolloSulFileToolStripMenuItem"
        Me.timbroProtocolloSulFileToolStripMenuItem.Text = "Timbro protocollo sul file"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalvaAllegatoToolStripMenuItem, Me.ToolStripMenuItem3, Me.ToolStripSeparator4, Me.bt_del_allegato})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        '
        'SalvaAllegatoToolStripMenuItem
        '
        Me.SalvaAllegatoToolStripMenuItem.Name = "SalvaAllegatoToolStripMenuItem"
        Me.SalvaAllegatoToolStripMenuItem.Text = "Salva allegato"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Modifica titolo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        '
        'bt_del_allegato
        '
        Me.bt_del_allegato.Name = "bt_del_allegato"
        Me.bt_del_allegato.Text = "Elimina allegato"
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
        'pdfViewerContextMenu
        '
        Me.pdfViewerContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.copyToolStripMenuItem, Me.selectAllToolStripMenuItem})
        Me.pdfViewerContextMenu.Name = "pdfViewerContextMenu"
        '
        'copyToolStripMenuItem
        '
        Me.copyToolStripMenuItem.Name = "copyToolStripMenuItem"
        Me.copyToolStripMenuItem.Text = "Copia"
        '
        'selectAllToolStripMenuItem
        '
        Me.selectAllToolStripMenuItem.Name = "selectAllToolStripMenuItem"
        Me.selectAllToolStripMenuItem.Text = "Seleziona tutto"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Percorso"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "File"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "ID"
        Me.ColumnHeader3.Width = 40
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Dimensione"
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "MD5"
        Me.ColumnHeader5.Width = 80
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Titolo"
        Me.ColumnHeader7.Width = 130
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "File"
        Me.ColumnHeader9.Width = 100
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Stato"
        Me.ColumnHeader10.Width = 50
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Dimensione"
        Me.ColumnHeader11.Width = 70
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ID"
        Me.ColumnHeader6.Width = 40
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "MD5"
        Me.ColumnHeader8.Width = 80
        '
        'sopra
        '
        Me.sopra.Controls.Add(Me.barra_sopra)
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(1180, 23)
        Me.sopra.TabIndex = 1
        '
        'barra_sopra
        '
        Me.barra_sopra.Dock = System.Windows.Forms.DockStyle.Fill
        Me.barra_sopra.Location = New System.Drawing.Point(0, 0)
        Me.barra_sopra.Name = "barra_sopra"
        Me.barra_sopra.ReadOnly = True
        Me.barra_sopra.Size = New System.Drawing.Size(1180, 20)
        Me.barra_sopra.TabIndex = 2
        '
        'SidePanel_button
        '
        Me.SidePanel_button.Location = New System.Drawing.Point(8, 30)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 32)
        Me.SidePanel_button.TabIndex = 3
        Me.SidePanel_button.Visible = False
        '
        'edit
        '
        Me.edit.Location = New System.Drawing.Point(16, 30)
        Me.edit.Name = "edit"
        Me.edit.Size = New System.Drawing.Size(100, 32)
        Me.edit.TabIndex = 4
        Me.edit.Text = "Modifica"
        '
        'bt_salva_chiudi
        '
        Me.bt_salva_chiudi.Location = New System.Drawing.Point(124, 30)
        Me.bt_salva_chiudi.Name = "bt_salva_chiudi"
        Me.bt_salva_chiudi.Size = New System.Drawing.Size(100, 32)
        Me.bt_salva_chiudi.TabIndex = 5
        Me.bt_salva_chiudi.Text = "Salva e chiudi"
        Me.bt_salva_chiudi.Visible = False
        '
        'exprort
        '
        Me.exprort.Location = New System.Drawing.Point(232, 30)
        Me.exprort.Name = "exprort"
        Me.exprort.Size = New System.Drawing.Size(100, 32)
        Me.exprort.TabIndex = 6
        Me.exprort.Text = "Esporta"
        '
        'stampa
        '
        Me.stampa.Location = New System.Drawing.Point(340, 30)
        Me.stampa.Name = "stampa"
        Me.stampa.Size = New System.Drawing.Size(100, 32)
        Me.stampa.TabIndex = 7
        Me.stampa.Text = "Stampa"
        '
        'invia_mail
        '
        Me.invia_mail.Location = New System.Drawing.Point(448, 30)
        Me.invia_mail.Name = "invia_mail"
        Me.invia_mail.Size = New System.Drawing.Size(100, 32)
        Me.invia_mail.TabIndex = 8
        Me.invia_mail.Text = "Invia per email"
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(556, 30)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(100, 32)
        Me.ButtonX1.TabIndex = 9
        Me.ButtonX1.Text = "Elimina"
        '
        'bt_apri
        '
        Me.bt_apri.Location = New System.Drawing.Point(664, 30)
        Me.bt_apri.Name = "bt_apri"
        Me.bt_apri.Size = New System.Drawing.Size(100, 32)
        Me.bt_apri.TabIndex = 10
        Me.bt_apri.Text = "Apri"
        '
        'bt_cronologia
        '
        Me.bt_cronologia.Location = New System.Drawing.Point(772, 30)
        Me.bt_cronologia.Name = "bt_cronologia"
        Me.bt_cronologia.Size = New System.Drawing.Size(100, 32)
        Me.bt_cronologia.TabIndex = 11
        Me.bt_cronologia.Text = "Cronologia"
        Me.bt_cronologia.Visible = False
        '
        'bt_email_inviate
        '
        Me.bt_email_inviate.Location = New System.Drawing.Point(880, 30)
        Me.bt_email_inviate.Name = "bt_email_inviate"
        Me.bt_email_inviate.Size = New System.Drawing.Size(100, 32)
        Me.bt_email_inviate.TabIndex = 12
        Me.bt_email_inviate.Text = "Email inviate"
        Me.bt_email_inviate.Visible = False
        '
        'ck_preferiti
        '
        Me.ck_preferiti.Location = New System.Drawing.Point(996, 36)
        Me.ck_preferiti.Name = "ck_preferiti"
        Me.ck_preferiti.Size = New System.Drawing.Size(150, 20)
        Me.ck_preferiti.TabIndex = 13
        Me.ck_preferiti.Text = "Preferiti"
        '
        'Panel1
        '
        Me.Panel1.Location = New System.Drawing.Point(0, 66)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1180, 3)
        Me.Panel1.TabIndex = 14
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(8, 74)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(760, 678)
        Me.AxWindowsMediaPlayer1.TabIndex = 15
        Me.AxWindowsMediaPlayer1.Visible = False
        '
        'pannello_lettore_pdf
        '
        Me.pannello_lettore_pdf.Controls.Add(Me.lettorepdf)
        Me.pannello_lettore_pdf.Controls.Add(Me.pannello_toolbox_pdf_destra)
        Me.pannello_lettore_pdf.Controls.Add(Me.pannello_toolbox_pdf)
        Me.pannello_lettore_pdf.Location = New System.Drawing.Point(8, 74)
        Me.pannello_lettore_pdf.Name = "pannello_lettore_pdf"
        Me.pannello_lettore_pdf.Size = New System.Drawing.Size(760, 678)
        Me.pannello_lettore_pdf.TabIndex = 16
        '
        'lettorepdf
        '
        Me.lettorepdf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lettorepdf.Location = New System.Drawing.Point(0, 34)
        Me.lettorepdf.Name = "lettorepdf"
        Me.lettorepdf.Size = New System.Drawing.Size(630, 644)
        Me.lettorepdf.TabIndex = 17
        '
        'pannello_toolbox_pdf_destra
        '
        Me.pannello_toolbox_pdf_destra.Controls.Add(Me.KryptonRadioButton7)
        Me.pannello_toolbox_pdf_destra.Controls.Add(Me.KryptonRadioButton6)
        Me.pannello_toolbox_pdf_destra.Controls.Add(Me.KryptonRadioButton5)
        Me.pannello_toolbox_pdf_destra.Controls.Add(Me.bt_apri_file)
        Me.pannello_toolbox_pdf_destra.Dock = System.Windows.Forms.DockStyle.Right
        Me.pannello_toolbox_pdf_destra.Location = New System.Drawing.Point(630, 34)
        Me.pannello_toolbox_pdf_destra.Name = "pannello_toolbox_pdf_destra"
        Me.pannello_toolbox_pdf_destra.Size = New System.Drawing.Size(130, 644)
        Me.pannello_toolbox_pdf_destra.TabIndex = 18
        '
        'KryptonRadioButton7
        '
        Me.KryptonRadioButton7.Location = New System.Drawing.Point(6, 8)
        Me.KryptonRadioButton7.Name = "KryptonRadioButton7"
        Me.KryptonRadioButton7.Size = New System.Drawing.Size(120, 20)
        Me.KryptonRadioButton7.TabIndex = 19
        Me.KryptonRadioButton7.Text = "Adatta larghezza"
        '
        'KryptonRadioButton6
        '
        Me.KryptonRadioButton6.Location = New System.Drawing.Point(6, 32)
        Me.KryptonRadioButton6.Name = "KryptonRadioButton6"
        Me.KryptonRadioButton6.Size = New System.Drawing.Size(120, 20)
        Me.KryptonRadioButton6.TabIndex = 20
        Me.KryptonRadioButton6.Text = "Adatta altezza"
        '
        'KryptonRadioButton5
        '
        Me.KryptonRadioButton5.Location = New System.Drawing.Point(6, 56)
        Me.KryptonRadioButton5.Name = "KryptonRadioButton5"
        Me.KryptonRadioButton5.Size = New System.Drawing.Size(120, 20)
        Me.KryptonRadioButton5.TabIndex = 21
        Me.KryptonRadioButton5.Text = "Adatta pagina"
        '
        'bt_apri_file
        '
        Me.bt_apri_file.Location = New System.Drawing.Point(6, 88)
        Me.bt_apri_file.Name = "bt_apri_file"
        Me.bt_apri_file.Size = New System.Drawing.Size(118, 30)
        Me.bt_apri_file.TabIndex = 22
        Me.bt_apri_file.Text = "Apri file"
        '
        'pannello_toolbox_pdf
        '
        Me.pannello_toolbox_pdf.Controls.Add(Me.Button2)
        Me.pannello_toolbox_pdf.Controls.Add(Me.Button3)
        Me.pannello_toolbox_pdf.Controls.Add(Me.Button1)
        Me.pannello_toolbox_pdf.Controls.Add(Me.Button5)
        Me.pannello_toolbox_pdf.Controls.Add(Me.Button4)
        Me.pannello_toolbox_pdf.Controls.Add(Me.txt_tot_page_pdf)
        Me.pannello_toolbox_pdf.Dock = System.Windows.Forms.DockStyle.Top
        Me.pannello_toolbox_pdf.Location = New System.Drawing.Point(0, 0)
        Me.pannello_toolbox_pdf.Name = "pannello_toolbox_pdf"
        Me.pannello_toolbox_pdf.Size = New System.Drawing.Size(760, 34)
        Me.pannello_toolbox_pdf.TabIndex = 23
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(4, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(96, 26)
        Me.Button2.TabIndex = 24
        Me.Button2.Text = "Ruota a destra"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(104, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(104, 26)
        Me.Button3.TabIndex = 25
        Me.Button3.Text = "Ruota a sinistra"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(212, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(60, 26)
        Me.Button1.TabIndex = 26
        Me.Button1.Text = "Zoom +"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(276, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(60, 26)
        Me.Button5.TabIndex = 27
        Me.Button5.Text = "Zoom -"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(340, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 26)
        Me.Button4.TabIndex = 28
        Me.Button4.Text = "Stampa"
        '
        'txt_tot_page_pdf
        '
        Me.txt_tot_page_pdf.AutoSize = True
        Me.txt_tot_page_pdf.Location = New System.Drawing.Point(420, 10)
        Me.txt_tot_page_pdf.Name = "txt_tot_page_pdf"
        Me.txt_tot_page_pdf.Size = New System.Drawing.Size(90, 13)
        Me.txt_tot_page_pdf.TabIndex = 29
        Me.txt_tot_page_pdf.Text = "Pagine ( 0000 )"
        '
        'pannello_picture
        '
        Me.pannello_picture.Controls.Add(Me.pannello_strumenti_img)
        Me.pannello_picture.Controls.Add(Me.anteprima_img)
        Me.pannello_picture.Location = New System.Drawing.Point(8, 74)
        Me.pannello_picture.Name = "pannello_picture"
        Me.pannello_picture.Size = New System.Drawing.Size(760, 678)
        Me.pannello_picture.TabIndex = 30
        '
        'pannello_strumenti_img
        '
        Me.pannello_strumenti_img.Controls.Add(Me.bt_radio_picture_adatta)
        Me.pannello_strumenti_img.Controls.Add(Me.bt_radio_picture_allarga)
        Me.pannello_strumenti_img.Controls.Add(Me.KryptonRadioButton1)
        Me.pannello_strumenti_img.Controls.Add(Me.bt_ruota)
        Me.pannello_strumenti_img.Location = New System.Drawing.Point(0, 0)
        Me.pannello_strumenti_img.Name = "pannello_strumenti_img"
        Me.pannello_strumenti_img.Size = New System.Drawing.Size(760, 32)
        Me.pannello_strumenti_img.TabIndex = 31
        '
        'bt_radio_picture_adatta
        '
        Me.bt_radio_picture_adatta.Checked = True
        Me.bt_radio_picture_adatta.Location = New System.Drawing.Point(4, 6)
        Me.bt_radio_picture_adatta.Name = "bt_radio_picture_adatta"
        Me.bt_radio_picture_adatta.Size = New System.Drawing.Size(80, 20)
        Me.bt_radio_picture_adatta.TabIndex = 32
        Me.bt_radio_picture_adatta.Text = "Adatta"
        '
        'bt_radio_picture_allarga
        '
        Me.bt_radio_picture_allarga.Location = New System.Drawing.Point(90, 6)
        Me.bt_radio_picture_allarga.Name = "bt_radio_picture_allarga"
        Me.bt_radio_picture_allarga.Size = New System.Drawing.Size(80, 20)
        Me.bt_radio_picture_allarga.TabIndex = 33
        Me.bt_radio_picture_allarga.Text = "Allarga"
        '
        'KryptonRadioButton1
        '
        Me.KryptonRadioButton1.Location = New System.Drawing.Point(176, 6)
        Me.KryptonRadioButton1.Name = "KryptonRadioButton1"
        Me.KryptonRadioButton1.Size = New System.Drawing.Size(120, 20)
        Me.KryptonRadioButton1.TabIndex = 34
        Me.KryptonRadioButton1.Text = "Dimensione reale"
        '
        'bt_ruota
        '
        Me.bt_ruota.Location = New System.Drawing.Point(304, 3)
        Me.bt_ruota.Name = "bt_ruota"
        Me.bt_ruota.Size = New System.Drawing.Size(70, 26)
        Me.bt_ruota.TabIndex = 35
        Me.bt_ruota.Text = "Ruota"
        '
        'anteprima_img
        '
        Me.anteprima_img.Location = New System.Drawing.Point(0, 32)
        Me.anteprima_img.Name = "anteprima_img"
        Me.anteprima_img.Size = New System.Drawing.Size(760, 646)
        Me.anteprima_img.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.anteprima_img.TabIndex = 36
        '
        'GunaPanel2
        '
        Me.GunaPanel2.Controls.Add(Me.nav_dati_doc)
        Me.GunaPanel2.Controls.Add(Me.nav_profile)
        Me.GunaPanel2.Controls.Add(Me.bt_allegati_men)
        Me.GunaPanel2.Location = New System.Drawing.Point(776, 74)
        Me.GunaPanel2.Name = "GunaPanel2"
        Me.GunaPanel2.Size = New System.Drawing.Size(396, 36)
        Me.GunaPanel2.TabIndex = 37
        '
        'nav_dati_doc
        '
        Me.nav_dati_doc.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.nav_dati_doc.Location = New System.Drawing.Point(0, 0)
        Me.nav_dati_doc.Name = "nav_dati_doc"
        Me.nav_dati_doc.Size = New System.Drawing.Size(132, 36)
        Me.nav_dati_doc.TabIndex = 38
        Me.nav_dati_doc.Text = "Dati documento"
        '
        'nav_profile
        '
        Me.nav_profile.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.nav_profile.Location = New System.Drawing.Point(132, 0)
        Me.nav_profile.Name = "nav_profile"
        Me.nav_profile.Size = New System.Drawing.Size(132, 36)
        Me.nav_profile.TabIndex = 39
        Me.nav_profile.Text = "Promemoria"
        '
        'bt_allegati_men
        '
        Me.bt_allegati_men.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.bt_allegati_men.Location = New System.Drawing.Point(264, 0)
        Me.bt_allegati_men.Name = "bt_allegati_men"
        Me.bt_allegati_men.Size = New System.Drawing.Size(132, 36)
        Me.bt_allegati_men.TabIndex = 40
        Me.bt_allegati_men.Text = "Allegati ( 0000 )"
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.pannel_dati)
        Me.PanelEx1.Controls.Add(Me.panel_promemoria)
        Me.PanelEx1.Controls.Add(Me.pannel_Allegati)
        Me.PanelEx1.Location = New System.Drawing.Point(776, 112)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(396, 640)
        Me.PanelEx1.TabIndex = 41
        '
        'pannel_dati
        '
        Me.pannel_dati.Controls.Add(Me.KryptonLabel16)
        Me.pannel_dati.Controls.Add(Me.titolo)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel17)
        Me.pannel_dati.Controls.Add(Me.data)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel18)
        Me.pannel_dati.Controls.Add(Me.DateTimePicker_Inserimento)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel2)
        Me.pannel_dati.Controls.Add(Me.combo_carpette)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel3)
        Me.pannel_dati.Controls.Add(Me.combo_sottocarpetta)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel7)
        Me.pannel_dati.Controls.Add(Me.combo_fascicoli)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel10)
        Me.pannel_dati.Controls.Add(Me.combo_sottofascicoli)
        Me.pannel_dati.Controls.Add(Me.ck_rilievo)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel19)
        Me.pannel_dati.Controls.Add(Me.bt_espa)
        Me.pannel_dati.Controls.Add(Me.note_file)
        Me.pannel_dati.Controls.Add(Me.KryptonLabel9)
        Me.pannel_dati.Controls.Add(Me.lista_documenti)
        Me.pannel_dati.Location = New System.Drawing.Point(0, 0)
        Me.pannel_dati.Name = "pannel_dati"
        Me.pannel_dati.Size = New System.Drawing.Size(396, 640)
        Me.pannel_dati.TabIndex = 42
        '
        'panel_promemoria
        '
        Me.panel_promemoria.Controls.Add(Me.KryptonLabel1)
        Me.panel_promemoria.Controls.Add(Me.PictureBox1)
        Me.panel_promemoria.Controls.Add(Me.KryptonLabel4)
        Me.panel_promemoria.Controls.Add(Me.allarme)
        Me.panel_promemoria.Controls.Add(Me.KryptonLabel6)
        Me.panel_promemoria.Controls.Add(Me.datascadenza)
        Me.panel_promemoria.Controls.Add(Me.KryptonLabel12)
        Me.panel_promemoria.Controls.Add(Me.giorni)
        Me.panel_promemoria.Controls.Add(Me.KryptonLabel23)
        Me.panel_promemoria.Controls.Add(Me.testo)
        Me.panel_promemoria.Location = New System.Drawing.Point(0, 0)
        Me.panel_promemoria.Name = "panel_promemoria"
        Me.panel_promemoria.Size = New System.Drawing.Size(396, 640)
        Me.panel_promemoria.TabIndex = 43
        '
        'pannel_Allegati
        '
        Me.pannel_Allegati.Controls.Add(Me.fileallegato1)
        Me.pannel_Allegati.Controls.Add(Me.agg_file_scanner)
        Me.pannel_Allegati.Controls.Add(Me.lista_allegati)
        Me.pannel_Allegati.Controls.Add(Me.ProgressBar1)
        Me.pannel_Allegati.Location = New System.Drawing.Point(0, 0)
        Me.pannel_Allegati.Name = "pannel_Allegati"
        Me.pannel_Allegati.Size = New System.Drawing.Size(396, 640)
        Me.pannel_Allegati.TabIndex = 44
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(8, 4)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(380, 20)
        Me.KryptonLabel16.TabIndex = 45
        Me.KryptonLabel16.Text = "Titolo"
        '
        'titolo
        '
        Me.titolo.Location = New System.Drawing.Point(8, 24)
        Me.titolo.Name = "titolo"
        Me.titolo.ReadOnly = True
        Me.titolo.Size = New System.Drawing.Size(380, 20)
        Me.titolo.TabIndex = 46
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(8, 50)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel17.TabIndex = 47
        Me.KryptonLabel17.Text = "Data del documento"
        '
        'data
        '
        Me.data.Enabled = False
        Me.data.Location = New System.Drawing.Point(8, 70)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(185, 20)
        Me.data.TabIndex = 48
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(203, 50)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel18.TabIndex = 49
        Me.KryptonLabel18.Text = "Data di inserimento"
        '
        'DateTimePicker_Inserimento
        '
        Me.DateTimePicker_Inserimento.Enabled = False
        Me.DateTimePicker_Inserimento.Location = New System.Drawing.Point(203, 70)
        Me.DateTimePicker_Inserimento.Name = "DateTimePicker_Inserimento"
        Me.DateTimePicker_Inserimento.Size = New System.Drawing.Size(185, 20)
        Me.DateTimePicker_Inserimento.TabIndex = 50
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(8, 98)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel2.TabIndex = 51
        Me.KryptonLabel2.Text = "Carpetta"
        '
        'combo_carpette
        '
        Me.combo_carpette.Enabled = False
        Me.combo_carpette.FormattingEnabled = True
        Me.combo_carpette.Location = New System.Drawing.Point(8, 118)
        Me.combo_carpette.Name = "combo_carpette"
        Me.combo_carpette.Size = New System.Drawing.Size(185, 21)
        Me.combo_carpette.TabIndex = 52
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(203, 98)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel3.TabIndex = 53
        Me.KryptonLabel3.Text = "Sottocarpetta"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.Enabled = False
        Me.combo_sottocarpetta.FormattingEnabled = True
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(203, 118)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(185, 21)
        Me.combo_sottocarpetta.TabIndex = 54
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(8, 146)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel7.TabIndex = 55
        Me.KryptonLabel7.Text = "Fascicolo"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.Enabled = False
        Me.combo_fascicoli.FormattingEnabled = True
        Me.combo_fascicoli.Location = New System.Drawing.Point(8, 166)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.Size = New System.Drawing.Size(185, 21)
        Me.combo_fascicoli.TabIndex = 56
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(203, 146)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel10.TabIndex = 57
        Me.KryptonLabel10.Text = "Sottofascicolo"
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.Enabled = False
        Me.combo_sottofascicoli.FormattingEnabled = True
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(203, 166)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(185, 21)
        Me.combo_sottofascicoli.TabIndex = 58
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Enabled = False
        Me.ck_rilievo.Location = New System.Drawing.Point(8, 196)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.Size = New System.Drawing.Size(250, 20)
        Me.ck_rilievo.TabIndex = 59
        Me.ck_rilievo.Text = "Metti il documento in rilievo."
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(8, 222)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel19.TabIndex = 60
        Me.KryptonLabel19.Text = "Note"
        '
        'bt_espa
        '
        Me.bt_espa.Location = New System.Drawing.Point(298, 218)
        Me.bt_espa.Name = "bt_espa"
        Me.bt_espa.Size = New System.Drawing.Size(90, 24)
        Me.bt_espa.TabIndex = 61
        Me.bt_espa.Text = "Espandi"
        '
        'note_file
        '
        Me.note_file.Location = New System.Drawing.Point(8, 246)
        Me.note_file.Name = "note_file"
        Me.note_file.ReadOnly = True
        Me.note_file.Size = New System.Drawing.Size(380, 200)
        Me.note_file.TabIndex = 62
        Me.note_file.Text = ""
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(8, 454)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(380, 20)
        Me.KryptonLabel9.TabIndex = 63
        Me.KryptonLabel9.Text = "File del documento"
        '
        'lista_documenti
        '
        Me.lista_documenti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lista_documenti.FullRowSelect = True
        Me.lista_documenti.Location = New System.Drawing.Point(8, 474)
        Me.lista_documenti.Name = "lista_documenti"
        Me.lista_documenti.Size = New System.Drawing.Size(380, 158)
        Me.lista_documenti.TabIndex = 64
        Me.lista_documenti.View = System.Windows.Forms.View.Details
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(8, 4)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(300, 20)
        Me.KryptonLabel1.TabIndex = 65
        Me.KryptonLabel1.Text = "Promemoria"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(340, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 66
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 56)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel4.TabIndex = 67
        Me.KryptonLabel4.Text = "Stato"
        '
        'allarme
        '
        Me.allarme.Enabled = False
        Me.allarme.Location = New System.Drawing.Point(8, 76)
        Me.allarme.Name = "allarme"
        Me.allarme.Size = New System.Drawing.Size(185, 21)
        Me.allarme.TabIndex = 68
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(8, 104)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel6.TabIndex = 69
        Me.KryptonLabel6.Text = "Data di scadenza"
        '
        'datascadenza
        '
        Me.datascadenza.Enabled = False
        Me.datascadenza.Location = New System.Drawing.Point(8, 124)
        Me.datascadenza.Name = "datascadenza"
        Me.datascadenza.Size = New System.Drawing.Size(185, 20)
        Me.datascadenza.TabIndex = 70
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(203, 104)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(185, 20)
        Me.KryptonLabel12.TabIndex = 71
        Me.KryptonLabel12.Text = "Giorni prima"
        '
        'giorni
        '
        Me.giorni.Enabled = False
        Me.giorni.Location = New System.Drawing.Point(203, 124)
        Me.giorni.Name = "giorni"
        Me.giorni.Size = New System.Drawing.Size(185, 21)
        Me.giorni.TabIndex = 72
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(8, 152)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(380, 20)
        Me.KryptonLabel23.TabIndex = 73
        Me.KryptonLabel23.Text = "Descrizione promemoria"
        '
        'testo
        '
        Me.testo.Location = New System.Drawing.Point(8, 172)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.ReadOnly = True
        Me.testo.Size = New System.Drawing.Size(380, 120)
        Me.testo.TabIndex = 74
        '
        'fileallegato1
        '
        Me.fileallegato1.Enabled = False
        Me.fileallegato1.Location = New System.Drawing.Point(8, 8)
        Me.fileallegato1.Name = "fileallegato1"
        Me.fileallegato1.Size = New System.Drawing.Size(120, 30)
        Me.fileallegato1.TabIndex = 75
        Me.fileallegato1.Text = "Aggiungi file"
        '
        'agg_file_scanner
        '
        Me.agg_file_scanner.Enabled = False
        Me.agg_file_scanner.Location = New System.Drawing.Point(136, 8)
        Me.agg_file_scanner.Name = "agg_file_scanner"
        Me.agg_file_scanner.Size = New System.Drawing.Size(120, 30)
        Me.agg_file_scanner.TabIndex = 76
        Me.agg_file_scanner.Text = "Da scanner"
        '
        'lista_allegati
        '
        Me.lista_allegati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader6, Me.ColumnHeader8})
        Me.lista_allegati.FullRowSelect = True
        Me.lista_allegati.Location = New System.Drawing.Point(8, 46)
        Me.lista_allegati.Name = "lista_allegati"
        Me.lista_allegati.Size = New System.Drawing.Size(380, 560)
        Me.lista_allegati.TabIndex = 77
        Me.lista_allegati.View = System.Windows.Forms.View.Details
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 612)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(380, 20)
        Me.ProgressBar1.TabIndex = 78
        Me.ProgressBar1.Visible = False
        '
        'visualizza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1180, 760)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.SidePanel_button)
        Me.Controls.Add(Me.edit)
        Me.Controls.Add(Me.bt_salva_chiudi)
        Me.Controls.Add(Me.exprort)
        Me.Controls.Add(Me.stampa)
        Me.Controls.Add(Me.invia_mail)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.bt_apri)
        Me.Controls.Add(Me.bt_cronologia)
        Me.Controls.Add(Me.bt_email_inviate)
        Me.Controls.Add(Me.ck_preferiti)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Controls.Add(Me.pannello_lettore_pdf)
        Me.Controls.Add(Me.pannello_picture)
        Me.Controls.Add(Me.GunaPanel2)
        Me.Controls.Add(Me.PanelEx1)
        Me.KeyPreview = True
        Me.Name = "visualizza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizza documento"
        Me.pannel_Allegati.ResumeLayout(False)
        Me.pannel_Allegati.PerformLayout()
        Me.panel_promemoria.ResumeLayout(False)
        Me.panel_promemoria.PerformLayout()
        Me.pannel_dati.ResumeLayout(False)
        Me.pannel_dati.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.GunaPanel2.ResumeLayout(False)
        Me.GunaPanel2.PerformLayout()
        Me.pannello_strumenti_img.ResumeLayout(False)
        Me.pannello_strumenti_img.PerformLayout()
        Me.pannello_picture.ResumeLayout(False)
        Me.pannello_picture.PerformLayout()
        Me.pannello_toolbox_pdf.ResumeLayout(False)
        Me.pannello_toolbox_pdf.PerformLayout()
        Me.pannello_toolbox_pdf_destra.ResumeLayout(False)
        Me.pannello_toolbox_pdf_destra.PerformLayout()
        Me.pannello_lettore_pdf.ResumeLayout(False)
        Me.pannello_lettore_pdf.PerformLayout()
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.pdfViewerContextMenu.ResumeLayout(False)
        Me.men_allegati.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
