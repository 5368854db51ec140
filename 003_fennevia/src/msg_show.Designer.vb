<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class msg_show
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(msg_show))
        Me.testo = New DevComponents.DotNetBar.LabelX()
        Me.titolo = New System.Windows.Forms.Label()
        Me.img_logo = New Guna.UI.WinForms.GunaPictureBox()
        Me.BunifuShadowPanel1 = New Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.bt_Si = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_no = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_backup = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.bt_annulla = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_si = New System.Windows.Forms.Panel()
        Me.Panel_no = New System.Windows.Forms.Panel()
        Me.Panel_backup = New System.Windows.Forms.Panel()
        Me.Panel_annulla = New System.Windows.Forms.Panel()
        Me.Panel_ok = New System.Windows.Forms.Panel()
        Me.autochiusura = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.bt_ok_temp = New System.Windows.Forms.Button()
        CType(Me.img_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'testo
        '
        Me.testo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.testo.AutoSize = True
        Me.testo.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.testo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.testo.Font = New System.Drawing.Font("Segoe UI Semibold", 8.75!)
        Me.testo.ForeColor = System.Drawing.Color.Black
        Me.testo.Location = New System.Drawing.Point(70, 36)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(2021, 18)
        Me.testo.TabIndex = 0
        Me.testo.Text = resources.GetString("testo.Text")
        Me.testo.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.testo.WordWrap = True
        '
        'titolo
        '
        Me.titolo.AutoSize = True
        Me.titolo.BackColor = System.Drawing.Color.Transparent
        Me.titolo.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.titolo.ForeColor = System.Drawing.Color.Black
        Me.titolo.Location = New System.Drawing.Point(67, 10)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(146, 19)
        Me.titolo.TabIndex = 1083
        Me.titolo.Text = "Crea Nuova Account"
        '
        'img_logo
        '
        Me.img_logo.BaseColor = System.Drawing.Color.White
        Me.img_logo.Image = CType(resources.GetObject("img_logo.Image"), System.Drawing.Image)
        Me.img_logo.Location = New System.Drawing.Point(34, 9)
        Me.img_logo.Name = "img_logo"
        Me.img_logo.Size = New System.Drawing.Size(30, 32)
        Me.img_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.img_logo.TabIndex = 0
        Me.img_logo.TabStop = False
        '
        'BunifuShadowPanel1
        '
        Me.BunifuShadowPanel1.BorderColor = System.Drawing.Color.Gainsboro
        Me.BunifuShadowPanel1.Location = New System.Drawing.Point(0, 0)
        Me.BunifuShadowPanel1.Name = "BunifuShadowPanel1"
        Me.BunifuShadowPanel1.PanelColor = System.Drawing.Color.Empty
        Me.BunifuShadowPanel1.ShadowDept = 2
        Me.BunifuShadowPanel1.ShadowTopLeftVisible = False
        Me.BunifuShadowPanel1.Size = New System.Drawing.Size(200, 100)
        Me.BunifuShadowPanel1.TabIndex = 0
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(444, 29)
        Me.sopra1.TabIndex = 2188
        '
        'bt_Si
        '
        Me.bt_Si.Active = False
        Me.bt_Si.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_Si.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_Si.BackColor = System.Drawing.Color.White
        Me.bt_Si.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_Si.BorderRadius = 0
        Me.bt_Si.ButtonText = "Si"
        Me.bt_Si.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_Si.DisabledColor = System.Drawing.Color.Gray
        Me.bt_Si.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_Si.Iconimage = Nothing
        Me.bt_Si.Iconimage_right = Nothing
        Me.bt_Si.Iconimage_right_Selected = Nothing
        Me.bt_Si.Iconimage_Selected = Nothing
        Me.bt_Si.IconMarginLeft = 0
        Me.bt_Si.IconMarginRight = 0
        Me.bt_Si.IconRightVisible = True
        Me.bt_Si.IconRightZoom = 0R
        Me.bt_Si.IconVisible = True
        Me.bt_Si.IconZoom = 90.0R
        Me.bt_Si.IsTab = False
        Me.bt_Si.Location = New System.Drawing.Point(0, 2)
        Me.bt_Si.Name = "bt_Si"
        Me.bt_Si.Normalcolor = System.Drawing.Color.White
        Me.bt_Si.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_Si.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_Si.selected = False
        Me.bt_Si.Size = New System.Drawing.Size(88, 35)
        Me.bt_Si.TabIndex = 0
        Me.bt_Si.Text = "Si"
        Me.bt_Si.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_Si.Textcolor = System.Drawing.Color.Black
        Me.bt_Si.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_Si.Visible = False
        '
        'bt_no
        '
        Me.bt_no.Active = False
        Me.bt_no.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_no.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_no.BackColor = System.Drawing.Color.White
        Me.bt_no.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_no.BorderRadius = 0
        Me.bt_no.ButtonText = "No"
        Me.bt_no.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_no.DisabledColor = System.Drawing.Color.Gray
        Me.bt_no.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_no.Iconimage = Nothing
        Me.bt_no.Iconimage_right = Nothing
        Me.bt_no.Iconimage_right_Selected = Nothing
        Me.bt_no.Iconimage_Selected = Nothing
        Me.bt_no.IconMarginLeft = 0
        Me.bt_no.IconMarginRight = 0
        Me.bt_no.IconRightVisible = True
        Me.bt_no.IconRightZoom = 0R
        Me.bt_no.IconVisible = True
        Me.bt_no.IconZoom = 90.0R
        Me.bt_no.IsTab = False
        Me.bt_no.Location = New System.Drawing.Point(93, 3)
        Me.bt_no.Name = "bt_no"
        Me.bt_no.Normalcolor = System.Drawing.Color.White
        Me.bt_no.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_no.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_no.selected = False
        Me.bt_no.Size = New System.Drawing.Size(76, 35)
        Me.bt_no.TabIndex = 1
        Me.bt_no.Text = "No"
        Me.bt_no.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_no.Textcolor = System.Drawing.Color.Black
        Me.bt_no.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_no.Visible = False
        '
        'bt_backup
        '
        Me.bt_backup.Active = False
        Me.bt_backup.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_backup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_backup.BackColor = System.Drawing.Color.White
        Me.bt_backup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_backup.BorderRadius = 0
        Me.bt_backup.ButtonText = "&Backup e Chiudi"
        Me.bt_backup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_backup.DisabledColor = System.Drawing.Color.Gray
        Me.bt_backup.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_backup.Iconimage = Nothing
        Me.bt_backup.Iconimage_right = Nothing
        Me.bt_backup.Iconimage_right_Selected = Nothing
        Me.bt_backup.Iconimage_Selected = Nothing
        Me.bt_backup.IconMarginLeft = 0
        Me.bt_backup.IconMarginRight = 0
        Me.bt_backup.IconRightVisible = True
        Me.bt_backup.IconRightZoom = 0R
        Me.bt_backup.IconVisible = True
        Me.bt_backup.IconZoom = 90.0R
        Me.bt_backup.IsTab = False
        Me.bt_backup.Location = New System.Drawing.Point(171, 3)
        Me.bt_backup.Name = "bt_backup"
        Me.bt_backup.Normalcolor = System.Drawing.Color.White
        Me.bt_backup.OnHovercolor = System.Drawing.Color.Gray
        Me.bt_backup.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_backup.selected = False
        Me.bt_backup.Size = New System.Drawing.Size(90, 35)
        Me.bt_backup.TabIndex = 2
        Me.bt_backup.Text = "&Backup e Chiudi"
        Me.bt_backup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_backup.Textcolor = System.Drawing.Color.Black
        Me.bt_backup.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_backup.Visible = False
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.SystemColors.Control
        Me.Panel4.Controls.Add(Me.bt_ok)
        Me.Panel4.Controls.Add(Me.bt_annulla)
        Me.Panel4.Controls.Add(Me.bt_backup)
        Me.Panel4.Controls.Add(Me.bt_Si)
        Me.Panel4.Controls.Add(Me.bt_no)
        Me.Panel4.Location = New System.Drawing.Point(1, 232)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(442, 38)
        Me.Panel4.TabIndex = 2181
        '
        'bt_ok
        '
        Me.bt_ok.Active = False
        Me.bt_ok.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_ok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_ok.BackColor = System.Drawing.Color.White
        Me.bt_ok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ok.BorderRadius = 0
        Me.bt_ok.ButtonText = "Ok"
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
        Me.bt_ok.Location = New System.Drawing.Point(353, 3)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.SteelBlue
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = False
        Me.bt_ok.Size = New System.Drawing.Size(90, 35)
        Me.bt_ok.TabIndex = 4
        Me.bt_ok.Text = "Ok"
        Me.bt_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ok.Textcolor = System.Drawing.Color.Black
        Me.bt_ok.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'bt_annulla
        '
        Me.bt_annulla.Active = False
        Me.bt_annulla.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_annulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_annulla.BackColor = System.Drawing.Color.White
        Me.bt_annulla.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_annulla.BorderRadius = 0
        Me.bt_annulla.ButtonText = " &Annulla"
        Me.bt_annulla.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_annulla.DisabledColor = System.Drawing.Color.Gray
        Me.bt_annulla.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_annulla.Iconimage = Nothing
        Me.bt_annulla.Iconimage_right = Nothing
        Me.bt_annulla.Iconimage_right_Selected = Nothing
        Me.bt_annulla.Iconimage_Selected = Nothing
        Me.bt_annulla.IconMarginLeft = 0
        Me.bt_annulla.IconMarginRight = 0
        Me.bt_annulla.IconRightVisible = True
        Me.bt_annulla.IconRightZoom = 0R
        Me.bt_annulla.IconVisible = True
        Me.bt_annulla.IconZoom = 90.0R
        Me.bt_annulla.IsTab = False
        Me.bt_annulla.Location = New System.Drawing.Point(262, 3)
        Me.bt_annulla.Name = "bt_annulla"
        Me.bt_annulla.Normalcolor = System.Drawing.Color.White
        Me.bt_annulla.OnHovercolor = System.Drawing.Color.Red
        Me.bt_annulla.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_annulla.selected = False
        Me.bt_annulla.Size = New System.Drawing.Size(90, 35)
        Me.bt_annulla.TabIndex = 3
        Me.bt_annulla.Text = " &Annulla"
        Me.bt_annulla.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_annulla.Textcolor = System.Drawing.Color.Black
        Me.bt_annulla.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_annulla.Visible = False
        '
        'Panel_si
        '
        Me.Panel_si.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_si.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_si.Location = New System.Drawing.Point(2, 228)
        Me.Panel_si.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_si.Name = "Panel_si"
        Me.Panel_si.Size = New System.Drawing.Size(87, 5)
        Me.Panel_si.TabIndex = 2183
        '
        'Panel_no
        '
        Me.Panel_no.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_no.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_no.Location = New System.Drawing.Point(93, 228)
        Me.Panel_no.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_no.Name = "Panel_no"
        Me.Panel_no.Size = New System.Drawing.Size(76, 5)
        Me.Panel_no.TabIndex = 2184
        '
        'Panel_backup
        '
        Me.Panel_backup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_backup.BackColor = System.Drawing.Color.Gray
        Me.Panel_backup.Location = New System.Drawing.Point(172, 228)
        Me.Panel_backup.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_backup.Name = "Panel_backup"
        Me.Panel_backup.Size = New System.Drawing.Size(90, 5)
        Me.Panel_backup.TabIndex = 2185
        '
        'Panel_annulla
        '
        Me.Panel_annulla.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_annulla.BackColor = System.Drawing.Color.Red
        Me.Panel_annulla.Location = New System.Drawing.Point(264, 228)
        Me.Panel_annulla.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_annulla.Name = "Panel_annulla"
        Me.Panel_annulla.Size = New System.Drawing.Size(90, 5)
        Me.Panel_annulla.TabIndex = 2186
        '
        'Panel_ok
        '
        Me.Panel_ok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_ok.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel_ok.Location = New System.Drawing.Point(354, 228)
        Me.Panel_ok.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_ok.Name = "Panel_ok"
        Me.Panel_ok.Size = New System.Drawing.Size(90, 5)
        Me.Panel_ok.TabIndex = 2187
        '
        'autochiusura
        '
        Me.autochiusura.Interval = 1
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
        'bt_ok_temp
        '
        Me.bt_ok_temp.Location = New System.Drawing.Point(276, -151)
        Me.bt_ok_temp.Name = "bt_ok_temp"
        Me.bt_ok_temp.Size = New System.Drawing.Size(10, 10)
        Me.bt_ok_temp.TabIndex = 2189
        Me.bt_ok_temp.Text = "Button1"
        Me.bt_ok_temp.UseVisualStyleBackColor = True
        '
        'msg_show
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(444, 272)
        Me.Controls.Add(Me.bt_ok_temp)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.Panel_ok)
        Me.Controls.Add(Me.Panel_annulla)
        Me.Controls.Add(Me.Panel_backup)
        Me.Controls.Add(Me.Panel_no)
        Me.Controls.Add(Me.Panel_si)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.img_logo)
        Me.Controls.Add(Me.testo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "msg_show"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Messaggio per l'utente"
        CType(Me.img_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents testo As DevComponents.DotNetBar.LabelX
    Friend WithEvents titolo As Label
    Friend WithEvents img_logo As Guna.UI.WinForms.GunaPictureBox
    Friend WithEvents BunifuShadowPanel1 As Bunifu.UI.WinForm.BunifuShadowPanel.BunifuShadowPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_no As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents bt_Si As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents bt_backup As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_backup As Panel
    Private WithEvents Panel_no As Panel
    Private WithEvents Panel_si As Panel
    Friend WithEvents Panel4 As Panel
    Private WithEvents Panel_ok As Panel
    Private WithEvents Panel_annulla As Panel
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents bt_annulla As Bunifu.Framework.UI.BunifuFlatButton
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents autochiusura As Timer
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents bt_ok_temp As Button
End Class
