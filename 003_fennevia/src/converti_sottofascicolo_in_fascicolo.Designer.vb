<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class converti_sottofascicolo_in_fascicolo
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(converti_sottofascicolo_in_fascicolo))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.testo = New DevComponents.DotNetBar.LabelX()
        Me.titolo = New System.Windows.Forms.Label()
        Me.ico = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.combo_carpette = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.combo_sottocarpetta = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.nome_sottofascicolo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.combo_carpette, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'testo
        '
        Me.testo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.testo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.testo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.testo.ForeColor = System.Drawing.Color.Black
        Me.testo.Location = New System.Drawing.Point(99, 86)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(296, 47)
        Me.testo.TabIndex = 458
        Me.testo.Text = "Con questa funzione puoi convertire un sottofascicolo in fascicolo.Dal campo sott" & _
    "ostante selezionare la sottocarpetta di destinazione."
        Me.testo.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.testo.WordWrap = True
        '
        'titolo
        '
        Me.titolo.AutoSize = True
        Me.titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo.Location = New System.Drawing.Point(96, 68)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(262, 16)
        Me.titolo.TabIndex = 457
        Me.titolo.Text = "Converti il Sottofascicolo in fascicolo"
        '
        'ico
        '
        '
        '
        '
        Me.ico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ico.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ico.Image = CType(resources.GetObject("ico.Image"), System.Drawing.Image)
        Me.ico.Location = New System.Drawing.Point(5, 64)
        Me.ico.Name = "ico"
        Me.ico.Size = New System.Drawing.Size(86, 137)
        Me.ico.TabIndex = 456
        '
        'combo_carpette
        '
        Me.combo_carpette.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carpette.DropDownWidth = 140
        Me.combo_carpette.Location = New System.Drawing.Point(99, 253)
        Me.combo_carpette.Name = "combo_carpette"
        Me.combo_carpette.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_carpette.Size = New System.Drawing.Size(278, 28)
        Me.combo_carpette.Sorted = True
        Me.combo_carpette.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.combo_carpette.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_carpette.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_carpette.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_carpette.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.combo_carpette.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpette.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_carpette.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.combo_carpette.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpette.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_carpette.TabIndex = 1134
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.Transparent
        Me.titolo_form.Location = New System.Drawing.Point(168, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(118, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "CONVERSIONE"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.DropDownWidth = 140
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(99, 324)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(278, 28)
        Me.combo_sottocarpetta.Sorted = True
        Me.combo_sottocarpetta.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.combo_sottocarpetta.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.combo_sottocarpetta.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.combo_sottocarpetta.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_sottocarpetta.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.combo_sottocarpetta.StateCommon.DropBack.Color1 = System.Drawing.Color.White
        Me.combo_sottocarpetta.StateCommon.DropBack.Color2 = System.Drawing.Color.White
        Me.combo_sottocarpetta.TabIndex = 1138
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(453, 49)
        Me.sopra1.TabIndex = 2186
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_ok
        '
        Me.bt_ok.Active = False
        Me.bt_ok.Activecolor = System.Drawing.Color.White
        Me.bt_ok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_ok.BackColor = System.Drawing.Color.White
        Me.bt_ok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ok.BorderRadius = 0
        Me.bt_ok.ButtonText = "&Effettua la conversione"
        Me.bt_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ok.DisabledColor = System.Drawing.Color.Gray
        Me.bt_ok.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_ok.Iconimage = Nothing
        Me.bt_ok.Iconimage_right = Nothing
        Me.bt_ok.Iconimage_right_Selected = Nothing
        Me.bt_ok.Iconimage_Selected = Nothing
        Me.bt_ok.IconMarginLeft = 0
        Me.bt_ok.IconMarginRight = 0
        Me.bt_ok.IconRightVisible = True
        Me.bt_ok.IconRightZoom = 0R
        Me.bt_ok.IconVisible = True
        Me.bt_ok.IconZoom = 90.0R
        Me.bt_ok.IsTab = False
        Me.bt_ok.Location = New System.Drawing.Point(22, 407)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = False
        Me.bt_ok.Size = New System.Drawing.Size(401, 35)
        Me.bt_ok.TabIndex = 2259
        Me.bt_ok.Text = "&Effettua la conversione"
        Me.bt_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ok.Textcolor = System.Drawing.Color.Black
        Me.bt_ok.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(22, 398)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(400, 5)
        Me.Panel7.TabIndex = 2260
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(98, 154)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(92, 17)
        Me.label2.TabIndex = 2262
        Me.label2.Text = "Sottofascicolo"
        '
        'nome_sottofascicolo
        '
        Me.nome_sottofascicolo.AcceptsReturn = False
        Me.nome_sottofascicolo.AcceptsTab = False
        Me.nome_sottofascicolo.AnimationSpeed = 220
        Me.nome_sottofascicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nome_sottofascicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nome_sottofascicolo.AutoSizeHeight = True
        Me.nome_sottofascicolo.BackColor = System.Drawing.Color.Transparent
        Me.nome_sottofascicolo.BackgroundImage = CType(resources.GetObject("nome_sottofascicolo.BackgroundImage"), System.Drawing.Image)
        Me.nome_sottofascicolo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.nome_sottofascicolo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nome_sottofascicolo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nome_sottofascicolo.BorderColorIdle = System.Drawing.Color.Silver
        Me.nome_sottofascicolo.BorderRadius = 1
        Me.nome_sottofascicolo.BorderThickness = 1
        Me.nome_sottofascicolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nome_sottofascicolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_sottofascicolo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.nome_sottofascicolo.DefaultText = ""
        Me.nome_sottofascicolo.FillColor = System.Drawing.Color.White
        Me.nome_sottofascicolo.HideSelection = True
        Me.nome_sottofascicolo.IconLeft = Nothing
        Me.nome_sottofascicolo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_sottofascicolo.IconPadding = 10
        Me.nome_sottofascicolo.IconRight = Nothing
        Me.nome_sottofascicolo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_sottofascicolo.Lines = New String(-1) {}
        Me.nome_sottofascicolo.Location = New System.Drawing.Point(99, 183)
        Me.nome_sottofascicolo.MaxLength = 32767
        Me.nome_sottofascicolo.MinimumSize = New System.Drawing.Size(100, 35)
        Me.nome_sottofascicolo.Modified = False
        Me.nome_sottofascicolo.Multiline = False
        Me.nome_sottofascicolo.Name = "nome_sottofascicolo"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nome_sottofascicolo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nome_sottofascicolo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nome_sottofascicolo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nome_sottofascicolo.OnIdleState = StateProperties4
        Me.nome_sottofascicolo.Padding = New System.Windows.Forms.Padding(3)
        Me.nome_sottofascicolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nome_sottofascicolo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nome_sottofascicolo.PlaceholderText = "Sottofascicolo da convertire"
        Me.nome_sottofascicolo.ReadOnly = True
        Me.nome_sottofascicolo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nome_sottofascicolo.SelectedText = ""
        Me.nome_sottofascicolo.SelectionLength = 0
        Me.nome_sottofascicolo.SelectionStart = 0
        Me.nome_sottofascicolo.ShortcutsEnabled = True
        Me.nome_sottofascicolo.Size = New System.Drawing.Size(278, 35)
        Me.nome_sottofascicolo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nome_sottofascicolo.TabIndex = 2261
        Me.nome_sottofascicolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nome_sottofascicolo.TextMarginBottom = 0
        Me.nome_sottofascicolo.TextMarginLeft = 5
        Me.nome_sottofascicolo.TextMarginTop = 0
        Me.nome_sottofascicolo.TextPlaceholder = "Sottofascicolo da convertire"
        Me.nome_sottofascicolo.UseSystemPasswordChar = False
        Me.nome_sottofascicolo.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(98, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 17)
        Me.Label1.TabIndex = 2263
        Me.Label1.Text = "Carpetta"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(98, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 17)
        Me.Label3.TabIndex = 2264
        Me.Label3.Text = "Sottocarpetta"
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
        'converti_sottofascicolo_in_fascicolo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(453, 458)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.nome_sottofascicolo)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.combo_sottocarpetta)
        Me.Controls.Add(Me.combo_carpette)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.ico)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "converti_sottofascicolo_in_fascicolo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Converti il Sottofascicolo in fascicolo"
        CType(Me.combo_carpette, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo_sottocarpetta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents testo As DevComponents.DotNetBar.LabelX
    Friend WithEvents titolo As System.Windows.Forms.Label
    Friend WithEvents ico As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents combo_carpette As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents combo_sottocarpetta As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents label2 As System.Windows.Forms.Label
    Public WithEvents nome_sottofascicolo As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
