<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class modifica_fasciloli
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(modifica_fasciloli))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.bt_crea = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.nomefascicolo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.list_icone = New System.Windows.Forms.ListView()
        Me.icon_timer = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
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
        Me.titolo_form.Location = New System.Drawing.Point(100, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(175, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "MODIFICA FASCICOLO"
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
        Me.bt_crea.IconRightZoom = 0.0R
        Me.bt_crea.IconVisible = True
        Me.bt_crea.IconZoom = 90.0R
        Me.bt_crea.IsTab = False
        Me.bt_crea.Location = New System.Drawing.Point(28, 452)
        Me.bt_crea.Name = "bt_crea"
        Me.bt_crea.Normalcolor = System.Drawing.Color.White
        Me.bt_crea.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_crea.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_crea.selected = False
        Me.bt_crea.Size = New System.Drawing.Size(761, 35)
        Me.bt_crea.TabIndex = 2280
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
        Me.Panel7.Location = New System.Drawing.Point(28, 443)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(760, 5)
        Me.Panel7.TabIndex = 2281
        '
        'nomefascicolo
        '
        Me.nomefascicolo.AcceptsReturn = False
        Me.nomefascicolo.AcceptsTab = False
        Me.nomefascicolo.AnimationSpeed = 220
        Me.nomefascicolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nomefascicolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nomefascicolo.AutoSizeHeight = True
        Me.nomefascicolo.BackColor = System.Drawing.Color.White
        Me.nomefascicolo.BackgroundImage = CType(resources.GetObject("nomefascicolo.BackgroundImage"), System.Drawing.Image)
        Me.nomefascicolo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.nomefascicolo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nomefascicolo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.nomefascicolo.BorderColorIdle = System.Drawing.Color.Silver
        Me.nomefascicolo.BorderRadius = 1
        Me.nomefascicolo.BorderThickness = 1
        Me.nomefascicolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nomefascicolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomefascicolo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.nomefascicolo.DefaultText = ""
        Me.nomefascicolo.FillColor = System.Drawing.Color.White
        Me.nomefascicolo.HideSelection = True
        Me.nomefascicolo.IconLeft = Nothing
        Me.nomefascicolo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomefascicolo.IconPadding = 10
        Me.nomefascicolo.IconRight = Nothing
        Me.nomefascicolo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomefascicolo.Lines = New String(-1) {}
        Me.nomefascicolo.Location = New System.Drawing.Point(26, 89)
        Me.nomefascicolo.MaxLength = 3000
        Me.nomefascicolo.MinimumSize = New System.Drawing.Size(100, 35)
        Me.nomefascicolo.Modified = False
        Me.nomefascicolo.Multiline = False
        Me.nomefascicolo.Name = "nomefascicolo"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomefascicolo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomefascicolo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomefascicolo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomefascicolo.OnIdleState = StateProperties4
        Me.nomefascicolo.Padding = New System.Windows.Forms.Padding(3)
        Me.nomefascicolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nomefascicolo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomefascicolo.PlaceholderText = "Inserisci il titolo del fascicolo"
        Me.nomefascicolo.ReadOnly = False
        Me.nomefascicolo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nomefascicolo.SelectedText = ""
        Me.nomefascicolo.SelectionLength = 0
        Me.nomefascicolo.SelectionStart = 0
        Me.nomefascicolo.ShortcutsEnabled = True
        Me.nomefascicolo.Size = New System.Drawing.Size(255, 35)
        Me.nomefascicolo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nomefascicolo.TabIndex = 50
        Me.nomefascicolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nomefascicolo.TextMarginBottom = 0
        Me.nomefascicolo.TextMarginLeft = 5
        Me.nomefascicolo.TextMarginTop = 0
        Me.nomefascicolo.TextPlaceholder = "Inserisci il titolo del fascicolo"
        Me.nomefascicolo.UseSystemPasswordChar = False
        Me.nomefascicolo.WordWrap = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(23, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 17)
        Me.Label3.TabIndex = 2276
        Me.Label3.Text = "Titolo del Fascicolo"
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
        Me.sopra1.TabIndex = 2272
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
        Me.list_icone.Location = New System.Drawing.Point(292, 65)
        Me.list_icone.MultiSelect = False
        Me.list_icone.Name = "list_icone"
        Me.list_icone.Size = New System.Drawing.Size(497, 347)
        Me.list_icone.TabIndex = 2282
        Me.list_icone.UseCompatibleStateImageBehavior = False
        '
        'icon_timer
        '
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
        Me.combo_gruppo.Location = New System.Drawing.Point(26, 177)
        Me.combo_gruppo.Name = "combo_gruppo"
        Me.combo_gruppo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.combo_gruppo.Size = New System.Drawing.Size(255, 28)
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
        Me.combo_gruppo.TabIndex = 2285
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(23, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 17)
        Me.Label1.TabIndex = 2284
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
        Me.bt_opzioni_scanner.Location = New System.Drawing.Point(26, 211)
        Me.bt_opzioni_scanner.Name = "bt_opzioni_scanner"
        Me.bt_opzioni_scanner.Size = New System.Drawing.Size(127, 27)
        Me.bt_opzioni_scanner.TabIndex = 2286
        Me.bt_opzioni_scanner.Text = "  Gestisci &Gruppi"
        Me.bt_opzioni_scanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_opzioni_scanner.UseVisualStyleBackColor = False
        '
        'modifica_fasciloli
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(814, 492)
        Me.Controls.Add(Me.bt_opzioni_scanner)
        Me.Controls.Add(Me.combo_gruppo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.list_icone)
        Me.Controls.Add(Me.bt_crea)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.nomefascicolo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "modifica_fasciloli"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Modifica Fascicolo"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents bt_crea As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Public WithEvents nomefascicolo As Bunifu.UI.WinForms.BunifuTextBox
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
