<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class converti_carpetta_in_sottocarpetta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(converti_carpetta_in_sottocarpetta))
        Dim resources1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.testo = New DevComponents.DotNetBar.LabelX()
        Me.titolo = New System.Windows.Forms.Label()
        Me.ico = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.carpetta_destinazione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.carpetta_iniziale = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.carpetta_destinazione, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.testo.Location = New System.Drawing.Point(121, 89)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(346, 47)
        Me.testo.TabIndex = 373
        Me.testo.Text = "Con questa funzione puoi convertire una carpetta in sottocarpetta.  Dal campo sot" &
    "tostante selezionare la carpetta di destinazione."
        Me.testo.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.testo.WordWrap = True
        '
        'titolo
        '
        Me.titolo.AutoSize = True
        Me.titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo.Location = New System.Drawing.Point(118, 67)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(177, 16)
        Me.titolo.TabIndex = 372
        Me.titolo.Text = "Carpetta in sottocarpetta"
        '
        'ico
        '
        '
        '
        '
        Me.ico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ico.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ico.Image = CType(resources.GetObject("ico.Image"), System.Drawing.Image)
        Me.ico.Location = New System.Drawing.Point(23, 61)
        Me.ico.Name = "ico"
        Me.ico.Size = New System.Drawing.Size(86, 137)
        Me.ico.TabIndex = 371
        '
        'LabelX1
        '
        Me.LabelX1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(121, 140)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(346, 33)
        Me.LabelX1.TabIndex = 380
        Me.LabelX1.Text = "ps: tutte le sottocarpette presenti nella carpetta d'origine verranno tolte e i d" &
    "ocumenti visualizzati fuori."
        Me.LabelX1.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX1.WordWrap = True
        '
        'carpetta_destinazione
        '
        Me.carpetta_destinazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.carpetta_destinazione.DropDownWidth = 140
        Me.carpetta_destinazione.Location = New System.Drawing.Point(123, 323)
        Me.carpetta_destinazione.Name = "carpetta_destinazione"
        Me.carpetta_destinazione.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.carpetta_destinazione.Size = New System.Drawing.Size(278, 28)
        Me.carpetta_destinazione.Sorted = True
        '
        '
        '
        Me.carpetta_destinazione.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.carpetta_destinazione.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.carpetta_destinazione.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        '
        '
        '
        Me.carpetta_destinazione.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.carpetta_destinazione.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.carpetta_destinazione.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpetta_destinazione.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.carpetta_destinazione.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.carpetta_destinazione.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpetta_destinazione.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpetta_destinazione.TabIndex = 1110
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(131, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(262, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Converti Carpetta in Sottocarpetta"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(-2, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(522, 49)
        Me.sopra1.TabIndex = 2183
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
        Me.bt_ok.Location = New System.Drawing.Point(27, 443)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = False
        Me.bt_ok.Size = New System.Drawing.Size(464, 35)
        Me.bt_ok.TabIndex = 2249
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
        Me.Panel7.Location = New System.Drawing.Point(27, 434)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(463, 5)
        Me.Panel7.TabIndex = 2250
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(122, 207)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(60, 17)
        Me.label2.TabIndex = 2252
        Me.label2.Text = "Carpetta"
        '
        'carpetta_iniziale
        '
        Me.carpetta_iniziale.AcceptsReturn = False
        Me.carpetta_iniziale.AcceptsTab = False
        Me.carpetta_iniziale.AnimationSpeed = 220
        Me.carpetta_iniziale.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.carpetta_iniziale.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.carpetta_iniziale.AutoSizeHeight = True
        Me.carpetta_iniziale.BackColor = System.Drawing.Color.Transparent
        Me.carpetta_iniziale.BackgroundImage = CType(resources.GetObject("carpetta_iniziale.BackgroundImage"), System.Drawing.Image)
        Me.carpetta_iniziale.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.carpetta_iniziale.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.carpetta_iniziale.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.carpetta_iniziale.BorderColorIdle = System.Drawing.Color.Silver
        Me.carpetta_iniziale.BorderRadius = 1
        Me.carpetta_iniziale.BorderThickness = 1
        Me.carpetta_iniziale.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.carpetta_iniziale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.carpetta_iniziale.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.carpetta_iniziale.DefaultText = ""
        Me.carpetta_iniziale.FillColor = System.Drawing.Color.White
        Me.carpetta_iniziale.HideSelection = True
        Me.carpetta_iniziale.IconLeft = Nothing
        Me.carpetta_iniziale.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.carpetta_iniziale.IconPadding = 10
        Me.carpetta_iniziale.IconRight = Nothing
        Me.carpetta_iniziale.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.carpetta_iniziale.Lines = New String(-1) {}
        Me.carpetta_iniziale.Location = New System.Drawing.Point(123, 229)
        Me.carpetta_iniziale.MaxLength = 32767
        Me.carpetta_iniziale.MinimumSize = New System.Drawing.Size(100, 35)
        Me.carpetta_iniziale.Modified = False
        Me.carpetta_iniziale.Multiline = False
        Me.carpetta_iniziale.Name = "carpetta_iniziale"
        resources1.BorderColor = System.Drawing.Color.DodgerBlue
        resources1.FillColor = System.Drawing.Color.Empty
        resources1.ForeColor = System.Drawing.Color.Empty
        resources1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.carpetta_iniziale.OnActiveState = resources1
        resources2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        resources2.FillColor = System.Drawing.Color.White
        resources2.ForeColor = System.Drawing.Color.Empty
        resources2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.carpetta_iniziale.OnDisabledState = resources2
        resources3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        resources3.FillColor = System.Drawing.Color.Empty
        resources3.ForeColor = System.Drawing.Color.Empty
        resources3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.carpetta_iniziale.OnHoverState = resources3
        resources4.BorderColor = System.Drawing.Color.Silver
        resources4.FillColor = System.Drawing.Color.White
        resources4.ForeColor = System.Drawing.Color.Empty
        resources4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.carpetta_iniziale.OnIdleState = resources4
        Me.carpetta_iniziale.Padding = New System.Windows.Forms.Padding(3)
        Me.carpetta_iniziale.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.carpetta_iniziale.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.carpetta_iniziale.PlaceholderText = "Carpetta da convertire"
        Me.carpetta_iniziale.ReadOnly = True
        Me.carpetta_iniziale.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.carpetta_iniziale.SelectedText = ""
        Me.carpetta_iniziale.SelectionLength = 0
        Me.carpetta_iniziale.SelectionStart = 0
        Me.carpetta_iniziale.ShortcutsEnabled = True
        Me.carpetta_iniziale.Size = New System.Drawing.Size(278, 35)
        Me.carpetta_iniziale.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.carpetta_iniziale.TabIndex = 2251
        Me.carpetta_iniziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.carpetta_iniziale.TextMarginBottom = 0
        Me.carpetta_iniziale.TextMarginLeft = 5
        Me.carpetta_iniziale.TextMarginTop = 0
        Me.carpetta_iniziale.TextPlaceholder = "Carpetta da convertire"
        Me.carpetta_iniziale.UseSystemPasswordChar = False
        Me.carpetta_iniziale.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(120, 300)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(155, 17)
        Me.Label1.TabIndex = 2253
        Me.Label1.Text = "Carpetta di destinazione"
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
        'converti_carpetta_in_sottocarpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(522, 502)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.carpetta_iniziale)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.carpetta_destinazione)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.ico)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "converti_carpetta_in_sottocarpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Carpetta in Sottocarpetta"
        CType(Me.carpetta_destinazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents testo As DevComponents.DotNetBar.LabelX
    Friend WithEvents titolo As Label
    Friend WithEvents ico As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents carpetta_destinazione As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents titolo_form As Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Private WithEvents Label1 As Label
    Private WithEvents label2 As Label
    Public WithEvents carpetta_iniziale As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
