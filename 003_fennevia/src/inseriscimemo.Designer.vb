<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inseriscimemo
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
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inseriscimemo))
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.titolo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_data = New System.Windows.Forms.DateTimePicker()
        Me.testo = New System.Windows.Forms.TextBox()
        Me.giorni = New System.Windows.Forms.ComboBox()
        Me.combo_fascicoli = New System.Windows.Forms.ComboBox()
        Me.combo_sottofascicoli = New System.Windows.Forms.ComboBox()
        Me.combo_sottocarpetta = New System.Windows.Forms.ComboBox()
        Me.combo_carpetta = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.note_file = New System.Windows.Forms.RichTextBox()
        Me.sopra1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(-226, -77)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(315, 17)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KryptonLabel4.TabIndex = 332
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Data di scadenza                       Ricordamelo ... giorni prima"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(235, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(129, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Aggiungi Memo"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(1, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(590, 49)
        Me.sopra1.TabIndex = 2211
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_salva
        '
        Me.bt_salva.BackColor = System.Drawing.Color.White
        Me.bt_salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salva.FlatAppearance.BorderSize = 0
        Me.bt_salva.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_salva.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.bt_salva.ForeColor = System.Drawing.Color.Black
        Me.bt_salva.Image = CType(resources.GetObject("bt_salva.Image"), System.Drawing.Image)
        Me.bt_salva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_salva.Location = New System.Drawing.Point(234, 642)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(121, 44)
        Me.bt_salva.TabIndex = 9
        Me.bt_salva.Text = "&Salva Memo"
        Me.bt_salva.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_salva.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(141, 624)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(315, 20)
        Me.Label5.TabIndex = 2338
        Me.Label5.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(133, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(315, 20)
        Me.Label3.TabIndex = 2344
        Me.Label3.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(133, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 20)
        Me.Label2.TabIndex = 2343
        Me.Label2.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'titolo
        '
        Me.titolo.AcceptsReturn = False
        Me.titolo.AcceptsTab = False
        Me.titolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.titolo.AnimationSpeed = 220
        Me.titolo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.titolo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.titolo.AutoSizeHeight = True
        Me.titolo.BackColor = System.Drawing.Color.LavenderBlush
        Me.titolo.BackgroundImage = CType(resources.GetObject("titolo.BackgroundImage"), System.Drawing.Image)
        Me.titolo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.titolo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.titolo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.titolo.BorderColorIdle = System.Drawing.Color.Black
        Me.titolo.BorderRadius = 1
        Me.titolo.BorderThickness = 0
        Me.titolo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.titolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo.DefaultFont = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.titolo.DefaultText = ""
        Me.titolo.FillColor = System.Drawing.Color.LavenderBlush
        Me.titolo.ForeColor = System.Drawing.Color.Black
        Me.titolo.HideSelection = True
        Me.titolo.IconLeft = Nothing
        Me.titolo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo.IconPadding = 10
        Me.titolo.IconRight = Nothing
        Me.titolo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo.Lines = New String(-1) {}
        Me.titolo.Location = New System.Drawing.Point(14, 77)
        Me.titolo.MaxLength = 32767
        Me.titolo.MinimumSize = New System.Drawing.Size(100, 26)
        Me.titolo.Modified = False
        Me.titolo.Multiline = False
        Me.titolo.Name = "titolo"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.White
        StateProperties1.ForeColor = System.Drawing.Color.Black
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.titolo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.titolo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.titolo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Black
        StateProperties4.FillColor = System.Drawing.Color.LavenderBlush
        StateProperties4.ForeColor = System.Drawing.Color.Black
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Black
        Me.titolo.OnIdleState = StateProperties4
        Me.titolo.Padding = New System.Windows.Forms.Padding(3)
        Me.titolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.titolo.PlaceholderForeColor = System.Drawing.Color.Gray
        Me.titolo.PlaceholderText = "Titolo della Memo"
        Me.titolo.ReadOnly = False
        Me.titolo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.titolo.SelectedText = ""
        Me.titolo.SelectionLength = 0
        Me.titolo.SelectionStart = 0
        Me.titolo.ShortcutsEnabled = True
        Me.titolo.Size = New System.Drawing.Size(560, 26)
        Me.titolo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.titolo.TabIndex = 0
        Me.titolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.titolo.TextMarginBottom = 0
        Me.titolo.TextMarginLeft = 5
        Me.titolo.TextMarginTop = 0
        Me.titolo.TextPlaceholder = "Titolo della Memo"
        Me.titolo.UseSystemPasswordChar = False
        Me.titolo.WordWrap = True
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = False
        Me.BunifuFormDock1.AllowHidingBottomRegion = True
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = True
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderThickness = 1.0!
        Me.BunifuFormDock1.BorderOptions.BottomBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderThickness = 1.0!
        Me.BunifuFormDock1.BorderOptions.LeftBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderThickness = 1.0!
        Me.BunifuFormDock1.BorderOptions.RightBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderThickness = 1.0!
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
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(164, 327)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 20)
        Me.Label1.TabIndex = 10898
        Me.Label1.Text = "- - - - - - - - - - - - - - - - - - - - - - - - "
        '
        'txt_data
        '
        Me.txt_data.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_data.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.txt_data.Location = New System.Drawing.Point(331, 411)
        Me.txt_data.Name = "txt_data"
        Me.txt_data.Size = New System.Drawing.Size(204, 21)
        Me.txt_data.TabIndex = 10963
        '
        'testo
        '
        Me.testo.Location = New System.Drawing.Point(332, 517)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(202, 66)
        Me.testo.TabIndex = 10962
        '
        'giorni
        '
        Me.giorni.DropDownHeight = 200
        Me.giorni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.giorni.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.giorni.FormattingEnabled = True
        Me.giorni.IntegralHeight = False
        Me.giorni.ItemHeight = 16
        Me.giorni.Location = New System.Drawing.Point(331, 465)
        Me.giorni.Name = "giorni"
        Me.giorni.Size = New System.Drawing.Size(203, 24)
        Me.giorni.TabIndex = 10961
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.DropDownHeight = 200
        Me.combo_fascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_fascicoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.combo_fascicoli.FormattingEnabled = True
        Me.combo_fascicoli.IntegralHeight = False
        Me.combo_fascicoli.ItemHeight = 16
        Me.combo_fascicoli.Location = New System.Drawing.Point(55, 517)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.Size = New System.Drawing.Size(203, 24)
        Me.combo_fascicoli.Sorted = True
        Me.combo_fascicoli.TabIndex = 10960
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.DropDownHeight = 200
        Me.combo_sottofascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottofascicoli.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.combo_sottofascicoli.FormattingEnabled = True
        Me.combo_sottofascicoli.IntegralHeight = False
        Me.combo_sottofascicoli.ItemHeight = 16
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(55, 573)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(203, 24)
        Me.combo_sottofascicoli.Sorted = True
        Me.combo_sottofascicoli.TabIndex = 10959
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownHeight = 200
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.combo_sottocarpetta.FormattingEnabled = True
        Me.combo_sottocarpetta.IntegralHeight = False
        Me.combo_sottocarpetta.ItemHeight = 16
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(55, 465)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(203, 24)
        Me.combo_sottocarpetta.Sorted = True
        Me.combo_sottocarpetta.TabIndex = 10958
        '
        'combo_carpetta
        '
        Me.combo_carpetta.DropDownHeight = 200
        Me.combo_carpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carpetta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.combo_carpetta.FormattingEnabled = True
        Me.combo_carpetta.IntegralHeight = False
        Me.combo_carpetta.ItemHeight = 16
        Me.combo_carpetta.Location = New System.Drawing.Point(55, 414)
        Me.combo_carpetta.Name = "combo_carpetta"
        Me.combo_carpetta.Size = New System.Drawing.Size(203, 24)
        Me.combo_carpetta.Sorted = True
        Me.combo_carpetta.TabIndex = 10957
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(331, 356)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(203, 23)
        Me.Panel2.TabIndex = 10956
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(3, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 17)
        Me.Label6.TabIndex = 2313
        Me.Label6.Text = "Promemoria"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(55, 356)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(203, 23)
        Me.Panel1.TabIndex = 10955
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(3, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 17)
        Me.Label4.TabIndex = 2311
        Me.Label4.Text = "Associato ad un Contenitore"
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(326, 589)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(173, 32)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Gray
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.KryptonLabel5.TabIndex = 10954
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "(Per attivare il promemoria basta " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aggiungere del testo)"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(332, 493)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(138, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 10951
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Descrizione promemoria :"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(332, 442)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(72, 19)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel2.TabIndex = 10953
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "Giorni prima"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(330, 385)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(86, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 10952
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Data ricorrenza"
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_rilievo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_rilievo.Location = New System.Drawing.Point(55, 603)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.ck_rilievo.Size = New System.Drawing.Size(195, 20)
        Me.ck_rilievo.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.ck_rilievo.TabIndex = 10964
        Me.ck_rilievo.Text = "Metti il documento in rilievo."
        Me.ck_rilievo.Values.Image = CType(resources.GetObject("ck_rilievo.Values.Image"), System.Drawing.Image)
        Me.ck_rilievo.Values.Text = "Metti il documento in rilievo."
        '
        'note_file
        '
        Me.note_file.BackColor = System.Drawing.Color.White
        Me.note_file.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.note_file.Location = New System.Drawing.Point(14, 111)
        Me.note_file.Name = "note_file"
        Me.note_file.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.note_file.Size = New System.Drawing.Size(560, 213)
        Me.note_file.TabIndex = 10974
        Me.note_file.Text = ""
        '
        'inseriscimemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(590, 689)
        Me.Controls.Add(Me.note_file)
        Me.Controls.Add(Me.ck_rilievo)
        Me.Controls.Add(Me.txt_data)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.giorni)
        Me.Controls.Add(Me.combo_fascicoli)
        Me.Controls.Add(Me.combo_sottofascicoli)
        Me.Controls.Add(Me.combo_sottocarpetta)
        Me.Controls.Add(Me.combo_carpetta)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "inseriscimemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Memo"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Private WithEvents bt_salva As System.Windows.Forms.Button
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents titolo As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_data As System.Windows.Forms.DateTimePicker
    Friend WithEvents testo As System.Windows.Forms.TextBox
    Friend WithEvents giorni As System.Windows.Forms.ComboBox
    Friend WithEvents combo_fascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents combo_sottofascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents combo_sottocarpetta As System.Windows.Forms.ComboBox
    Friend WithEvents combo_carpetta As System.Windows.Forms.ComboBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents note_file As System.Windows.Forms.RichTextBox
End Class
