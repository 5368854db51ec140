Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni))
        Me.back = New System.Windows.Forms.TextBox()
        Me.agenda_text = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.controllologin = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter3 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.SuperTabItem4 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ButtonX2 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.avvio_evento = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Admin = New DevComponents.DotNetBar.SuperTabItem()
        Me.tabAdmin = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.ck_maximizzata = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GunaPanel2 = New Guna.UI.WinForms.GunaPanel()
        Me.bt_partner = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.Bt_admin = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.bt_posta_uscita = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.bt_gestione_utenti = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.bt_backup = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.bt_percorsi = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.ck_cloud = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.ck_principale = New Guna.UI.WinForms.GunaAdvenceButton()
        Me.tabella_principale = New System.Windows.Forms.Panel()
        Me.pannello_1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.ButtonX1 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bt_email = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ReflectionImage5 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.conferma = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.nuova = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.ReflectionImage4 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.vecchia = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txt_email = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.pannello_2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ck_pausa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.combo_pausa_loading = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.bt_imp_avan = New System.Windows.Forms.PictureBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.combo_dim_file = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.ck_numero_protocollo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.traferimento_file_windows = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.combo_recenti = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.ck_compattazione = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.selezionacolore = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.BunifuSeparator1 = New Bunifu.UI.WinForms.BunifuSeparator()
        Me.txt_compattazione = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.avvio_evento_edit = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ReflectionImage12 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.ReflectionImage14 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.bt_reset_file_acquisito = New System.Windows.Forms.PictureBox()
        Me.bt_reset_file_importato = New System.Windows.Forms.PictureBox()
        Me.ReflectionImage13 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.combo_dim_scanner = New Bunifu.UI.WinForms.BunifuDropdown()
        Me.tabella_gestione_cloud = New System.Windows.Forms.Panel()
        Me.percorso_onedrive = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.percorso_personalizzato = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.KryptonButton2 = New System.Windows.Forms.Button()
        Me.percorso_googledrive = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.KryptonButton1 = New System.Windows.Forms.Button()
        Me.percorsodropbox = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bt_salva_cloud = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator20 = New Guna.UI.WinForms.GunaSeparator()
        Me.GunaSeparator21 = New Guna.UI.WinForms.GunaSeparator()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ReflectionImage6 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator12 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator19 = New Guna.UI.WinForms.GunaSeparator()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator10 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator11 = New Guna.UI.WinForms.GunaSeparator()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator9 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator8 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.autosavepersonalizzato = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.autosavegoogledrive = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.autosaveonedrive = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.autosavedropbox = New DevComponents.DotNetBar.Controls.SwitchButton()
        Me.KryptonPanel17 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.KryptonPanel16 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.KryptonPanel15 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.KryptonPanel14 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ReflectionImage3 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.tabella_gestione_admin = New System.Windows.Forms.Panel()
        Me.KryptonGroupBox1 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.txt_passw = New System.Windows.Forms.TextBox()
        Me.ck_db_sql = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txt_userid = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.txt_nomedb = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txt_nomeistanza = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.KryptonGroupBox10 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.ReflectionImage10 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.KryptonGroupBox9 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.ReflectionImage9 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.smtp_enabledssl = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.smtp_porta = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.smtp = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.smtp_psw = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.smtp_user = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.KryptonGroupBox8 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.reportupdate = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.bloccaupdate = New System.Windows.Forms.CheckBox()
        Me.controlloaggok = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.percorsoversione = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.percorsoupdate = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.KryptonGroupBox7 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.ReflectionImage8 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.nuovapsw = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.BunifuToolTip1 = New Bunifu.UI.WinForms.BunifuToolTip(Me.components)
        Me.Panel_partner = New System.Windows.Forms.Panel()
        Me.KryptonGroupBox2 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.txt_partner_sitoweb = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txt_partner_pivacliente = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.ck_partner = New System.Windows.Forms.CheckBox()
        Me.txt_email_partnerassistenza = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txt_piva_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.txt_prov_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txt_pcap_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.txt_citta_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txt_via_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.txt_num_tel_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.txt_num_cel_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txt_email_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txt_intestazione_partner = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ReflectionImage11 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.KryptonGroupBox6 = New ComponentFactory.Krypton.Toolkit.KryptonGroupBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.ReflectionImage15 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.GunaPanel2.SuspendLayout()
        Me.tabella_principale.SuspendLayout()
        CType(Me.pannello_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pannello_1.SuspendLayout()
        CType(Me.pannello_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pannello_2.SuspendLayout()
        CType(Me.bt_imp_avan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bt_reset_file_acquisito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bt_reset_file_importato, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabella_gestione_cloud.SuspendLayout()
        CType(Me.KryptonPanel17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel17.SuspendLayout()
        CType(Me.KryptonPanel16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel16.SuspendLayout()
        CType(Me.KryptonPanel15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel15.SuspendLayout()
        CType(Me.KryptonPanel14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel14.SuspendLayout()
        Me.tabella_gestione_admin.SuspendLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox1.Panel.SuspendLayout()
        Me.KryptonGroupBox1.SuspendLayout()
        CType(Me.KryptonGroupBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox10.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox10.Panel.SuspendLayout()
        Me.KryptonGroupBox10.SuspendLayout()
        CType(Me.KryptonGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox9.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox9.Panel.SuspendLayout()
        Me.KryptonGroupBox9.SuspendLayout()
        CType(Me.KryptonGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox8.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox8.Panel.SuspendLayout()
        Me.KryptonGroupBox8.SuspendLayout()
        CType(Me.KryptonGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox7.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox7.Panel.SuspendLayout()
        Me.KryptonGroupBox7.SuspendLayout()
        Me.sopra.SuspendLayout()
        Me.Panel_partner.SuspendLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox2.Panel.SuspendLayout()
        Me.KryptonGroupBox2.SuspendLayout()
        CType(Me.KryptonGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonGroupBox6.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonGroupBox6.Panel.SuspendLayout()
        Me.KryptonGroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'back
        '
        Me.back.Location = New System.Drawing.Point(200, 649)
        Me.back.Name = "back"
        Me.back.Size = New System.Drawing.Size(10, 20)
        Me.back.TabIndex = 7
        Me.BunifuToolTip1.SetToolTip(Me.back, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.back, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.back, "")
        Me.back.Visible = False
        '
        'agenda_text
        '
        Me.agenda_text.Location = New System.Drawing.Point(249, 649)
        Me.agenda_text.Name = "agenda_text"
        Me.agenda_text.Size = New System.Drawing.Size(10, 20)
        Me.agenda_text.TabIndex = 8
        Me.BunifuToolTip1.SetToolTip(Me.agenda_text, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.agenda_text, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.agenda_text, "")
        Me.agenda_text.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(321, 649)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(13, 20)
        Me.TextBox3.TabIndex = 9
        Me.BunifuToolTip1.SetToolTip(Me.TextBox3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.TextBox3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.TextBox3, "")
        Me.TextBox3.Visible = False
        '
        'controllologin
        '
        Me.controllologin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.controllologin.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.controllologin.Location = New System.Drawing.Point(313, 419)
        Me.controllologin.Name = "controllologin"
        Me.controllologin.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.controllologin.Size = New System.Drawing.Size(74, 20)
        Me.controllologin.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.controllologin.StateCommon.ShortText.Color2 = System.Drawing.Color.DimGray
        Me.controllologin.TabIndex = 26
        Me.controllologin.Text = "Attiva"
        Me.BunifuToolTip1.SetToolTip(Me.controllologin, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.controllologin, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.controllologin, "")
        Me.controllologin.Values.Image = CType(resources.GetObject("controllologin.Values.Image"), System.Drawing.Image)
        Me.controllologin.Values.Text = "Attiva"
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me
        Me.Highlighter2.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Green
        '
        'Highlighter3
        '
        Me.Highlighter3.ContainerControl = Me
        Me.Highlighter3.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Orange
        '
        'SuperTabItem4
        '
        Me.SuperTabItem4.GlobalItem = False
        Me.SuperTabItem4.Name = "SuperTabItem4"
        Me.SuperTabItem4.Text = "Richiedi licenza aggiuntiva"
        Me.SuperTabItem4.Visible = False
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "Gestione Cloud"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Gray
        Me.Label18.Location = New System.Drawing.Point(81, 299)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(65, 17)
        Me.Label18.TabIndex = 2285
        Me.Label18.Text = "Conferma"
        Me.BunifuToolTip1.SetToolTip(Me.Label18, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label18, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label18, "")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Gray
        Me.Label17.Location = New System.Drawing.Point(80, 232)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(107, 17)
        Me.Label17.TabIndex = 2283
        Me.Label17.Text = "Nuova password"
        Me.BunifuToolTip1.SetToolTip(Me.Label17, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label17, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label17, "")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Gray
        Me.Label14.Location = New System.Drawing.Point(80, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 17)
        Me.Label14.TabIndex = 2280
        Me.Label14.Text = "Password attuale"
        Me.BunifuToolTip1.SetToolTip(Me.Label14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label14, "")
        '
        'ButtonX2
        '
        Me.ButtonX2.Active = False
        Me.ButtonX2.Activecolor = System.Drawing.Color.WhiteSmoke
        Me.ButtonX2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonX2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonX2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonX2.BorderRadius = 0
        Me.ButtonX2.ButtonText = " &Modifica"
        Me.ButtonX2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX2.DisabledColor = System.Drawing.Color.Gray
        Me.ButtonX2.Iconcolor = System.Drawing.Color.Transparent
        Me.ButtonX2.Iconimage = Nothing
        Me.ButtonX2.Iconimage_right = Nothing
        Me.ButtonX2.Iconimage_right_Selected = Nothing
        Me.ButtonX2.Iconimage_Selected = Nothing
        Me.ButtonX2.IconMarginLeft = 0
        Me.ButtonX2.IconMarginRight = 0
        Me.ButtonX2.IconRightVisible = False
        Me.ButtonX2.IconRightZoom = 0R
        Me.ButtonX2.IconVisible = False
        Me.ButtonX2.IconZoom = 90.0R
        Me.ButtonX2.IsTab = False
        Me.ButtonX2.Location = New System.Drawing.Point(82, 367)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Normalcolor = System.Drawing.Color.WhiteSmoke
        Me.ButtonX2.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonX2.OnHoverTextColor = System.Drawing.Color.WhiteSmoke
        Me.ButtonX2.selected = False
        Me.ButtonX2.Size = New System.Drawing.Size(259, 20)
        Me.ButtonX2.TabIndex = 2277
        Me.ButtonX2.Text = " &Modifica"
        Me.ButtonX2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButtonX2.Textcolor = System.Drawing.Color.Black
        Me.ButtonX2.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuToolTip1.SetToolTip(Me.ButtonX2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ButtonX2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ButtonX2, "")
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(82, 357)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(257, 5)
        Me.Panel2.TabIndex = 2278
        Me.BunifuToolTip1.SetToolTip(Me.Panel2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel2, "")
        '
        'avvio_evento
        '
        Me.avvio_evento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.avvio_evento.Location = New System.Drawing.Point(93, 53)
        Me.avvio_evento.Name = "avvio_evento"
        Me.avvio_evento.Size = New System.Drawing.Size(66, 13)
        Me.avvio_evento.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.avvio_evento.TabIndex = 371
        Me.BunifuToolTip1.SetToolTip(Me.avvio_evento, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.avvio_evento, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.avvio_evento, "")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(90, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(290, 13)
        Me.Label5.TabIndex = 370
        Me.Label5.Text = "(Ricorda le scadenze dei documenti da te inserite e abilitate)"
        Me.BunifuToolTip1.SetToolTip(Me.Label5, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label5, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label5, "")
        '
        'Admin
        '
        Me.Admin.GlobalItem = False
        Me.Admin.Name = "Admin"
        Me.Admin.Text = "Admin"
        Me.Admin.Visible = False
        '
        'tabAdmin
        '
        Me.tabAdmin.AttachedControl = Me.SuperTabControlPanel3
        Me.tabAdmin.GlobalItem = False
        Me.tabAdmin.Name = "tabAdmin"
        Me.tabAdmin.Text = "Admin"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(910, 24)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.tabAdmin
        Me.BunifuToolTip1.SetToolTip(Me.SuperTabControlPanel3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.SuperTabControlPanel3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.SuperTabControlPanel3, "")
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel4
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "SuperTabItem3"
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(910, 24)
        Me.SuperTabControlPanel4.TabIndex = 0
        Me.SuperTabControlPanel4.TabItem = Me.SuperTabItem3
        Me.BunifuToolTip1.SetToolTip(Me.SuperTabControlPanel4, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.SuperTabControlPanel4, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.SuperTabControlPanel4, "")
        '
        'ck_maximizzata
        '
        Me.ck_maximizzata.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_maximizzata.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_maximizzata.Location = New System.Drawing.Point(313, 462)
        Me.ck_maximizzata.Name = "ck_maximizzata"
        Me.ck_maximizzata.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_maximizzata.Size = New System.Drawing.Size(74, 20)
        Me.ck_maximizzata.TabIndex = 26
        Me.ck_maximizzata.Text = "Attiva"
        Me.BunifuToolTip1.SetToolTip(Me.ck_maximizzata, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_maximizzata, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_maximizzata, "")
        Me.ck_maximizzata.Values.Image = CType(resources.GetObject("ck_maximizzata.Values.Image"), System.Drawing.Image)
        Me.ck_maximizzata.Values.Text = "Attiva"
        '
        'GunaPanel2
        '
        Me.GunaPanel2.BackColor = System.Drawing.Color.White
        Me.GunaPanel2.Controls.Add(Me.bt_partner)
        Me.GunaPanel2.Controls.Add(Me.Bt_admin)
        Me.GunaPanel2.Controls.Add(Me.bt_posta_uscita)
        Me.GunaPanel2.Controls.Add(Me.bt_gestione_utenti)
        Me.GunaPanel2.Controls.Add(Me.bt_backup)
        Me.GunaPanel2.Controls.Add(Me.bt_percorsi)
        Me.GunaPanel2.Controls.Add(Me.ck_cloud)
        Me.GunaPanel2.Controls.Add(Me.ck_principale)
        Me.GunaPanel2.Location = New System.Drawing.Point(3, 49)
        Me.GunaPanel2.Name = "GunaPanel2"
        Me.GunaPanel2.Size = New System.Drawing.Size(903, 45)
        Me.GunaPanel2.TabIndex = 1099
        Me.BunifuToolTip1.SetToolTip(Me.GunaPanel2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaPanel2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaPanel2, "")
        '
        'bt_partner
        '
        Me.bt_partner.Animated = True
        Me.bt_partner.AnimationHoverSpeed = 0.07!
        Me.bt_partner.AnimationSpeed = 0.03!
        Me.bt_partner.BaseColor = System.Drawing.Color.White
        Me.bt_partner.BorderColor = System.Drawing.Color.Black
        Me.bt_partner.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.bt_partner.CheckedBaseColor = System.Drawing.Color.White
        Me.bt_partner.CheckedBorderColor = System.Drawing.Color.Black
        Me.bt_partner.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_partner.CheckedImage = Nothing
        Me.bt_partner.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_partner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_partner.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_partner.Dock = System.Windows.Forms.DockStyle.Left
        Me.bt_partner.FocusedColor = System.Drawing.Color.Empty
        Me.bt_partner.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.bt_partner.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_partner.Image = Nothing
        Me.bt_partner.ImageSize = New System.Drawing.Size(20, 20)
        Me.bt_partner.LineBottom = 4
        Me.bt_partner.LineColor = System.Drawing.Color.White
        Me.bt_partner.Location = New System.Drawing.Point(754, 0)
        Me.bt_partner.Name = "bt_partner"
        Me.bt_partner.OnHoverBaseColor = System.Drawing.Color.White
        Me.bt_partner.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_partner.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_partner.OnHoverImage = Nothing
        Me.bt_partner.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_partner.OnPressedColor = System.Drawing.Color.Black
        Me.bt_partner.OnPressedDepth = 0
        Me.bt_partner.Size = New System.Drawing.Size(85, 45)
        Me.bt_partner.TabIndex = 8
        Me.bt_partner.Text = "Partner"
        Me.bt_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.bt_partner, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_partner, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_partner, "")
        Me.bt_partner.Visible = False
        '
        'Bt_admin
        '
        Me.Bt_admin.Animated = True
        Me.Bt_admin.AnimationHoverSpeed = 0.07!
        Me.Bt_admin.AnimationSpeed = 0.03!
        Me.Bt_admin.BaseColor = System.Drawing.Color.White
        Me.Bt_admin.BorderColor = System.Drawing.Color.Black
        Me.Bt_admin.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.Bt_admin.CheckedBaseColor = System.Drawing.Color.White
        Me.Bt_admin.CheckedBorderColor = System.Drawing.Color.Black
        Me.Bt_admin.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Bt_admin.CheckedImage = Nothing
        Me.Bt_admin.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.Bt_admin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Bt_admin.DialogResult = System.Windows.Forms.DialogResult.None
        Me.Bt_admin.Dock = System.Windows.Forms.DockStyle.Left
        Me.Bt_admin.FocusedColor = System.Drawing.Color.Empty
        Me.Bt_admin.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Bt_admin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Bt_admin.Image = Nothing
        Me.Bt_admin.ImageSize = New System.Drawing.Size(20, 20)
        Me.Bt_admin.LineBottom = 4
        Me.Bt_admin.LineColor = System.Drawing.Color.White
        Me.Bt_admin.Location = New System.Drawing.Point(669, 0)
        Me.Bt_admin.Name = "Bt_admin"
        Me.Bt_admin.OnHoverBaseColor = System.Drawing.Color.White
        Me.Bt_admin.OnHoverBorderColor = System.Drawing.Color.Black
        Me.Bt_admin.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.Bt_admin.OnHoverImage = Nothing
        Me.Bt_admin.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.Bt_admin.OnPressedColor = System.Drawing.Color.Black
        Me.Bt_admin.OnPressedDepth = 0
        Me.Bt_admin.Size = New System.Drawing.Size(85, 45)
        Me.Bt_admin.TabIndex = 5
        Me.Bt_admin.Text = "Admin"
        Me.Bt_admin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.Bt_admin, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Bt_admin, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Bt_admin, "")
        Me.Bt_admin.Visible = False
        '
        'bt_posta_uscita
        '
        Me.bt_posta_uscita.Animated = True
        Me.bt_posta_uscita.AnimationHoverSpeed = 0.07!
        Me.bt_posta_uscita.AnimationSpeed = 0.03!
        Me.bt_posta_uscita.BaseColor = System.Drawing.Color.White
        Me.bt_posta_uscita.BorderColor = System.Drawing.Color.Black
        Me.bt_posta_uscita.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.bt_posta_uscita.CheckedBaseColor = System.Drawing.Color.White
        Me.bt_posta_uscita.CheckedBorderColor = System.Drawing.Color.Black
        Me.bt_posta_uscita.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_posta_uscita.CheckedImage = Nothing
        Me.bt_posta_uscita.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_posta_uscita.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_posta_uscita.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_posta_uscita.Dock = System.Windows.Forms.DockStyle.Left
        Me.bt_posta_uscita.FocusedColor = System.Drawing.Color.Empty
        Me.bt_posta_uscita.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.bt_posta_uscita.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_posta_uscita.Image = Nothing
        Me.bt_posta_uscita.ImageSize = New System.Drawing.Size(20, 20)
        Me.bt_posta_uscita.LineBottom = 4
        Me.bt_posta_uscita.LineColor = System.Drawing.Color.White
        Me.bt_posta_uscita.Location = New System.Drawing.Point(571, 0)
        Me.bt_posta_uscita.Name = "bt_posta_uscita"
        Me.bt_posta_uscita.OnHoverBaseColor = System.Drawing.Color.White
        Me.bt_posta_uscita.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_posta_uscita.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_posta_uscita.OnHoverImage = Nothing
        Me.bt_posta_uscita.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_posta_uscita.OnPressedColor = System.Drawing.Color.Black
        Me.bt_posta_uscita.OnPressedDepth = 0
        Me.bt_posta_uscita.Size = New System.Drawing.Size(98, 45)
        Me.bt_posta_uscita.TabIndex = 7
        Me.bt_posta_uscita.Text = "Posta in Uscita"
        Me.bt_posta_uscita.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.bt_posta_uscita, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_posta_uscita, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_posta_uscita, "")
        '
        'bt_gestione_utenti
        '
        Me.bt_gestione_utenti.Animated = True
        Me.bt_gestione_utenti.AnimationHoverSpeed = 0.07!
        Me.bt_gestione_utenti.AnimationSpeed = 0.03!
        Me.bt_gestione_utenti.BaseColor = System.Drawing.Color.White
        Me.bt_gestione_utenti.BorderColor = System.Drawing.Color.Black
        Me.bt_gestione_utenti.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.bt_gestione_utenti.CheckedBaseColor = System.Drawing.Color.White
        Me.bt_gestione_utenti.CheckedBorderColor = System.Drawing.Color.Black
        Me.bt_gestione_utenti.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_gestione_utenti.CheckedImage = Nothing
        Me.bt_gestione_utenti.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_gestione_utenti.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_gestione_utenti.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_gestione_utenti.Dock = System.Windows.Forms.DockStyle.Left
        Me.bt_gestione_utenti.FocusedColor = System.Drawing.Color.Empty
        Me.bt_gestione_utenti.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.bt_gestione_utenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_gestione_utenti.Image = Nothing
        Me.bt_gestione_utenti.ImageSize = New System.Drawing.Size(20, 20)
        Me.bt_gestione_utenti.LineBottom = 4
        Me.bt_gestione_utenti.LineColor = System.Drawing.Color.White
        Me.bt_gestione_utenti.Location = New System.Drawing.Point(473, 0)
        Me.bt_gestione_utenti.Name = "bt_gestione_utenti"
        Me.bt_gestione_utenti.OnHoverBaseColor = System.Drawing.Color.White
        Me.bt_gestione_utenti.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_gestione_utenti.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_gestione_utenti.OnHoverImage = Nothing
        Me.bt_gestione_utenti.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_gestione_utenti.OnPressedColor = System.Drawing.Color.Black
        Me.bt_gestione_utenti.OnPressedDepth = 0
        Me.bt_gestione_utenti.Size = New System.Drawing.Size(98, 45)
        Me.bt_gestione_utenti.TabIndex = 4
        Me.bt_gestione_utenti.Text = "Gestione Utenti"
        Me.bt_gestione_utenti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.bt_gestione_utenti, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_gestione_utenti, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_gestione_utenti, "")
        '
        'bt_backup
        '
        Me.bt_backup.Animated = True
        Me.bt_backup.AnimationHoverSpeed = 0.07!
        Me.bt_backup.AnimationSpeed = 0.03!
        Me.bt_backup.BaseColor = System.Drawing.Color.White
        Me.bt_backup.BorderColor = System.Drawing.Color.Black
        Me.bt_backup.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.bt_backup.CheckedBaseColor = System.Drawing.Color.White
        Me.bt_backup.CheckedBorderColor = System.Drawing.Color.Black
        Me.bt_backup.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_backup.CheckedImage = Nothing
        Me.bt_backup.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_backup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_backup.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_backup.Dock = System.Windows.Forms.DockStyle.Left
        Me.bt_backup.FocusedColor = System.Drawing.Color.Empty
        Me.bt_backup.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.bt_backup.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_backup.Image = Nothing
        Me.bt_backup.ImageSize = New System.Drawing.Size(20, 20)
        Me.bt_backup.LineBottom = 4
        Me.bt_backup.LineColor = System.Drawing.Color.White
        Me.bt_backup.Location = New System.Drawing.Point(364, 0)
        Me.bt_backup.Name = "bt_backup"
        Me.bt_backup.OnHoverBaseColor = System.Drawing.Color.White
        Me.bt_backup.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_backup.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_backup.OnHoverImage = Nothing
        Me.bt_backup.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_backup.OnPressedColor = System.Drawing.Color.Black
        Me.bt_backup.OnPressedDepth = 0
        Me.bt_backup.Size = New System.Drawing.Size(109, 45)
        Me.bt_backup.TabIndex = 6
        Me.bt_backup.Text = "Gestione Backup"
        Me.bt_backup.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.bt_backup, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_backup, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_backup, "")
        '
        'bt_percorsi
        '
        Me.bt_percorsi.Animated = True
        Me.bt_percorsi.AnimationHoverSpeed = 0.07!
        Me.bt_percorsi.AnimationSpeed = 0.03!
        Me.bt_percorsi.BaseColor = System.Drawing.Color.White
        Me.bt_percorsi.BorderColor = System.Drawing.Color.Black
        Me.bt_percorsi.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.bt_percorsi.CheckedBaseColor = System.Drawing.Color.White
        Me.bt_percorsi.CheckedBorderColor = System.Drawing.Color.Black
        Me.bt_percorsi.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_percorsi.CheckedImage = Nothing
        Me.bt_percorsi.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_percorsi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_percorsi.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_percorsi.Dock = System.Windows.Forms.DockStyle.Left
        Me.bt_percorsi.FocusedColor = System.Drawing.Color.Empty
        Me.bt_percorsi.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.bt_percorsi.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_percorsi.Image = Nothing
        Me.bt_percorsi.ImageSize = New System.Drawing.Size(20, 20)
        Me.bt_percorsi.LineBottom = 4
        Me.bt_percorsi.LineColor = System.Drawing.Color.White
        Me.bt_percorsi.Location = New System.Drawing.Point(247, 0)
        Me.bt_percorsi.Name = "bt_percorsi"
        Me.bt_percorsi.OnHoverBaseColor = System.Drawing.Color.White
        Me.bt_percorsi.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_percorsi.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.bt_percorsi.OnHoverImage = Nothing
        Me.bt_percorsi.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.bt_percorsi.OnPressedColor = System.Drawing.Color.Black
        Me.bt_percorsi.OnPressedDepth = 0
        Me.bt_percorsi.Size = New System.Drawing.Size(117, 45)
        Me.bt_percorsi.TabIndex = 3
        Me.bt_percorsi.Text = "Modifica Percorsi"
        Me.bt_percorsi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.bt_percorsi, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_percorsi, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_percorsi, "")
        '
        'ck_cloud
        '
        Me.ck_cloud.Animated = True
        Me.ck_cloud.AnimationHoverSpeed = 0.07!
        Me.ck_cloud.AnimationSpeed = 0.03!
        Me.ck_cloud.BaseColor = System.Drawing.Color.White
        Me.ck_cloud.BorderColor = System.Drawing.Color.Black
        Me.ck_cloud.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.ck_cloud.CheckedBaseColor = System.Drawing.Color.White
        Me.ck_cloud.CheckedBorderColor = System.Drawing.Color.Black
        Me.ck_cloud.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_cloud.CheckedImage = Nothing
        Me.ck_cloud.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.ck_cloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_cloud.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ck_cloud.Dock = System.Windows.Forms.DockStyle.Left
        Me.ck_cloud.FocusedColor = System.Drawing.Color.Empty
        Me.ck_cloud.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.ck_cloud.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_cloud.Image = Nothing
        Me.ck_cloud.ImageSize = New System.Drawing.Size(20, 20)
        Me.ck_cloud.LineBottom = 4
        Me.ck_cloud.LineColor = System.Drawing.Color.White
        Me.ck_cloud.Location = New System.Drawing.Point(136, 0)
        Me.ck_cloud.Name = "ck_cloud"
        Me.ck_cloud.OnHoverBaseColor = System.Drawing.Color.White
        Me.ck_cloud.OnHoverBorderColor = System.Drawing.Color.Black
        Me.ck_cloud.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_cloud.OnHoverImage = Nothing
        Me.ck_cloud.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.ck_cloud.OnPressedColor = System.Drawing.Color.Black
        Me.ck_cloud.OnPressedDepth = 0
        Me.ck_cloud.Size = New System.Drawing.Size(111, 45)
        Me.ck_cloud.TabIndex = 1
        Me.ck_cloud.Text = "Gestione Cloud"
        Me.ck_cloud.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.ck_cloud, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_cloud, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_cloud, "")
        '
        'ck_principale
        '
        Me.ck_principale.Animated = True
        Me.ck_principale.AnimationHoverSpeed = 0.07!
        Me.ck_principale.AnimationSpeed = 0.03!
        Me.ck_principale.BaseColor = System.Drawing.Color.White
        Me.ck_principale.BorderColor = System.Drawing.Color.Black
        Me.ck_principale.ButtonType = Guna.UI.WinForms.AdvenceButtonType.RadioButton
        Me.ck_principale.Checked = True
        Me.ck_principale.CheckedBaseColor = System.Drawing.Color.White
        Me.ck_principale.CheckedBorderColor = System.Drawing.Color.Black
        Me.ck_principale.CheckedForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_principale.CheckedImage = Nothing
        Me.ck_principale.CheckedLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.ck_principale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_principale.DialogResult = System.Windows.Forms.DialogResult.None
        Me.ck_principale.Dock = System.Windows.Forms.DockStyle.Left
        Me.ck_principale.FocusedColor = System.Drawing.Color.Empty
        Me.ck_principale.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.ck_principale.ForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_principale.Image = Nothing
        Me.ck_principale.ImageSize = New System.Drawing.Size(20, 20)
        Me.ck_principale.LineBottom = 4
        Me.ck_principale.LineColor = System.Drawing.Color.White
        Me.ck_principale.Location = New System.Drawing.Point(0, 0)
        Me.ck_principale.Name = "ck_principale"
        Me.ck_principale.OnHoverBaseColor = System.Drawing.Color.White
        Me.ck_principale.OnHoverBorderColor = System.Drawing.Color.Black
        Me.ck_principale.OnHoverForeColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_principale.OnHoverImage = Nothing
        Me.ck_principale.OnHoverLineColor = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(124, Byte), Integer))
        Me.ck_principale.OnPressedColor = System.Drawing.Color.Black
        Me.ck_principale.OnPressedDepth = 0
        Me.ck_principale.Size = New System.Drawing.Size(136, 45)
        Me.ck_principale.TabIndex = 0
        Me.ck_principale.Text = "Impostazioni principali"
        Me.ck_principale.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BunifuToolTip1.SetToolTip(Me.ck_principale, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_principale, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_principale, "")
        '
        'tabella_principale
        '
        Me.tabella_principale.Controls.Add(Me.pannello_1)
        Me.tabella_principale.Controls.Add(Me.pannello_2)
        Me.tabella_principale.Location = New System.Drawing.Point(10, 97)
        Me.tabella_principale.Name = "tabella_principale"
        Me.tabella_principale.Size = New System.Drawing.Size(881, 497)
        Me.tabella_principale.TabIndex = 1100
        Me.BunifuToolTip1.SetToolTip(Me.tabella_principale, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.tabella_principale, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.tabella_principale, "")
        '
        'pannello_1
        '
        Me.pannello_1.Controls.Add(Me.ButtonX2)
        Me.pannello_1.Controls.Add(Me.SidePanel_button)
        Me.pannello_1.Controls.Add(Me.ButtonX1)
        Me.pannello_1.Controls.Add(Me.Panel5)
        Me.pannello_1.Controls.Add(Me.Panel1)
        Me.pannello_1.Controls.Add(Me.Label4)
        Me.pannello_1.Controls.Add(Me.controllologin)
        Me.pannello_1.Controls.Add(Me.Panel4)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
