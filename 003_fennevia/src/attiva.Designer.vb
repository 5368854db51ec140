<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class attiva
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(attiva))
        Me.statoattivazione = New System.Windows.Forms.TextBox()
        Me.mail = New System.Windows.Forms.TextBox()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.dlgapri = New System.Windows.Forms.OpenFileDialog()
        Me.donazione = New System.Windows.Forms.ComboBox()
        Me.licenza_periodica = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.licenza_vita = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.KryptonPanel24 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.id_inst = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.scadenza1 = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.codice_attivazione = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_invia_mail = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.bt_attiva = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.updown_quantita = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.scadenza = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ReflectionImage4 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.quantita = New System.Windows.Forms.ComboBox()
        Me.txt_sconto = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.inviaemail = New System.Windows.Forms.Timer(Me.components)
        Me.bt_donazione = New System.Windows.Forms.PictureBox()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel24.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.sopra1.SuspendLayout()
        CType(Me.bt_donazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'statoattivazione
        '
        Me.statoattivazione.Location = New System.Drawing.Point(76, 765)
        Me.statoattivazione.Name = "statoattivazione"
        Me.statoattivazione.Size = New System.Drawing.Size(10, 20)
        Me.statoattivazione.TabIndex = 37
        '
        'mail
        '
        Me.mail.Location = New System.Drawing.Point(10, 734)
        Me.mail.Name = "mail"
        Me.mail.Size = New System.Drawing.Size(100, 20)
        Me.mail.TabIndex = 45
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
        'dlgapri
        '
        Me.dlgapri.Filter = "Licenza di Fennevia|*.arkivlic"
        '
        'donazione
        '
        Me.donazione.DropDownHeight = 200
        Me.donazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.donazione.FormattingEnabled = True
        Me.donazione.IntegralHeight = False
        Me.donazione.Location = New System.Drawing.Point(385, 338)
        Me.donazione.MaxDropDownItems = 12
        Me.donazione.Name = "donazione"
        Me.donazione.Size = New System.Drawing.Size(229, 21)
        Me.donazione.TabIndex = 348
        '
        'licenza_periodica
        '
        Me.licenza_periodica.Location = New System.Drawing.Point(8, 37)
        Me.licenza_periodica.Name = "licenza_periodica"
        Me.licenza_periodica.Size = New System.Drawing.Size(264, 20)
        Me.licenza_periodica.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.licenza_periodica.TabIndex = 353
        Me.licenza_periodica.Values.Text = "Licenza con Donazione e scadenza Periodica"
        '
        'licenza_vita
        '
        Me.licenza_vita.Location = New System.Drawing.Point(8, 62)
        Me.licenza_vita.Name = "licenza_vita"
        Me.licenza_vita.Size = New System.Drawing.Size(182, 20)
        Me.licenza_vita.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.licenza_vita.TabIndex = 354
        Me.licenza_vita.Values.Text = "Licenza con Donazione a Vita"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(4, 7)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(302, 12)
        Me.Label10.TabIndex = 361
        Me.Label10.Text = "Che tipo di licenza hai inserito nel modulo d'attivazione ?!?"
        '
        'KryptonPanel24
        '
        Me.KryptonPanel24.Controls.Add(Me.Label10)
        Me.KryptonPanel24.Controls.Add(Me.licenza_periodica)
        Me.KryptonPanel24.Controls.Add(Me.licenza_vita)
        Me.KryptonPanel24.Location = New System.Drawing.Point(24, 296)
        Me.KryptonPanel24.Name = "KryptonPanel24"
        Me.KryptonPanel24.Size = New System.Drawing.Size(325, 94)
        Me.KryptonPanel24.StateCommon.Color1 = System.Drawing.Color.Gray
        Me.KryptonPanel24.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel24.TabIndex = 362
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(449, 81)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(520, 108)
        Me.LabelX1.TabIndex = 364
        Me.LabelX1.Text = resources.GetString("LabelX1.Text")
        Me.LabelX1.WordWrap = True
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(24, 461)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(849, 29)
        Me.LabelX4.TabIndex = 371
        Me.LabelX4.Text = "Solo se si vuole rendere il banner pubblicitario invisibile e impedirne l'apertur" &
    "a bisogna provvedere alla donazione." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Con la donazione si" &
    " ha diritto alla licenza."
        Me.LabelX4.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX4.WordWrap = True
        '
        'id_inst
        '
        Me.id_inst.BackColor = System.Drawing.Color.Transparent
        Me.id_inst.BaseColor = System.Drawing.Color.White
        Me.id_inst.BorderColor = System.Drawing.Color.Gray
        Me.id_inst.BorderSize = 1
        Me.id_inst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.id_inst.FocusedBaseColor = System.Drawing.Color.White
        Me.id_inst.FocusedBorderColor = System.Drawing.Color.Teal
        Me.id_inst.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.id_inst.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.id_inst.ForeColor = System.Drawing.Color.Black
        Me.id_inst.Location = New System.Drawing.Point(12, 694)
        Me.id_inst.Multiline = True
        Me.id_inst.Name = "id_inst"
        Me.id_inst.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.id_inst.Radius = 2
        Me.id_inst.ReadOnly = True
        Me.id_inst.SelectedText = ""
        Me.id_inst.Size = New System.Drawing.Size(325, 73)
        Me.id_inst.TabIndex = 2161
        Me.id_inst.Visible = False
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(7, 666)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(91, 19)
        Me.KryptonLabel9.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel9.TabIndex = 2162
        Me.KryptonLabel9.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel9.Values.Text = "ID installazione :"
        Me.KryptonLabel9.Visible = False
        '
        'scadenza1
        '
        Me.scadenza1.BackColor = System.Drawing.Color.Transparent
        Me.scadenza1.BaseColor = System.Drawing.Color.White
        Me.scadenza1.BorderColor = System.Drawing.Color.LightGray
        Me.scadenza1.BorderSize = 1
        Me.scadenza1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.scadenza1.FocusedBaseColor = System.Drawing.Color.White
        Me.scadenza1.FocusedBorderColor = System.Drawing.Color.Teal
        Me.scadenza1.FocusedForeColor = System.Drawing.Color.Silver
        Me.scadenza1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.scadenza1.ForeColor = System.Drawing.Color.Black
        Me.scadenza1.Location = New System.Drawing.Point(678, 336)
        Me.scadenza1.Name = "scadenza1"
        Me.scadenza1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.scadenza1.Radius = 1
        Me.scadenza1.ReadOnly = True
        Me.scadenza1.SelectedText = ""
        Me.scadenza1.Size = New System.Drawing.Size(291, 26)
        Me.scadenza1.TabIndex = 2164
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(675, 309)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(63, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2165
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Scadenza :"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(384, 309)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(69, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 2168
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Donazione :"
        '
        'codice_attivazione
        '
        Me.codice_attivazione.BackColor = System.Drawing.Color.Transparent
        Me.codice_attivazione.BaseColor = System.Drawing.Color.White
        Me.codice_attivazione.BorderColor = System.Drawing.Color.Gray
        Me.codice_attivazione.BorderSize = 1
        Me.codice_attivazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codice_attivazione.FocusedBaseColor = System.Drawing.Color.White
        Me.codice_attivazione.FocusedBorderColor = System.Drawing.Color.Teal
        Me.codice_attivazione.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.codice_attivazione.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.codice_attivazione.ForeColor = System.Drawing.Color.Black
        Me.codice_attivazione.Location = New System.Drawing.Point(24, 156)
        Me.codice_attivazione.Multiline = True
        Me.codice_attivazione.Name = "codice_attivazione"
        Me.codice_attivazione.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.codice_attivazione.Radius = 2
        Me.codice_attivazione.SelectedText = ""
        Me.codice_attivazione.Size = New System.Drawing.Size(325, 102)
        Me.codice_attivazione.TabIndex = 2170
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(24, 131)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(246, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2171
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Registra il tuo software con il codice di licenza :"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(355, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(189, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Attivazione del Software"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.ForeColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(680, 331)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(168, 1)
        Me.Panel1.TabIndex = 2175
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.ForeColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(227, 1)
        Me.Panel2.TabIndex = 2161
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.ForeColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(386, 331)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(181, 1)
        Me.Panel3.TabIndex = 2161
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.ForeColor = System.Drawing.Color.Silver
        Me.Panel4.Location = New System.Drawing.Point(28, 152)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(227, 1)
        Me.Panel4.TabIndex = 2176
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(978, 49)
        Me.sopra1.TabIndex = 2177
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_invia_mail
        '
        Me.bt_invia_mail.Active = False
        Me.bt_invia_mail.Activecolor = System.Drawing.Color.White
        Me.bt_invia_mail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_invia_mail.BackColor = System.Drawing.Color.White
        Me.bt_invia_mail.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_invia_mail.BorderRadius = 0
        Me.bt_invia_mail.ButtonText = "&Contatta l'assistenza"
        Me.bt_invia_mail.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_invia_mail.DisabledColor = System.Drawing.Color.Gray
        Me.bt_invia_mail.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_invia_mail.Iconimage = Nothing
        Me.bt_invia_mail.Iconimage_right = Nothing
        Me.bt_invia_mail.Iconimage_right_Selected = Nothing
        Me.bt_invia_mail.Iconimage_Selected = Nothing
        Me.bt_invia_mail.IconMarginLeft = 0
        Me.bt_invia_mail.IconMarginRight = 0
        Me.bt_invia_mail.IconRightVisible = True
        Me.bt_invia_mail.IconRightZoom = 0R
        Me.bt_invia_mail.IconVisible = True
        Me.bt_invia_mail.IconZoom = 90.0R
        Me.bt_invia_mail.IsTab = False
        Me.bt_invia_mail.Location = New System.Drawing.Point(24, 507)
        Me.bt_invia_mail.Name = "bt_invia_mail"
        Me.bt_invia_mail.Normalcolor = System.Drawing.Color.White
        Me.bt_invia_mail.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_invia_mail.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_invia_mail.selected = False
        Me.bt_invia_mail.Size = New System.Drawing.Size(929, 35)
        Me.bt_invia_mail.TabIndex = 2245
        Me.bt_invia_mail.Text = "&Contatta l'assistenza"
        Me.bt_invia_mail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_invia_mail.Textcolor = System.Drawing.Color.Black
        Me.bt_invia_mail.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(24, 498)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(928, 5)
        Me.Panel7.TabIndex = 2246
        '
        'bt_attiva
        '
        Me.bt_attiva.Active = False
        Me.bt_attiva.Activecolor = System.Drawing.Color.White
        Me.bt_attiva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_attiva.BackColor = System.Drawing.Color.White
        Me.bt_attiva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_attiva.BorderRadius = 0
        Me.bt_attiva.ButtonText = "&Verifica e convalida il codice d'attivazione."
        Me.bt_attiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_attiva.DisabledColor = System.Drawing.Color.Gray
        Me.bt_attiva.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_attiva.Iconimage = Nothing
        Me.bt_attiva.Iconimage_right = Nothing
        Me.bt_attiva.Iconimage_right_Selected = Nothing
        Me.bt_attiva.Iconimage_Selected = Nothing
        Me.bt_attiva.IconMarginLeft = 0
        Me.bt_attiva.IconMarginRight = 0
        Me.bt_attiva.IconRightVisible = True
        Me.bt_attiva.IconRightZoom = 0R
        Me.bt_attiva.IconVisible = True
        Me.bt_attiva.IconZoom = 90.0R
        Me.bt_attiva.IsTab = False
        Me.bt_attiva.Location = New System.Drawing.Point(24, 554)
        Me.bt_attiva.Name = "bt_attiva"
        Me.bt_attiva.Normalcolor = System.Drawing.Color.White
        Me.bt_attiva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_attiva.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_attiva.selected = False
        Me.bt_attiva.Size = New System.Drawing.Size(929, 35)
        Me.bt_attiva.TabIndex = 2247
        Me.bt_attiva.Text = "&Verifica e convalida il codice d'attivazione."
        Me.bt_attiva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_attiva.Textcolor = System.Drawing.Color.Black
        Me.bt_attiva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(24, 545)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(928, 5)
        Me.Panel5.TabIndex = 2248
        '
        'updown_quantita
        '
        Me.updown_quantita.AllowFormDragging = True
        Me.updown_quantita.AllowFormDropShadow = True
        Me.updown_quantita.AllowFormResizing = False
        Me.updown_quantita.AllowHidingBottomRegion = True
        Me.updown_quantita.AllowOpacityChangesWhileDragging = True
        Me.updown_quantita.BorderOptions.BottomBorder.BorderColor = System.Drawing.Color.Silver
        Me.updown_quantita.BorderOptions.BottomBorder.BorderThickness = 1
        Me.updown_quantita.BorderOptions.BottomBorder.ShowBorder = True
        Me.updown_quantita.BorderOptions.LeftBorder.BorderColor = System.Drawing.Color.Silver
        Me.updown_quantita.BorderOptions.LeftBorder.BorderThickness = 1
        Me.updown_quantita.BorderOptions.LeftBorder.ShowBorder = True
        Me.updown_quantita.BorderOptions.RightBorder.BorderColor = System.Drawing.Color.Silver
        Me.updown_quantita.BorderOptions.RightBorder.BorderThickness = 1
        Me.updown_quantita.BorderOptions.RightBorder.ShowBorder = True
        Me.updown_quantita.BorderOptions.TopBorder.BorderColor = System.Drawing.Color.Silver
        Me.updown_quantita.BorderOptions.TopBorder.BorderThickness = 1
        Me.updown_quantita.BorderOptions.TopBorder.ShowBorder = True
        Me.updown_quantita.ContainerControl = Me
        Me.updown_quantita.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.updown_quantita.DockingIndicatorsOpacity = 0.5R
        Me.updown_quantita.DockingOptions.DockAll = True
        Me.updown_quantita.DockingOptions.DockBottomLeft = True
        Me.updown_quantita.DockingOptions.DockBottomRight = True
        Me.updown_quantita.DockingOptions.DockFullScreen = True
        Me.updown_quantita.DockingOptions.DockLeft = True
        Me.updown_quantita.DockingOptions.DockRight = True
        Me.updown_quantita.DockingOptions.DockTopLeft = True
        Me.updown_quantita.DockingOptions.DockTopRight = True
        Me.updown_quantita.FormDraggingOpacity = 0.9R
        Me.updown_quantita.ParentForm = Me
        Me.updown_quantita.ShowCursorChanges = True
        Me.updown_quantita.ShowDockingIndicators = True
        Me.updown_quantita.TitleBarOptions.AllowFormDragging = True
        Me.updown_quantita.TitleBarOptions.BunifuFormDock = Me.updown_quantita
        Me.updown_quantita.TitleBarOptions.DoubleClickToExpandWindow = False
        Me.updown_quantita.TitleBarOptions.TitleBarControl = Nothing
        Me.updown_quantita.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'scadenza
        '
        Me.scadenza.LineColor = System.Drawing.Color.Gainsboro
        Me.scadenza.Location = New System.Drawing.Point(12, 682)
        Me.scadenza.Name = "scadenza"
        Me.scadenza.Size = New System.Drawing.Size(217, 10)
        Me.scadenza.TabIndex = 2163
        Me.scadenza.Visible = False
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(79, 78)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(176, 19)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 2251
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "Hai effettuato una Donazione ?"
        '
        'ReflectionImage4
        '
        Me.ReflectionImage4.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage4.Image = CType(resources.GetObject("ReflectionImage4.Image"), System.Drawing.Image)
        Me.ReflectionImage4.Location = New System.Drawing.Point(397, 86)
        Me.ReflectionImage4.Name = "ReflectionImage4"
        Me.ReflectionImage4.Size = New System.Drawing.Size(34, 61)
        Me.ReflectionImage4.TabIndex = 2252
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(25, 61)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(34, 61)
        Me.ReflectionImage1.TabIndex = 2253
        '
        'LabelX2
        '
        Me.LabelX2.BackColor = System.Drawing.Color.Transparent
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(449, 195)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(503, 101)
        Me.LabelX2.TabIndex = 2256
        Me.LabelX2.Text = resources.GetString("LabelX2.Text")
        Me.LabelX2.WordWrap = True
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage2.Image = CType(resources.GetObject("ReflectionImage2.Image"), System.Drawing.Image)
        Me.ReflectionImage2.Location = New System.Drawing.Point(398, 197)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(34, 61)
        Me.ReflectionImage2.TabIndex = 2257
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.ForeColor = System.Drawing.Color.Silver
        Me.Panel6.Location = New System.Drawing.Point(625, 331)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(43, 1)
        Me.Panel6.TabIndex = 2259
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(621, 309)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(31, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 2261
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Qta:"
        '
        'quantita
        '
        Me.quantita.DropDownHeight = 200
        Me.quantita.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.quantita.FormattingEnabled = True
        Me.quantita.IntegralHeight = False
        Me.quantita.Location = New System.Drawing.Point(621, 338)
        Me.quantita.Name = "quantita"
        Me.quantita.Size = New System.Drawing.Size(52, 21)
        Me.quantita.TabIndex = 2262
        '
        'txt_sconto
        '
        Me.txt_sconto.Location = New System.Drawing.Point(384, 369)
        Me.txt_sconto.Name = "txt_sconto"
        Me.txt_sconto.Size = New System.Drawing.Size(243, 16)
        Me.txt_sconto.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.txt_sconto.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.txt_sconto.TabIndex = 2263
        Me.txt_sconto.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.txt_sconto.Values.Text = "Per richieste superiori a 4 licenze c'è lo sconto del 00 %"
        '
        'inviaemail
        '
        Me.inviaemail.Interval = 3000
        '
        'bt_donazione
        '
        Me.bt_donazione.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_donazione.Image = CType(resources.GetObject("bt_donazione.Image"), System.Drawing.Image)
        Me.bt_donazione.Location = New System.Drawing.Point(385, 372)
        Me.bt_donazione.Name = "bt_donazione"
        Me.bt_donazione.Size = New System.Drawing.Size(237, 37)
        Me.bt_donazione.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.bt_donazione.TabIndex = 2264
        Me.bt_donazione.TabStop = False
        '
        'attiva
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(978, 595)
        Me.Controls.Add(Me.bt_donazione)
        Me.Controls.Add(Me.txt_sconto)
        Me.Controls.Add(Me.quantita)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.ReflectionImage2)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.ReflectionImage1)
        Me.Controls.Add(Me.ReflectionImage4)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.bt_invia_mail)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.codice_attivazione)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.scadenza1)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.scadenza)
        Me.Controls.Add(Me.id_inst)
        Me.Controls.Add(Me.KryptonLabel9)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.donazione)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.KryptonPanel24)
        Me.Controls.Add(Me.mail)
        Me.Controls.Add(Me.statoattivazione)
        Me.Controls.Add(Me.bt_attiva)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "attiva"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Attiva la tua licenza del software a vita o periodica"
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel24.ResumeLayout(False)
        Me.KryptonPanel24.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.bt_donazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents statoattivazione As TextBox
    Friend WithEvents mail As TextBox
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents dlgapri As OpenFileDialog
    Friend WithEvents donazione As ComboBox
    Friend WithEvents licenza_vita As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents licenza_periodica As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Label10 As Label
    Friend WithEvents KryptonPanel24 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents codice_attivazione As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents scadenza1 As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents id_inst As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_invia_mail As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Private WithEvents Panel5 As Panel
    Friend WithEvents bt_attiva As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents updown_quantita As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents scadenza As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage4 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Panel6 As Panel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents quantita As ComboBox
    Friend WithEvents txt_sconto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents inviaemail As Timer
    Friend WithEvents bt_donazione As PictureBox
End Class
