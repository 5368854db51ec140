<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class crea_carpette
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
        Dim StateProperties5 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties6 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties7 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties8 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(crea_carpette))
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.combo_gruppo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.txt_nome = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.listBoxItem4 = New DevComponents.DotNetBar.ListBoxItem()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.bt_crea = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.list_icone = New System.Windows.Forms.ListView()
        Me.carico_icone = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.bt_opzioni_scanner = New System.Windows.Forms.Button()
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me
        Me.Highlighter2.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Green
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(242, 15)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(140, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Crea una Carpetta"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(29, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 17)
        Me.Label3.TabIndex = 2199
        Me.Label3.Text = "Titolo della Carpetta"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(29, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(141, 17)
        Me.Label1.TabIndex = 2194
        Me.Label1.Text = "Associa ad un gruppo"
        '
        'combo_gruppo
        '
        Me.combo_gruppo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_gruppo.DropDownWidth = 140
        Me.combo_gruppo.Location = New System.Drawing.Point(32, 185)
        Me.combo_gruppo.Name = "combo_gruppo"
        Me.combo_gruppo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Global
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
        Me.combo_gruppo.TabIndex = 1
        '
        'txt_nome
        '
        Me.txt_nome.AcceptsReturn = False
        Me.txt_nome.AcceptsTab = False
        Me.txt_nome.AnimationSpeed = 220
        Me.txt_nome.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txt_nome.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txt_nome.AutoSizeHeight = True
        Me.txt_nome.BackColor = System.Drawing.Color.White
        Me.txt_nome.BackgroundImage = CType(resources.GetObject("txt_nome.BackgroundImage"), System.Drawing.Image)
        Me.txt_nome.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.txt_nome.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_nome.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_nome.BorderColorIdle = System.Drawing.Color.Silver
        Me.txt_nome.BorderRadius = 1
        Me.txt_nome.BorderThickness = 1
        Me.txt_nome.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txt_nome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_nome.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.txt_nome.DefaultText = ""
        Me.txt_nome.FillColor = System.Drawing.Color.White
        Me.txt_nome.HideSelection = True
        Me.txt_nome.IconLeft = Nothing
        Me.txt_nome.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_nome.IconPadding = 10
        Me.txt_nome.IconRight = Nothing
        Me.txt_nome.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_nome.Lines = New String(-1) {}
        Me.txt_nome.Location = New System.Drawing.Point(32, 102)
        Me.txt_nome.MaxLength = 3000
        Me.txt_nome.MinimumSize = New System.Drawing.Size(100, 35)
        Me.txt_nome.Modified = False
        Me.txt_nome.Multiline = False
        Me.txt_nome.Name = "txt_nome"
        StateProperties5.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties5.FillColor = System.Drawing.Color.Empty
        StateProperties5.ForeColor = System.Drawing.Color.Empty
        StateProperties5.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_nome.OnActiveState = StateProperties5
        StateProperties6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties6.FillColor = System.Drawing.Color.White
        StateProperties6.ForeColor = System.Drawing.Color.Empty
        StateProperties6.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_nome.OnDisabledState = StateProperties6
        StateProperties7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties7.FillColor = System.Drawing.Color.Empty
        StateProperties7.ForeColor = System.Drawing.Color.Empty
        StateProperties7.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_nome.OnHoverState = StateProperties7
        StateProperties8.BorderColor = System.Drawing.Color.Silver
        StateProperties8.FillColor = System.Drawing.Color.White
        StateProperties8.ForeColor = System.Drawing.Color.Empty
        StateProperties8.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_nome.OnIdleState = StateProperties8
        Me.txt_nome.Padding = New System.Windows.Forms.Padding(3)
        Me.txt_nome.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_nome.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_nome.PlaceholderText = "Inserisci il titolo della carpetta"
        Me.txt_nome.ReadOnly = False
        Me.txt_nome.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txt_nome.SelectedText = ""
        Me.txt_nome.SelectionLength = 0
        Me.txt_nome.SelectionStart = 0
        Me.txt_nome.ShortcutsEnabled = True
        Me.txt_nome.Size = New System.Drawing.Size(242, 35)
        Me.txt_nome.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.txt_nome.TabIndex = 0
        Me.txt_nome.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txt_nome.TextMarginBottom = 0
        Me.txt_nome.TextMarginLeft = 5
        Me.txt_nome.TextMarginTop = 0
        Me.txt_nome.TextPlaceholder = "Inserisci il titolo della carpetta"
        Me.txt_nome.UseSystemPasswordChar = False
        Me.txt_nome.WordWrap = True
        '
        'listBoxItem4
        '
        Me.listBoxItem4.Name = "listBoxItem4"
        Me.listBoxItem4.Text = "Fruits"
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
        Me.sopra1.TabIndex = 2205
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
        Me.bt_crea.Location = New System.Drawing.Point(14, 449)
        Me.bt_crea.Name = "bt_crea"
        Me.bt_crea.Normalcolor = System.Drawing.Color.White
        Me.bt_crea.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_crea.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_crea.selected = False
        Me.bt_crea.Size = New System.Drawing.Size(783, 35)
        Me.bt_crea.TabIndex = 3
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
        Me.Panel7.Location = New System.Drawing.Point(14, 439)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(782, 5)
        Me.Panel7.TabIndex = 2262
        '
        'list_icone
        '
        Me.list_icone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.list_icone.FullRowSelect = True
        Me.list_icone.HideSelection = False
        Me.list_icone.Location = New System.Drawing.Point(304, 102)
        Me.list_icone.MultiSelect = False
        Me.list_icone.Name = "list_icone"
        Me.list_icone.Size = New System.Drawing.Size(485, 311)
        Me.list_icone.TabIndex = 2
        Me.list_icone.UseCompatibleStateImageBehavior = False
        '
        'carico_icone
        '
        Me.carico_icone.Interval = 10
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
        Me.bt_opzioni_scanner.Location = New System.Drawing.Point(32, 221)
        Me.bt_opzioni_scanner.Name = "bt_opzioni_scanner"
        Me.bt_opzioni_scanner.Size = New System.Drawing.Size(127, 27)
        Me.bt_opzioni_scanner.TabIndex = 2264
        Me.bt_opzioni_scanner.Text = "  Gestisci &Gruppi"
        Me.bt_opzioni_scanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_opzioni_scanner.UseVisualStyleBackColor = False
        '
        'crea_carpette
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(814, 492)
        Me.Controls.Add(Me.bt_opzioni_scanner)
        Me.Controls.Add(Me.list_icone)
        Me.Controls.Add(Me.bt_crea)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.combo_gruppo)
        Me.Controls.Add(Me.txt_nome)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "crea_carpette"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Crea Carpetta"
        CType(Me.combo_gruppo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents titolo_form As Label
    Private WithEvents Label1 As Label
    Private WithEvents Label3 As Label
    Private WithEvents listBoxItem4 As DevComponents.DotNetBar.ListBoxItem
    Friend WithEvents combo_gruppo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Public WithEvents txt_nome As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents bt_crea As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents list_icone As ListView
    Friend WithEvents carico_icone As Timer
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Private WithEvents bt_opzioni_scanner As Button
End Class
