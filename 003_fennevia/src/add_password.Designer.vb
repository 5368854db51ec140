<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class add_password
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(add_password))
        Me.icona = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.titolo = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.username = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.pass = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.descr = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.salva = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_web = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'icona
        '
        Me.icona.AllowDrop = True
        Me.icona.BackColor = System.Drawing.SystemColors.Window
        Me.icona.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.icona.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.icona.Cursor = System.Windows.Forms.Cursors.Hand
        Me.icona.ForeColor = System.Drawing.Color.Black
        Me.icona.FullRowSelect = True
        Me.icona.HideSelection = False
        Me.icona.Location = New System.Drawing.Point(41, 108)
        Me.icona.MultiSelect = False
        Me.icona.Name = "icona"
        Me.icona.Size = New System.Drawing.Size(97, 273)
        Me.icona.TabIndex = 4
        Me.icona.UseCompatibleStateImageBehavior = False
        Me.icona.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Icona"
        Me.ColumnHeader1.Width = 68
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(149, 124)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 2159
        '
        'titolo
        '
        Me.titolo.BackColor = System.Drawing.Color.Transparent
        Me.titolo.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.titolo.BorderColor = System.Drawing.Color.Gray
        Me.titolo.BorderSize = 1
        Me.titolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo.FocusedBaseColor = System.Drawing.Color.White
        Me.titolo.FocusedBorderColor = System.Drawing.Color.Teal
        Me.titolo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.titolo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.titolo.ForeColor = System.Drawing.Color.Black
        Me.titolo.Location = New System.Drawing.Point(147, 136)
        Me.titolo.Name = "titolo"
        Me.titolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.titolo.Radius = 2
        Me.titolo.Size = New System.Drawing.Size(248, 26)
        Me.titolo.TabIndex = 2157
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(144, 108)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(100, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel5.TabIndex = 2158
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "Sito Web / Titolo :"
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(149, 184)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 2162
        '
        'username
        '
        Me.username.BackColor = System.Drawing.Color.Transparent
        Me.username.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.username.BorderColor = System.Drawing.Color.Gray
        Me.username.BorderSize = 1
        Me.username.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.username.FocusedBaseColor = System.Drawing.Color.White
        Me.username.FocusedBorderColor = System.Drawing.Color.Teal
        Me.username.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.username.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.username.ForeColor = System.Drawing.Color.Black
        Me.username.Location = New System.Drawing.Point(147, 196)
        Me.username.Name = "username"
        Me.username.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.username.Radius = 2
        Me.username.Size = New System.Drawing.Size(248, 26)
        Me.username.TabIndex = 2160
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(144, 168)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(66, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2161
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Username :"
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(149, 245)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 2165
        '
        'pass
        '
        Me.pass.BackColor = System.Drawing.Color.Transparent
        Me.pass.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.pass.BorderColor = System.Drawing.Color.Gray
        Me.pass.BorderSize = 1
        Me.pass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.pass.FocusedBaseColor = System.Drawing.Color.White
        Me.pass.FocusedBorderColor = System.Drawing.Color.Teal
        Me.pass.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.pass.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.pass.ForeColor = System.Drawing.Color.Black
        Me.pass.Location = New System.Drawing.Point(147, 257)
        Me.pass.Name = "pass"
        Me.pass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.pass.Radius = 2
        Me.pass.Size = New System.Drawing.Size(248, 26)
        Me.pass.TabIndex = 2163
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(144, 229)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(63, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 2164
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Password :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(151, 308)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 2168
        '
        'descr
        '
        Me.descr.BackColor = System.Drawing.Color.Transparent
        Me.descr.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.descr.BorderColor = System.Drawing.Color.Gray
        Me.descr.BorderSize = 1
        Me.descr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.descr.FocusedBaseColor = System.Drawing.Color.White
        Me.descr.FocusedBorderColor = System.Drawing.Color.Teal
        Me.descr.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.descr.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.descr.ForeColor = System.Drawing.Color.Black
        Me.descr.Location = New System.Drawing.Point(149, 320)
        Me.descr.Multiline = True
        Me.descr.Name = "descr"
        Me.descr.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.descr.Radius = 2
        Me.descr.Size = New System.Drawing.Size(248, 61)
        Me.descr.TabIndex = 2166
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(146, 292)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(40, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 2167
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Nota :"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(166, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(116, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Crea Password"
        '
        'salva
        '
        Me.salva.Active = False
        Me.salva.Activecolor = System.Drawing.Color.White
        Me.salva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.salva.BackColor = System.Drawing.Color.White
        Me.salva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.salva.BorderRadius = 0
        Me.salva.ButtonText = "&Crea Carpetta"
        Me.salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.salva.DisabledColor = System.Drawing.Color.Gray
        Me.salva.Iconcolor = System.Drawing.Color.Transparent
        Me.salva.Iconimage = Nothing
        Me.salva.Iconimage_right = Nothing
        Me.salva.Iconimage_right_Selected = Nothing
        Me.salva.Iconimage_Selected = Nothing
        Me.salva.IconMarginLeft = 0
        Me.salva.IconMarginRight = 0
        Me.salva.IconRightVisible = True
        Me.salva.IconRightZoom = 0R
        Me.salva.IconVisible = True
        Me.salva.IconZoom = 90.0R
        Me.salva.IsTab = False
        Me.salva.Location = New System.Drawing.Point(12, 463)
        Me.salva.Name = "salva"
        Me.salva.Normalcolor = System.Drawing.Color.White
        Me.salva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.salva.OnHoverTextColor = System.Drawing.Color.White
        Me.salva.selected = False
        Me.salva.Size = New System.Drawing.Size(419, 35)
        Me.salva.TabIndex = 2241
        Me.salva.Text = "&Crea Carpetta"
        Me.salva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.salva.Textcolor = System.Drawing.Color.Black
        Me.salva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(12, 455)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(418, 5)
        Me.Panel_button.TabIndex = 2242
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(447, 49)
        Me.sopra1.TabIndex = 2243
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_web
        '
        Me.bt_web.Active = False
        Me.bt_web.Activecolor = System.Drawing.Color.White
        Me.bt_web.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_web.BackColor = System.Drawing.Color.White
        Me.bt_web.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_web.BorderRadius = 0
        Me.bt_web.ButtonText = "&Apri il Link"
        Me.bt_web.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_web.DisabledColor = System.Drawing.Color.Gray
        Me.bt_web.Enabled = False
        Me.bt_web.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_web.Iconimage = Nothing
        Me.bt_web.Iconimage_right = Nothing
        Me.bt_web.Iconimage_right_Selected = Nothing
        Me.bt_web.Iconimage_Selected = Nothing
        Me.bt_web.IconMarginLeft = 0
        Me.bt_web.IconMarginRight = 0
        Me.bt_web.IconRightVisible = True
        Me.bt_web.IconRightZoom = 0R
        Me.bt_web.IconVisible = True
        Me.bt_web.IconZoom = 90.0R
        Me.bt_web.IsTab = False
        Me.bt_web.Location = New System.Drawing.Point(12, 411)
        Me.bt_web.Name = "bt_web"
        Me.bt_web.Normalcolor = System.Drawing.Color.White
        Me.bt_web.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_web.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_web.selected = False
        Me.bt_web.Size = New System.Drawing.Size(419, 35)
        Me.bt_web.TabIndex = 2244
        Me.bt_web.Text = "&Apri il Link"
        Me.bt_web.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_web.Textcolor = System.Drawing.Color.Black
        Me.bt_web.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(12, 403)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(418, 5)
        Me.Panel1.TabIndex = 2245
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'add_password
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(447, 520)
        Me.Controls.Add(Me.bt_web)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.salva)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.GunaSeparator4)
        Me.Controls.Add(Me.descr)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.Controls.Add(Me.pass)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.username)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.icona)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "add_password"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiungi una Password"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents icona As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents titolo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents username As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator3 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents pass As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator4 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents descr As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As Label
    Friend WithEvents salva As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_web As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel1 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
