<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class multilicenza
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(multilicenza))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties5 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties6 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties7 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties8 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.testo = New DevComponents.DotNetBar.LabelX()
        Me.ico = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.id_inst = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.codice_attivazione = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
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
        Me.testo.Location = New System.Drawing.Point(178, 61)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(435, 56)
        Me.testo.TabIndex = 373
        Me.testo.Text = "Da questo modulo puoi attivare tutte le multilicenze da te acquistate con donazio" &
    "ne per la gestione centralizzata del software da piu' postazioni."
        Me.testo.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.testo.WordWrap = True
        '
        'ico
        '
        '
        '
        '
        Me.ico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ico.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ico.Image = CType(resources.GetObject("ico.Image"), System.Drawing.Image)
        Me.ico.Location = New System.Drawing.Point(12, 36)
        Me.ico.Name = "ico"
        Me.ico.Size = New System.Drawing.Size(157, 247)
        Me.ico.TabIndex = 371
        '
        'id_inst
        '
        Me.id_inst.AcceptsReturn = False
        Me.id_inst.AcceptsTab = False
        Me.id_inst.AnimationSpeed = 220
        Me.id_inst.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.id_inst.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.id_inst.BackColor = System.Drawing.Color.White
        Me.id_inst.BackgroundImage = CType(resources.GetObject("id_inst.BackgroundImage"), System.Drawing.Image)
        Me.id_inst.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.id_inst.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.id_inst.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.id_inst.BorderColorIdle = System.Drawing.Color.Silver
        Me.id_inst.BorderRadius = 1
        Me.id_inst.BorderThickness = 1
        Me.id_inst.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.id_inst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.id_inst.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.id_inst.DefaultText = ""
        Me.id_inst.FillColor = System.Drawing.Color.White
        Me.id_inst.HideSelection = True
        Me.id_inst.IconLeft = Nothing
        Me.id_inst.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.id_inst.IconPadding = 10
        Me.id_inst.IconRight = Nothing
        Me.id_inst.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.id_inst.Lines = New String(-1) {}
        Me.id_inst.Location = New System.Drawing.Point(178, 153)
        Me.id_inst.MaxLength = 32767
        Me.id_inst.MinimumSize = New System.Drawing.Size(100, 35)
        Me.id_inst.Modified = False
        Me.id_inst.Multiline = False
        Me.id_inst.Name = "id_inst"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.id_inst.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.id_inst.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.id_inst.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.id_inst.OnIdleState = StateProperties4
        Me.id_inst.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.id_inst.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.id_inst.PlaceholderText = "Inserisci l'id della postazione."
        Me.id_inst.ReadOnly = False
        Me.id_inst.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.id_inst.SelectedText = ""
        Me.id_inst.SelectionLength = 0
        Me.id_inst.SelectionStart = 0
        Me.id_inst.ShortcutsEnabled = True
        Me.id_inst.Size = New System.Drawing.Size(316, 35)
        Me.id_inst.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.id_inst.TabIndex = 2286
        Me.id_inst.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.id_inst.TextMarginBottom = 0
        Me.id_inst.TextMarginLeft = 5
        Me.id_inst.TextMarginTop = 0
        Me.id_inst.TextPlaceholder = "Inserisci l'id della postazione."
        Me.id_inst.UseSystemPasswordChar = False
        Me.id_inst.WordWrap = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(175, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(290, 17)
        Me.Label3.TabIndex = 2287
        Me.Label3.Text = "ID della macchina a cui fa riferimento la licenza"
        '
        'codice_attivazione
        '
        Me.codice_attivazione.AcceptsReturn = False
        Me.codice_attivazione.AcceptsTab = False
        Me.codice_attivazione.AnimationSpeed = 220
        Me.codice_attivazione.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.codice_attivazione.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.codice_attivazione.BackColor = System.Drawing.Color.White
        Me.codice_attivazione.BackgroundImage = CType(resources.GetObject("codice_attivazione.BackgroundImage"), System.Drawing.Image)
        Me.codice_attivazione.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.codice_attivazione.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.codice_attivazione.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.codice_attivazione.BorderColorIdle = System.Drawing.Color.Silver
        Me.codice_attivazione.BorderRadius = 1
        Me.codice_attivazione.BorderThickness = 1
        Me.codice_attivazione.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.codice_attivazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codice_attivazione.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.codice_attivazione.DefaultText = ""
        Me.codice_attivazione.FillColor = System.Drawing.Color.White
        Me.codice_attivazione.HideSelection = True
        Me.codice_attivazione.IconLeft = Nothing
        Me.codice_attivazione.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.codice_attivazione.IconPadding = 10
        Me.codice_attivazione.IconRight = Nothing
        Me.codice_attivazione.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.codice_attivazione.Lines = New String(-1) {}
        Me.codice_attivazione.Location = New System.Drawing.Point(178, 246)
        Me.codice_attivazione.MaxLength = 32767
        Me.codice_attivazione.MinimumSize = New System.Drawing.Size(100, 35)
        Me.codice_attivazione.Modified = False
        Me.codice_attivazione.Multiline = False
        Me.codice_attivazione.Name = "codice_attivazione"
        StateProperties5.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties5.FillColor = System.Drawing.Color.Empty
        StateProperties5.ForeColor = System.Drawing.Color.Empty
        StateProperties5.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.codice_attivazione.OnActiveState = StateProperties5
        StateProperties6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties6.FillColor = System.Drawing.Color.White
        StateProperties6.ForeColor = System.Drawing.Color.Empty
        StateProperties6.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.codice_attivazione.OnDisabledState = StateProperties6
        StateProperties7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties7.FillColor = System.Drawing.Color.Empty
        StateProperties7.ForeColor = System.Drawing.Color.Empty
        StateProperties7.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.codice_attivazione.OnHoverState = StateProperties7
        StateProperties8.BorderColor = System.Drawing.Color.Silver
        StateProperties8.FillColor = System.Drawing.Color.White
        StateProperties8.ForeColor = System.Drawing.Color.Empty
        StateProperties8.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.codice_attivazione.OnIdleState = StateProperties8
        Me.codice_attivazione.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.codice_attivazione.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.codice_attivazione.PlaceholderText = "Licenza..."
        Me.codice_attivazione.ReadOnly = False
        Me.codice_attivazione.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.codice_attivazione.SelectedText = ""
        Me.codice_attivazione.SelectionLength = 0
        Me.codice_attivazione.SelectionStart = 0
        Me.codice_attivazione.ShortcutsEnabled = True
        Me.codice_attivazione.Size = New System.Drawing.Size(316, 35)
        Me.codice_attivazione.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.codice_attivazione.TabIndex = 2288
        Me.codice_attivazione.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.codice_attivazione.TextMarginBottom = 0
        Me.codice_attivazione.TextMarginLeft = 5
        Me.codice_attivazione.TextMarginTop = 0
        Me.codice_attivazione.TextPlaceholder = "Licenza..."
        Me.codice_attivazione.UseSystemPasswordChar = False
        Me.codice_attivazione.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(175, 222)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(247, 17)
        Me.Label1.TabIndex = 2289
        Me.Label1.Text = "Codice di licenza di sblocco legato all'id."
        '
        'bt_ok
        '
        Me.bt_ok.Active = False
        Me.bt_ok.Activecolor = System.Drawing.Color.White
        Me.bt_ok.BackColor = System.Drawing.Color.White
        Me.bt_ok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ok.BorderRadius = 0
        Me.bt_ok.ButtonText = " &Convalida"
        Me.bt_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ok.DisabledColor = System.Drawing.Color.Gray
        Me.bt_ok.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_ok.Iconimage = Nothing
        Me.bt_ok.Iconimage_right = Nothing
        Me.bt_ok.Iconimage_right_Selected = Nothing
        Me.bt_ok.Iconimage_Selected = Nothing
        Me.bt_ok.IconMarginLeft = 0
        Me.bt_ok.IconMarginRight = 0
        Me.bt_ok.IconRightVisible = False
        Me.bt_ok.IconRightZoom = 0R
        Me.bt_ok.IconVisible = False
        Me.bt_ok.IconZoom = 90R
        Me.bt_ok.IsTab = False
        Me.bt_ok.Location = New System.Drawing.Point(244, 336)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = False
        Me.bt_ok.Size = New System.Drawing.Size(179, 35)
        Me.bt_ok.TabIndex = 2290
        Me.bt_ok.Text = " &Convalida"
        Me.bt_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ok.Textcolor = System.Drawing.Color.Black
        Me.bt_ok.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(244, 327)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(178, 5)
        Me.Panel2.TabIndex = 2291
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(652, 49)
        Me.sopra1.TabIndex = 2292
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(164, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(317, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Modulo per l'attivazione della multilicenza"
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me.sopra1
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'multilicenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(651, 406)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.codice_attivazione)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.id_inst)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.ico)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "multilicenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attiva la tua multilicenza"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents testo As DevComponents.DotNetBar.LabelX
    Friend WithEvents ico As DevComponents.DotNetBar.Controls.ReflectionImage
    Public WithEvents id_inst As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label3 As Label
    Public WithEvents codice_attivazione As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label1 As Label
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel2 As Panel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Label
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
End Class
