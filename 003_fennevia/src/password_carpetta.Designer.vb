<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class password_carpetta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(password_carpetta))
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.psw = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.ripetipsw = New Guna.UI.WinForms.GunaTextBox()
        Me.testosecondatxt = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.Button1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.bt_recupero = New System.Windows.Forms.Label()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(47, 80)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 1104
        '
        'psw
        '
        Me.psw.BackColor = System.Drawing.Color.Transparent
        Me.psw.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.psw.BorderColor = System.Drawing.Color.Gray
        Me.psw.BorderSize = 1
        Me.psw.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.psw.FocusedBaseColor = System.Drawing.Color.White
        Me.psw.FocusedBorderColor = System.Drawing.Color.Teal
        Me.psw.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.psw.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.psw.ForeColor = System.Drawing.Color.Black
        Me.psw.Location = New System.Drawing.Point(43, 92)
        Me.psw.Name = "psw"
        Me.psw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.psw.Radius = 2
        Me.psw.SelectedText = ""
        Me.psw.Size = New System.Drawing.Size(248, 26)
        Me.psw.TabIndex = 1101
        Me.psw.UseSystemPasswordChar = True
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(42, 64)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(63, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 1102
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Password :"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(60, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(213, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "CARPETTA CON PASSWORD"
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(45, 151)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 1107
        '
        'ripetipsw
        '
        Me.ripetipsw.BackColor = System.Drawing.Color.Transparent
        Me.ripetipsw.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.ripetipsw.BorderColor = System.Drawing.Color.Gray
        Me.ripetipsw.BorderSize = 1
        Me.ripetipsw.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ripetipsw.FocusedBaseColor = System.Drawing.Color.White
        Me.ripetipsw.FocusedBorderColor = System.Drawing.Color.Teal
        Me.ripetipsw.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.ripetipsw.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ripetipsw.ForeColor = System.Drawing.Color.Black
        Me.ripetipsw.Location = New System.Drawing.Point(43, 163)
        Me.ripetipsw.Name = "ripetipsw"
        Me.ripetipsw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.ripetipsw.Radius = 2
        Me.ripetipsw.SelectedText = ""
        Me.ripetipsw.Size = New System.Drawing.Size(248, 26)
        Me.ripetipsw.TabIndex = 1105
        Me.ripetipsw.UseSystemPasswordChar = True
        '
        'testosecondatxt
        '
        Me.testosecondatxt.Location = New System.Drawing.Point(39, 125)
        Me.testosecondatxt.Name = "testosecondatxt"
        Me.testosecondatxt.Size = New System.Drawing.Size(6, 2)
        Me.testosecondatxt.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.testosecondatxt.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.testosecondatxt.TabIndex = 1106
        Me.testosecondatxt.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.testosecondatxt.Values.Text = ""
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(1, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(334, 49)
        Me.sopra1.TabIndex = 2283
        '
        'Button1
        '
        Me.Button1.Active = False
        Me.Button1.Activecolor = System.Drawing.Color.White
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.BorderRadius = 0
        Me.Button1.ButtonText = "&Conferma"
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DisabledColor = System.Drawing.Color.Gray
        Me.Button1.Iconcolor = System.Drawing.Color.Transparent
        Me.Button1.Iconimage = Nothing
        Me.Button1.Iconimage_right = Nothing
        Me.Button1.Iconimage_right_Selected = Nothing
        Me.Button1.Iconimage_Selected = Nothing
        Me.Button1.IconMarginLeft = 0
        Me.Button1.IconMarginRight = 0
        Me.Button1.IconRightVisible = True
        Me.Button1.IconRightZoom = 0.0R
        Me.Button1.IconVisible = True
        Me.Button1.IconZoom = 90.0R
        Me.Button1.IsTab = False
        Me.Button1.Location = New System.Drawing.Point(29, 230)
        Me.Button1.Name = "Button1"
        Me.Button1.Normalcolor = System.Drawing.Color.White
        Me.Button1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.OnHoverTextColor = System.Drawing.Color.White
        Me.Button1.selected = False
        Me.Button1.Size = New System.Drawing.Size(280, 35)
        Me.Button1.TabIndex = 2298
        Me.Button1.Text = "&Conferma"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button1.Textcolor = System.Drawing.Color.Black
        Me.Button1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(29, 221)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(279, 5)
        Me.Panel7.TabIndex = 2299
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
        'bt_recupero
        '
        Me.bt_recupero.AutoSize = True
        Me.bt_recupero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_recupero.Image = CType(resources.GetObject("bt_recupero.Image"), System.Drawing.Image)
        Me.bt_recupero.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_recupero.Location = New System.Drawing.Point(40, 125)
        Me.bt_recupero.Name = "bt_recupero"
        Me.bt_recupero.Size = New System.Drawing.Size(156, 13)
        Me.bt_recupero.TabIndex = 2300
        Me.bt_recupero.Text = "       Non ricordi la password ?!?"
        Me.bt_recupero.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bt_recupero.Visible = False
        '
        'password_carpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(335, 280)
        Me.Controls.Add(Me.bt_recupero)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.ripetipsw)
        Me.Controls.Add(Me.testosecondatxt)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.psw)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "password_carpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Protezione Carpetta"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents psw As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents ripetipsw As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents testosecondatxt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents Button1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents bt_recupero As Label
End Class
