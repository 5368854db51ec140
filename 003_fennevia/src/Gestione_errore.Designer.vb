<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_errore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_errore))
        Dim StateProperties15 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties16 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties17 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties18 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties19 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties20 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties21 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties22 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties23 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties24 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties25 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties26 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties27 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties28 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties29 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties30 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties31 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties32 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.KryptonPanel24 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.erroresi = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.erroreno = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonPanel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.label2 = New System.Windows.Forms.Label()
        Me.testo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.testo1 = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.so = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.mittente = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.testo_utente = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.KryptonButton1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel24.SuspendLayout()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel6.SuspendLayout()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel24
        '
        Me.KryptonPanel24.Controls.Add(Me.Label10)
        Me.KryptonPanel24.Controls.Add(Me.erroresi)
        Me.KryptonPanel24.Controls.Add(Me.erroreno)
        Me.KryptonPanel24.Location = New System.Drawing.Point(34, 597)
        Me.KryptonPanel24.Name = "KryptonPanel24"
        Me.KryptonPanel24.Size = New System.Drawing.Size(393, 24)
        Me.KryptonPanel24.StateCommon.Color1 = System.Drawing.Color.LightSteelBlue
        Me.KryptonPanel24.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel24.TabIndex = 363
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(6, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(225, 12)
        Me.Label10.TabIndex = 361
        Me.Label10.Text = "È la prima volta che si manifesti l'errore ?!?"
        '
        'erroresi
        '
        Me.erroresi.Location = New System.Drawing.Point(246, 2)
        Me.erroresi.Name = "erroresi"
        Me.erroresi.Size = New System.Drawing.Size(32, 20)
        Me.erroresi.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.erroresi.TabIndex = 353
        Me.erroresi.Values.Text = "Si"
        '
        'erroreno
        '
        Me.erroreno.Location = New System.Drawing.Point(286, 2)
        Me.erroreno.Name = "erroreno"
        Me.erroreno.Size = New System.Drawing.Size(39, 20)
        Me.erroreno.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.erroreno.TabIndex = 354
        Me.erroreno.Values.Text = "No"
        '
        'KryptonPanel6
        '
        Me.KryptonPanel6.Controls.Add(Me.Label3)
        Me.KryptonPanel6.Location = New System.Drawing.Point(1024, 357)
        Me.KryptonPanel6.Name = "KryptonPanel6"
        Me.KryptonPanel6.Size = New System.Drawing.Size(299, 17)
        Me.KryptonPanel6.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel6.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel6.TabIndex = 367
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(281, 12)
        Me.Label3.TabIndex = 361
        Me.Label3.Text = "Spiega in breve l'origine dell'errore al programmatore  :"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(150, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(143, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Errore Riscontrato"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(464, 49)
        Me.sopra1.TabIndex = 2207
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(33, 72)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(244, 17)
        Me.label2.TabIndex = 2254
        Me.label2.Text = "Il programma ha rilevato un problema."
        '
        'testo
        '
        Me.testo.AcceptsReturn = False
        Me.testo.AcceptsTab = False
        Me.testo.AnimationSpeed = 220
        Me.testo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.testo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.testo.BackColor = System.Drawing.Color.Transparent
        Me.testo.BackgroundImage = CType(resources.GetObject("testo.BackgroundImage"), System.Drawing.Image)
        Me.testo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.testo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testo.BorderColorIdle = System.Drawing.Color.Silver
        Me.testo.BorderRadius = 1
        Me.testo.BorderThickness = 1
        Me.testo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.testo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.testo.DefaultText = ""
        Me.testo.FillColor = System.Drawing.Color.White
        Me.testo.HideSelection = True
        Me.testo.IconLeft = Nothing
        Me.testo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.IconPadding = 10
        Me.testo.IconRight = Nothing
        Me.testo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.Lines = New String(-1) {}
        Me.testo.Location = New System.Drawing.Point(34, 94)
        Me.testo.MaxLength = 32767
        Me.testo.MinimumSize = New System.Drawing.Size(100, 35)
        Me.testo.Modified = False
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        StateProperties15.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties15.FillColor = System.Drawing.Color.Empty
        StateProperties15.ForeColor = System.Drawing.Color.Empty
        StateProperties15.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnActiveState = StateProperties15
        StateProperties16.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties16.FillColor = System.Drawing.Color.White
        StateProperties16.ForeColor = System.Drawing.Color.Empty
        StateProperties16.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo.OnDisabledState = StateProperties16
        StateProperties17.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties17.FillColor = System.Drawing.Color.Empty
        StateProperties17.ForeColor = System.Drawing.Color.Empty
        StateProperties17.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnHoverState = StateProperties17
        StateProperties18.BorderColor = System.Drawing.Color.Silver
        StateProperties18.FillColor = System.Drawing.Color.White
        StateProperties18.ForeColor = System.Drawing.Color.Empty
        StateProperties18.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnIdleState = StateProperties18
        Me.testo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo.PlaceholderText = "È stato riscontrato un errore nel programma "
        Me.testo.ReadOnly = True
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.testo.SelectedText = ""
        Me.testo.SelectionLength = 0
        Me.testo.SelectionStart = 0
        Me.testo.ShortcutsEnabled = True
        Me.testo.Size = New System.Drawing.Size(393, 58)
        Me.testo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.testo.TabIndex = 2253
        Me.testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.testo.TextMarginBottom = 0
        Me.testo.TextMarginLeft = 5
        Me.testo.TextMarginTop = 0
        Me.testo.TextPlaceholder = "È stato riscontrato un errore nel programma "
        Me.testo.UseSystemPasswordChar = False
        Me.testo.WordWrap = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(33, 161)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 17)
        Me.Label1.TabIndex = 2256
        Me.Label1.Text = "Riga dove è stato rilevato"
        '
        'testo1
        '
        Me.testo1.AcceptsReturn = False
        Me.testo1.AcceptsTab = False
        Me.testo1.AnimationSpeed = 220
        Me.testo1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.testo1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.testo1.BackColor = System.Drawing.Color.Transparent
        Me.testo1.BackgroundImage = CType(resources.GetObject("testo1.BackgroundImage"), System.Drawing.Image)
        Me.testo1.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.testo1.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testo1.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testo1.BorderColorIdle = System.Drawing.Color.Silver
        Me.testo1.BorderRadius = 1
        Me.testo1.BorderThickness = 1
        Me.testo1.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.testo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testo1.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.testo1.DefaultText = ""
        Me.testo1.FillColor = System.Drawing.Color.White
        Me.testo1.HideSelection = True
        Me.testo1.IconLeft = Nothing
        Me.testo1.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo1.IconPadding = 10
        Me.testo1.IconRight = Nothing
        Me.testo1.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo1.Lines = New String(-1) {}
        Me.testo1.Location = New System.Drawing.Point(34, 183)
        Me.testo1.MaxLength = 32767
        Me.testo1.MinimumSize = New System.Drawing.Size(100, 35)
        Me.testo1.Modified = False
        Me.testo1.Multiline = True
        Me.testo1.Name = "testo1"
        StateProperties19.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties19.FillColor = System.Drawing.Color.Empty
        StateProperties19.ForeColor = System.Drawing.Color.Empty
        StateProperties19.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo1.OnActiveState = StateProperties19
        StateProperties20.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties20.FillColor = System.Drawing.Color.White
        StateProperties20.ForeColor = System.Drawing.Color.Empty
        StateProperties20.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo1.OnDisabledState = StateProperties20
        StateProperties21.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties21.FillColor = System.Drawing.Color.Empty
        StateProperties21.ForeColor = System.Drawing.Color.Empty
        StateProperties21.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo1.OnHoverState = StateProperties21
        StateProperties22.BorderColor = System.Drawing.Color.Silver
        StateProperties22.FillColor = System.Drawing.Color.White
        StateProperties22.ForeColor = System.Drawing.Color.Empty
        StateProperties22.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo1.OnIdleState = StateProperties22
        Me.testo1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testo1.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo1.PlaceholderText = "È stato riscontrato un errore nel programma "
        Me.testo1.ReadOnly = True
        Me.testo1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.testo1.SelectedText = ""
        Me.testo1.SelectionLength = 0
        Me.testo1.SelectionStart = 0
        Me.testo1.ShortcutsEnabled = True
        Me.testo1.Size = New System.Drawing.Size(393, 58)
        Me.testo1.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.testo1.TabIndex = 2255
        Me.testo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.testo1.TextMarginBottom = 0
        Me.testo1.TextMarginLeft = 5
        Me.testo1.TextMarginTop = 0
        Me.testo1.TextPlaceholder = "È stato riscontrato un errore nel programma "
        Me.testo1.UseSystemPasswordChar = False
        Me.testo1.WordWrap = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(33, 250)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(175, 17)
        Me.Label4.TabIndex = 2258
        Me.Label4.Text = "Sistema operativo utilizzato"
        '
        'so
        '
        Me.so.AcceptsReturn = False
        Me.so.AcceptsTab = False
        Me.so.AnimationSpeed = 220
        Me.so.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.so.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.so.BackColor = System.Drawing.Color.Transparent
        Me.so.BackgroundImage = CType(resources.GetObject("so.BackgroundImage"), System.Drawing.Image)
        Me.so.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.so.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.so.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.so.BorderColorIdle = System.Drawing.Color.Silver
        Me.so.BorderRadius = 1
        Me.so.BorderThickness = 1
        Me.so.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.so.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.so.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.so.DefaultText = ""
        Me.so.FillColor = System.Drawing.Color.White
        Me.so.HideSelection = True
        Me.so.IconLeft = Nothing
        Me.so.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.so.IconPadding = 10
        Me.so.IconRight = Nothing
        Me.so.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.so.Lines = New String(-1) {}
        Me.so.Location = New System.Drawing.Point(34, 272)
        Me.so.MaxLength = 32767
        Me.so.MinimumSize = New System.Drawing.Size(100, 35)
        Me.so.Modified = False
        Me.so.Multiline = False
        Me.so.Name = "so"
        StateProperties23.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties23.FillColor = System.Drawing.Color.Empty
        StateProperties23.ForeColor = System.Drawing.Color.Empty
        StateProperties23.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.so.OnActiveState = StateProperties23
        StateProperties24.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties24.FillColor = System.Drawing.Color.White
        StateProperties24.ForeColor = System.Drawing.Color.Empty
        StateProperties24.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.so.OnDisabledState = StateProperties24
        StateProperties25.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties25.FillColor = System.Drawing.Color.Empty
        StateProperties25.ForeColor = System.Drawing.Color.Empty
        StateProperties25.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.so.OnHoverState = StateProperties25
        StateProperties26.BorderColor = System.Drawing.Color.Silver
        StateProperties26.FillColor = System.Drawing.Color.White
        StateProperties26.ForeColor = System.Drawing.Color.Empty
        StateProperties26.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.so.OnIdleState = StateProperties26
        Me.so.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.so.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.so.PlaceholderText = "Sistema operativo utilizzato"
        Me.so.ReadOnly = True
        Me.so.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.so.SelectedText = ""
        Me.so.SelectionLength = 0
        Me.so.SelectionStart = 0
        Me.so.ShortcutsEnabled = True
        Me.so.Size = New System.Drawing.Size(393, 35)
        Me.so.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.so.TabIndex = 2257
        Me.so.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.so.TextMarginBottom = 0
        Me.so.TextMarginLeft = 5
        Me.so.TextMarginTop = 0
        Me.so.TextPlaceholder = "Sistema operativo utilizzato"
        Me.so.UseSystemPasswordChar = False
        Me.so.WordWrap = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(33, 317)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 17)
        Me.Label5.TabIndex = 2260
        Me.Label5.Text = "La tua e-mail"
        '
        'mittente
        '
        Me.mittente.AcceptsReturn = False
        Me.mittente.AcceptsTab = False
        Me.mittente.AnimationSpeed = 220
        Me.mittente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.mittente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.mittente.BackColor = System.Drawing.Color.Transparent
        Me.mittente.BackgroundImage = CType(resources.GetObject("mittente.BackgroundImage"), System.Drawing.Image)
        Me.mittente.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.mittente.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.mittente.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.mittente.BorderColorIdle = System.Drawing.Color.Silver
        Me.mittente.BorderRadius = 1
        Me.mittente.BorderThickness = 1
        Me.mittente.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.mittente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.mittente.DefaultText = ""
        Me.mittente.FillColor = System.Drawing.Color.White
        Me.mittente.HideSelection = True
        Me.mittente.IconLeft = Nothing
        Me.mittente.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.IconPadding = 10
        Me.mittente.IconRight = Nothing
        Me.mittente.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.Lines = New String(-1) {}
        Me.mittente.Location = New System.Drawing.Point(34, 339)
        Me.mittente.MaxLength = 32767
        Me.mittente.MinimumSize = New System.Drawing.Size(100, 35)
        Me.mittente.Modified = False
        Me.mittente.Multiline = False
        Me.mittente.Name = "mittente"
        StateProperties27.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties27.FillColor = System.Drawing.Color.Empty
        StateProperties27.ForeColor = System.Drawing.Color.Empty
        StateProperties27.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.mittente.OnActiveState = StateProperties27
        StateProperties28.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties28.FillColor = System.Drawing.Color.White
        StateProperties28.ForeColor = System.Drawing.Color.Empty
        StateProperties28.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.mittente.OnDisabledState = StateProperties28
        StateProperties29.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties29.FillColor = System.Drawing.Color.Empty
        StateProperties29.ForeColor = System.Drawing.Color.Empty
        StateProperties29.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.mittente.OnHoverState = StateProperties29
        StateProperties30.BorderColor = System.Drawing.Color.Silver
        StateProperties30.FillColor = System.Drawing.Color.White
        StateProperties30.ForeColor = System.Drawing.Color.Empty
        StateProperties30.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.mittente.OnIdleState = StateProperties30
        Me.mittente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.mittente.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.mittente.PlaceholderText = "Inserisci la tua Email"
        Me.mittente.ReadOnly = False
        Me.mittente.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.mittente.SelectedText = ""
        Me.mittente.SelectionLength = 0
        Me.mittente.SelectionStart = 0
        Me.mittente.ShortcutsEnabled = True
        Me.mittente.Size = New System.Drawing.Size(393, 35)
        Me.mittente.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.mittente.TabIndex = 2259
        Me.mittente.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.mittente.TextMarginBottom = 0
        Me.mittente.TextMarginLeft = 5
        Me.mittente.TextMarginTop = 0
        Me.mittente.TextPlaceholder = "Inserisci la tua Email"
        Me.mittente.UseSystemPasswordChar = False
        Me.mittente.WordWrap = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(33, 381)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 17)
        Me.Label6.TabIndex = 2262
        Me.Label6.Text = "Cosa ha generato l'errore."
        '
        'testo_utente
        '
        Me.testo_utente.AcceptsReturn = True
        Me.testo_utente.AcceptsTab = True
        Me.testo_utente.AnimationSpeed = 220
        Me.testo_utente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.testo_utente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.testo_utente.BackColor = System.Drawing.Color.Transparent
        Me.testo_utente.BackgroundImage = CType(resources.GetObject("testo_utente.BackgroundImage"), System.Drawing.Image)
        Me.testo_utente.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.testo_utente.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testo_utente.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testo_utente.BorderColorIdle = System.Drawing.Color.Silver
        Me.testo_utente.BorderRadius = 1
        Me.testo_utente.BorderThickness = 1
        Me.testo_utente.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.testo_utente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testo_utente.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.testo_utente.DefaultText = ""
        Me.testo_utente.FillColor = System.Drawing.Color.White
        Me.testo_utente.HideSelection = True
        Me.testo_utente.IconLeft = Nothing
        Me.testo_utente.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo_utente.IconPadding = 10
        Me.testo_utente.IconRight = Nothing
        Me.testo_utente.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo_utente.Lines = New String(-1) {}
        Me.testo_utente.Location = New System.Drawing.Point(34, 403)
        Me.testo_utente.MaxLength = 32767
        Me.testo_utente.MinimumSize = New System.Drawing.Size(100, 35)
        Me.testo_utente.Modified = False
        Me.testo_utente.Multiline = True
        Me.testo_utente.Name = "testo_utente"
        StateProperties31.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties31.FillColor = System.Drawing.Color.Empty
        StateProperties31.ForeColor = System.Drawing.Color.Empty
        StateProperties31.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo_utente.OnActiveState = StateProperties31
        StateProperties32.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties32.FillColor = System.Drawing.Color.White
        StateProperties32.ForeColor = System.Drawing.Color.Empty
        StateProperties32.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo_utente.OnDisabledState = StateProperties32
        StateProperties1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo_utente.OnHoverState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.Silver
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo_utente.OnIdleState = StateProperties2
        Me.testo_utente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testo_utente.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo_utente.PlaceholderText = "Qui puoi scrivere e spiegare la causa dell'errore"
        Me.testo_utente.ReadOnly = False
        Me.testo_utente.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.testo_utente.SelectedText = ""
        Me.testo_utente.SelectionLength = 0
        Me.testo_utente.SelectionStart = 0
        Me.testo_utente.ShortcutsEnabled = True
        Me.testo_utente.Size = New System.Drawing.Size(393, 164)
        Me.testo_utente.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.testo_utente.TabIndex = 2261
        Me.testo_utente.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.testo_utente.TextMarginBottom = 0
        Me.testo_utente.TextMarginLeft = 5
        Me.testo_utente.TextMarginTop = 0
        Me.testo_utente.TextPlaceholder = "Qui puoi scrivere e spiegare la causa dell'errore"
        Me.testo_utente.UseSystemPasswordChar = False
        Me.testo_utente.WordWrap = True
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Active = False
        Me.KryptonButton1.Activecolor = System.Drawing.Color.White
        Me.KryptonButton1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton1.BackColor = System.Drawing.Color.White
        Me.KryptonButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.KryptonButton1.BorderRadius = 0
        Me.KryptonButton1.ButtonText = "&Invia la segnalazione"
        Me.KryptonButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonButton1.DisabledColor = System.Drawing.Color.Gray
        Me.KryptonButton1.Iconcolor = System.Drawing.Color.Transparent
        Me.KryptonButton1.Iconimage = Nothing
        Me.KryptonButton1.Iconimage_right = Nothing
        Me.KryptonButton1.Iconimage_right_Selected = Nothing
        Me.KryptonButton1.Iconimage_Selected = Nothing
        Me.KryptonButton1.IconMarginLeft = 0
        Me.KryptonButton1.IconMarginRight = 0
        Me.KryptonButton1.IconRightVisible = True
        Me.KryptonButton1.IconRightZoom = 0R
        Me.KryptonButton1.IconVisible = True
        Me.KryptonButton1.IconZoom = 90.0R
        Me.KryptonButton1.IsTab = False
        Me.KryptonButton1.Location = New System.Drawing.Point(75, 656)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Normalcolor = System.Drawing.Color.White
        Me.KryptonButton1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonButton1.OnHoverTextColor = System.Drawing.Color.White
        Me.KryptonButton1.selected = False
        Me.KryptonButton1.Size = New System.Drawing.Size(305, 35)
        Me.KryptonButton1.TabIndex = 2267
        Me.KryptonButton1.Text = "&Invia la segnalazione"
        Me.KryptonButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.KryptonButton1.Textcolor = System.Drawing.Color.Black
        Me.KryptonButton1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(76, 647)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(304, 5)
        Me.Panel7.TabIndex = 2268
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
        'gestione_errore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(464, 705)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.testo_utente)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.mittente)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.so)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.testo1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.KryptonPanel24)
        Me.Controls.Add(Me.KryptonPanel6)
        Me.Controls.Add(Me.KryptonButton1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_errore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Errore riscontrato"
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel24.ResumeLayout(False)
        Me.KryptonPanel24.PerformLayout()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel6.ResumeLayout(False)
        Me.KryptonPanel6.PerformLayout()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonPanel24 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label10 As Label
    Friend WithEvents erroresi As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents erroreno As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents KryptonPanel6 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents titolo_form As Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Private WithEvents Label1 As Label
    Public WithEvents testo1 As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents label2 As Label
    Public WithEvents testo As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label6 As Label
    Public WithEvents testo_utente As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label5 As Label
    Public WithEvents mittente As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Label4 As Label
    Public WithEvents so As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents KryptonButton1 As Bunifu.Framework.UI.BunifuFlatButton
    Public WithEvents Panel7 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
