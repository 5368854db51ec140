<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class percorsi_software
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
    'Non modificarla mai con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim StateProperties13 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties14 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties15 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties16 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties17 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties18 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties19 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties20 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(percorsi_software))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dlgapri = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.ButtonX1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.KryptonButton1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.stringadb = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KryptonButton2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.documenti = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.KryptonButton3 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.backup = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(110, 159)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Es:"
        '
        'dlgapri
        '
        Me.dlgapri.Filter = "Tutti i file permessi|*.dan;"
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(30, 153)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(236, 17)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.DarkGray
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KryptonLabel6.TabIndex = 196
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "es : ""c:\percorso"" o ""\\192.168.0.1\percorso"""
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(2, 2)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(75, 56)
        Me.ReflectionImage1.TabIndex = 332
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(147, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(161, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "GESTIONE PERCORSI"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(30, 248)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(349, 17)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.DarkGray
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KryptonLabel1.TabIndex = 1109
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "es : ""c:\percorso\documenti"" o ""\\192.168.0.1\percorso\documenti"""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(110, 252)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 1108
        Me.Label1.Text = "Es:"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(30, 341)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(316, 17)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.DarkGray
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KryptonLabel2.TabIndex = 1114
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "es : ""c:\percorso\backup"" o ""\\192.168.0.1\percorso\backup"""
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.ReflectionImage1)
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(1, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(472, 49)
        Me.sopra1.TabIndex = 2284
        '
        'ButtonX1
        '
        Me.ButtonX1.Active = False
        Me.ButtonX1.Activecolor = System.Drawing.Color.White
        Me.ButtonX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonX1.BackColor = System.Drawing.Color.White
        Me.ButtonX1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonX1.BorderRadius = 0
        Me.ButtonX1.ButtonText = " &Salva modifiche"
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.DisabledColor = System.Drawing.Color.Gray
        Me.ButtonX1.Iconcolor = System.Drawing.Color.Transparent
        Me.ButtonX1.Iconimage = Nothing
        Me.ButtonX1.Iconimage_right = Nothing
        Me.ButtonX1.Iconimage_right_Selected = Nothing
        Me.ButtonX1.Iconimage_Selected = Nothing
        Me.ButtonX1.IconMarginLeft = 0
        Me.ButtonX1.IconMarginRight = 0
        Me.ButtonX1.IconRightVisible = True
        Me.ButtonX1.IconRightZoom = 0R
        Me.ButtonX1.IconVisible = True
        Me.ButtonX1.IconZoom = 90.0R
        Me.ButtonX1.IsTab = False
        Me.ButtonX1.Location = New System.Drawing.Point(27, 448)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Normalcolor = System.Drawing.Color.White
        Me.ButtonX1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonX1.OnHoverTextColor = System.Drawing.Color.White
        Me.ButtonX1.selected = False
        Me.ButtonX1.Size = New System.Drawing.Size(419, 35)
        Me.ButtonX1.TabIndex = 2287
        Me.ButtonX1.Text = " &Salva modifiche"
        Me.ButtonX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButtonX1.Textcolor = System.Drawing.Color.Black
        Me.ButtonX1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(27, 439)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(418, 5)
        Me.Panel2.TabIndex = 2288
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Active = False
        Me.KryptonButton1.Activecolor = System.Drawing.Color.White
        Me.KryptonButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton1.BackColor = System.Drawing.Color.White
        Me.KryptonButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.KryptonButton1.BorderRadius = 0
        Me.KryptonButton1.ButtonText = "&Fai ricalcolare i percorsi standard al programma"
        Me.KryptonButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonButton1.DisabledColor = System.Drawing.Color.Gray
        Me.KryptonButton1.Iconcolor = System.Drawing.Color.Transparent
        Me.KryptonButton1.Iconimage = Nothing
        Me.KryptonButton1.Iconimage_right = Nothing
        Me.KryptonButton1.Iconimage_right_Selected = Nothing
        Me.KryptonButton1.Iconimage_Selected = Nothing
        Me.KryptonButton1.IconMarginLeft = 0
        Me.KryptonButton1.IconMarginRight = 0
        Me.KryptonButton1.IconRightVisible = True
        Me.KryptonButton1.IconRightZoom = 0R
        Me.KryptonButton1.IconVisible = True
        Me.KryptonButton1.IconZoom = 90.0R
        Me.KryptonButton1.IsTab = False
        Me.KryptonButton1.Location = New System.Drawing.Point(27, 399)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Normalcolor = System.Drawing.Color.White
        Me.KryptonButton1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonButton1.OnHoverTextColor = System.Drawing.Color.White
        Me.KryptonButton1.selected = False
        Me.KryptonButton1.Size = New System.Drawing.Size(419, 35)
        Me.KryptonButton1.TabIndex = 2285
        Me.KryptonButton1.Text = "&Fai ricalcolare i percorsi standard al programma"
        Me.KryptonButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.KryptonButton1.Textcolor = System.Drawing.Color.Black
        Me.KryptonButton1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(27, 386)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(418, 5)
        Me.Panel_button.TabIndex = 2286
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(28, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(102, 13)
        Me.Label6.TabIndex = 2290
        Me.Label6.Text = "Percorso Database"
        '
        'stringadb
        '
        Me.stringadb.AcceptsReturn = False
        Me.stringadb.AcceptsTab = False
        Me.stringadb.AnimationSpeed = 200
        Me.stringadb.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.stringadb.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.stringadb.AutoSizeHeight = True
        Me.stringadb.BackColor = System.Drawing.Color.White
        Me.stringadb.BackgroundImage = CType(resources.GetObject("stringadb.BackgroundImage"), System.Drawing.Image)
        Me.stringadb.BorderColorActive = System.Drawing.Color.Silver
        Me.stringadb.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.stringadb.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.stringadb.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.stringadb.BorderRadius = 5
        Me.stringadb.BorderThickness = 1
        Me.stringadb.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.stringadb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.stringadb.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.stringadb.DefaultText = ""
        Me.stringadb.FillColor = System.Drawing.Color.White
        Me.stringadb.HideSelection = True
        Me.stringadb.IconLeft = CType(resources.GetObject("stringadb.IconLeft"), System.Drawing.Image)
        Me.stringadb.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.stringadb.IconPadding = 6
        Me.stringadb.IconRight = Nothing
        Me.stringadb.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.stringadb.Lines = New String(-1) {}
        Me.stringadb.Location = New System.Drawing.Point(27, 113)
        Me.stringadb.MaxLength = 32767
        Me.stringadb.MinimumSize = New System.Drawing.Size(100, 15)
        Me.stringadb.Modified = False
        Me.stringadb.Multiline = False
        Me.stringadb.Name = "stringadb"
        StateProperties13.BorderColor = System.Drawing.Color.Silver
        StateProperties13.FillColor = System.Drawing.Color.Empty
        StateProperties13.ForeColor = System.Drawing.Color.Empty
        StateProperties13.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.stringadb.OnActiveState = StateProperties13
        StateProperties14.BorderColor = System.Drawing.Color.Empty
        StateProperties14.FillColor = System.Drawing.Color.White
        StateProperties14.ForeColor = System.Drawing.Color.Empty
        StateProperties14.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.stringadb.OnDisabledState = StateProperties14
        StateProperties15.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties15.FillColor = System.Drawing.Color.Empty
        StateProperties15.ForeColor = System.Drawing.Color.Empty
        StateProperties15.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.stringadb.OnHoverState = StateProperties15
        StateProperties16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties16.FillColor = System.Drawing.Color.White
        StateProperties16.ForeColor = System.Drawing.Color.Empty
        StateProperties16.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.stringadb.OnIdleState = StateProperties16
        Me.stringadb.Padding = New System.Windows.Forms.Padding(3)
        Me.stringadb.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.stringadb.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.stringadb.PlaceholderText = "Percorso del Database"
        Me.stringadb.ReadOnly = False
        Me.stringadb.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.stringadb.SelectedText = ""
        Me.stringadb.SelectionLength = 0
        Me.stringadb.SelectionStart = 0
        Me.stringadb.ShortcutsEnabled = True
        Me.stringadb.Size = New System.Drawing.Size(419, 35)
        Me.stringadb.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.stringadb.TabIndex = 2289
        Me.stringadb.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.stringadb.TextMarginBottom = 0
        Me.stringadb.TextMarginLeft = 6
        Me.stringadb.TextMarginTop = 0
        Me.stringadb.TextPlaceholder = "Percorso del Database"
        Me.stringadb.UseSystemPasswordChar = False
        Me.stringadb.WordWrap = True
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.Silver
        Me.SidePanel_button.Location = New System.Drawing.Point(387, 153)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 35)
        Me.SidePanel_button.TabIndex = 2292
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(394, 153)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 35)
        Me.Button1.TabIndex = 2291
        Me.Button1.Text = "&Sfoglia"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(387, 246)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(5, 35)
        Me.Panel1.TabIndex = 2294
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
        Me.KryptonButton2.Location = New System.Drawing.Point(394, 246)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(51, 35)
        Me.KryptonButton2.TabIndex = 2293
        Me.KryptonButton2.Text = "&Sfoglia"
        Me.KryptonButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.KryptonButton2.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(29, 191)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 2296
        Me.Label2.Text = "Percorso Documenti"
        '
        'documenti
        '
        Me.documenti.AcceptsReturn = False
        Me.documenti.AcceptsTab = False
        Me.documenti.AnimationSpeed = 200
        Me.documenti.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.documenti.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.documenti.AutoSizeHeight = True
        Me.documenti.BackColor = System.Drawing.Color.White
        Me.documenti.BackgroundImage = CType(resources.GetObject("documenti.BackgroundImage"), System.Drawing.Image)
        Me.documenti.BorderColorActive = System.Drawing.Color.Silver
        Me.documenti.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.documenti.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.documenti.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.documenti.BorderRadius = 5
        Me.documenti.BorderThickness = 1
        Me.documenti.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.documenti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.documenti.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.documenti.DefaultText = ""
        Me.documenti.FillColor = System.Drawing.Color.White
        Me.documenti.HideSelection = True
        Me.documenti.IconLeft = CType(resources.GetObject("documenti.IconLeft"), System.Drawing.Image)
        Me.documenti.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.documenti.IconPadding = 6
        Me.documenti.IconRight = Nothing
        Me.documenti.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.documenti.Lines = New String(-1) {}
        Me.documenti.Location = New System.Drawing.Point(28, 208)
        Me.documenti.MaxLength = 32767
        Me.documenti.MinimumSize = New System.Drawing.Size(100, 15)
        Me.documenti.Modified = False
        Me.documenti.Multiline = False
        Me.documenti.Name = "documenti"
        StateProperties17.BorderColor = System.Drawing.Color.Silver
        StateProperties17.FillColor = System.Drawing.Color.Empty
        StateProperties17.ForeColor = System.Drawing.Color.Empty
        StateProperties17.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.documenti.OnActiveState = StateProperties17
        StateProperties18.BorderColor = System.Drawing.Color.Empty
        StateProperties18.FillColor = System.Drawing.Color.White
        StateProperties18.ForeColor = System.Drawing.Color.Empty
        StateProperties18.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.documenti.OnDisabledState = StateProperties18
        StateProperties19.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties19.FillColor = System.Drawing.Color.Empty
        StateProperties19.ForeColor = System.Drawing.Color.Empty
        StateProperties19.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.documenti.OnHoverState = StateProperties19
        StateProperties20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties20.FillColor = System.Drawing.Color.White
        StateProperties20.ForeColor = System.Drawing.Color.Empty
        StateProperties20.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.documenti.OnIdleState = StateProperties20
        Me.documenti.Padding = New System.Windows.Forms.Padding(3)
        Me.documenti.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.documenti.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.documenti.PlaceholderText = "Percorso Documenti"
        Me.documenti.ReadOnly = False
        Me.documenti.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.documenti.SelectedText = ""
        Me.documenti.SelectionLength = 0
        Me.documenti.SelectionStart = 0
        Me.documenti.ShortcutsEnabled = True
        Me.documenti.Size = New System.Drawing.Size(417, 35)
        Me.documenti.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.documenti.TabIndex = 2295
        Me.documenti.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.documenti.TextMarginBottom = 0
        Me.documenti.TextMarginLeft = 6
        Me.documenti.TextMarginTop = 0
        Me.documenti.TextPlaceholder = "Percorso Documenti"
        Me.documenti.UseSystemPasswordChar = False
        Me.documenti.WordWrap = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(387, 338)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(5, 35)
        Me.Panel3.TabIndex = 2298
        '
        'KryptonButton3
        '
        Me.KryptonButton3.BackColor = System.Drawing.Color.White
        Me.KryptonButton3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonButton3.FlatAppearance.BorderSize = 0
        Me.KryptonButton3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.KryptonButton3.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.KryptonButton3.ForeColor = System.Drawing.Color.Black
        Me.KryptonButton3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.KryptonButton3.Location = New System.Drawing.Point(394, 338)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(51, 35)
        Me.KryptonButton3.TabIndex = 2297
        Me.KryptonButton3.Text = "&Sfoglia"
        Me.KryptonButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.KryptonButton3.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 7.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(28, 283)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 2300
        Me.Label4.Text = "Percorso Backup"
        '
        'backup
        '
        Me.backup.AcceptsReturn = False
        Me.backup.AcceptsTab = False
        Me.backup.AnimationSpeed = 200
        Me.backup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.backup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.backup.AutoSizeHeight = True
        Me.backup.BackColor = System.Drawing.Color.White
        Me.backup.BackgroundImage = CType(resources.GetObject("backup.BackgroundImage"), System.Drawing.Image)
        Me.backup.BorderColorActive = System.Drawing.Color.Silver
        Me.backup.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.backup.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.backup.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.backup.BorderRadius = 5
        Me.backup.BorderThickness = 1
        Me.backup.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.backup.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.backup.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.backup.DefaultText = ""
        Me.backup.FillColor = System.Drawing.Color.White
        Me.backup.HideSelection = True
        Me.backup.IconLeft = CType(resources.GetObject("backup.IconLeft"), System.Drawing.Image)
        Me.backup.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.backup.IconPadding = 6
        Me.backup.IconRight = Nothing
        Me.backup.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.backup.Lines = New String(-1) {}
        Me.backup.Location = New System.Drawing.Point(27, 300)
        Me.backup.MaxLength = 32767
        Me.backup.MinimumSize = New System.Drawing.Size(100, 15)
        Me.backup.Modified = False
        Me.backup.Multiline = False
        Me.backup.Name = "backup"
        StateProperties1.BorderColor = System.Drawing.Color.Silver
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.backup.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.Empty
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.backup.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.backup.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.backup.OnIdleState = StateProperties4
        Me.backup.Padding = New System.Windows.Forms.Padding(3)
        Me.backup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.backup.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.backup.PlaceholderText = "Percorso Backup"
        Me.backup.ReadOnly = False
        Me.backup.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.backup.SelectedText = ""
        Me.backup.SelectionLength = 0
        Me.backup.SelectionStart = 0
        Me.backup.ShortcutsEnabled = True
        Me.backup.Size = New System.Drawing.Size(418, 35)
        Me.backup.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.backup.TabIndex = 2299
        Me.backup.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.backup.TextMarginBottom = 0
        Me.backup.TextMarginLeft = 6
        Me.backup.TextMarginTop = 0
        Me.backup.TextPlaceholder = "Percorso Backup"
        Me.backup.UseSystemPasswordChar = False
        Me.backup.WordWrap = True
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(25, 57)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(406, 30)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KryptonLabel3.TabIndex = 2301
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Il database non deve mai essere spostato dentro la cartella documenti o in una" &
    Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "sottocartella di essa."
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(233, Byte), Integer))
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'percorsi_software
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(473, 487)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.backup)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.KryptonButton3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.documenti)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KryptonButton2)
        Me.Controls.Add(Me.SidePanel_button)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.stringadb)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.KryptonButton1)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "percorsi_software"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione dei Percorsi"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As Label
    Friend WithEvents dlgapri As OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label1 As Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents ButtonX1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel2 As Panel
    Friend WithEvents KryptonButton1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Private WithEvents Label6 As Label
    Friend WithEvents stringadb As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label4 As Label
    Friend WithEvents backup As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Panel3 As Panel
    Private WithEvents KryptonButton3 As Button
    Private WithEvents Label2 As Label
    Friend WithEvents documenti As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Panel1 As Panel
    Private WithEvents KryptonButton2 As Button
    Private WithEvents SidePanel_button As Panel
    Private WithEvents Button1 As Button
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
