<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class converti_fascicolo_in_sottocarpetta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(converti_fascicolo_in_sottocarpetta))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.testo = New DevComponents.DotNetBar.LabelX()
        Me.titolo = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.lista_finale = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lista_iniziale = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.carpette = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.nome_fascicolo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.carpette, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.testo.Location = New System.Drawing.Point(90, 83)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(346, 47)
        Me.testo.TabIndex = 383
        Me.testo.Text = "Con questa funzione puoi convertire un fascicolo in sottocarpetta.  Dal campo sot" &
    "tostante selezionare la carpetta di destinazione."
        Me.testo.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.testo.WordWrap = True
        '
        'titolo
        '
        Me.titolo.AutoSize = True
        Me.titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo.Location = New System.Drawing.Point(87, 64)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(259, 16)
        Me.titolo.TabIndex = 382
        Me.titolo.Text = "Converti il Fascicolo in sottocarpetta"
        '
        'bt_chiudi
        '
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(900, 248)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(15, 13)
        Me.bt_chiudi.TabIndex = 452
        Me.bt_chiudi.Text = "X"
        '
        'lista_finale
        '
        Me.lista_finale.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lista_finale.HideSelection = False
        Me.lista_finale.Location = New System.Drawing.Point(761, 250)
        Me.lista_finale.Name = "lista_finale"
        Me.lista_finale.Size = New System.Drawing.Size(394, 168)
        Me.lista_finale.TabIndex = 468
        Me.lista_finale.UseCompatibleStateImageBehavior = False
        Me.lista_finale.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ID"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Nome"
        Me.ColumnHeader7.Width = 49
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Carpetta"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Sottocarpetta"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fascicolo"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Sottofascicolo"
        '
        'lista_iniziale
        '
        Me.lista_iniziale.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader14, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lista_iniziale.HideSelection = False
        Me.lista_iniziale.Location = New System.Drawing.Point(761, 76)
        Me.lista_iniziale.Name = "lista_iniziale"
        Me.lista_iniziale.Size = New System.Drawing.Size(763, 168)
        Me.lista_iniziale.TabIndex = 467
        Me.lista_iniziale.UseCompatibleStateImageBehavior = False
        Me.lista_iniziale.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nome"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Sottocarpetta"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fascicolo"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Sottofascicolo"
        Me.ColumnHeader5.Width = 108
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "icona_sottocarpetta"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Icona_fascicolo"
        Me.ColumnHeader12.Width = 129
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "icona_sottofascicolo"
        Me.ColumnHeader13.Width = 106
        '
        'carpette
        '
        Me.carpette.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.carpette.DropDownWidth = 140
        Me.carpette.Location = New System.Drawing.Point(82, 284)
        Me.carpette.Name = "carpette"
        Me.carpette.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.carpette.Size = New System.Drawing.Size(278, 28)
        Me.carpette.Sorted = True
        Me.carpette.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.carpette.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.carpette.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.carpette.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.carpette.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.carpette.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpette.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.carpette.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.carpette.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpette.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpette.TabIndex = 1123
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.Transparent
        Me.titolo_form.Location = New System.Drawing.Point(163, 16)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(118, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "CONVERSIONE"
        '
        'ReflectionImage1
        '
        '
        '
        '
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(4, 61)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(81, 137)
        Me.ReflectionImage1.TabIndex = 1114
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(432, 49)
        Me.sopra1.TabIndex = 2184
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
        Me.bt_ok.IconRightZoom = 0.0R
        Me.bt_ok.IconVisible = True
        Me.bt_ok.IconZoom = 90.0R
        Me.bt_ok.IsTab = False
        Me.bt_ok.Location = New System.Drawing.Point(15, 405)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = False
        Me.bt_ok.Size = New System.Drawing.Size(401, 35)
        Me.bt_ok.TabIndex = 2251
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
        Me.Panel7.Location = New System.Drawing.Point(15, 396)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(400, 5)
        Me.Panel7.TabIndex = 2252
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(81, 163)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(62, 17)
        Me.label2.TabIndex = 2254
        Me.label2.Text = "Fascicolo"
        '
        'nome_fascicolo
        '
        Me.nome_fascicolo.AcceptsReturn = False
        Me.nome_fascicolo.AcceptsTab = False
        Me.nome_fascicolo.AnimationSpeed = 220
        Me.nome_fascicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nome_fascicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nome_fascicolo.AutoSizeHeight = True
        Me.nome_fascicolo.BackColor = System.Drawing.Color.Transparent
        Me.nome_fascicolo.BackgroundImage = CType(resources.GetObject("nome_fascicolo.BackgroundImage"), System.Drawing.Image)
        Me.nome_fascicolo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.nome_fascicolo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nome_fascicolo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nome_fascicolo.BorderColorIdle = System.Drawing.Color.Silver
        Me.nome_fascicolo.BorderRadius = 1
        Me.nome_fascicolo.BorderThickness = 1
        Me.nome_fascicolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nome_fascicolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_fascicolo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.nome_fascicolo.DefaultText = ""
        Me.nome_fascicolo.FillColor = System.Drawing.Color.White
        Me.nome_fascicolo.HideSelection = True
        Me.nome_fascicolo.IconLeft = Nothing
        Me.nome_fascicolo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_fascicolo.IconPadding = 10
        Me.nome_fascicolo.IconRight = Nothing
        Me.nome_fascicolo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_fascicolo.Lines = New String(-1) {}
        Me.nome_fascicolo.Location = New System.Drawing.Point(82, 183)
        Me.nome_fascicolo.MaxLength = 32767
        Me.nome_fascicolo.MinimumSize = New System.Drawing.Size(100, 35)
        Me.nome_fascicolo.Modified = False
        Me.nome_fascicolo.Multiline = False
        Me.nome_fascicolo.Name = "nome_fascicolo"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nome_fascicolo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nome_fascicolo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nome_fascicolo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nome_fascicolo.OnIdleState = StateProperties4
        Me.nome_fascicolo.Padding = New System.Windows.Forms.Padding(3)
        Me.nome_fascicolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nome_fascicolo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nome_fascicolo.PlaceholderText = "Fascicolo da convertire"
        Me.nome_fascicolo.ReadOnly = True
        Me.nome_fascicolo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nome_fascicolo.SelectedText = ""
        Me.nome_fascicolo.SelectionLength = 0
        Me.nome_fascicolo.SelectionStart = 0
        Me.nome_fascicolo.ShortcutsEnabled = True
        Me.nome_fascicolo.Size = New System.Drawing.Size(278, 35)
        Me.nome_fascicolo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nome_fascicolo.TabIndex = 2253
        Me.nome_fascicolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nome_fascicolo.TextMarginBottom = 0
        Me.nome_fascicolo.TextMarginLeft = 5
        Me.nome_fascicolo.TextMarginTop = 0
        Me.nome_fascicolo.TextPlaceholder = "Fascicolo da convertire"
        Me.nome_fascicolo.UseSystemPasswordChar = False
        Me.nome_fascicolo.WordWrap = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(81, 264)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(155, 17)
        Me.Label3.TabIndex = 2255
        Me.Label3.Text = "Carpetta di destinazione"
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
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
        'converti_fascicolo_in_sottocarpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(432, 453)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.nome_fascicolo)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.carpette)
        Me.Controls.Add(Me.ReflectionImage1)
        Me.Controls.Add(Me.lista_finale)
        Me.Controls.Add(Me.lista_iniziale)
        Me.Controls.Add(Me.bt_chiudi)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "converti_fascicolo_in_sottocarpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Converti Fascicolo in Sottocarpetta"
        CType(Me.carpette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents testo As DevComponents.DotNetBar.LabelX
    Friend WithEvents titolo As System.Windows.Forms.Label
    Friend WithEvents bt_chiudi As System.Windows.Forms.Label
    Friend WithEvents lista_finale As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lista_iniziale As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents carpette As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Private WithEvents Label3 As Label
    Private WithEvents label2 As Label
    Public WithEvents nome_fascicolo As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
