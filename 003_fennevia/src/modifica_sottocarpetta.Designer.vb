<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class modifica_sottocarpetta
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim StateProperties7 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties8 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties5 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties6 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(modifica_sottocarpetta))
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.Salva = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.list_icone = New System.Windows.Forms.ListView()
        Me.icon_timer = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.nomecarpetta = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.combo_gruppo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_opzioni_scanner = New System.Windows.Forms.Button()
        Me.sopra1.SuspendLayout()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(73, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(216, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "MODIFICA SOTTOCARPETTA"
        '
        'Salva
        '
        Me.Salva.Active = False
        Me.Salva.Activecolor = System.Drawing.Color.White
        Me.Salva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Salva.BackColor = System.Drawing.Color.White
        Me.Salva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Salva.BorderRadius = 0
        Me.Salva.ButtonText = "&Conferma"
        Me.Salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Salva.DisabledColor = System.Drawing.Color.Gray
        Me.Salva.Iconcolor = System.Drawing.Color.Transparent
        Me.Salva.Iconimage = Nothing
        Me.Salva.Iconimage_right = Nothing
        Me.Salva.Iconimage_right_Selected = Nothing
        Me.Salva.Iconimage_Selected = Nothing
        Me.Salva.IconMarginLeft = 0
        Me.Salva.IconMarginRight = 0
        Me.Salva.IconRightVisible = True
        Me.Salva.IconRightZoom = 0R
        Me.Salva.IconVisible = True
        Me.Salva.IconZoom = 90.0R
        Me.Salva.IsTab = False
        Me.Salva.Location = New System.Drawing.Point(28, 442)
        Me.Salva.Name = "Salva"
        Me.Salva.Normalcolor = System.Drawing.Color.White
        Me.Salva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Salva.OnHoverTextColor = System.Drawing.Color.White
        Me.Salva.selected = False
        Me.Salva.Size = New System.Drawing.Size(761, 35)
        Me.Salva.TabIndex = 2288
        Me.Salva.Text = "&Conferma"
        Me.Salva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Salva.Textcolor = System.Drawing.Color.Black
        Me.Salva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(28, 433)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(760, 5)
        Me.Panel7.TabIndex = 2289
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(20, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 17)
        Me.Label3.TabIndex = 2285
        Me.Label3.Text = "Titolo del Sottocarpetta"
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
        Me.sopra1.TabIndex = 2282
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'list_icone
        '
        Me.list_icone.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list_icone.FullRowSelect = True
        Me.list_icone.HideSelection = False
        Me.list_icone.Location = New System.Drawing.Point(291, 67)
        Me.list_icone.MultiSelect = False
        Me.list_icone.Name = "list_icone"
        Me.list_icone.Size = New System.Drawing.Size(498, 329)
        Me.list_icone.TabIndex = 2290
        Me.list_icone.UseCompatibleStateImageBehavior = False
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
        'nomecarpetta
        '
        Me.nomecarpetta.AcceptsReturn = False
        Me.nomecarpetta.AcceptsTab = False
        Me.nomecarpetta.AnimationSpeed = 220
        Me.nomecarpetta.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nomecarpetta.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nomecarpetta.AutoSizeHeight = True
        Me.nomecarpetta.BackColor = System.Drawing.Color.White
        Me.nomecarpetta.BackgroundImage = CType(resources.GetObject("nomecarpetta.BackgroundImage"), System.Drawing.Image)
        Me.nomecarpetta.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.nomecarpetta.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nomecarpetta.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nomecarpetta.BorderColorIdle = System.Drawing.Color.Silver
        Me.nomecarpetta.BorderRadius = 1
        Me.nomecarpetta.BorderThickness = 1
        Me.nomecarpetta.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nomecarpetta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomecarpetta.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.nomecarpetta.DefaultText = ""
        Me.nomecarpetta.FillColor = System.Drawing.Color.White
        Me.nomecarpetta.HideSelection = True
        Me.nomecarpetta.IconLeft = Nothing
        Me.nomecarpetta.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomecarpetta.IconPadding = 10
        Me.nomecarpetta.IconRight = Nothing
        Me.nomecarpetta.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomecarpetta.Lines = New String(-1) {}
        Me.nomecarpetta.Location = New System.Drawing.Point(23, 92)
        Me.nomecarpetta.MaxLength = 3000
        Me.nomecarpetta.MinimumSize = New System.Drawing.Size(100, 35)
        Me.nomecarpetta.Modified = False
        Me.nomecarpetta.Multiline = False
        Me.nomecarpetta.Name = "nomecarpetta"
        StateProperties7.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties7.FillColor = System.Drawing.Color.Empty
        StateProperties7.ForeColor = System.Drawing.Color.Empty
        StateProperties7.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomecarpetta.OnActiveState = StateProperties7
        StateProperties8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties8.FillColor = System.Drawing.Color.White
        StateProperties8.ForeColor = System.Drawing.Color.Empty
        StateProperties8.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomecarpetta.OnDisabledState = StateProperties8
        StateProperties5.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties5.FillColor = System.Drawing.Color.Empty
        StateProperties5.ForeColor = System.Drawing.Color.Empty
        StateProperties5.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomecarpetta.OnHoverState = StateProperties5
        StateProperties6.BorderColor = System.Drawing.Color.Silver
        StateProperties6.FillColor = System.Drawing.Color.White
        StateProperties6.ForeColor = System.Drawing.Color.Empty
        StateProperties6.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomecarpetta.OnIdleState = StateProperties6
        Me.nomecarpetta.Padding = New System.Windows.Forms.Padding(3)
        Me.nomecarpetta.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nomecarpetta.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomecarpetta.PlaceholderText = "Inserisci il titolo del Sottocarpetta"
        Me.nomecarpetta.ReadOnly = False
        Me.nomecarpetta.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nomecarpetta.SelectedText = ""
        Me.nomecarpetta.SelectionLength = 0
        Me.nomecarpetta.SelectionStart = 0
        Me.nomecarpetta.ShortcutsEnabled = True
        Me.nomecarpetta.Size = New System.Drawing.Size(254, 35)
        Me.nomecarpetta.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nomecarpetta.TabIndex = 50
        Me.nomecarpetta.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nomecarpetta.TextMarginBottom = 0
        Me.nomecarpetta.TextMarginLeft = 5
        Me.nomecarpetta.TextMarginTop = 0
        Me.nomecarpetta.TextPlaceholder = "Inserisci il titolo del Sottocarpetta"
        Me.nomecarpetta.UseSystemPasswordChar = False
        Me.nomecarpetta.WordWrap = True
        '
        'combo_gruppo
        '
        Me.combo_gruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_gruppo.DropDownWidth = 140
        Me.combo_gruppo.Location = New System.Drawing.Point(23, 179)
        Me.combo_gruppo.Name = "combo_gruppo"
        Me.combo_gruppo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_gruppo.Size = New System.Drawing.Size(254, 28)
        Me.combo_gruppo.Sorted = True
        Me.combo_gruppo.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.combo_gruppo.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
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
        Me.combo_gruppo.TabIndex = 2293
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(20, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 17)
        Me.Label1.TabIndex = 2292
        Me.Label1.Text = "Associa ad un gruppo"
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
        Me.bt_opzioni_scanner.Location = New System.Drawing.Point(23, 213)
        Me.bt_opzioni_scanner.Name = "bt_opzioni_scanner"
        Me.bt_opzioni_scanner.Size = New System.Drawing.Size(127, 27)
        Me.bt_opzioni_scanner.TabIndex = 2294
        Me.bt_opzioni_scanner.Text = "  Gestisci &Gruppi"
        Me.bt_opzioni_scanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_opzioni_scanner.UseVisualStyleBackColor = False
        '
        'modifica_sottocarpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(814, 492)
        Me.Controls.Add(Me.bt_opzioni_scanner)
        Me.Controls.Add(Me.combo_gruppo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.list_icone)
        Me.Controls.Add(Me.Salva)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.nomecarpetta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "modifica_sottocarpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modifica Sottocarpetta"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents Salva As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Public WithEvents nomecarpetta As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents list_icone As System.Windows.Forms.ListView
    Friend WithEvents icon_timer As System.Windows.Forms.Timer
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents combo_gruppo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Label1 As Label
    Private WithEvents bt_opzioni_scanner As Button
End Class
