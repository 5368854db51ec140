Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni))
        Dim StateProperties11 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties12 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties13 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties14 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties15 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties16 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties21 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties22 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties23 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties24 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties25 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties26 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.combo_recenti.BorderColor = System.Drawing.Color.White
        Me.combo_recenti.BorderRadius = 0
        Me.combo_recenti.Color = System.Drawing.Color.White
        Me.combo_recenti.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_recenti.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_recenti.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.combo_recenti.DisabledColor = System.Drawing.Color.Gray
        Me.combo_recenti.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_recenti.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_recenti.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_recenti.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_recenti.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_recenti.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_recenti.FillDropDown = False
        Me.combo_recenti.FillIndicator = False
        Me.combo_recenti.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_recenti.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_recenti.ForeColor = System.Drawing.Color.Black
        Me.combo_recenti.FormattingEnabled = True
        Me.combo_recenti.Icon = Nothing
        Me.combo_recenti.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_recenti.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_recenti.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_recenti.IndicatorThickness = 2
        Me.combo_recenti.IsDropdownOpened = False
        Me.combo_recenti.ItemBackColor = System.Drawing.Color.White
        Me.combo_recenti.ItemBorderColor = System.Drawing.Color.White
        Me.combo_recenti.ItemForeColor = System.Drawing.Color.Black
        Me.combo_recenti.ItemHeight = 15
        Me.combo_recenti.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_recenti.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_recenti.ItemTopMargin = 0
        Me.combo_recenti.Location = New System.Drawing.Point(269, 399)
        Me.combo_recenti.Name = "combo_recenti"
        Me.combo_recenti.Size = New System.Drawing.Size(110, 21)
        Me.combo_recenti.TabIndex = 2318
        Me.combo_recenti.Text = Nothing
        Me.combo_recenti.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_recenti.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.combo_recenti, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.combo_recenti, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.combo_recenti, "")
        '
        'ck_compattazione
        '
        Me.ck_compattazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ck_compattazione.BackgroundColor = System.Drawing.Color.White
        Me.ck_compattazione.BorderColor = System.Drawing.Color.White
        Me.ck_compattazione.BorderRadius = 0
        Me.ck_compattazione.Color = System.Drawing.Color.White
        Me.ck_compattazione.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.ck_compattazione.DisabledBackColor = System.Drawing.Color.Gray
        Me.ck_compattazione.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ck_compattazione.DisabledColor = System.Drawing.Color.Gray
        Me.ck_compattazione.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.ck_compattazione.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.ck_compattazione.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ck_compattazione.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.ck_compattazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ck_compattazione.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.ck_compattazione.FillDropDown = False
        Me.ck_compattazione.FillIndicator = False
        Me.ck_compattazione.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ck_compattazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ck_compattazione.ForeColor = System.Drawing.Color.Black
        Me.ck_compattazione.FormattingEnabled = True
        Me.ck_compattazione.Icon = Nothing
        Me.ck_compattazione.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.ck_compattazione.IndicatorColor = System.Drawing.Color.Teal
        Me.ck_compattazione.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.ck_compattazione.IndicatorThickness = 2
        Me.ck_compattazione.IsDropdownOpened = False
        Me.ck_compattazione.ItemBackColor = System.Drawing.Color.White
        Me.ck_compattazione.ItemBorderColor = System.Drawing.Color.White
        Me.ck_compattazione.ItemForeColor = System.Drawing.Color.Black
        Me.ck_compattazione.ItemHeight = 15
        Me.ck_compattazione.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ck_compattazione.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.ck_compattazione.ItemTopMargin = 0
        Me.ck_compattazione.Location = New System.Drawing.Point(269, 363)
        Me.ck_compattazione.Name = "ck_compattazione"
        Me.ck_compattazione.Size = New System.Drawing.Size(110, 21)
        Me.ck_compattazione.TabIndex = 2317
        Me.ck_compattazione.Text = Nothing
        Me.ck_compattazione.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.ck_compattazione.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.ck_compattazione, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_compattazione, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_compattazione, "")
        '
        'selezionacolore
        '
        Me.selezionacolore.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.selezionacolore.BackgroundColor = System.Drawing.Color.White
        Me.selezionacolore.BorderColor = System.Drawing.Color.White
        Me.selezionacolore.BorderRadius = 0
        Me.selezionacolore.Color = System.Drawing.Color.White
        Me.selezionacolore.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.selezionacolore.DisabledBackColor = System.Drawing.Color.Gray
        Me.selezionacolore.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.selezionacolore.DisabledColor = System.Drawing.Color.Gray
        Me.selezionacolore.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.selezionacolore.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.selezionacolore.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.selezionacolore.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.selezionacolore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.selezionacolore.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.selezionacolore.FillDropDown = False
        Me.selezionacolore.FillIndicator = False
        Me.selezionacolore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.selezionacolore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.selezionacolore.ForeColor = System.Drawing.Color.Black
        Me.selezionacolore.FormattingEnabled = True
        Me.selezionacolore.Icon = Nothing
        Me.selezionacolore.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.selezionacolore.IndicatorColor = System.Drawing.Color.Teal
        Me.selezionacolore.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.selezionacolore.IndicatorThickness = 2
        Me.selezionacolore.IsDropdownOpened = False
        Me.selezionacolore.ItemBackColor = System.Drawing.Color.White
        Me.selezionacolore.ItemBorderColor = System.Drawing.Color.White
        Me.selezionacolore.ItemForeColor = System.Drawing.Color.Black
        Me.selezionacolore.ItemHeight = 18
        Me.selezionacolore.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.selezionacolore.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.selezionacolore.ItemTopMargin = 0
        Me.selezionacolore.Location = New System.Drawing.Point(121, 128)
        Me.selezionacolore.Name = "selezionacolore"
        Me.selezionacolore.Size = New System.Drawing.Size(194, 24)
        Me.selezionacolore.TabIndex = 2314
        Me.selezionacolore.Text = Nothing
        Me.selezionacolore.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.selezionacolore.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.selezionacolore, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.selezionacolore, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.selezionacolore, "")
        '
        'BunifuSeparator1
        '
        Me.BunifuSeparator1.BackColor = System.Drawing.Color.Transparent
        Me.BunifuSeparator1.BackgroundImage = CType(resources.GetObject("BunifuSeparator1.BackgroundImage"), System.Drawing.Image)
        Me.BunifuSeparator1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BunifuSeparator1.DashCap = Bunifu.UI.WinForms.BunifuSeparator.CapStyles.Flat
        Me.BunifuSeparator1.LineColor = System.Drawing.Color.Silver
        Me.BunifuSeparator1.LineStyle = Bunifu.UI.WinForms.BunifuSeparator.LineStyles.Solid
        Me.BunifuSeparator1.LineThickness = 1
        Me.BunifuSeparator1.Location = New System.Drawing.Point(114, 67)
        Me.BunifuSeparator1.Name = "BunifuSeparator1"
        Me.BunifuSeparator1.Orientation = Bunifu.UI.WinForms.BunifuSeparator.LineOrientation.Vertical
        Me.BunifuSeparator1.Size = New System.Drawing.Size(225, 14)
        Me.BunifuSeparator1.TabIndex = 2313
        Me.BunifuToolTip1.SetToolTip(Me.BunifuSeparator1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.BunifuSeparator1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.BunifuSeparator1, "")
        '
        'txt_compattazione
        '
        Me.txt_compattazione.AutoSize = True
        Me.txt_compattazione.BackColor = System.Drawing.Color.Transparent
        Me.txt_compattazione.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.txt_compattazione.ForeColor = System.Drawing.Color.DarkGray
        Me.txt_compattazione.Location = New System.Drawing.Point(24, 376)
        Me.txt_compattazione.Name = "txt_compattazione"
        Me.txt_compattazione.Size = New System.Drawing.Size(165, 12)
        Me.txt_compattazione.TabIndex = 2312
        Me.txt_compattazione.Text = "Ultima compattazione ( 01/01/2021 )"
        Me.BunifuToolTip1.SetToolTip(Me.txt_compattazione, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.txt_compattazione, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.txt_compattazione, "")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(22, 358)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(229, 17)
        Me.Label3.TabIndex = 2310
        Me.Label3.Text = "Manutenzione database ogni...giorni"
        Me.BunifuToolTip1.SetToolTip(Me.Label3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label3, "")
        '
        'Panel12
        '
        Me.Panel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel12.Location = New System.Drawing.Point(1, 353)
        Me.Panel12.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(413, 2)
        Me.Panel12.TabIndex = 2309
        Me.BunifuToolTip1.SetToolTip(Me.Panel12, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel12, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel12, "")
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(1, 305)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(413, 2)
        Me.Panel7.TabIndex = 2308
        Me.BunifuToolTip1.SetToolTip(Me.Panel7, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel7, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel7, "")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Gray
        Me.Label8.Location = New System.Drawing.Point(22, 400)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(210, 17)
        Me.Label8.TabIndex = 2306
        Me.Label8.Text = "Documenti recenti da visualizzare"
        Me.BunifuToolTip1.SetToolTip(Me.Label8, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label8, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label8, "")
        '
        'Panel11
        '
        Me.Panel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel11.Location = New System.Drawing.Point(1, 391)
        Me.Panel11.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(413, 2)
        Me.Panel11.TabIndex = 2305
        Me.BunifuToolTip1.SetToolTip(Me.Panel11, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel11, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel11, "")
        '
        'avvio_evento_edit
        '
        Me.avvio_evento_edit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.avvio_evento_edit.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.avvio_evento_edit.Location = New System.Drawing.Point(21, 78)
        Me.avvio_evento_edit.Name = "avvio_evento_edit"
        Me.avvio_evento_edit.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.avvio_evento_edit.Size = New System.Drawing.Size(388, 20)
        Me.avvio_evento_edit.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.avvio_evento_edit.StateCommon.ShortText.Color2 = System.Drawing.Color.DimGray
        Me.avvio_evento_edit.TabIndex = 2303
        Me.avvio_evento_edit.Text = "Modifica / Visualizza / Aggiungi  dall'applicativo esterno stesso."
        Me.BunifuToolTip1.SetToolTip(Me.avvio_evento_edit, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.avvio_evento_edit, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.avvio_evento_edit, "")
        Me.avvio_evento_edit.Values.Image = CType(resources.GetObject("avvio_evento_edit.Values.Image"), System.Drawing.Image)
        Me.avvio_evento_edit.Values.Text = "Modifica / Visualizza / Aggiungi  dall'applicativo esterno stesso."
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel8.Location = New System.Drawing.Point(1, 101)
        Me.Panel8.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(413, 2)
        Me.Panel8.TabIndex = 2300
        Me.BunifuToolTip1.SetToolTip(Me.Panel8, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel8, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel8, "")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(119, 106)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(105, 17)
        Me.Label23.TabIndex = 2282
        Me.Label23.Text = "Colore dei Form"
        Me.BunifuToolTip1.SetToolTip(Me.Label23, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label23, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label23, "")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 7.25!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(119, 156)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(206, 12)
        Me.Label1.TabIndex = 365
        Me.Label1.Text = "Cambia il colore di tutti i form del programma"
        Me.BunifuToolTip1.SetToolTip(Me.Label1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label1, "")
        '
        'ReflectionImage12
        '
        Me.ReflectionImage12.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage12.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage12.Image = CType(resources.GetObject("ReflectionImage12.Image"), System.Drawing.Image)
        Me.ReflectionImage12.Location = New System.Drawing.Point(56, 123)
        Me.ReflectionImage12.Name = "ReflectionImage12"
        Me.ReflectionImage12.Size = New System.Drawing.Size(44, 37)
        Me.ReflectionImage12.TabIndex = 1079
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage12, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage12, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage12, "")
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel6.Location = New System.Drawing.Point(1, 174)
        Me.Panel6.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(413, 2)
        Me.Panel6.TabIndex = 2296
        Me.BunifuToolTip1.SetToolTip(Me.Panel6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel6, "")
        '
        'ReflectionImage14
        '
        Me.ReflectionImage14.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage14.Image = CType(resources.GetObject("ReflectionImage14.Image"), System.Drawing.Image)
        Me.ReflectionImage14.Location = New System.Drawing.Point(15, 169)
        Me.ReflectionImage14.Name = "ReflectionImage14"
        Me.ReflectionImage14.Size = New System.Drawing.Size(44, 70)
        Me.ReflectionImage14.TabIndex = 1079
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage14, "")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Gray
        Me.Label24.Location = New System.Drawing.Point(59, 184)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(102, 17)
        Me.Label24.TabIndex = 2282
        Me.Label24.Text = "Proporzioni Pdf"
        Me.BunifuToolTip1.SetToolTip(Me.Label24, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label24, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label24, "")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Gray
        Me.Label32.Location = New System.Drawing.Point(90, 9)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(270, 17)
        Me.Label32.TabIndex = 2282
        Me.Label32.Text = "Servizio ""Promemoria"" all'avvio di windows"
        Me.BunifuToolTip1.SetToolTip(Me.Label32, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label32, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label32, "")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label31.ForeColor = System.Drawing.Color.Gray
        Me.Label31.Location = New System.Drawing.Point(212, 206)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(175, 17)
        Me.Label31.TabIndex = 2288
        Me.Label31.Text = "Dimensione del file acquisito"
        Me.BunifuToolTip1.SetToolTip(Me.Label31, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label31, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label31, "")
        '
        'bt_reset_file_acquisito
        '
        Me.bt_reset_file_acquisito.BackColor = System.Drawing.Color.Transparent
        Me.bt_reset_file_acquisito.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_reset_file_acquisito.Image = CType(resources.GetObject("bt_reset_file_acquisito.Image"), System.Drawing.Image)
        Me.bt_reset_file_acquisito.Location = New System.Drawing.Point(388, 229)
        Me.bt_reset_file_acquisito.Name = "bt_reset_file_acquisito"
        Me.bt_reset_file_acquisito.Size = New System.Drawing.Size(19, 18)
        Me.bt_reset_file_acquisito.TabIndex = 616
        Me.bt_reset_file_acquisito.TabStop = False
        Me.BunifuToolTip1.SetToolTip(Me.bt_reset_file_acquisito, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_reset_file_acquisito, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_reset_file_acquisito, "")
        '
        'bt_reset_file_importato
        '
        Me.bt_reset_file_importato.BackColor = System.Drawing.Color.Transparent
        Me.bt_reset_file_importato.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_reset_file_importato.Image = CType(resources.GetObject("bt_reset_file_importato.Image"), System.Drawing.Image)
        Me.bt_reset_file_importato.Location = New System.Drawing.Point(194, 229)
        Me.bt_reset_file_importato.Name = "bt_reset_file_importato"
        Me.bt_reset_file_importato.Size = New System.Drawing.Size(19, 18)
        Me.bt_reset_file_importato.TabIndex = 615
        Me.bt_reset_file_importato.TabStop = False
        Me.BunifuToolTip1.SetToolTip(Me.bt_reset_file_importato, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_reset_file_importato, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_reset_file_importato, "")
        '
        'ReflectionImage13
        '
        Me.ReflectionImage13.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage13.Image = CType(resources.GetObject("ReflectionImage13.Image"), System.Drawing.Image)
        Me.ReflectionImage13.Location = New System.Drawing.Point(51, 0)
        Me.ReflectionImage13.Name = "ReflectionImage13"
        Me.ReflectionImage13.Size = New System.Drawing.Size(43, 50)
        Me.ReflectionImage13.TabIndex = 1086
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage13, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage13, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage13, "")
        '
        'combo_dim_scanner
        '
        Me.combo_dim_scanner.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_dim_scanner.BackgroundColor = System.Drawing.Color.White
        Me.combo_dim_scanner.BorderColor = System.Drawing.Color.White
        Me.combo_dim_scanner.BorderRadius = 0
        Me.combo_dim_scanner.Color = System.Drawing.Color.White
        Me.combo_dim_scanner.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_dim_scanner.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_dim_scanner.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.combo_dim_scanner.DisabledColor = System.Drawing.Color.Gray
        Me.combo_dim_scanner.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_dim_scanner.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_dim_scanner.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_dim_scanner.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_dim_scanner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_dim_scanner.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_dim_scanner.FillDropDown = False
        Me.combo_dim_scanner.FillIndicator = False
        Me.combo_dim_scanner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_dim_scanner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_dim_scanner.ForeColor = System.Drawing.Color.Black
        Me.combo_dim_scanner.FormattingEnabled = True
        Me.combo_dim_scanner.Icon = Nothing
        Me.combo_dim_scanner.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_dim_scanner.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_dim_scanner.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_dim_scanner.IndicatorThickness = 2
        Me.combo_dim_scanner.IsDropdownOpened = False
        Me.combo_dim_scanner.ItemBackColor = System.Drawing.Color.White
        Me.combo_dim_scanner.ItemBorderColor = System.Drawing.Color.White
        Me.combo_dim_scanner.ItemForeColor = System.Drawing.Color.Black
        Me.combo_dim_scanner.ItemHeight = 18
        Me.combo_dim_scanner.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_dim_scanner.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_dim_scanner.ItemTopMargin = 0
        Me.combo_dim_scanner.Location = New System.Drawing.Point(215, 227)
        Me.combo_dim_scanner.Name = "combo_dim_scanner"
        Me.combo_dim_scanner.Size = New System.Drawing.Size(170, 24)
        Me.combo_dim_scanner.TabIndex = 2316
        Me.combo_dim_scanner.Text = Nothing
        Me.combo_dim_scanner.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_dim_scanner.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.combo_dim_scanner, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.combo_dim_scanner, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.combo_dim_scanner, "")
        '
        'tabella_gestione_cloud
        '
        Me.tabella_gestione_cloud.Controls.Add(Me.percorso_onedrive)
        Me.tabella_gestione_cloud.Controls.Add(Me.Panel16)
        Me.tabella_gestione_cloud.Controls.Add(Me.Button2)
        Me.tabella_gestione_cloud.Controls.Add(Me.percorso_personalizzato)
        Me.tabella_gestione_cloud.Controls.Add(Me.Panel15)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonButton2)
        Me.tabella_gestione_cloud.Controls.Add(Me.percorso_googledrive)
        Me.tabella_gestione_cloud.Controls.Add(Me.Panel14)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonButton1)
        Me.tabella_gestione_cloud.Controls.Add(Me.percorsodropbox)
        Me.tabella_gestione_cloud.Controls.Add(Me.Panel10)
        Me.tabella_gestione_cloud.Controls.Add(Me.Button1)
        Me.tabella_gestione_cloud.Controls.Add(Me.bt_salva_cloud)
        Me.tabella_gestione_cloud.Controls.Add(Me.Panel13)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel19)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label12)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel11)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator20)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator21)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label13)
        Me.tabella_gestione_cloud.Controls.Add(Me.ReflectionImage6)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label6)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label2)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel10)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator12)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel18)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator19)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label11)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel15)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator10)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel17)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator11)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label7)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label10)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel9)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator9)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel14)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator8)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonLabel6)
        Me.tabella_gestione_cloud.Controls.Add(Me.GunaSeparator4)
        Me.tabella_gestione_cloud.Controls.Add(Me.autosavepersonalizzato)
        Me.tabella_gestione_cloud.Controls.Add(Me.autosavegoogledrive)
        Me.tabella_gestione_cloud.Controls.Add(Me.autosaveonedrive)
        Me.tabella_gestione_cloud.Controls.Add(Me.autosavedropbox)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonPanel17)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonPanel16)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonPanel15)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonPanel14)
        Me.tabella_gestione_cloud.Controls.Add(Me.KryptonButton3)
        Me.tabella_gestione_cloud.Controls.Add(Me.ReflectionImage3)
        Me.tabella_gestione_cloud.Controls.Add(Me.ReflectionImage1)
        Me.tabella_gestione_cloud.Controls.Add(Me.ReflectionImage2)
        Me.tabella_gestione_cloud.Controls.Add(Me.Label33)
        Me.tabella_gestione_cloud.Location = New System.Drawing.Point(11, 94)
        Me.tabella_gestione_cloud.Name = "tabella_gestione_cloud"
        Me.tabella_gestione_cloud.Size = New System.Drawing.Size(880, 500)
        Me.tabella_gestione_cloud.TabIndex = 1101
        Me.BunifuToolTip1.SetToolTip(Me.tabella_gestione_cloud, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.tabella_gestione_cloud, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.tabella_gestione_cloud, "")
        '
        'percorso_onedrive
        '
        Me.percorso_onedrive.AcceptsReturn = False
        Me.percorso_onedrive.AcceptsTab = False
        Me.percorso_onedrive.AnimationSpeed = 200
        Me.percorso_onedrive.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.percorso_onedrive.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.percorso_onedrive.AutoSizeHeight = True
        Me.percorso_onedrive.BackColor = System.Drawing.Color.White
        Me.percorso_onedrive.BackgroundImage = CType(resources.GetObject("percorso_onedrive.BackgroundImage"), System.Drawing.Image)
        Me.percorso_onedrive.BorderColorActive = System.Drawing.Color.Silver
        Me.percorso_onedrive.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.percorso_onedrive.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorso_onedrive.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorso_onedrive.BorderRadius = 5
        Me.percorso_onedrive.BorderThickness = 1
        Me.percorso_onedrive.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.percorso_onedrive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_onedrive.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.percorso_onedrive.DefaultText = ""
        Me.percorso_onedrive.FillColor = System.Drawing.Color.White
        Me.percorso_onedrive.HideSelection = True
        Me.percorso_onedrive.IconLeft = CType(resources.GetObject("percorso_onedrive.IconLeft"), System.Drawing.Image)
        Me.percorso_onedrive.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_onedrive.IconPadding = 6
        Me.percorso_onedrive.IconRight = Nothing
        Me.percorso_onedrive.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_onedrive.Lines = New String(-1) {}
        Me.percorso_onedrive.Location = New System.Drawing.Point(75, 318)
        Me.percorso_onedrive.MaxLength = 32767
        Me.percorso_onedrive.MinimumSize = New System.Drawing.Size(100, 15)
        Me.percorso_onedrive.Modified = False
        Me.percorso_onedrive.Multiline = False
        Me.percorso_onedrive.Name = "percorso_onedrive"
        StateProperties11.BorderColor = System.Drawing.Color.Silver
        StateProperties11.FillColor = System.Drawing.Color.Empty
        StateProperties11.ForeColor = System.Drawing.Color.Empty
        StateProperties11.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_onedrive.OnActiveState = StateProperties11
        StateProperties12.BorderColor = System.Drawing.Color.Empty
        StateProperties12.FillColor = System.Drawing.Color.White
        StateProperties12.ForeColor = System.Drawing.Color.Empty
        StateProperties12.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorso_onedrive.OnDisabledState = StateProperties12
        StateProperties13.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties13.FillColor = System.Drawing.Color.Empty
        StateProperties13.ForeColor = System.Drawing.Color.Empty
        StateProperties13.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_onedrive.OnHoverState = StateProperties13
        StateProperties14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties14.FillColor = System.Drawing.Color.White
        StateProperties14.ForeColor = System.Drawing.Color.Empty
        StateProperties14.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_onedrive.OnIdleState = StateProperties14
        Me.percorso_onedrive.Padding = New System.Windows.Forms.Padding(3)
        Me.percorso_onedrive.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.percorso_onedrive.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorso_onedrive.PlaceholderText = "Percoso"
        Me.percorso_onedrive.ReadOnly = True
        Me.percorso_onedrive.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.percorso_onedrive.SelectedText = ""
        Me.percorso_onedrive.SelectionLength = 0
        Me.percorso_onedrive.SelectionStart = 0
        Me.percorso_onedrive.ShortcutsEnabled = True
        Me.percorso_onedrive.Size = New System.Drawing.Size(275, 35)
        Me.percorso_onedrive.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.percorso_onedrive.TabIndex = 2315
        Me.percorso_onedrive.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.percorso_onedrive.TextMarginBottom = 0
        Me.percorso_onedrive.TextMarginLeft = 6
        Me.percorso_onedrive.TextMarginTop = 0
        Me.percorso_onedrive.TextPlaceholder = "Percoso"
        Me.BunifuToolTip1.SetToolTip(Me.percorso_onedrive, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.percorso_onedrive, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.percorso_onedrive, "")
        Me.percorso_onedrive.UseSystemPasswordChar = False
        Me.percorso_onedrive.WordWrap = True
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Silver
        Me.Panel16.Location = New System.Drawing.Point(364, 318)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(5, 35)
        Me.Panel16.TabIndex = 2314
        Me.BunifuToolTip1.SetToolTip(Me.Panel16, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel16, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel16, "")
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
        Me.Button2.Location = New System.Drawing.Point(371, 318)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(51, 35)
        Me.Button2.TabIndex = 2313
        Me.Button2.Text = "&Sfoglia"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.Button2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button2, "")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'percorso_personalizzato
        '
        Me.percorso_personalizzato.AcceptsReturn = False
        Me.percorso_personalizzato.AcceptsTab = False
        Me.percorso_personalizzato.AnimationSpeed = 200
        Me.percorso_personalizzato.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.percorso_personalizzato.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.percorso_personalizzato.AutoSizeHeight = True
        Me.percorso_personalizzato.BackColor = System.Drawing.Color.White
        Me.percorso_personalizzato.BackgroundImage = CType(resources.GetObject("percorso_personalizzato.BackgroundImage"), System.Drawing.Image)
        Me.percorso_personalizzato.BorderColorActive = System.Drawing.Color.Silver
        Me.percorso_personalizzato.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.percorso_personalizzato.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorso_personalizzato.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorso_personalizzato.BorderRadius = 5
        Me.percorso_personalizzato.BorderThickness = 1
        Me.percorso_personalizzato.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.percorso_personalizzato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_personalizzato.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.percorso_personalizzato.DefaultText = ""
        Me.percorso_personalizzato.FillColor = System.Drawing.Color.White
        Me.percorso_personalizzato.HideSelection = True
        Me.percorso_personalizzato.IconLeft = CType(resources.GetObject("percorso_personalizzato.IconLeft"), System.Drawing.Image)
        Me.percorso_personalizzato.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_personalizzato.IconPadding = 6
        Me.percorso_personalizzato.IconRight = Nothing
        Me.percorso_personalizzato.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_personalizzato.Lines = New String(-1) {}
        Me.percorso_personalizzato.Location = New System.Drawing.Point(510, 318)
        Me.percorso_personalizzato.MaxLength = 32767
        Me.percorso_personalizzato.MinimumSize = New System.Drawing.Size(100, 15)
        Me.percorso_personalizzato.Modified = False
        Me.percorso_personalizzato.Multiline = False
        Me.percorso_personalizzato.Name = "percorso_personalizzato"
        StateProperties15.BorderColor = System.Drawing.Color.Silver
        StateProperties15.FillColor = System.Drawing.Color.Empty
        StateProperties15.ForeColor = System.Drawing.Color.Empty
        StateProperties15.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_personalizzato.OnActiveState = StateProperties15
        StateProperties16.BorderColor = System.Drawing.Color.Empty
        StateProperties16.FillColor = System.Drawing.Color.White
        StateProperties16.ForeColor = System.Drawing.Color.Empty
        StateProperties16.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorso_personalizzato.OnDisabledState = StateProperties16
        StateProperties21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties21.FillColor = System.Drawing.Color.Empty
        StateProperties21.ForeColor = System.Drawing.Color.Empty
        StateProperties21.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_personalizzato.OnHoverState = StateProperties21
        StateProperties22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties22.FillColor = System.Drawing.Color.White
        StateProperties22.ForeColor = System.Drawing.Color.Empty
        StateProperties22.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_personalizzato.OnIdleState = StateProperties22
        Me.percorso_personalizzato.Padding = New System.Windows.Forms.Padding(3)
        Me.percorso_personalizzato.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.percorso_personalizzato.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorso_personalizzato.PlaceholderText = "Percoso"
        Me.percorso_personalizzato.ReadOnly = True
        Me.percorso_personalizzato.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.percorso_personalizzato.SelectedText = ""
        Me.percorso_personalizzato.SelectionLength = 0
        Me.percorso_personalizzato.SelectionStart = 0
        Me.percorso_personalizzato.ShortcutsEnabled = True
        Me.percorso_personalizzato.Size = New System.Drawing.Size(275, 35)
        Me.percorso_personalizzato.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.percorso_personalizzato.TabIndex = 2312
        Me.percorso_personalizzato.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.percorso_personalizzato.TextMarginBottom = 0
        Me.percorso_personalizzato.TextMarginLeft = 6
        Me.percorso_personalizzato.TextMarginTop = 0
        Me.percorso_personalizzato.TextPlaceholder = "Percoso"
        Me.BunifuToolTip1.SetToolTip(Me.percorso_personalizzato, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.percorso_personalizzato, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.percorso_personalizzato, "")
        Me.percorso_personalizzato.UseSystemPasswordChar = False
        Me.percorso_personalizzato.WordWrap = True
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Silver
        Me.Panel15.Location = New System.Drawing.Point(799, 318)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(5, 35)
        Me.Panel15.TabIndex = 2311
        Me.BunifuToolTip1.SetToolTip(Me.Panel15, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel15, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel15, "")
        '
        'KryptonButton2
        '
        Me.KryptonButton2.BackColor = System.Drawing.Color.White
        Me.KryptonButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonButton2.FlatAppearance.BorderSize = 0
        Me.KryptonButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KryptonButton2.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.KryptonButton2.ForeColor = System.Drawing.Color.Black
        Me.KryptonButton2.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.KryptonButton2.Location = New System.Drawing.Point(806, 318)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(51, 35)
        Me.KryptonButton2.TabIndex = 2310
        Me.KryptonButton2.Text = "&Sfoglia"
        Me.KryptonButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.KryptonButton2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonButton2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonButton2, "")
        Me.KryptonButton2.UseVisualStyleBackColor = False
        '
        'percorso_googledrive
        '
        Me.percorso_googledrive.AcceptsReturn = False
        Me.percorso_googledrive.AcceptsTab = False
        Me.percorso_googledrive.AnimationSpeed = 200
        Me.percorso_googledrive.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.percorso_googledrive.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.percorso_googledrive.AutoSizeHeight = True
        Me.percorso_googledrive.BackColor = System.Drawing.Color.White
        Me.percorso_googledrive.BackgroundImage = CType(resources.GetObject("percorso_googledrive.BackgroundImage"), System.Drawing.Image)
        Me.percorso_googledrive.BorderColorActive = System.Drawing.Color.Silver
        Me.percorso_googledrive.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.percorso_googledrive.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorso_googledrive.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorso_googledrive.BorderRadius = 5
        Me.percorso_googledrive.BorderThickness = 1
        Me.percorso_googledrive.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.percorso_googledrive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_googledrive.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.percorso_googledrive.DefaultText = ""
        Me.percorso_googledrive.FillColor = System.Drawing.Color.White
        Me.percorso_googledrive.HideSelection = True
        Me.percorso_googledrive.IconLeft = CType(resources.GetObject("percorso_googledrive.IconLeft"), System.Drawing.Image)
        Me.percorso_googledrive.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_googledrive.IconPadding = 6
        Me.percorso_googledrive.IconRight = Nothing
        Me.percorso_googledrive.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorso_googledrive.Lines = New String(-1) {}
        Me.percorso_googledrive.Location = New System.Drawing.Point(510, 123)
        Me.percorso_googledrive.MaxLength = 32767
        Me.percorso_googledrive.MinimumSize = New System.Drawing.Size(100, 15)
        Me.percorso_googledrive.Modified = False
        Me.percorso_googledrive.Multiline = False
        Me.percorso_googledrive.Name = "percorso_googledrive"
        StateProperties23.BorderColor = System.Drawing.Color.Silver
        StateProperties23.FillColor = System.Drawing.Color.Empty
        StateProperties23.ForeColor = System.Drawing.Color.Empty
        StateProperties23.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_googledrive.OnActiveState = StateProperties23
        StateProperties24.BorderColor = System.Drawing.Color.Empty
        StateProperties24.FillColor = System.Drawing.Color.White
        StateProperties24.ForeColor = System.Drawing.Color.Empty
        StateProperties24.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorso_googledrive.OnDisabledState = StateProperties24
        StateProperties25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties25.FillColor = System.Drawing.Color.Empty
        StateProperties25.ForeColor = System.Drawing.Color.Empty
        StateProperties25.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_googledrive.OnHoverState = StateProperties25
        StateProperties26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties26.FillColor = System.Drawing.Color.White
        StateProperties26.ForeColor = System.Drawing.Color.Empty
        StateProperties26.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorso_googledrive.OnIdleState = StateProperties26
        Me.percorso_googledrive.Padding = New System.Windows.Forms.Padding(3)
        Me.percorso_googledrive.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.percorso_googledrive.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorso_googledrive.PlaceholderText = "Percoso"
        Me.percorso_googledrive.ReadOnly = True
        Me.percorso_googledrive.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.percorso_googledrive.SelectedText = ""
        Me.percorso_googledrive.SelectionLength = 0
        Me.percorso_googledrive.SelectionStart = 0
        Me.percorso_googledrive.ShortcutsEnabled = True
        Me.percorso_googledrive.Size = New System.Drawing.Size(275, 35)
        Me.percorso_googledrive.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.percorso_googledrive.TabIndex = 2309
        Me.percorso_googledrive.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.percorso_googledrive.TextMarginBottom = 0
        Me.percorso_googledrive.TextMarginLeft = 6
        Me.percorso_googledrive.TextMarginTop = 0
        Me.percorso_googledrive.TextPlaceholder = "Percoso"
        Me.BunifuToolTip1.SetToolTip(Me.percorso_googledrive, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.percorso_googledrive, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.percorso_googledrive, "")
        Me.percorso_googledrive.UseSystemPasswordChar = False
        Me.percorso_googledrive.WordWrap = True
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Silver
        Me.Panel14.Location = New System.Drawing.Point(799, 123)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(5, 35)
        Me.Panel14.TabIndex = 2308
        Me.BunifuToolTip1.SetToolTip(Me.Panel14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel14, "")
        '
        'KryptonButton1
        '
        Me.KryptonButton1.BackColor = System.Drawing.Color.White
        Me.KryptonButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonButton1.FlatAppearance.BorderSize = 0
        Me.KryptonButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KryptonButton1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.KryptonButton1.ForeColor = System.Drawing.Color.Black
        Me.KryptonButton1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.KryptonButton1.Location = New System.Drawing.Point(806, 123)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(51, 35)
        Me.KryptonButton1.TabIndex = 2307
        Me.KryptonButton1.Text = "&Sfoglia"
        Me.KryptonButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.KryptonButton1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonButton1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonButton1, "")
        Me.KryptonButton1.UseVisualStyleBackColor = False
        '
        'percorsodropbox
        '
        Me.percorsodropbox.AcceptsReturn = False
        Me.percorsodropbox.AcceptsTab = False
        Me.percorsodropbox.AnimationSpeed = 200
        Me.percorsodropbox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.percorsodropbox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.percorsodropbox.AutoSizeHeight = True
        Me.percorsodropbox.BackColor = System.Drawing.Color.White
        Me.percorsodropbox.BackgroundImage = CType(resources.GetObject("percorsodropbox.BackgroundImage"), System.Drawing.Image)
        Me.percorsodropbox.BorderColorActive = System.Drawing.Color.Silver
        Me.percorsodropbox.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.percorsodropbox.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorsodropbox.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorsodropbox.BorderRadius = 5
        Me.percorsodropbox.BorderThickness = 1
        Me.percorsodropbox.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.percorsodropbox.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.percorsodropbox.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.percorsodropbox.DefaultText = ""
        Me.percorsodropbox.FillColor = System.Drawing.Color.White
        Me.percorsodropbox.HideSelection = True
        Me.percorsodropbox.IconLeft = CType(resources.GetObject("percorsodropbox.IconLeft"), System.Drawing.Image)
    End Sub

End Class
