Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    'Segue InitializeComponentPart3 e precede InitializeComponentPart5: completa men_listview e
    'imposta il pannello laterale (Panel2). I SuspendLayout/BeginInit sono in InitializeComponent,
    'i ResumeLayout/EndInit in InitializeComponentPart5.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.StampaListaDocumentiToolStripMenuItem.Name = "StampaListaDocumentiToolStripMenuItem"
        Me.StampaListaDocumentiToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.StampaListaDocumentiToolStripMenuItem.Text = "Stampa Lista Documenti"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(200, 6)
        '
        'BackupToolStripMenuItem
        '
        Me.BackupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EffettuaBackupToolStripMenuItem, Me.ToolStripSeparator40, Me.RipristinaBackupToolStripMenuItem})
        Me.BackupToolStripMenuItem.Name = "BackupToolStripMenuItem"
        Me.BackupToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.BackupToolStripMenuItem.Text = "Backup"
        '
        'EffettuaBackupToolStripMenuItem
        '
        Me.EffettuaBackupToolStripMenuItem.Name = "EffettuaBackupToolStripMenuItem"
        Me.EffettuaBackupToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.EffettuaBackupToolStripMenuItem.Text = "Effettua un Backup"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(217, 6)
        '
        'RipristinaBackupToolStripMenuItem
        '
        Me.RipristinaBackupToolStripMenuItem.Name = "RipristinaBackupToolStripMenuItem"
        Me.RipristinaBackupToolStripMenuItem.Size = New System.Drawing.Size(220, 22)
        Me.RipristinaBackupToolStripMenuItem.Text = "Ripristina o Cancella Backup"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(200, 6)
        '
        'ManutenzioneToolStripMenuItem
        '
        Me.ManutenzioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerificaIntegritàDelDatabaseToolStripMenuItem, Me.ToolStripSeparator37, Me.VerificaECancellaTemporaneiToolStripMenuItem, Me.ToolStripSeparator35, Me.VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem, Me.ToolStripSeparator36, Me.VisualizzaLogToolStripMenuItem1})
        Me.ManutenzioneToolStripMenuItem.Name = "ManutenzioneToolStripMenuItem"
        Me.ManutenzioneToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ManutenzioneToolStripMenuItem.Text = "Manutenzione"
        '
        'VerificaIntegritàDelDatabaseToolStripMenuItem
        '
        Me.VerificaIntegritàDelDatabaseToolStripMenuItem.Name = "VerificaIntegritàDelDatabaseToolStripMenuItem"
        Me.VerificaIntegritàDelDatabaseToolStripMenuItem.Size = New System.Drawing.Size(320, 22)
        Me.VerificaIntegritàDelDatabaseToolStripMenuItem.Text = "Verifica integrità del database e compattalo"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(317, 6)
        '
        'VerificaECancellaTemporaneiToolStripMenuItem
        '
        Me.VerificaECancellaTemporaneiToolStripMenuItem.Name = "VerificaECancellaTemporaneiToolStripMenuItem"
        Me.VerificaECancellaTemporaneiToolStripMenuItem.Size = New System.Drawing.Size(320, 22)
        Me.VerificaECancellaTemporaneiToolStripMenuItem.Text = "Verifica e cancella i file temporanei"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(317, 6)
        '
        'VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem
        '
        Me.VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem.Name = "VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem"
        Me.VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem.Size = New System.Drawing.Size(320, 22)
        Me.VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem.Text = "Verifica che tutti i documenti siano presenti"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(317, 6)
        '
        'VisualizzaLogToolStripMenuItem1
        '
        Me.VisualizzaLogToolStripMenuItem1.Name = "VisualizzaLogToolStripMenuItem1"
        Me.VisualizzaLogToolStripMenuItem1.Size = New System.Drawing.Size(320, 22)
        Me.VisualizzaLogToolStripMenuItem1.Text = "Visualizza i Log"
        '
        'TextBoxItem1
        '
        Me.TextBoxItem1.Name = "TextBoxItem1"
        '
        'LabelItem34
        '
        Me.LabelItem34.Name = "LabelItem34"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.BunifuShadowPanel3)
        Me.Panel2.Controls.Add(Me.BunifuShadowPanel1)
        Me.Panel2.Controls.Add(Me.KryptonPanel2)
        Me.Panel2.Controls.Add(Me.BunifuShadowPanel2)
        Me.Panel2.Controls.Add(Me.ora_attuale)
        Me.Panel2.Location = New System.Drawing.Point(0, 187)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(215, 739)
        Me.Panel2.TabIndex = 2401
        '
        'BunifuShadowPanel3
        '
        Me.BunifuShadowPanel3.Controls.Add(Me.Panel15)
        Me.BunifuShadowPanel3.Controls.Add(Me.Panel10)
        Me.BunifuShadowPanel3.Location = New System.Drawing.Point(5, 498)
        Me.BunifuShadowPanel3.Name = "BunifuShadowPanel3"
        Me.BunifuShadowPanel3.Size = New System.Drawing.Size(205, 140)
        Me.BunifuShadowPanel3.TabIndex = 2402
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.bt_aiutaci_a_crescere)
        Me.Panel15.Location = New System.Drawing.Point(5, 102)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(195, 32)
        Me.Panel15.TabIndex = 2403
        '
        'bt_aiutaci_a_crescere
        '
        Me.bt_aiutaci_a_crescere.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_aiutaci_a_crescere.Location = New System.Drawing.Point(0, 0)
        Me.bt_aiutaci_a_crescere.Name = "bt_aiutaci_a_crescere"
        Me.bt_aiutaci_a_crescere.Size = New System.Drawing.Size(195, 30)
        Me.bt_aiutaci_a_crescere.TabIndex = 2404
        Me.bt_aiutaci_a_crescere.Text = "Aiutaci a crescere"
        Me.bt_aiutaci_a_crescere.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.bt_contatta_programmatore)
        Me.Panel10.Controls.Add(Me.Panel14)
        Me.Panel10.Controls.Add(Me.bt_assistenza_chat)
        Me.Panel10.Controls.Add(Me.Panel13)
        Me.Panel10.Controls.Add(Me.bt_sito_web)
        Me.Panel10.Location = New System.Drawing.Point(5, 5)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(195, 94)
        Me.Panel10.TabIndex = 2405
        '
        'bt_sito_web
        '
        Me.bt_sito_web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_sito_web.Location = New System.Drawing.Point(0, 0)
        Me.bt_sito_web.Name = "bt_sito_web"
        Me.bt_sito_web.Size = New System.Drawing.Size(195, 28)
        Me.bt_sito_web.TabIndex = 2406
        Me.bt_sito_web.Text = "Sito web"
        Me.bt_sito_web.UseVisualStyleBackColor = True
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Silver
        Me.Panel13.Location = New System.Drawing.Point(0, 30)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(195, 1)
        Me.Panel13.TabIndex = 2407
        '
        'bt_assistenza_chat
        '
        Me.bt_assistenza_chat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_assistenza_chat.Location = New System.Drawing.Point(0, 33)
        Me.bt_assistenza_chat.Name = "bt_assistenza_chat"
        Me.bt_assistenza_chat.Size = New System.Drawing.Size(195, 28)
        Me.bt_assistenza_chat.TabIndex = 2408
        Me.bt_assistenza_chat.Text = "Assistenza in chat"
        Me.bt_assistenza_chat.UseVisualStyleBackColor = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Silver
        Me.Panel14.Location = New System.Drawing.Point(0, 63)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(195, 1)
        Me.Panel14.TabIndex = 2409
        '
        'bt_contatta_programmatore
        '
        Me.bt_contatta_programmatore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_contatta_programmatore.Location = New System.Drawing.Point(0, 66)
        Me.bt_contatta_programmatore.Name = "bt_contatta_programmatore"
        Me.bt_contatta_programmatore.Size = New System.Drawing.Size(195, 28)
        Me.bt_contatta_programmatore.TabIndex = 2410
        Me.bt_contatta_programmatore.Text = "Contatta il programmatore"
        Me.bt_contatta_programmatore.UseVisualStyleBackColor = True
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel2.Location = New System.Drawing.Point(5, 171)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(205, 22)
        Me.KryptonPanel2.TabIndex = 2411
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(3, 2)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(190, 18)
        Me.KryptonLabel5.TabIndex = 2412
        Me.KryptonLabel5.Values.Text = "Filtri sui documenti"
        '
        'BunifuShadowPanel2
        '
        Me.BunifuShadowPanel2.Controls.Add(Me.Panel4)
        Me.BunifuShadowPanel2.Controls.Add(Me.Panel3)
        Me.BunifuShadowPanel2.Controls.Add(Me.label_txt_user)
        Me.BunifuShadowPanel2.Controls.Add(Me.Panel5)
        Me.BunifuShadowPanel2.Controls.Add(Me.Panel6)
        Me.BunifuShadowPanel2.Controls.Add(Me.Panel7)
        Me.BunifuShadowPanel2.Location = New System.Drawing.Point(5, 5)
        Me.BunifuShadowPanel2.Name = "BunifuShadowPanel2"
        Me.BunifuShadowPanel2.Size = New System.Drawing.Size(205, 120)
        Me.BunifuShadowPanel2.TabIndex = 2413
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.user_logo)
        Me.Panel3.Location = New System.Drawing.Point(8, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(48, 48)
        Me.Panel3.TabIndex = 2414
        '
        'user_logo
        '
        Me.user_logo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.user_logo.Location = New System.Drawing.Point(0, 0)
        Me.user_logo.Name = "user_logo"
        Me.user_logo.Size = New System.Drawing.Size(48, 48)
        Me.user_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.user_logo.TabIndex = 2415
        Me.user_logo.TabStop = False
        '
        'label_txt_user
        '
        Me.label_txt_user.BackColor = System.Drawing.Color.White
        Me.label_txt_user.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.label_txt_user.Location = New System.Drawing.Point(64, 24)
        Me.label_txt_user.Name = "label_txt_user"
        Me.label_txt_user.ReadOnly = True
        Me.label_txt_user.Size = New System.Drawing.Size(132, 15)
        Me.label_txt_user.TabIndex = 2416
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Silver
        Me.Panel5.Location = New System.Drawing.Point(64, 42)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(132, 1)
        Me.Panel5.TabIndex = 2417
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.Location = New System.Drawing.Point(8, 62)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(188, 1)
        Me.Panel6.TabIndex = 2418
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Silver
        Me.Panel7.Location = New System.Drawing.Point(8, 112)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(188, 1)
        Me.Panel7.TabIndex = 2419
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.bt_logout)
        Me.Panel4.Controls.Add(Me.Panel9)
        Me.Panel4.Controls.Add(Me.bt_user_edit)
        Me.Panel4.Controls.Add(Me.Panel8)
        Me.Panel4.Controls.Add(Me.bt_add_user)
        Me.Panel4.Location = New System.Drawing.Point(8, 68)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(188, 40)
        Me.Panel4.TabIndex = 2420
        '
        'bt_add_user
        '
        Me.bt_add_user.BackColor = System.Drawing.Color.Gainsboro
        Me.bt_add_user.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_add_user.Location = New System.Drawing.Point(0, 4)
        Me.bt_add_user.Name = "bt_add_user"
        Me.bt_add_user.Size = New System.Drawing.Size(32, 32)
        Me.bt_add_user.TabIndex = 2421
        Me.bt_add_user.TabStop = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Silver
        Me.Panel8.Location = New System.Drawing.Point(40, 4)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1, 32)
        Me.Panel8.TabIndex = 2422
        '
        'bt_user_edit
        '
        Me.bt_user_edit.BackColor = System.Drawing.Color.Gainsboro
        Me.bt_user_edit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_user_edit.Location = New System.Drawing.Point(49, 4)
        Me.bt_user_edit.Name = "bt_user_edit"
        Me.bt_user_edit.Size = New System.Drawing.Size(32, 32)
        Me.bt_user_edit.TabIndex = 2423
        Me.bt_user_edit.TabStop = False
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Silver
        Me.Panel9.Location = New System.Drawing.Point(89, 4)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1, 32)
        Me.Panel9.TabIndex = 2424
        '
        'bt_logout
        '
        Me.bt_logout.BackColor = System.Drawing.Color.Gainsboro
        Me.bt_logout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_logout.Location = New System.Drawing.Point(98, 4)
        Me.bt_logout.Name = "bt_logout"
        Me.bt_logout.Size = New System.Drawing.Size(32, 32)
        Me.bt_logout.TabIndex = 2425
        Me.bt_logout.TabStop = False
        Me.BunifuToolTip1.SetToolTip(Me.bt_add_user, "Aggiungi un utente")
        Me.BunifuToolTip1.SetToolTip(Me.bt_user_edit, "Gestione utenti")
        Me.BunifuToolTip1.SetToolTip(Me.bt_logout, "Esci (logout)")
        Me.BunifuToolTip1.SetToolTip(Me.user_logo, "Cambia utente")
        '
        'BunifuShadowPanel1
        '
        Me.BunifuShadowPanel1.Controls.Add(Me.Panel12)
        Me.BunifuShadowPanel1.Controls.Add(Me.Panel11)
        Me.BunifuShadowPanel1.Controls.Add(Me.ck_rilievo)
        Me.BunifuShadowPanel1.Controls.Add(Me.ordina_data_a)
        Me.BunifuShadowPanel1.Controls.Add(Me.KryptonPanel4)
        Me.BunifuShadowPanel1.Controls.Add(Me.ordina_data_da)
        Me.BunifuShadowPanel1.Controls.Add(Me.KryptonPanel3)
        Me.BunifuShadowPanel1.Controls.Add(Me.KryptonPanel7)
        Me.BunifuShadowPanel1.Controls.Add(Me.ReflectionImage2)
        Me.BunifuShadowPanel1.Controls.Add(Me.ordinamento1)
        Me.BunifuShadowPanel1.Controls.Add(Me.KryptonPanel10)
        Me.BunifuShadowPanel1.Controls.Add(Me.reflectionImage1)
        Me.BunifuShadowPanel1.Controls.Add(Me.ordinamento)
        Me.BunifuShadowPanel1.Controls.Add(Me.KryptonPanel1)
        Me.BunifuShadowPanel1.Location = New System.Drawing.Point(5, 195)
        Me.BunifuShadowPanel1.Name = "BunifuShadowPanel1"
        Me.BunifuShadowPanel1.Size = New System.Drawing.Size(205, 295)
        Me.BunifuShadowPanel1.TabIndex = 2426
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel1.Location = New System.Drawing.Point(8, 8)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(188, 18)
        Me.KryptonPanel1.TabIndex = 2427
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(150, 16)
        Me.KryptonLabel2.TabIndex = 2428
        Me.KryptonLabel2.Values.Text = "Ordina per :"
        '
        'ordinamento
        '
        Me.ordinamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinamento.Location = New System.Drawing.Point(8, 28)
        Me.ordinamento.Name = "ordinamento"
        Me.ordinamento.Size = New System.Drawing.Size(160, 21)
        Me.ordinamento.TabIndex = 2429
        '
        'reflectionImage1
        '
        Me.reflectionImage1.BackColor = System.Drawing.Color.Gainsboro
        Me.reflectionImage1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.reflectionImage1.Location = New System.Drawing.Point(172, 28)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(24, 21)
        Me.reflectionImage1.TabIndex = 2430
        '
        'KryptonPanel10
        '
        Me.KryptonPanel10.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel10.Location = New System.Drawing.Point(8, 56)
        Me.KryptonPanel10.Name = "KryptonPanel10"
        Me.KryptonPanel10.Size = New System.Drawing.Size(188, 18)
        Me.KryptonPanel10.TabIndex = 2431
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(150, 16)
        Me.KryptonLabel9.TabIndex = 2432
        Me.KryptonLabel9.Values.Text = "Ordine :"
        '
        'ordinamento1
        '
        Me.ordinamento1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ordinamento1.Location = New System.Drawing.Point(8, 76)
        Me.ordinamento1.Name = "ordinamento1"
        Me.ordinamento1.Size = New System.Drawing.Size(160, 21)
        Me.ordinamento1.TabIndex = 2433
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.BackColor = System.Drawing.Color.Gainsboro
        Me.ReflectionImage2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ReflectionImage2.Location = New System.Drawing.Point(172, 76)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(24, 21)
        Me.ReflectionImage2.TabIndex = 2434
        '
        'KryptonPanel7
        '
        Me.KryptonPanel7.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel7.Location = New System.Drawing.Point(8, 124)
        Me.KryptonPanel7.Name = "KryptonPanel7"
        Me.KryptonPanel7.Size = New System.Drawing.Size(188, 18)
        Me.KryptonPanel7.TabIndex = 2435
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(150, 16)
        Me.KryptonLabel4.TabIndex = 2436
        Me.KryptonLabel4.Values.Text = "Data di creazione :"
        '
        'ordina_data_da
        '
        Me.ordina_data_da.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.ordina_data_da.Location = New System.Drawing.Point(75, 145)
        Me.ordina_data_da.Name = "ordina_data_da"
        Me.ordina_data_da.Size = New System.Drawing.Size(121, 21)
        Me.ordina_data_da.TabIndex = 2437
        Me.ordina_data_da.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel6)
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel4.Location = New System.Drawing.Point(26, 172)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(47, 18)
        Me.KryptonPanel4.TabIndex = 2438
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonLabel7.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(27, 14)
        Me.KryptonLabel7.TabIndex = 2439
        Me.KryptonLabel7.Values.Text = "A :"
        '
        'ordina_data_a
        '
        Me.ordina_data_a.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.ordina_data_a.Location = New System.Drawing.Point(75, 170)
        Me.ordina_data_a.Name = "ordina_data_a"
        Me.ordina_data_a.Size = New System.Drawing.Size(121, 21)
        Me.ordina_data_a.TabIndex = 2440
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Location = New System.Drawing.Point(8, 204)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.Size = New System.Drawing.Size(188, 20)
        Me.ck_rilievo.TabIndex = 2441
        Me.ck_rilievo.Values.Text = "Solo documenti in rilievo"
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Silver
        Me.Panel11.Location = New System.Drawing.Point(8, 232)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(188, 1)
        Me.Panel11.TabIndex = 2442
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.Button1)
        Me.Panel12.Location = New System.Drawing.Point(8, 240)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(188, 30)
        Me.Panel12.TabIndex = 2443
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(0, 2)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(188, 26)
        Me.Button1.TabIndex = 2444
        Me.Button1.Text = "Azzera i filtri"
        Me.Button1.UseVisualStyleBackColor = True
        Me.BunifuToolTip1.SetToolTip(Me.reflectionImage1, "Azzera l'ordinamento")
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage2, "Azzera l'ordine")
    End Sub

End Class
