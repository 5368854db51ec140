Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form. 
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni))
        Dim StateProperties25 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties26 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties27 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties28 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties29 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties30 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties31 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties32 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties33 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties34 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties35 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties36 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties37 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties38 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties39 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties40 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.pannello_1.Controls.Add(Me.bt_email)
        Me.pannello_1.Controls.Add(Me.Panel3)
        Me.pannello_1.Controls.Add(Me.ReflectionImage5)
        Me.pannello_1.Controls.Add(Me.Label18)
        Me.pannello_1.Controls.Add(Me.Label19)
        Me.pannello_1.Controls.Add(Me.conferma)
        Me.pannello_1.Controls.Add(Me.Label17)
        Me.pannello_1.Controls.Add(Me.Label14)
        Me.pannello_1.Controls.Add(Me.nuova)
        Me.pannello_1.Controls.Add(Me.ReflectionImage4)
        Me.pannello_1.Controls.Add(Me.vecchia)
        Me.pannello_1.Controls.Add(Me.Label9)
        Me.pannello_1.Controls.Add(Me.Label35)
        Me.pannello_1.Controls.Add(Me.ck_maximizzata)
        Me.pannello_1.Controls.Add(Me.Panel2)
        Me.pannello_1.Controls.Add(Me.txt_email)
        Me.pannello_1.Location = New System.Drawing.Point(12, 5)
        Me.pannello_1.Name = "pannello_1"
        Me.pannello_1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.pannello_1.Size = New System.Drawing.Size(415, 487)
        Me.pannello_1.StateCommon.Color1 = System.Drawing.Color.WhiteSmoke
        Me.pannello_1.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pannello_1.TabIndex = 1085
        Me.BunifuToolTip1.SetToolTip(Me.pannello_1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.pannello_1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.pannello_1, "")
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.Silver
        Me.SidePanel_button.Location = New System.Drawing.Point(3, 385)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 19)
        Me.SidePanel_button.TabIndex = 2298
        Me.BunifuToolTip1.SetToolTip(Me.SidePanel_button, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.SidePanel_button, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.SidePanel_button, "")
        '
        'ButtonX1
        '
        Me.ButtonX1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.FlatAppearance.BorderSize = 0
        Me.ButtonX1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonX1.Font = New System.Drawing.Font("Century Gothic", 7.0!)
        Me.ButtonX1.ForeColor = System.Drawing.Color.DimGray
        Me.ButtonX1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonX1.Location = New System.Drawing.Point(10, 385)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(146, 19)
        Me.ButtonX1.TabIndex = 2297
        Me.ButtonX1.Text = "&Password dimenticata ?!?"
        Me.ButtonX1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.ButtonX1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ButtonX1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ButtonX1, "")
        Me.ButtonX1.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(1, 450)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(413, 2)
        Me.Panel5.TabIndex = 2296
        Me.BunifuToolTip1.SetToolTip(Me.Panel5, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel5, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel5, "")
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(1, 407)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(413, 2)
        Me.Panel1.TabIndex = 2293
        Me.BunifuToolTip1.SetToolTip(Me.Panel1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel1, "")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(13, 419)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(294, 17)
        Me.Label4.TabIndex = 2294
        Me.Label4.Text = "Abilita il modulo login all'avvio del programma."
        Me.BunifuToolTip1.SetToolTip(Me.Label4, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label4, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label4, "")
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel4.Location = New System.Drawing.Point(1, 124)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(413, 2)
        Me.Panel4.TabIndex = 2292
        Me.BunifuToolTip1.SetToolTip(Me.Panel4, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel4, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel4, "")
        '
        'bt_email
        '
        Me.bt_email.Active = False
        Me.bt_email.Activecolor = System.Drawing.Color.WhiteSmoke
        Me.bt_email.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_email.BackColor = System.Drawing.Color.WhiteSmoke
        Me.bt_email.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_email.BorderRadius = 0
        Me.bt_email.ButtonText = " &Modifica"
        Me.bt_email.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_email.DisabledColor = System.Drawing.Color.Gray
        Me.bt_email.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_email.Iconimage = Nothing
        Me.bt_email.Iconimage_right = Nothing
        Me.bt_email.Iconimage_right_Selected = Nothing
        Me.bt_email.Iconimage_Selected = Nothing
        Me.bt_email.IconMarginLeft = 0
        Me.bt_email.IconMarginRight = 0
        Me.bt_email.IconRightVisible = False
        Me.bt_email.IconRightZoom = 0R
        Me.bt_email.IconVisible = False
        Me.bt_email.IconZoom = 90.0R
        Me.bt_email.IsTab = False
        Me.bt_email.Location = New System.Drawing.Point(84, 89)
        Me.bt_email.Name = "bt_email"
        Me.bt_email.Normalcolor = System.Drawing.Color.WhiteSmoke
        Me.bt_email.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_email.OnHoverTextColor = System.Drawing.Color.WhiteSmoke
        Me.bt_email.selected = False
        Me.bt_email.Size = New System.Drawing.Size(256, 20)
        Me.bt_email.TabIndex = 2289
        Me.bt_email.Text = " &Modifica"
        Me.bt_email.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_email.Textcolor = System.Drawing.Color.Black
        Me.bt_email.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuToolTip1.SetToolTip(Me.bt_email, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_email, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_email, "")
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(84, 79)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(255, 5)
        Me.Panel3.TabIndex = 2290
        Me.BunifuToolTip1.SetToolTip(Me.Panel3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel3, "")
        '
        'ReflectionImage5
        '
        Me.ReflectionImage5.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage5.Image = CType(resources.GetObject("ReflectionImage5.Image"), System.Drawing.Image)
        Me.ReflectionImage5.Location = New System.Drawing.Point(37, 130)
        Me.ReflectionImage5.Name = "ReflectionImage5"
        Me.ReflectionImage5.Size = New System.Drawing.Size(36, 70)
        Me.ReflectionImage5.TabIndex = 264
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage5, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage5, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage5, "")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Gray
        Me.Label19.Location = New System.Drawing.Point(80, 140)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(182, 17)
        Me.Label19.TabIndex = 2282
        Me.Label19.Text = "Modifica password d'accesso"
        Me.BunifuToolTip1.SetToolTip(Me.Label19, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label19, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label19, "")
        '
        'conferma
        '
        Me.conferma.AcceptsReturn = False
        Me.conferma.AcceptsTab = False
        Me.conferma.AnimationSpeed = 220
        Me.conferma.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.conferma.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.conferma.AutoSizeHeight = True
        Me.conferma.BackColor = System.Drawing.Color.Transparent
        Me.conferma.BackgroundImage = CType(resources.GetObject("conferma.BackgroundImage"), System.Drawing.Image)
        Me.conferma.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.conferma.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.conferma.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.conferma.BorderColorIdle = System.Drawing.Color.Silver
        Me.conferma.BorderRadius = 1
        Me.conferma.BorderThickness = 1
        Me.conferma.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.conferma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.conferma.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.conferma.DefaultText = ""
        Me.conferma.FillColor = System.Drawing.Color.White
        Me.conferma.HideSelection = True
        Me.conferma.IconLeft = Nothing
        Me.conferma.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.conferma.IconPadding = 10
        Me.conferma.IconRight = Nothing
        Me.conferma.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.conferma.Lines = New String(-1) {}
        Me.conferma.Location = New System.Drawing.Point(83, 317)
        Me.conferma.MaxLength = 32767
        Me.conferma.MinimumSize = New System.Drawing.Size(100, 35)
        Me.conferma.Modified = False
        Me.conferma.Multiline = False
        Me.conferma.Name = "conferma"
        StateProperties25.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties25.FillColor = System.Drawing.Color.Empty
        StateProperties25.ForeColor = System.Drawing.Color.Empty
        StateProperties25.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.conferma.OnActiveState = StateProperties25
        StateProperties26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties26.FillColor = System.Drawing.Color.White
        StateProperties26.ForeColor = System.Drawing.Color.Empty
        StateProperties26.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.conferma.OnDisabledState = StateProperties26
        StateProperties27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties27.FillColor = System.Drawing.Color.Empty
        StateProperties27.ForeColor = System.Drawing.Color.Empty
        StateProperties27.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.conferma.OnHoverState = StateProperties27
        StateProperties28.BorderColor = System.Drawing.Color.Silver
        StateProperties28.FillColor = System.Drawing.Color.White
        StateProperties28.ForeColor = System.Drawing.Color.Empty
        StateProperties28.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.conferma.OnIdleState = StateProperties28
        Me.conferma.Padding = New System.Windows.Forms.Padding(3)
        Me.conferma.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.conferma.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.conferma.PlaceholderText = "Conferma la nuova password"
        Me.conferma.ReadOnly = False
        Me.conferma.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.conferma.SelectedText = ""
        Me.conferma.SelectionLength = 0
        Me.conferma.SelectionStart = 0
        Me.conferma.ShortcutsEnabled = True
        Me.conferma.Size = New System.Drawing.Size(257, 35)
        Me.conferma.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.conferma.TabIndex = 2284
        Me.conferma.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.conferma.TextMarginBottom = 0
        Me.conferma.TextMarginLeft = 5
        Me.conferma.TextMarginTop = 0
        Me.conferma.TextPlaceholder = "Conferma la nuova password"
        Me.BunifuToolTip1.SetToolTip(Me.conferma, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.conferma, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.conferma, "")
        Me.conferma.UseSystemPasswordChar = True
        Me.conferma.WordWrap = True
        '
        'nuova
        '
        Me.nuova.AcceptsReturn = False
        Me.nuova.AcceptsTab = False
        Me.nuova.AnimationSpeed = 220
        Me.nuova.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nuova.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nuova.AutoSizeHeight = True
        Me.nuova.BackColor = System.Drawing.Color.Transparent
        Me.nuova.BackgroundImage = CType(resources.GetObject("nuova.BackgroundImage"), System.Drawing.Image)
        Me.nuova.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.nuova.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nuova.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nuova.BorderColorIdle = System.Drawing.Color.Silver
        Me.nuova.BorderRadius = 1
        Me.nuova.BorderThickness = 1
        Me.nuova.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nuova.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nuova.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.nuova.DefaultText = ""
        Me.nuova.FillColor = System.Drawing.Color.White
        Me.nuova.HideSelection = True
        Me.nuova.IconLeft = Nothing
        Me.nuova.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nuova.IconPadding = 10
        Me.nuova.IconRight = Nothing
        Me.nuova.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nuova.Lines = New String(-1) {}
        Me.nuova.Location = New System.Drawing.Point(83, 251)
        Me.nuova.MaxLength = 32767
        Me.nuova.MinimumSize = New System.Drawing.Size(100, 35)
        Me.nuova.Modified = False
        Me.nuova.Multiline = False
        Me.nuova.Name = "nuova"
        StateProperties29.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties29.FillColor = System.Drawing.Color.Empty
        StateProperties29.ForeColor = System.Drawing.Color.Empty
        StateProperties29.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nuova.OnActiveState = StateProperties29
        StateProperties30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties30.FillColor = System.Drawing.Color.White
        StateProperties30.ForeColor = System.Drawing.Color.Empty
        StateProperties30.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nuova.OnDisabledState = StateProperties30
        StateProperties31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties31.FillColor = System.Drawing.Color.Empty
        StateProperties31.ForeColor = System.Drawing.Color.Empty
        StateProperties31.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nuova.OnHoverState = StateProperties31
        StateProperties32.BorderColor = System.Drawing.Color.Silver
        StateProperties32.FillColor = System.Drawing.Color.White
        StateProperties32.ForeColor = System.Drawing.Color.Empty
        StateProperties32.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nuova.OnIdleState = StateProperties32
        Me.nuova.Padding = New System.Windows.Forms.Padding(3)
        Me.nuova.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.nuova.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nuova.PlaceholderText = "Inserisci la nuova password"
        Me.nuova.ReadOnly = False
        Me.nuova.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nuova.SelectedText = ""
        Me.nuova.SelectionLength = 0
        Me.nuova.SelectionStart = 0
        Me.nuova.ShortcutsEnabled = True
        Me.nuova.Size = New System.Drawing.Size(257, 35)
        Me.nuova.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nuova.TabIndex = 2282
        Me.nuova.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nuova.TextMarginBottom = 0
        Me.nuova.TextMarginLeft = 5
        Me.nuova.TextMarginTop = 0
        Me.nuova.TextPlaceholder = "Inserisci la nuova password"
        Me.BunifuToolTip1.SetToolTip(Me.nuova, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.nuova, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.nuova, "")
        Me.nuova.UseSystemPasswordChar = True
        Me.nuova.WordWrap = True
        '
        'ReflectionImage4
        '
        Me.ReflectionImage4.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage4.Image = CType(resources.GetObject("ReflectionImage4.Image"), System.Drawing.Image)
        Me.ReflectionImage4.Location = New System.Drawing.Point(38, 16)
        Me.ReflectionImage4.Name = "ReflectionImage4"
        Me.ReflectionImage4.Size = New System.Drawing.Size(34, 61)
        Me.ReflectionImage4.TabIndex = 1085
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage4, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage4, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage4, "")
        '
        'vecchia
        '
        Me.vecchia.AcceptsReturn = False
        Me.vecchia.AcceptsTab = False
        Me.vecchia.AnimationSpeed = 220
        Me.vecchia.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.vecchia.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.vecchia.AutoSizeHeight = True
        Me.vecchia.BackColor = System.Drawing.Color.Transparent
        Me.vecchia.BackgroundImage = CType(resources.GetObject("vecchia.BackgroundImage"), System.Drawing.Image)
        Me.vecchia.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.vecchia.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.vecchia.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.vecchia.BorderColorIdle = System.Drawing.Color.Silver
        Me.vecchia.BorderRadius = 1
        Me.vecchia.BorderThickness = 1
        Me.vecchia.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.vecchia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.vecchia.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.vecchia.DefaultText = ""
        Me.vecchia.FillColor = System.Drawing.Color.White
        Me.vecchia.HideSelection = True
        Me.vecchia.IconLeft = Nothing
        Me.vecchia.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.vecchia.IconPadding = 10
        Me.vecchia.IconRight = Nothing
        Me.vecchia.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.vecchia.Lines = New String(-1) {}
        Me.vecchia.Location = New System.Drawing.Point(83, 185)
        Me.vecchia.MaxLength = 32767
        Me.vecchia.MinimumSize = New System.Drawing.Size(100, 35)
        Me.vecchia.Modified = False
        Me.vecchia.Multiline = False
        Me.vecchia.Name = "vecchia"
        StateProperties33.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties33.FillColor = System.Drawing.Color.Empty
        StateProperties33.ForeColor = System.Drawing.Color.Empty
        StateProperties33.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.vecchia.OnActiveState = StateProperties33
        StateProperties34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties34.FillColor = System.Drawing.Color.White
        StateProperties34.ForeColor = System.Drawing.Color.Empty
        StateProperties34.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.vecchia.OnDisabledState = StateProperties34
        StateProperties35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties35.FillColor = System.Drawing.Color.Empty
        StateProperties35.ForeColor = System.Drawing.Color.Empty
        StateProperties35.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.vecchia.OnHoverState = StateProperties35
        StateProperties36.BorderColor = System.Drawing.Color.Silver
        StateProperties36.FillColor = System.Drawing.Color.White
        StateProperties36.ForeColor = System.Drawing.Color.Empty
        StateProperties36.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.vecchia.OnIdleState = StateProperties36
        Me.vecchia.Padding = New System.Windows.Forms.Padding(3)
        Me.vecchia.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.vecchia.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.vecchia.PlaceholderText = "Inserisci la password attuale"
        Me.vecchia.ReadOnly = False
        Me.vecchia.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.vecchia.SelectedText = ""
        Me.vecchia.SelectionLength = 0
        Me.vecchia.SelectionStart = 0
        Me.vecchia.ShortcutsEnabled = True
        Me.vecchia.Size = New System.Drawing.Size(257, 35)
        Me.vecchia.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.vecchia.TabIndex = 2279
        Me.vecchia.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.vecchia.TextMarginBottom = 0
        Me.vecchia.TextMarginLeft = 5
        Me.vecchia.TextMarginTop = 0
        Me.vecchia.TextPlaceholder = "Inserisci la password attuale"
        Me.BunifuToolTip1.SetToolTip(Me.vecchia, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.vecchia, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.vecchia, "")
        Me.vecchia.UseSystemPasswordChar = True
        Me.vecchia.WordWrap = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(13, 462)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(278, 17)
        Me.Label9.TabIndex = 2295
        Me.Label9.Text = "Avvia il programma in modalità Maximizzata"
        Me.BunifuToolTip1.SetToolTip(Me.Label9, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label9, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label9, "")
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Gray
        Me.Label35.Location = New System.Drawing.Point(80, 17)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(148, 17)
        Me.Label35.TabIndex = 2282
        Me.Label35.Text = "Memorizza la tua Email"
        Me.BunifuToolTip1.SetToolTip(Me.Label35, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label35, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label35, "")
        '
        'txt_email
        '
        Me.txt_email.AcceptsReturn = False
        Me.txt_email.AcceptsTab = False
        Me.txt_email.AnimationSpeed = 220
        Me.txt_email.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txt_email.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txt_email.AutoSizeHeight = True
        Me.txt_email.BackColor = System.Drawing.Color.Transparent
        Me.txt_email.BackgroundImage = CType(resources.GetObject("txt_email.BackgroundImage"), System.Drawing.Image)
        Me.txt_email.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.txt_email.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_email.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_email.BorderColorIdle = System.Drawing.Color.Silver
        Me.txt_email.BorderRadius = 1
        Me.txt_email.BorderThickness = 1
        Me.txt_email.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txt_email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_email.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.txt_email.DefaultText = ""
        Me.txt_email.FillColor = System.Drawing.Color.White
        Me.txt_email.HideSelection = True
        Me.txt_email.IconLeft = Nothing
        Me.txt_email.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_email.IconPadding = 10
        Me.txt_email.IconRight = Nothing
        Me.txt_email.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_email.Lines = New String(-1) {}
        Me.txt_email.Location = New System.Drawing.Point(83, 39)
        Me.txt_email.MaxLength = 32767
        Me.txt_email.MinimumSize = New System.Drawing.Size(100, 35)
        Me.txt_email.Modified = False
        Me.txt_email.Multiline = False
        Me.txt_email.Name = "txt_email"
        StateProperties37.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties37.FillColor = System.Drawing.Color.Empty
        StateProperties37.ForeColor = System.Drawing.Color.Empty
        StateProperties37.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_email.OnActiveState = StateProperties37
        StateProperties38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties38.FillColor = System.Drawing.Color.White
        StateProperties38.ForeColor = System.Drawing.Color.Empty
        StateProperties38.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_email.OnDisabledState = StateProperties38
        StateProperties39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties39.FillColor = System.Drawing.Color.Empty
        StateProperties39.ForeColor = System.Drawing.Color.Empty
        StateProperties39.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_email.OnHoverState = StateProperties39
        StateProperties40.BorderColor = System.Drawing.Color.Silver
        StateProperties40.FillColor = System.Drawing.Color.White
        StateProperties40.ForeColor = System.Drawing.Color.Empty
        StateProperties40.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_email.OnIdleState = StateProperties40
        Me.txt_email.Padding = New System.Windows.Forms.Padding(3)
        Me.txt_email.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_email.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_email.PlaceholderText = "Ricorda la tua email."
        Me.txt_email.ReadOnly = False
        Me.txt_email.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txt_email.SelectedText = ""
        Me.txt_email.SelectionLength = 0
        Me.txt_email.SelectionStart = 0
        Me.txt_email.ShortcutsEnabled = True
        Me.txt_email.Size = New System.Drawing.Size(257, 35)
        Me.txt_email.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.txt_email.TabIndex = 2286
        Me.txt_email.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txt_email.TextMarginBottom = 0
        Me.txt_email.TextMarginLeft = 5
        Me.txt_email.TextMarginTop = 0
        Me.txt_email.TextPlaceholder = "Ricorda la tua email."
        Me.BunifuToolTip1.SetToolTip(Me.txt_email, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.txt_email, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.txt_email, "")
        Me.txt_email.UseSystemPasswordChar = False
        Me.txt_email.WordWrap = True
        '
        'pannello_2
        '
        Me.pannello_2.Controls.Add(Me.ck_pausa)
        Me.pannello_2.Controls.Add(Me.Label69)
        Me.pannello_2.Controls.Add(Me.combo_pausa_loading)
        Me.pannello_2.Controls.Add(Me.Label67)
        Me.pannello_2.Controls.Add(Me.Panel18)
        Me.pannello_2.Controls.Add(Me.Label54)
        Me.pannello_2.Controls.Add(Me.bt_imp_avan)
        Me.pannello_2.Controls.Add(Me.Label25)
        Me.pannello_2.Controls.Add(Me.combo_dim_file)
        Me.pannello_2.Controls.Add(Me.ck_numero_protocollo)
        Me.pannello_2.Controls.Add(Me.Label39)
        Me.pannello_2.Controls.Add(Me.Label53)
        Me.pannello_2.Controls.Add(Me.Panel17)
        Me.pannello_2.Controls.Add(Me.traferimento_file_windows)
        Me.pannello_2.Controls.Add(Me.Label37)
        Me.pannello_2.Controls.Add(Me.Label38)
        Me.pannello_2.Controls.Add(Me.combo_recenti)
        Me.pannello_2.Controls.Add(Me.ck_compattazione)
        Me.pannello_2.Controls.Add(Me.selezionacolore)
        Me.pannello_2.Controls.Add(Me.BunifuSeparator1)
        Me.pannello_2.Controls.Add(Me.txt_compattazione)
        Me.pannello_2.Controls.Add(Me.Label3)
        Me.pannello_2.Controls.Add(Me.Panel12)
        Me.pannello_2.Controls.Add(Me.Panel7)
        Me.pannello_2.Controls.Add(Me.Label8)
        Me.pannello_2.Controls.Add(Me.Panel11)
        Me.pannello_2.Controls.Add(Me.avvio_evento_edit)
        Me.pannello_2.Controls.Add(Me.avvio_evento)
        Me.pannello_2.Controls.Add(Me.Panel8)
        Me.pannello_2.Controls.Add(Me.Label23)
        Me.pannello_2.Controls.Add(Me.Label1)
        Me.pannello_2.Controls.Add(Me.ReflectionImage12)
        Me.pannello_2.Controls.Add(Me.Panel6)
        Me.pannello_2.Controls.Add(Me.ReflectionImage14)
        Me.pannello_2.Controls.Add(Me.Label24)
        Me.pannello_2.Controls.Add(Me.Label32)
        Me.pannello_2.Controls.Add(Me.Label31)
        Me.pannello_2.Controls.Add(Me.Label5)
        Me.pannello_2.Controls.Add(Me.bt_reset_file_acquisito)
        Me.pannello_2.Controls.Add(Me.bt_reset_file_importato)
        Me.pannello_2.Controls.Add(Me.ReflectionImage13)
        Me.pannello_2.Controls.Add(Me.combo_dim_scanner)
        Me.pannello_2.Location = New System.Drawing.Point(455, 5)
        Me.pannello_2.Name = "pannello_2"
        Me.pannello_2.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.pannello_2.Size = New System.Drawing.Size(415, 487)
        Me.pannello_2.StateCommon.Color1 = System.Drawing.Color.WhiteSmoke
        Me.pannello_2.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pannello_2.StateNormal.Color1 = System.Drawing.Color.WhiteSmoke
        Me.pannello_2.TabIndex = 1088
        Me.BunifuToolTip1.SetToolTip(Me.pannello_2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.pannello_2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.pannello_2, "")
        '
        'ck_pausa
        '
        Me.ck_pausa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_pausa.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_pausa.Location = New System.Drawing.Point(316, 436)
        Me.ck_pausa.Name = "ck_pausa"
        Me.ck_pausa.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_pausa.Size = New System.Drawing.Size(74, 20)
        Me.ck_pausa.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.ck_pausa.StateCommon.ShortText.Color2 = System.Drawing.Color.DimGray
        Me.ck_pausa.TabIndex = 2332
        Me.ck_pausa.Text = "Attiva"
        Me.BunifuToolTip1.SetToolTip(Me.ck_pausa, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_pausa, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_pausa, "")
        Me.ck_pausa.Values.Image = CType(resources.GetObject("ck_pausa.Values.Image"), System.Drawing.Image)
        Me.ck_pausa.Values.Text = "Attiva"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label69.ForeColor = System.Drawing.Color.DarkGray
        Me.Label69.Location = New System.Drawing.Point(23, 457)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(335, 24)
        Me.Label69.TabIndex = 2331
        Me.Label69.Text = "Per non appesantire il computer, libera la memoria permettendo una pausa" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "q" &
    "uando ci sono troppi elementi da caricare in un unica schermata."
        Me.BunifuToolTip1.SetToolTip(Me.Label69, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label69, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label69, "")
        '
        'combo_pausa_loading
        '
        Me.combo_pausa_loading.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_pausa_loading.BackgroundColor = System.Drawing.Color.White
        Me.combo_pausa_loading.BorderColor = System.Drawing.Color.White
        Me.combo_pausa_loading.BorderRadius = 0
        Me.combo_pausa_loading.Color = System.Drawing.Color.White
        Me.combo_pausa_loading.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_pausa_loading.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_pausa_loading.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.combo_pausa_loading.DisabledColor = System.Drawing.Color.Gray
        Me.combo_pausa_loading.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_pausa_loading.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_pausa_loading.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_pausa_loading.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_pausa_loading.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_pausa_loading.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_pausa_loading.FillDropDown = False
        Me.combo_pausa_loading.FillIndicator = False
        Me.combo_pausa_loading.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_pausa_loading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_pausa_loading.ForeColor = System.Drawing.Color.Black
        Me.combo_pausa_loading.FormattingEnabled = True
        Me.combo_pausa_loading.Icon = Nothing
        Me.combo_pausa_loading.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_pausa_loading.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_pausa_loading.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_pausa_loading.IndicatorThickness = 2
        Me.combo_pausa_loading.IsDropdownOpened = False
        Me.combo_pausa_loading.ItemBackColor = System.Drawing.Color.White
        Me.combo_pausa_loading.ItemBorderColor = System.Drawing.Color.White
        Me.combo_pausa_loading.ItemForeColor = System.Drawing.Color.Black
        Me.combo_pausa_loading.ItemHeight = 15
        Me.combo_pausa_loading.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_pausa_loading.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_pausa_loading.ItemTopMargin = 0
        Me.combo_pausa_loading.Location = New System.Drawing.Point(148, 434)
        Me.combo_pausa_loading.Name = "combo_pausa_loading"
        Me.combo_pausa_loading.Size = New System.Drawing.Size(152, 21)
        Me.combo_pausa_loading.TabIndex = 2330
        Me.combo_pausa_loading.Text = Nothing
        Me.combo_pausa_loading.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_pausa_loading.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.combo_pausa_loading, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.combo_pausa_loading, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.combo_pausa_loading, "")
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.ForeColor = System.Drawing.Color.Gray
        Me.Label67.Location = New System.Drawing.Point(22, 435)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(120, 17)
        Me.Label67.TabIndex = 2329
        Me.Label67.Text = "Libera la memoria "
        Me.BunifuToolTip1.SetToolTip(Me.Label67, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label67, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label67, "")
        '
        'Panel18
        '
        Me.Panel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel18.Location = New System.Drawing.Point(1, 427)
        Me.Panel18.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(413, 2)
        Me.Panel18.TabIndex = 2328
        Me.BunifuToolTip1.SetToolTip(Me.Panel18, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel18, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel18, "")
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label54.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label54.ForeColor = System.Drawing.Color.Gray
        Me.Label54.Location = New System.Drawing.Point(326, 264)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 17)
        Me.Label54.TabIndex = 2327
        Me.Label54.Text = "Impostazioni"
        Me.BunifuToolTip1.SetToolTip(Me.Label54, "Impostazioni avanzate Timbro")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label54, CType(resources.GetObject("Label54.ToolTipIcon"), System.Drawing.Image))
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label54, "Impostazioni")
        '
        'bt_imp_avan
        '
        Me.bt_imp_avan.BackColor = System.Drawing.Color.Transparent
        Me.bt_imp_avan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_imp_avan.Image = CType(resources.GetObject("bt_imp_avan.Image"), System.Drawing.Image)
        Me.bt_imp_avan.Location = New System.Drawing.Point(308, 264)
        Me.bt_imp_avan.Name = "bt_imp_avan"
        Me.bt_imp_avan.Size = New System.Drawing.Size(19, 18)
        Me.bt_imp_avan.TabIndex = 2326
        Me.bt_imp_avan.TabStop = False
        Me.BunifuToolTip1.SetToolTip(Me.bt_imp_avan, "Impostazioni avanzate Timbro")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_imp_avan, CType(resources.GetObject("bt_imp_avan.ToolTipIcon"), System.Drawing.Image))
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_imp_avan, "Impostazioni")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Label25.ForeColor = System.Drawing.Color.Gray
        Me.Label25.Location = New System.Drawing.Point(16, 204)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(181, 17)
        Me.Label25.TabIndex = 2287
        Me.Label25.Text = "Dimensione del file importato"
        Me.BunifuToolTip1.SetToolTip(Me.Label25, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label25, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label25, "")
        '
        'combo_dim_file
        '
        Me.combo_dim_file.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_dim_file.BackgroundColor = System.Drawing.Color.White
        Me.combo_dim_file.BorderColor = System.Drawing.Color.White
        Me.combo_dim_file.BorderRadius = 0
        Me.combo_dim_file.Color = System.Drawing.Color.White
        Me.combo_dim_file.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_dim_file.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_dim_file.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.combo_dim_file.DisabledColor = System.Drawing.Color.Gray
        Me.combo_dim_file.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_dim_file.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_dim_file.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_dim_file.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_dim_file.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_dim_file.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_dim_file.FillDropDown = False
        Me.combo_dim_file.FillIndicator = False
        Me.combo_dim_file.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_dim_file.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_dim_file.ForeColor = System.Drawing.Color.Black
        Me.combo_dim_file.FormattingEnabled = True
        Me.combo_dim_file.Icon = Nothing
        Me.combo_dim_file.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_dim_file.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_dim_file.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_dim_file.IndicatorThickness = 2
        Me.combo_dim_file.IsDropdownOpened = False
        Me.combo_dim_file.ItemBackColor = System.Drawing.Color.White
        Me.combo_dim_file.ItemBorderColor = System.Drawing.Color.White
        Me.combo_dim_file.ItemForeColor = System.Drawing.Color.Black
        Me.combo_dim_file.ItemHeight = 18
        Me.combo_dim_file.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_dim_file.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_dim_file.ItemTopMargin = 0
        Me.combo_dim_file.Location = New System.Drawing.Point(19, 225)
        Me.combo_dim_file.Name = "combo_dim_file"
        Me.combo_dim_file.Size = New System.Drawing.Size(170, 24)
        Me.combo_dim_file.TabIndex = 2315
        Me.combo_dim_file.Text = Nothing
        Me.combo_dim_file.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_dim_file.TextLeftMargin = 5
        Me.BunifuToolTip1.SetToolTip(Me.combo_dim_file, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.combo_dim_file, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.combo_dim_file, "")
        '
        'ck_numero_protocollo
        '
        Me.ck_numero_protocollo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_numero_protocollo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_numero_protocollo.Location = New System.Drawing.Point(233, 264)
        Me.ck_numero_protocollo.Name = "ck_numero_protocollo"
        Me.ck_numero_protocollo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_numero_protocollo.Size = New System.Drawing.Size(74, 20)
        Me.ck_numero_protocollo.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.ck_numero_protocollo.StateCommon.ShortText.Color2 = System.Drawing.Color.DimGray
        Me.ck_numero_protocollo.TabIndex = 2325
        Me.ck_numero_protocollo.Text = "Attiva"
        Me.BunifuToolTip1.SetToolTip(Me.ck_numero_protocollo, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_numero_protocollo, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_numero_protocollo, "")
        Me.ck_numero_protocollo.Values.Image = CType(resources.GetObject("ck_numero_protocollo.Values.Image"), System.Drawing.Image)
        Me.ck_numero_protocollo.Values.Text = "Attiva"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label39.ForeColor = System.Drawing.Color.DarkGray
        Me.Label39.Location = New System.Drawing.Point(25, 286)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(379, 12)
        Me.Label39.TabIndex = 2324
        Me.Label39.Text = "Imprime ad ogni inserimento automaticamente il protocollo sui PDF e sulle scansio" &
    "ni."
        Me.BunifuToolTip1.SetToolTip(Me.Label39, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label39, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label39, "")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.Color.Gray
        Me.Label53.Location = New System.Drawing.Point(23, 265)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(210, 17)
        Me.Label53.TabIndex = 2323
        Me.Label53.Text = "Timbro protocollo sui documenti."
        Me.BunifuToolTip1.SetToolTip(Me.Label53, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label53, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label53, "")
        '
        'Panel17
        '
        Me.Panel17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel17.Location = New System.Drawing.Point(1, 258)
        Me.Panel17.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(413, 2)
        Me.Panel17.TabIndex = 2322
        Me.BunifuToolTip1.SetToolTip(Me.Panel17, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel17, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel17, "")
        '
        'traferimento_file_windows
        '
        Me.traferimento_file_windows.Cursor = System.Windows.Forms.Cursors.Hand
        Me.traferimento_file_windows.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.traferimento_file_windows.Location = New System.Drawing.Point(322, 310)
        Me.traferimento_file_windows.Name = "traferimento_file_windows"
        Me.traferimento_file_windows.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.traferimento_file_windows.Size = New System.Drawing.Size(74, 20)
        Me.traferimento_file_windows.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.traferimento_file_windows.StateCommon.ShortText.Color2 = System.Drawing.Color.DimGray
        Me.traferimento_file_windows.TabIndex = 2321
        Me.traferimento_file_windows.Text = "Attiva"
        Me.BunifuToolTip1.SetToolTip(Me.traferimento_file_windows, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.traferimento_file_windows, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.traferimento_file_windows, "")
        Me.traferimento_file_windows.Values.Image = CType(resources.GetObject("traferimento_file_windows.Values.Image"), System.Drawing.Image)
        Me.traferimento_file_windows.Values.Text = "Attiva"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Segoe UI", 7.0!)
        Me.Label37.ForeColor = System.Drawing.Color.DarkGray
        Me.Label37.Location = New System.Drawing.Point(25, 330)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(301, 12)
        Me.Label37.TabIndex = 2320
        Me.Label37.Text = "Interfaccia di Windows più performante su file di grandi dimensioni."
        Me.BunifuToolTip1.SetToolTip(Me.Label37, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label37, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label37, "")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Gray
        Me.Label38.Location = New System.Drawing.Point(23, 311)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(291, 17)
        Me.Label38.TabIndex = 2319
        Me.Label38.Text = "Attiva caricamento file con interfaccia windows"
        Me.BunifuToolTip1.SetToolTip(Me.Label38, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label38, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label38, "")
        '
        'combo_recenti
        '
        Me.combo_recenti.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_recenti.BackgroundColor = System.Drawing.Color.White
    End Sub

End Class
