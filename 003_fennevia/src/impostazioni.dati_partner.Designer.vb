Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties5 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties6 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties7 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties8 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties9 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties10 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties11 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties12 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties13 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties14 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties15 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties16 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties17 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties18 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties19 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties20 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties21 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties22 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties23 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties24 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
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
        txt_email_partnerassistenza.HideSelection = True
        txt_email_partnerassistenza.IconLeft = Nothing
        txt_email_partnerassistenza.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_email_partnerassistenza.IconPadding = 10
        txt_email_partnerassistenza.IconRight = Nothing
        txt_email_partnerassistenza.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_email_partnerassistenza.Lines = New String(-1) {}
        txt_email_partnerassistenza.Location = New System.Drawing.Point(50, 155)
        txt_email_partnerassistenza.MaxLength = 32767
        txt_email_partnerassistenza.MinimumSize = New System.Drawing.Size(100, 35)
        txt_email_partnerassistenza.Modified = False
        txt_email_partnerassistenza.Multiline = False
        txt_email_partnerassistenza.Name = "txt_email_partnerassistenza"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_email_partnerassistenza.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_email_partnerassistenza.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_email_partnerassistenza.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_email_partnerassistenza.OnIdleState = StateProperties4
        txt_email_partnerassistenza.Padding = New System.Windows.Forms.Padding(3)
        txt_email_partnerassistenza.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_email_partnerassistenza.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_email_partnerassistenza.PlaceholderText = ""
        txt_email_partnerassistenza.ReadOnly = False
        txt_email_partnerassistenza.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_email_partnerassistenza.SelectedText = ""
        txt_email_partnerassistenza.SelectionLength = 0
        txt_email_partnerassistenza.SelectionStart = 0
        txt_email_partnerassistenza.ShortcutsEnabled = True
        txt_email_partnerassistenza.Size = New System.Drawing.Size(257, 35)
        txt_email_partnerassistenza.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_email_partnerassistenza.TabIndex = 2306
        txt_email_partnerassistenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_email_partnerassistenza.TextMarginBottom = 0
        txt_email_partnerassistenza.TextMarginLeft = 5
        txt_email_partnerassistenza.TextMarginTop = 0
        txt_email_partnerassistenza.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_email_partnerassistenza, "")
        BunifuToolTip1.SetToolTipIcon(txt_email_partnerassistenza, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_email_partnerassistenza, "")
        txt_email_partnerassistenza.UseSystemPasswordChar = False
        txt_email_partnerassistenza.WordWrap = True
        '
        'Label64
        '
        Label64.AutoSize = True
        Label64.BackColor = System.Drawing.Color.Transparent
        Label64.Location = New System.Drawing.Point(47, 138)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(85, 13)
        Label64.TabIndex = 2305
        Label64.Text = "Email Assistenza"
        BunifuToolTip1.SetToolTip(Label64, "")
        BunifuToolTip1.SetToolTipIcon(Label64, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label64, "")
        '
        'txt_piva_partner
        '
        txt_piva_partner.AcceptsReturn = False
        txt_piva_partner.AcceptsTab = False
        txt_piva_partner.AnimationSpeed = 220
        txt_piva_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_piva_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_piva_partner.AutoSizeHeight = True
        txt_piva_partner.BackColor = System.Drawing.Color.Transparent
        txt_piva_partner.BackgroundImage = CType(resources.GetObject("txt_piva_partner.BackgroundImage"), System.Drawing.Image)
        txt_piva_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_piva_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_piva_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_piva_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_piva_partner.BorderRadius = 1
        txt_piva_partner.BorderThickness = 1
        txt_piva_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_piva_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_piva_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_piva_partner.DefaultText = ""
        txt_piva_partner.FillColor = System.Drawing.Color.White
        txt_piva_partner.HideSelection = True
        txt_piva_partner.IconLeft = Nothing
        txt_piva_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_piva_partner.IconPadding = 10
        txt_piva_partner.IconRight = Nothing
        txt_piva_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_piva_partner.Lines = New String(-1) {}
        txt_piva_partner.Location = New System.Drawing.Point(398, 153)
        txt_piva_partner.MaxLength = 32767
        txt_piva_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_piva_partner.Modified = False
        txt_piva_partner.Multiline = False
        txt_piva_partner.Name = "txt_piva_partner"
        StateProperties5.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties5.FillColor = System.Drawing.Color.Empty
        StateProperties5.ForeColor = System.Drawing.Color.Empty
        StateProperties5.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_piva_partner.OnActiveState = StateProperties5
        StateProperties6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties6.FillColor = System.Drawing.Color.White
        StateProperties6.ForeColor = System.Drawing.Color.Empty
        StateProperties6.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_piva_partner.OnDisabledState = StateProperties6
        StateProperties7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties7.FillColor = System.Drawing.Color.Empty
        StateProperties7.ForeColor = System.Drawing.Color.Empty
        StateProperties7.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_piva_partner.OnHoverState = StateProperties7
        StateProperties8.BorderColor = System.Drawing.Color.Silver
        StateProperties8.FillColor = System.Drawing.Color.White
        StateProperties8.ForeColor = System.Drawing.Color.Empty
        StateProperties8.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_piva_partner.OnIdleState = StateProperties8
        txt_piva_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_piva_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_piva_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_piva_partner.PlaceholderText = ""
        txt_piva_partner.ReadOnly = False
        txt_piva_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_piva_partner.SelectedText = ""
        txt_piva_partner.SelectionLength = 0
        txt_piva_partner.SelectionStart = 0
        txt_piva_partner.ShortcutsEnabled = True
        txt_piva_partner.Size = New System.Drawing.Size(127, 35)
        txt_piva_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_piva_partner.TabIndex = 2304
        txt_piva_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_piva_partner.TextMarginBottom = 0
        txt_piva_partner.TextMarginLeft = 5
        txt_piva_partner.TextMarginTop = 0
        txt_piva_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_piva_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_piva_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_piva_partner, "")
        txt_piva_partner.UseSystemPasswordChar = False
        txt_piva_partner.WordWrap = True
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.BackColor = System.Drawing.Color.Transparent
        Label63.Location = New System.Drawing.Point(395, 136)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(28, 13)
        Label63.TabIndex = 2303
        Label63.Text = "Piva"
        BunifuToolTip1.SetToolTip(Label63, "")
        BunifuToolTip1.SetToolTipIcon(Label63, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label63, "")
        '
        'txt_prov_partner
        '
        txt_prov_partner.AcceptsReturn = False
        txt_prov_partner.AcceptsTab = False
        txt_prov_partner.AnimationSpeed = 220
        txt_prov_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_prov_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_prov_partner.AutoSizeHeight = True
        txt_prov_partner.BackColor = System.Drawing.Color.Transparent
        txt_prov_partner.BackgroundImage = CType(resources.GetObject("txt_prov_partner.BackgroundImage"), System.Drawing.Image)
        txt_prov_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_prov_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_prov_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_prov_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_prov_partner.BorderRadius = 1
        txt_prov_partner.BorderThickness = 1
        txt_prov_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_prov_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_prov_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_prov_partner.DefaultText = ""
        txt_prov_partner.FillColor = System.Drawing.Color.White
        txt_prov_partner.HideSelection = True
        txt_prov_partner.IconLeft = Nothing
        txt_prov_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_prov_partner.IconPadding = 10
        txt_prov_partner.IconRight = Nothing
        txt_prov_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_prov_partner.Lines = New String(-1) {}
        txt_prov_partner.Location = New System.Drawing.Point(449, 225)
        txt_prov_partner.MaxLength = 4
        txt_prov_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_prov_partner.Modified = False
        txt_prov_partner.Multiline = False
        txt_prov_partner.Name = "txt_prov_partner"
        StateProperties9.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties9.FillColor = System.Drawing.Color.Empty
        StateProperties9.ForeColor = System.Drawing.Color.Empty
        StateProperties9.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_prov_partner.OnActiveState = StateProperties9
        StateProperties10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties10.FillColor = System.Drawing.Color.White
        StateProperties10.ForeColor = System.Drawing.Color.Empty
        StateProperties10.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_prov_partner.OnDisabledState = StateProperties10
        StateProperties11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties11.FillColor = System.Drawing.Color.Empty
        StateProperties11.ForeColor = System.Drawing.Color.Empty
        StateProperties11.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_prov_partner.OnHoverState = StateProperties11
        StateProperties12.BorderColor = System.Drawing.Color.Silver
        StateProperties12.FillColor = System.Drawing.Color.White
        StateProperties12.ForeColor = System.Drawing.Color.Empty
        StateProperties12.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_prov_partner.OnIdleState = StateProperties12
        txt_prov_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_prov_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_prov_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_prov_partner.PlaceholderText = ""
        txt_prov_partner.ReadOnly = False
        txt_prov_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_prov_partner.SelectedText = ""
        txt_prov_partner.SelectionLength = 0
        txt_prov_partner.SelectionStart = 0
        txt_prov_partner.ShortcutsEnabled = True
        txt_prov_partner.Size = New System.Drawing.Size(100, 35)
        txt_prov_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_prov_partner.TabIndex = 2302
        txt_prov_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_prov_partner.TextMarginBottom = 0
        txt_prov_partner.TextMarginLeft = 5
        txt_prov_partner.TextMarginTop = 0
        txt_prov_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_prov_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_prov_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_prov_partner, "")
        txt_prov_partner.UseSystemPasswordChar = False
        txt_prov_partner.WordWrap = True
        '
        'Label62
        '
        Label62.AutoSize = True
        Label62.BackColor = System.Drawing.Color.Transparent
        Label62.Location = New System.Drawing.Point(446, 208)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(29, 13)
        Label62.TabIndex = 2301
        Label62.Text = "Prov"
        BunifuToolTip1.SetToolTip(Label62, "")
        BunifuToolTip1.SetToolTipIcon(Label62, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label62, "")
        '
        'txt_pcap_partner
        '
        txt_pcap_partner.AcceptsReturn = False
        txt_pcap_partner.AcceptsTab = False
        txt_pcap_partner.AnimationSpeed = 220
        txt_pcap_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_pcap_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_pcap_partner.AutoSizeHeight = True
        txt_pcap_partner.BackColor = System.Drawing.Color.Transparent
        txt_pcap_partner.BackgroundImage = CType(resources.GetObject("txt_pcap_partner.BackgroundImage"), System.Drawing.Image)
        txt_pcap_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_pcap_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_pcap_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_pcap_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_pcap_partner.BorderRadius = 1
        txt_pcap_partner.BorderThickness = 1
        txt_pcap_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_pcap_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_pcap_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_pcap_partner.DefaultText = ""
        txt_pcap_partner.FillColor = System.Drawing.Color.White
        txt_pcap_partner.HideSelection = True
        txt_pcap_partner.IconLeft = Nothing
        txt_pcap_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_pcap_partner.IconPadding = 10
        txt_pcap_partner.IconRight = Nothing
        txt_pcap_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_pcap_partner.Lines = New String(-1) {}
        txt_pcap_partner.Location = New System.Drawing.Point(554, 225)
        txt_pcap_partner.MaxLength = 6
        txt_pcap_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_pcap_partner.Modified = False
        txt_pcap_partner.Multiline = False
        txt_pcap_partner.Name = "txt_pcap_partner"
        StateProperties13.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties13.FillColor = System.Drawing.Color.Empty
        StateProperties13.ForeColor = System.Drawing.Color.Empty
        StateProperties13.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_pcap_partner.OnActiveState = StateProperties13
        StateProperties14.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties14.FillColor = System.Drawing.Color.White
        StateProperties14.ForeColor = System.Drawing.Color.Empty
        StateProperties14.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_pcap_partner.OnDisabledState = StateProperties14
        StateProperties15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties15.FillColor = System.Drawing.Color.Empty
        StateProperties15.ForeColor = System.Drawing.Color.Empty
        StateProperties15.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_pcap_partner.OnHoverState = StateProperties15
        StateProperties16.BorderColor = System.Drawing.Color.Silver
        StateProperties16.FillColor = System.Drawing.Color.White
        StateProperties16.ForeColor = System.Drawing.Color.Empty
        StateProperties16.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_pcap_partner.OnIdleState = StateProperties16
        txt_pcap_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_pcap_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_pcap_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_pcap_partner.PlaceholderText = ""
        txt_pcap_partner.ReadOnly = False
        txt_pcap_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_pcap_partner.SelectedText = ""
        txt_pcap_partner.SelectionLength = 0
        txt_pcap_partner.SelectionStart = 0
        txt_pcap_partner.ShortcutsEnabled = True
        txt_pcap_partner.Size = New System.Drawing.Size(100, 35)
        txt_pcap_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_pcap_partner.TabIndex = 2300
        txt_pcap_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_pcap_partner.TextMarginBottom = 0
        txt_pcap_partner.TextMarginLeft = 5
        txt_pcap_partner.TextMarginTop = 0
        txt_pcap_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_pcap_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_pcap_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_pcap_partner, "")
        txt_pcap_partner.UseSystemPasswordChar = False
        txt_pcap_partner.WordWrap = True
        '
        'Label61
        '
        Label61.AutoSize = True
        Label61.BackColor = System.Drawing.Color.Transparent
        Label61.Location = New System.Drawing.Point(551, 208)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(26, 13)
        Label61.TabIndex = 2299
        Label61.Text = "Cap"
        BunifuToolTip1.SetToolTip(Label61, "")
        BunifuToolTip1.SetToolTipIcon(Label61, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label61, "")
        '
        'txt_citta_partner
        '
        txt_citta_partner.AcceptsReturn = False
        txt_citta_partner.AcceptsTab = False
        txt_citta_partner.AnimationSpeed = 220
        txt_citta_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_citta_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_citta_partner.AutoSizeHeight = True
        txt_citta_partner.BackColor = System.Drawing.Color.Transparent
        txt_citta_partner.BackgroundImage = CType(resources.GetObject("txt_citta_partner.BackgroundImage"), System.Drawing.Image)
        txt_citta_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_citta_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_citta_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_citta_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_citta_partner.BorderRadius = 1
        txt_citta_partner.BorderThickness = 1
        txt_citta_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_citta_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_citta_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_citta_partner.DefaultText = ""
        txt_citta_partner.FillColor = System.Drawing.Color.White
        txt_citta_partner.HideSelection = True
        txt_citta_partner.IconLeft = Nothing
        txt_citta_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_citta_partner.IconPadding = 10
        txt_citta_partner.IconRight = Nothing
        txt_citta_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_citta_partner.Lines = New String(-1) {}
        txt_citta_partner.Location = New System.Drawing.Point(290, 225)
        txt_citta_partner.MaxLength = 32767
        txt_citta_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_citta_partner.Modified = False
        txt_citta_partner.Multiline = False
        txt_citta_partner.Name = "txt_citta_partner"
        StateProperties17.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties17.FillColor = System.Drawing.Color.Empty
        StateProperties17.ForeColor = System.Drawing.Color.Empty
        StateProperties17.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_citta_partner.OnActiveState = StateProperties17
        StateProperties18.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties18.FillColor = System.Drawing.Color.White
        StateProperties18.ForeColor = System.Drawing.Color.Empty
        StateProperties18.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_citta_partner.OnDisabledState = StateProperties18
        StateProperties19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties19.FillColor = System.Drawing.Color.Empty
        StateProperties19.ForeColor = System.Drawing.Color.Empty
        StateProperties19.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_citta_partner.OnHoverState = StateProperties19
        StateProperties20.BorderColor = System.Drawing.Color.Silver
        StateProperties20.FillColor = System.Drawing.Color.White
        StateProperties20.ForeColor = System.Drawing.Color.Empty
        StateProperties20.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_citta_partner.OnIdleState = StateProperties20
        txt_citta_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_citta_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_citta_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_citta_partner.PlaceholderText = ""
        txt_citta_partner.ReadOnly = False
        txt_citta_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_citta_partner.SelectedText = ""
        txt_citta_partner.SelectionLength = 0
        txt_citta_partner.SelectionStart = 0
        txt_citta_partner.ShortcutsEnabled = True
        txt_citta_partner.Size = New System.Drawing.Size(153, 35)
        txt_citta_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_citta_partner.TabIndex = 2298
        txt_citta_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_citta_partner.TextMarginBottom = 0
        txt_citta_partner.TextMarginLeft = 5
        txt_citta_partner.TextMarginTop = 0
        txt_citta_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_citta_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_citta_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_citta_partner, "")
        txt_citta_partner.UseSystemPasswordChar = False
        txt_citta_partner.WordWrap = True
        '
        'Label60
        '
        Label60.AutoSize = True
        Label60.BackColor = System.Drawing.Color.Transparent
        Label60.Location = New System.Drawing.Point(287, 208)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(28, 13)
        Label60.TabIndex = 2297
        Label60.Text = "Città"
        BunifuToolTip1.SetToolTip(Label60, "")
        BunifuToolTip1.SetToolTipIcon(Label60, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label60, "")
        '
        'txt_via_partner
        '
        txt_via_partner.AcceptsReturn = False
        txt_via_partner.AcceptsTab = False
        txt_via_partner.AnimationSpeed = 220
        txt_via_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_via_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_via_partner.AutoSizeHeight = True
        txt_via_partner.BackColor = System.Drawing.Color.Transparent
        txt_via_partner.BackgroundImage = CType(resources.GetObject("txt_via_partner.BackgroundImage"), System.Drawing.Image)
        txt_via_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_via_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_via_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_via_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_via_partner.BorderRadius = 1
        txt_via_partner.BorderThickness = 1
        txt_via_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_via_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_via_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_via_partner.DefaultText = ""
        txt_via_partner.FillColor = System.Drawing.Color.White
        txt_via_partner.HideSelection = True
        txt_via_partner.IconLeft = Nothing
        txt_via_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_via_partner.IconPadding = 10
        txt_via_partner.IconRight = Nothing
        txt_via_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_via_partner.Lines = New String(-1) {}
        txt_via_partner.Location = New System.Drawing.Point(50, 224)
        txt_via_partner.MaxLength = 32767
        txt_via_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_via_partner.Modified = False
        txt_via_partner.Multiline = False
        txt_via_partner.Name = "txt_via_partner"
        StateProperties21.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties21.FillColor = System.Drawing.Color.Empty
        StateProperties21.ForeColor = System.Drawing.Color.Empty
        StateProperties21.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_via_partner.OnActiveState = StateProperties21
        StateProperties22.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties22.FillColor = System.Drawing.Color.White
        StateProperties22.ForeColor = System.Drawing.Color.Empty
        StateProperties22.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_via_partner.OnDisabledState = StateProperties22
        StateProperties23.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties23.FillColor = System.Drawing.Color.Empty
        StateProperties23.ForeColor = System.Drawing.Color.Empty
        StateProperties23.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_via_partner.OnHoverState = StateProperties23
        StateProperties24.BorderColor = System.Drawing.Color.Silver
        StateProperties24.FillColor = System.Drawing.Color.White
        StateProperties24.ForeColor = System.Drawing.Color.Empty
        StateProperties24.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_via_partner.OnIdleState = StateProperties24
        txt_via_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_via_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_via_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_via_partner.PlaceholderText = ""
        txt_via_partner.ReadOnly = False
        txt_via_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_via_partner.SelectedText = ""
        txt_via_partner.SelectionLength = 0
        txt_via_partner.SelectionStart = 0
        txt_via_partner.ShortcutsEnabled = True
        txt_via_partner.Size = New System.Drawing.Size(234, 35)
        txt_via_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_via_partner.TabIndex = 2296
        txt_via_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_via_partner.TextMarginBottom = 0
        txt_via_partner.TextMarginLeft = 5
        txt_via_partner.TextMarginTop = 0
        txt_via_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_via_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_via_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_via_partner, "")
        txt_via_partner.UseSystemPasswordChar = False
        txt_via_partner.WordWrap = True
        '
        'Label59
        '
        Label59.AutoSize = True
        Label59.BackColor = System.Drawing.Color.Transparent
        Label59.Location = New System.Drawing.Point(47, 207)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(22, 13)
        Label59.TabIndex = 2295
        Label59.Text = "Via"
        BunifuToolTip1.SetToolTip(Label59, "")
        BunifuToolTip1.SetToolTipIcon(Label59, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label59, "")
        '
        'txt_num_tel_partner
        '
        txt_num_tel_partner.AcceptsReturn = False
        txt_num_tel_partner.AcceptsTab = False
        txt_num_tel_partner.AnimationSpeed = 220
        txt_num_tel_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_num_tel_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_num_tel_partner.AutoSizeHeight = True
        txt_num_tel_partner.BackColor = System.Drawing.Color.Transparent
        txt_num_tel_partner.BackgroundImage = CType(resources.GetObject("txt_num_tel_partner.BackgroundImage"), System.Drawing.Image)
        txt_num_tel_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_num_tel_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_num_tel_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_num_tel_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_num_tel_partner.BorderRadius = 1
        txt_num_tel_partner.BorderThickness = 1
        txt_num_tel_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_num_tel_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_num_tel_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_num_tel_partner.DefaultText = ""
        txt_num_tel_partner.FillColor = System.Drawing.Color.White
        txt_num_tel_partner.HideSelection = True
        txt_num_tel_partner.IconLeft = Nothing
        txt_num_tel_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_num_tel_partner.IconPadding = 10
        txt_num_tel_partner.IconRight = Nothing
        txt_num_tel_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_num_tel_partner.Lines = New String(-1) {}
        txt_num_tel_partner.Location = New System.Drawing.Point(530, 40)
        txt_num_tel_partner.MaxLength = 32767
        txt_num_tel_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_num_tel_partner.Modified = False
        txt_num_tel_partner.Multiline = False
        txt_num_tel_partner.Name = "txt_num_tel_partner"
        StateProperties25.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties25.FillColor = System.Drawing.Color.Empty
        StateProperties25.ForeColor = System.Drawing.Color.Empty
        StateProperties25.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_num_tel_partner.OnActiveState = StateProperties25
        StateProperties26.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties26.FillColor = System.Drawing.Color.White
        StateProperties26.ForeColor = System.Drawing.Color.Empty
        StateProperties26.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_num_tel_partner.OnDisabledState = StateProperties26
        StateProperties27.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties27.FillColor = System.Drawing.Color.Empty
        StateProperties27.ForeColor = System.Drawing.Color.Empty
        StateProperties27.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_num_tel_partner.OnHoverState = StateProperties27
        StateProperties28.BorderColor = System.Drawing.Color.Silver
        StateProperties28.FillColor = System.Drawing.Color.White
        StateProperties28.ForeColor = System.Drawing.Color.Empty
        StateProperties28.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_num_tel_partner.OnIdleState = StateProperties28
        txt_num_tel_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_num_tel_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_num_tel_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_num_tel_partner.PlaceholderText = ""
        txt_num_tel_partner.ReadOnly = False
        txt_num_tel_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_num_tel_partner.SelectedText = ""
        txt_num_tel_partner.SelectionLength = 0
        txt_num_tel_partner.SelectionStart = 0
        txt_num_tel_partner.ShortcutsEnabled = True
        txt_num_tel_partner.Size = New System.Drawing.Size(124, 35)
        txt_num_tel_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_num_tel_partner.TabIndex = 2294
        txt_num_tel_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_num_tel_partner.TextMarginBottom = 0
        txt_num_tel_partner.TextMarginLeft = 5
        txt_num_tel_partner.TextMarginTop = 0
        txt_num_tel_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_num_tel_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_num_tel_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_num_tel_partner, "")
        txt_num_tel_partner.UseSystemPasswordChar = False
        txt_num_tel_partner.WordWrap = True
        '
        'Label58
        '
        Label58.AutoSize = True
        Label58.BackColor = System.Drawing.Color.Transparent
        Label58.Location = New System.Drawing.Point(527, 23)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(71, 13)
        Label58.TabIndex = 2293
        Label58.Text = "Numero Fisso"
        BunifuToolTip1.SetToolTip(Label58, "")
        BunifuToolTip1.SetToolTipIcon(Label58, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label58, "")
        '
        'Button16
        '
        Button16.Image = CType(resources.GetObject("Button16.Image"), System.Drawing.Image)
        Button16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Button16.Location = New System.Drawing.Point(672, 225)
        Button16.Name = "Button16"
        Button16.Size = New System.Drawing.Size(91, 35)
        Button16.TabIndex = 2292
        Button16.Text = "Salva"
        Button16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        BunifuToolTip1.SetToolTip(Button16, "")
        BunifuToolTip1.SetToolTipIcon(Button16, Nothing)
        BunifuToolTip1.SetToolTipTitle(Button16, "")
        Button16.UseVisualStyleBackColor = True
        '
        'txt_num_cel_partner
        '
        txt_num_cel_partner.AcceptsReturn = False
        txt_num_cel_partner.AcceptsTab = False
        txt_num_cel_partner.AnimationSpeed = 220
        txt_num_cel_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_num_cel_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_num_cel_partner.AutoSizeHeight = True
        txt_num_cel_partner.BackColor = System.Drawing.Color.Transparent
        txt_num_cel_partner.BackgroundImage = CType(resources.GetObject("txt_num_cel_partner.BackgroundImage"), System.Drawing.Image)
        txt_num_cel_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_num_cel_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_num_cel_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_num_cel_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_num_cel_partner.BorderRadius = 1
        txt_num_cel_partner.BorderThickness = 1
        txt_num_cel_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_num_cel_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_num_cel_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_num_cel_partner.DefaultText = ""
        txt_num_cel_partner.FillColor = System.Drawing.Color.White
        txt_num_cel_partner.HideSelection = True
        txt_num_cel_partner.IconLeft = Nothing
        txt_num_cel_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_num_cel_partner.IconPadding = 10
        txt_num_cel_partner.IconRight = Nothing
        txt_num_cel_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_num_cel_partner.Lines = New String(-1) {}
        txt_num_cel_partner.Location = New System.Drawing.Point(397, 40)
        txt_num_cel_partner.MaxLength = 32767
        txt_num_cel_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_num_cel_partner.Modified = False
        txt_num_cel_partner.Multiline = False
        txt_num_cel_partner.Name = "txt_num_cel_partner"
        StateProperties29.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties29.FillColor = System.Drawing.Color.Empty
        StateProperties29.ForeColor = System.Drawing.Color.Empty
        StateProperties29.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_num_cel_partner.OnActiveState = StateProperties29
        StateProperties30.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties30.FillColor = System.Drawing.Color.White
        StateProperties30.ForeColor = System.Drawing.Color.Empty
        StateProperties30.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_num_cel_partner.OnDisabledState = StateProperties30
        StateProperties31.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties31.FillColor = System.Drawing.Color.Empty
        StateProperties31.ForeColor = System.Drawing.Color.Empty
        StateProperties31.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_num_cel_partner.OnHoverState = StateProperties31
        StateProperties32.BorderColor = System.Drawing.Color.Silver
        StateProperties32.FillColor = System.Drawing.Color.White
        StateProperties32.ForeColor = System.Drawing.Color.Empty
        StateProperties32.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_num_cel_partner.OnIdleState = StateProperties32
        txt_num_cel_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_num_cel_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_num_cel_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_num_cel_partner.PlaceholderText = ""
        txt_num_cel_partner.ReadOnly = False
        txt_num_cel_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_num_cel_partner.SelectedText = ""
        txt_num_cel_partner.SelectionLength = 0
        txt_num_cel_partner.SelectionStart = 0
        txt_num_cel_partner.ShortcutsEnabled = True
        txt_num_cel_partner.Size = New System.Drawing.Size(128, 35)
        txt_num_cel_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_num_cel_partner.TabIndex = 2291
        txt_num_cel_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_num_cel_partner.TextMarginBottom = 0
        txt_num_cel_partner.TextMarginLeft = 5
        txt_num_cel_partner.TextMarginTop = 0
        txt_num_cel_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_num_cel_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_num_cel_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_num_cel_partner, "")
        txt_num_cel_partner.UseSystemPasswordChar = False
        txt_num_cel_partner.WordWrap = True
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.BackColor = System.Drawing.Color.Transparent
        Label57.Location = New System.Drawing.Point(394, 23)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(87, 13)
        Label57.TabIndex = 2290
        Label57.Text = "Numero Cellulare"
        BunifuToolTip1.SetToolTip(Label57, "")
        BunifuToolTip1.SetToolTipIcon(Label57, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label57, "")
        '
        'txt_email_partner
        '
        txt_email_partner.AcceptsReturn = False
        txt_email_partner.AcceptsTab = False
        txt_email_partner.AnimationSpeed = 220
        txt_email_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_email_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_email_partner.AutoSizeHeight = True
        txt_email_partner.BackColor = System.Drawing.Color.Transparent
        txt_email_partner.BackgroundImage = CType(resources.GetObject("txt_email_partner.BackgroundImage"), System.Drawing.Image)
        txt_email_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_email_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_email_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_email_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_email_partner.BorderRadius = 1
        txt_email_partner.BorderThickness = 1
        txt_email_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_email_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_email_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_email_partner.DefaultText = ""
        txt_email_partner.FillColor = System.Drawing.Color.White
        txt_email_partner.HideSelection = True
        txt_email_partner.IconLeft = Nothing
        txt_email_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_email_partner.IconPadding = 10
        txt_email_partner.IconRight = Nothing
        txt_email_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_email_partner.Lines = New String(-1) {}
        txt_email_partner.Location = New System.Drawing.Point(50, 96)
        txt_email_partner.MaxLength = 32767
        txt_email_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_email_partner.Modified = False
        txt_email_partner.Multiline = False
        txt_email_partner.Name = "txt_email_partner"
        StateProperties33.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties33.FillColor = System.Drawing.Color.Empty
        StateProperties33.ForeColor = System.Drawing.Color.Empty
        StateProperties33.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_email_partner.OnActiveState = StateProperties33
        StateProperties34.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties34.FillColor = System.Drawing.Color.White
        StateProperties34.ForeColor = System.Drawing.Color.Empty
        StateProperties34.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_email_partner.OnDisabledState = StateProperties34
        StateProperties35.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties35.FillColor = System.Drawing.Color.Empty
        StateProperties35.ForeColor = System.Drawing.Color.Empty
        StateProperties35.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_email_partner.OnHoverState = StateProperties35
        StateProperties36.BorderColor = System.Drawing.Color.Silver
        StateProperties36.FillColor = System.Drawing.Color.White
        StateProperties36.ForeColor = System.Drawing.Color.Empty
        StateProperties36.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_email_partner.OnIdleState = StateProperties36
        txt_email_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_email_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_email_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_email_partner.PlaceholderText = ""
        txt_email_partner.ReadOnly = False
        txt_email_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_email_partner.SelectedText = ""
        txt_email_partner.SelectionLength = 0
        txt_email_partner.SelectionStart = 0
        txt_email_partner.ShortcutsEnabled = True
        txt_email_partner.Size = New System.Drawing.Size(257, 35)
        txt_email_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_email_partner.TabIndex = 2289
        txt_email_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_email_partner.TextMarginBottom = 0
        txt_email_partner.TextMarginLeft = 5
        txt_email_partner.TextMarginTop = 0
        txt_email_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_email_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_email_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_email_partner, "")
        txt_email_partner.UseSystemPasswordChar = False
        txt_email_partner.WordWrap = True
        '
        'Label56
        '
        Label56.AutoSize = True
        Label56.BackColor = System.Drawing.Color.Transparent
        Label56.Location = New System.Drawing.Point(47, 79)
        Label56.Name = "Label56"
        Label56.Size = New System.Drawing.Size(69, 13)
        Label56.TabIndex = 2288
        Label56.Text = "Email Partner"
        BunifuToolTip1.SetToolTip(Label56, "")
        BunifuToolTip1.SetToolTipIcon(Label56, Nothing)
        BunifuToolTip1.SetToolTipTitle(Label56, "")
        '
        'txt_intestazione_partner
        '
        txt_intestazione_partner.AcceptsReturn = False
        txt_intestazione_partner.AcceptsTab = False
        txt_intestazione_partner.AnimationSpeed = 220
        txt_intestazione_partner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        txt_intestazione_partner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        txt_intestazione_partner.AutoSizeHeight = True
        txt_intestazione_partner.BackColor = System.Drawing.Color.Transparent
        txt_intestazione_partner.BackgroundImage = CType(resources.GetObject("txt_intestazione_partner.BackgroundImage"), System.Drawing.Image)
        txt_intestazione_partner.BorderColorActive = System.Drawing.Color.DodgerBlue
        txt_intestazione_partner.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        txt_intestazione_partner.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        txt_intestazione_partner.BorderColorIdle = System.Drawing.Color.Silver
        txt_intestazione_partner.BorderRadius = 1
        txt_intestazione_partner.BorderThickness = 1
        txt_intestazione_partner.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        txt_intestazione_partner.Cursor = System.Windows.Forms.Cursors.IBeam
        txt_intestazione_partner.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        txt_intestazione_partner.DefaultText = ""
        txt_intestazione_partner.FillColor = System.Drawing.Color.White
        txt_intestazione_partner.HideSelection = True
        txt_intestazione_partner.IconLeft = Nothing
        txt_intestazione_partner.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        txt_intestazione_partner.IconPadding = 10
        txt_intestazione_partner.IconRight = Nothing
        txt_intestazione_partner.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        txt_intestazione_partner.Lines = New String(-1) {}
        txt_intestazione_partner.Location = New System.Drawing.Point(50, 40)
        txt_intestazione_partner.MaxLength = 32767
        txt_intestazione_partner.MinimumSize = New System.Drawing.Size(100, 35)
        txt_intestazione_partner.Modified = False
        txt_intestazione_partner.Multiline = False
        txt_intestazione_partner.Name = "txt_intestazione_partner"
        StateProperties37.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties37.FillColor = System.Drawing.Color.Empty
        StateProperties37.ForeColor = System.Drawing.Color.Empty
        StateProperties37.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_intestazione_partner.OnActiveState = StateProperties37
        StateProperties38.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties38.FillColor = System.Drawing.Color.White
        StateProperties38.ForeColor = System.Drawing.Color.Empty
        StateProperties38.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_intestazione_partner.OnDisabledState = StateProperties38
        StateProperties39.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties39.FillColor = System.Drawing.Color.Empty
        StateProperties39.ForeColor = System.Drawing.Color.Empty
        StateProperties39.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_intestazione_partner.OnHoverState = StateProperties39
        StateProperties40.BorderColor = System.Drawing.Color.Silver
        StateProperties40.FillColor = System.Drawing.Color.White
        StateProperties40.ForeColor = System.Drawing.Color.Empty
        StateProperties40.PlaceholderForeColor = System.Drawing.Color.Empty
        txt_intestazione_partner.OnIdleState = StateProperties40
        txt_intestazione_partner.Padding = New System.Windows.Forms.Padding(3)
        txt_intestazione_partner.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        txt_intestazione_partner.PlaceholderForeColor = System.Drawing.Color.Silver
        txt_intestazione_partner.PlaceholderText = ""
        txt_intestazione_partner.ReadOnly = False
        txt_intestazione_partner.ScrollBars = System.Windows.Forms.ScrollBars.None
        txt_intestazione_partner.SelectedText = ""
        txt_intestazione_partner.SelectionLength = 0
        txt_intestazione_partner.SelectionStart = 0
        txt_intestazione_partner.ShortcutsEnabled = True
        txt_intestazione_partner.Size = New System.Drawing.Size(257, 35)
        txt_intestazione_partner.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        txt_intestazione_partner.TabIndex = 2287
        txt_intestazione_partner.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        txt_intestazione_partner.TextMarginBottom = 0
        txt_intestazione_partner.TextMarginLeft = 5
        txt_intestazione_partner.TextMarginTop = 0
        txt_intestazione_partner.TextPlaceholder = ""
        BunifuToolTip1.SetToolTip(txt_intestazione_partner, "")
        BunifuToolTip1.SetToolTipIcon(txt_intestazione_partner, Nothing)
        BunifuToolTip1.SetToolTipTitle(txt_intestazione_partner, "")
        txt_intestazione_partner.UseSystemPasswordChar = False
        txt_intestazione_partner.WordWrap = True
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.BackColor = System.Drawing.Color.Transparent
        Label55.Location = New System.Drawing.Point(47, 23)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(101, 13)
        Label55.TabIndex = 28
        Label55.Text = "Intestazione Partner"
    End Sub

End Class
