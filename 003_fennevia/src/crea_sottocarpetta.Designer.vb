<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class crea_sottocarpetta
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(crea_sottocarpetta))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.list_icone = New System.Windows.Forms.ListView()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.ComboBox1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.salva = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.titolo_sottocarpetta = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.carico_icone = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.combo_gruppo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.bt_opzioni_scanner = New System.Windows.Forms.Button()
        Me.sopra1.SuspendLayout()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'list_icone
        '
        Me.list_icone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list_icone.FullRowSelect = True
        Me.list_icone.HideSelection = False
        Me.list_icone.Location = New System.Drawing.Point(314, 113)
        Me.list_icone.MultiSelect = False
        Me.list_icone.Name = "list_icone"
        Me.list_icone.Size = New System.Drawing.Size(480, 298)
        Me.list_icone.TabIndex = 3
        Me.list_icone.UseCompatibleStateImageBehavior = False
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(814, 49)
        Me.sopra1.TabIndex = 2273
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(160, 15)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(179, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Crea una Sottocarpetta"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.DropDownWidth = 140
        Me.ComboBox1.Location = New System.Drawing.Point(34, 185)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.ComboBox1.Size = New System.Drawing.Size(242, 28)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.ComboBox1.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.ComboBox1.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox1.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.ComboBox1.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.ComboBox1.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.ComboBox1.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.ComboBox1.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ComboBox1.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(31, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(129, 17)
        Me.Label3.TabIndex = 2268
        Me.Label3.Text = "Titolo Sottocarpetta"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(31, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 17)
        Me.Label1.TabIndex = 2267
        Me.Label1.Text = "Seleziona carpetta"
        '
        'salva
        '
        Me.salva.Active = False
        Me.salva.Activecolor = System.Drawing.Color.White
        Me.salva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.salva.BackColor = System.Drawing.Color.White
        Me.salva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.salva.BorderRadius = 0
        Me.salva.ButtonText = "&Conferma"
        Me.salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.salva.DisabledColor = System.Drawing.Color.Gray
        Me.salva.Iconcolor = System.Drawing.Color.Transparent
        Me.salva.Iconimage = Nothing
        Me.salva.Iconimage_right = Nothing
        Me.salva.Iconimage_right_Selected = Nothing
        Me.salva.Iconimage_Selected = Nothing
        Me.salva.IconMarginLeft = 0
        Me.salva.IconMarginRight = 0
        Me.salva.IconRightVisible = True
        Me.salva.IconRightZoom = 0.0R
        Me.salva.IconVisible = True
        Me.salva.IconZoom = 90.0R
        Me.salva.IsTab = False
        Me.salva.Location = New System.Drawing.Point(18, 445)
        Me.salva.Name = "salva"
        Me.salva.Normalcolor = System.Drawing.Color.White
        Me.salva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.salva.OnHoverTextColor = System.Drawing.Color.White
        Me.salva.selected = False
        Me.salva.Size = New System.Drawing.Size(777, 35)
        Me.salva.TabIndex = 4
        Me.salva.Text = "&Conferma"
        Me.salva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.salva.Textcolor = System.Drawing.Color.Black
        Me.salva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(18, 436)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(776, 5)
        Me.Panel7.TabIndex = 2276
        '
        'titolo_sottocarpetta
        '
        Me.titolo_sottocarpetta.AcceptsReturn = False
        Me.titolo_sottocarpetta.AcceptsTab = False
        Me.titolo_sottocarpetta.AnimationSpeed = 220
        Me.titolo_sottocarpetta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.titolo_sottocarpetta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.titolo_sottocarpetta.AutoSizeHeight = True
        Me.titolo_sottocarpetta.BackColor = System.Drawing.Color.Transparent
        Me.titolo_sottocarpetta.BackgroundImage = CType(resources.GetObject("titolo_sottocarpetta.BackgroundImage"), System.Drawing.Image)
        Me.titolo_sottocarpetta.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.titolo_sottocarpetta.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.titolo_sottocarpetta.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.titolo_sottocarpetta.BorderColorIdle = System.Drawing.Color.Silver
        Me.titolo_sottocarpetta.BorderRadius = 1
        Me.titolo_sottocarpetta.BorderThickness = 1
        Me.titolo_sottocarpetta.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.titolo_sottocarpetta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo_sottocarpetta.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.titolo_sottocarpetta.DefaultText = ""
        Me.titolo_sottocarpetta.FillColor = System.Drawing.Color.White
        Me.titolo_sottocarpetta.HideSelection = True
        Me.titolo_sottocarpetta.IconLeft = Nothing
        Me.titolo_sottocarpetta.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo_sottocarpetta.IconPadding = 10
        Me.titolo_sottocarpetta.IconRight = Nothing
        Me.titolo_sottocarpetta.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo_sottocarpetta.Lines = New String(-1) {}
        Me.titolo_sottocarpetta.Location = New System.Drawing.Point(34, 113)
        Me.titolo_sottocarpetta.MaxLength = 3000
        Me.titolo_sottocarpetta.MinimumSize = New System.Drawing.Size(100, 35)
        Me.titolo_sottocarpetta.Modified = False
        Me.titolo_sottocarpetta.Multiline = False
        Me.titolo_sottocarpetta.Name = "titolo_sottocarpetta"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.titolo_sottocarpetta.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.titolo_sottocarpetta.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.titolo_sottocarpetta.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.titolo_sottocarpetta.OnIdleState = StateProperties4
        Me.titolo_sottocarpetta.Padding = New System.Windows.Forms.Padding(3)
        Me.titolo_sottocarpetta.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.titolo_sottocarpetta.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.titolo_sottocarpetta.PlaceholderText = "Inserisci il titolo del fascicolo"
        Me.titolo_sottocarpetta.ReadOnly = False
        Me.titolo_sottocarpetta.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.titolo_sottocarpetta.SelectedText = ""
        Me.titolo_sottocarpetta.SelectionLength = 0
        Me.titolo_sottocarpetta.SelectionStart = 0
        Me.titolo_sottocarpetta.ShortcutsEnabled = True
        Me.titolo_sottocarpetta.Size = New System.Drawing.Size(242, 35)
        Me.titolo_sottocarpetta.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.titolo_sottocarpetta.TabIndex = 0
        Me.titolo_sottocarpetta.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.titolo_sottocarpetta.TextMarginBottom = 0
        Me.titolo_sottocarpetta.TextMarginLeft = 5
        Me.titolo_sottocarpetta.TextMarginTop = 0
        Me.titolo_sottocarpetta.TextPlaceholder = "Inserisci il titolo del fascicolo"
        Me.titolo_sottocarpetta.UseSystemPasswordChar = False
        Me.titolo_sottocarpetta.WordWrap = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'carico_icone
        '
        Me.carico_icone.Interval = 90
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
        'combo_gruppo
        '
        Me.combo_gruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_gruppo.DropDownWidth = 140
        Me.combo_gruppo.Location = New System.Drawing.Point(34, 259)
        Me.combo_gruppo.Name = "combo_gruppo"
        Me.combo_gruppo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_gruppo.Size = New System.Drawing.Size(242, 28)
        Me.combo_gruppo.Sorted = True
        Me.combo_gruppo.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_gruppo.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.combo_gruppo.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_gruppo.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.combo_gruppo.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_gruppo.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.combo_gruppo.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_gruppo.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_gruppo.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_gruppo.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_gruppo.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_gruppo.TabIndex = 2277
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(31, 236)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 17)
        Me.Label2.TabIndex = 2278
        Me.Label2.Text = "Associa ad un gruppo"
        '
        'bt_opzioni_scanner
        '
        Me.bt_opzioni_scanner.BackColor = System.Drawing.Color.Transparent
        Me.bt_opzioni_scanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_opzioni_scanner.FlatAppearance.BorderSize = 0
        Me.bt_opzioni_scanner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_opzioni_scanner.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.bt_opzioni_scanner.ForeColor = System.Drawing.Color.Black
        Me.bt_opzioni_scanner.Image = CType(resources.GetObject("bt_opzioni_scanner.Image"), System.Drawing.Image)
        Me.bt_opzioni_scanner.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_opzioni_scanner.Location = New System.Drawing.Point(34, 294)
        Me.bt_opzioni_scanner.Name = "bt_opzioni_scanner"
        Me.bt_opzioni_scanner.Size = New System.Drawing.Size(127, 27)
        Me.bt_opzioni_scanner.TabIndex = 2282
        Me.bt_opzioni_scanner.Text = "  Gestisci &Gruppi"
        Me.bt_opzioni_scanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_opzioni_scanner.UseVisualStyleBackColor = False
        '
        'crea_sottocarpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(814, 492)
        Me.Controls.Add(Me.bt_opzioni_scanner)
        Me.Controls.Add(Me.combo_gruppo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.salva)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.list_icone)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.titolo_sottocarpetta)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "crea_sottocarpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crea Sottocarpetta"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.ComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents list_icone As System.Windows.Forms.ListView
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Label3 As Label
    Private WithEvents Label1 As Label
    Public WithEvents titolo_sottocarpetta As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents salva As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents Timer1 As Timer
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents carico_icone As Timer
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents combo_gruppo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Label2 As Label
    Private WithEvents bt_opzioni_scanner As Button
End Class
