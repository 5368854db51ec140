<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class crea_sottofascicolo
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
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(crea_sottofascicolo))
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combo_fascicoli = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.combo_sottocarpetta = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.combo_carpetta = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_crea = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.list_icone = New System.Windows.Forms.ListView()
        Me.carico_icone = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.nomesottofascicolo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.bt_opzioni_scanner = New System.Windows.Forms.Button()
        Me.combo_gruppo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.combo_fascicoli, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_carpetta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(28, 189)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(151, 17)
        Me.Label4.TabIndex = 2202
        Me.Label4.Text = "Seleziona Sottocarpetta"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(28, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 17)
        Me.Label3.TabIndex = 2199
        Me.Label3.Text = "Titolo del Sottofascicolo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(28, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 17)
        Me.Label1.TabIndex = 2194
        Me.Label1.Text = "Seleziona carpetta"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(28, 258)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(122, 17)
        Me.Label5.TabIndex = 2204
        Me.Label5.Text = "Seleziona Fascicolo"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_fascicoli.DropDownWidth = 140
        Me.combo_fascicoli.Location = New System.Drawing.Point(31, 283)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_fascicoli.Size = New System.Drawing.Size(242, 28)
        Me.combo_fascicoli.Sorted = True
        Me.combo_fascicoli.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_fascicoli.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.combo_fascicoli.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_fascicoli.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.combo_fascicoli.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_fascicoli.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.combo_fascicoli.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_fascicoli.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_fascicoli.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_fascicoli.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_fascicoli.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_fascicoli.TabIndex = 3
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.DropDownWidth = 140
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(31, 214)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(242, 28)
        Me.combo_sottocarpetta.Sorted = True
        Me.combo_sottocarpetta.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottocarpetta.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.combo_sottocarpetta.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottocarpetta.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottocarpetta.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottocarpetta.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottocarpetta.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottocarpetta.TabIndex = 2
        '
        'combo_carpetta
        '
        Me.combo_carpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carpetta.DropDownWidth = 140
        Me.combo_carpetta.Location = New System.Drawing.Point(31, 153)
        Me.combo_carpetta.Name = "combo_carpetta"
        Me.combo_carpetta.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_carpetta.Size = New System.Drawing.Size(242, 28)
        Me.combo_carpetta.Sorted = True
        Me.combo_carpetta.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_carpetta.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.combo_carpetta.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_carpetta.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.combo_carpetta.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_carpetta.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.combo_carpetta.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpetta.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_carpetta.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.combo_carpetta.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpetta.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpetta.TabIndex = 1
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(152, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(183, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Crea una Sottofascicolo"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(814, 49)
        Me.sopra1.TabIndex = 2210
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_crea
        '
        Me.bt_crea.Active = False
        Me.bt_crea.Activecolor = System.Drawing.Color.White
        Me.bt_crea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_crea.BackColor = System.Drawing.Color.White
        Me.bt_crea.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_crea.BorderRadius = 0
        Me.bt_crea.ButtonText = "&Conferma"
        Me.bt_crea.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_crea.DisabledColor = System.Drawing.Color.Gray
        Me.bt_crea.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_crea.Iconimage = Nothing
        Me.bt_crea.Iconimage_right = Nothing
        Me.bt_crea.Iconimage_right_Selected = Nothing
        Me.bt_crea.Iconimage_Selected = Nothing
        Me.bt_crea.IconMarginLeft = 0
        Me.bt_crea.IconMarginRight = 0
        Me.bt_crea.IconRightVisible = True
        Me.bt_crea.IconRightZoom = 0R
        Me.bt_crea.IconVisible = True
        Me.bt_crea.IconZoom = 90.0R
        Me.bt_crea.IsTab = False
        Me.bt_crea.Location = New System.Drawing.Point(14, 451)
        Me.bt_crea.Name = "bt_crea"
        Me.bt_crea.Normalcolor = System.Drawing.Color.White
        Me.bt_crea.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_crea.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_crea.selected = False
        Me.bt_crea.Size = New System.Drawing.Size(787, 35)
        Me.bt_crea.TabIndex = 5
        Me.bt_crea.Text = "&Conferma"
        Me.bt_crea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_crea.Textcolor = System.Drawing.Color.Black
        Me.bt_crea.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(14, 442)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(786, 5)
        Me.Panel7.TabIndex = 2266
        '
        'list_icone
        '
        Me.list_icone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list_icone.FullRowSelect = True
        Me.list_icone.HideSelection = False
        Me.list_icone.Location = New System.Drawing.Point(303, 90)
        Me.list_icone.MultiSelect = False
        Me.list_icone.Name = "list_icone"
        Me.list_icone.Size = New System.Drawing.Size(493, 292)
        Me.list_icone.TabIndex = 4
        Me.list_icone.UseCompatibleStateImageBehavior = False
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
        'nomesottofascicolo
        '
        Me.nomesottofascicolo.AcceptsReturn = False
        Me.nomesottofascicolo.AcceptsTab = False
        Me.nomesottofascicolo.AnimationSpeed = 220
        Me.nomesottofascicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nomesottofascicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nomesottofascicolo.AutoSizeHeight = True
        Me.nomesottofascicolo.BackColor = System.Drawing.Color.Transparent
        Me.nomesottofascicolo.BackgroundImage = CType(resources.GetObject("nomesottofascicolo.BackgroundImage"), System.Drawing.Image)
        Me.nomesottofascicolo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.nomesottofascicolo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nomesottofascicolo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nomesottofascicolo.BorderColorIdle = System.Drawing.Color.Silver
        Me.nomesottofascicolo.BorderRadius = 1
        Me.nomesottofascicolo.BorderThickness = 1
        Me.nomesottofascicolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nomesottofascicolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomesottofascicolo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.nomesottofascicolo.DefaultText = ""
        Me.nomesottofascicolo.FillColor = System.Drawing.Color.White
        Me.nomesottofascicolo.HideSelection = True
        Me.nomesottofascicolo.IconLeft = Nothing
        Me.nomesottofascicolo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomesottofascicolo.IconPadding = 10
        Me.nomesottofascicolo.IconRight = Nothing
        Me.nomesottofascicolo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomesottofascicolo.Lines = New String(-1) {}
        Me.nomesottofascicolo.Location = New System.Drawing.Point(31, 90)
        Me.nomesottofascicolo.MaxLength = 3000
        Me.nomesottofascicolo.MinimumSize = New System.Drawing.Size(100, 35)
        Me.nomesottofascicolo.Modified = False
        Me.nomesottofascicolo.Multiline = False
        Me.nomesottofascicolo.Name = "nomesottofascicolo"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomesottofascicolo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomesottofascicolo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomesottofascicolo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomesottofascicolo.OnIdleState = StateProperties4
        Me.nomesottofascicolo.Padding = New System.Windows.Forms.Padding(3)
        Me.nomesottofascicolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nomesottofascicolo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomesottofascicolo.PlaceholderText = "Inserisci il titolo del sottofascicolo"
        Me.nomesottofascicolo.ReadOnly = False
        Me.nomesottofascicolo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nomesottofascicolo.SelectedText = ""
        Me.nomesottofascicolo.SelectionLength = 0
        Me.nomesottofascicolo.SelectionStart = 0
        Me.nomesottofascicolo.ShortcutsEnabled = True
        Me.nomesottofascicolo.Size = New System.Drawing.Size(242, 35)
        Me.nomesottofascicolo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nomesottofascicolo.TabIndex = 0
        Me.nomesottofascicolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nomesottofascicolo.TextMarginBottom = 0
        Me.nomesottofascicolo.TextMarginLeft = 5
        Me.nomesottofascicolo.TextMarginTop = 0
        Me.nomesottofascicolo.TextPlaceholder = "Inserisci il titolo del sottofascicolo"
        Me.nomesottofascicolo.UseSystemPasswordChar = False
        Me.nomesottofascicolo.WordWrap = True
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
        Me.bt_opzioni_scanner.Location = New System.Drawing.Point(31, 377)
        Me.bt_opzioni_scanner.Name = "bt_opzioni_scanner"
        Me.bt_opzioni_scanner.Size = New System.Drawing.Size(127, 27)
        Me.bt_opzioni_scanner.TabIndex = 2285
        Me.bt_opzioni_scanner.Text = "  Gestisci &Gruppi"
        Me.bt_opzioni_scanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_opzioni_scanner.UseVisualStyleBackColor = False
        '
        'combo_gruppo
        '
        Me.combo_gruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_gruppo.DropDownWidth = 140
        Me.combo_gruppo.Location = New System.Drawing.Point(31, 342)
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
        Me.combo_gruppo.TabIndex = 2283
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(28, 319)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(141, 17)
        Me.Label2.TabIndex = 2284
        Me.Label2.Text = "Associa ad un gruppo"
        '
        'crea_sottofascicolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(814, 492)
        Me.Controls.Add(Me.bt_opzioni_scanner)
        Me.Controls.Add(Me.combo_gruppo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.list_icone)
        Me.Controls.Add(Me.bt_crea)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.combo_fascicoli)
        Me.Controls.Add(Me.combo_sottocarpetta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nomesottofascicolo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.combo_carpetta)
        Me.Controls.Add(Me.Label3)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "crea_sottofascicolo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crea Sottofascicolo"
        CType(Me.combo_fascicoli, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_carpetta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label4 As Label
    Private WithEvents Label3 As Label
    Public WithEvents nomesottofascicolo As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label1 As Label
    Private WithEvents Label5 As Label
    Friend WithEvents combo_fascicoli As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents combo_sottocarpetta As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents combo_carpetta As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents titolo_form As Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_crea As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents list_icone As ListView
    Friend WithEvents carico_icone As Timer
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Private WithEvents bt_opzioni_scanner As Button
    Friend WithEvents combo_gruppo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Label2 As Label
End Class
