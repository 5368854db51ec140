<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cambiapasswordutente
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(cambiapasswordutente))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.Highlighter2 = New DevComponents.DotNetBar.Validator.Highlighter()
        Me.verifica = New System.Windows.Forms.PictureBox()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.vecchia = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.nuova = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.KryptonButton1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.verifica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(405, 415)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'Highlighter2
        '
        Me.Highlighter2.ContainerControl = Me
        Me.Highlighter2.FocusHighlightColor = DevComponents.DotNetBar.Validator.eHighlightColor.Red
        '
        'verifica
        '
        Me.verifica.Image = CType(resources.GetObject("verifica.Image"), System.Drawing.Image)
        Me.verifica.Location = New System.Drawing.Point(341, 177)
        Me.verifica.Name = "verifica"
        Me.verifica.Size = New System.Drawing.Size(26, 21)
        Me.verifica.TabIndex = 61
        Me.verifica.TabStop = False
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ReflectionImage2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage2.Image = CType(resources.GetObject("ReflectionImage2.Image"), System.Drawing.Image)
        Me.ReflectionImage2.Location = New System.Drawing.Point(19, 81)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(55, 81)
        Me.ReflectionImage2.TabIndex = 57
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(341, 104)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(26, 21)
        Me.PictureBox2.TabIndex = 65
        Me.PictureBox2.TabStop = False
        '
        'vecchia
        '
        Me.vecchia.BackColor = System.Drawing.Color.Transparent
        Me.vecchia.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.vecchia.BorderColor = System.Drawing.Color.Gray
        Me.vecchia.BorderSize = 1
        Me.vecchia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.vecchia.FocusedBaseColor = System.Drawing.Color.White
        Me.vecchia.FocusedBorderColor = System.Drawing.Color.Teal
        Me.vecchia.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.vecchia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.vecchia.ForeColor = System.Drawing.Color.Black
        Me.vecchia.Location = New System.Drawing.Point(88, 174)
        Me.vecchia.Name = "vecchia"
        Me.vecchia.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.vecchia.Radius = 2
        Me.vecchia.Size = New System.Drawing.Size(248, 26)
        Me.vecchia.TabIndex = 2166
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(85, 146)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(48, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2167
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Nuova :"
        '
        'nuova
        '
        Me.nuova.BackColor = System.Drawing.Color.Transparent
        Me.nuova.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.nuova.BorderColor = System.Drawing.Color.Gray
        Me.nuova.BorderSize = 1
        Me.nuova.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nuova.FocusedBaseColor = System.Drawing.Color.White
        Me.nuova.FocusedBorderColor = System.Drawing.Color.Teal
        Me.nuova.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.nuova.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nuova.ForeColor = System.Drawing.Color.Black
        Me.nuova.Location = New System.Drawing.Point(88, 101)
        Me.nuova.Name = "nuova"
        Me.nuova.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nuova.Radius = 2
        Me.nuova.Size = New System.Drawing.Size(248, 26)
        Me.nuova.TabIndex = 2163
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(85, 73)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(54, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2164
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Vecchia :"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(129, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(148, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Modifica Password"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.ForeColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(90, 167)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(227, 1)
        Me.Panel2.TabIndex = 2177
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.ForeColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(90, 93)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(227, 1)
        Me.Panel3.TabIndex = 2178
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(395, 49)
        Me.sopra1.TabIndex = 2184
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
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
        Me.KryptonButton1.ButtonText = "&Conferma"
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
        Me.KryptonButton1.Location = New System.Drawing.Point(21, 290)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Normalcolor = System.Drawing.Color.White
        Me.KryptonButton1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.KryptonButton1.OnHoverTextColor = System.Drawing.Color.White
        Me.KryptonButton1.selected = False
        Me.KryptonButton1.Size = New System.Drawing.Size(349, 35)
        Me.KryptonButton1.TabIndex = 2247
        Me.KryptonButton1.Text = "&Conferma"
        Me.KryptonButton1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.KryptonButton1.Textcolor = System.Drawing.Color.Black
        Me.KryptonButton1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(21, 281)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(348, 5)
        Me.Panel7.TabIndex = 2248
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'cambiapasswordutente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(395, 352)
        Me.Controls.Add(Me.KryptonButton1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.vecchia)
        Me.Controls.Add(Me.nuova)
        Me.Controls.Add(Me.ReflectionImage2)
        Me.Controls.Add(Me.verifica)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "cambiapasswordutente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cambia password"
        Me.TopMost = True
        CType(Me.verifica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Private WithEvents Highlighter2 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents verifica As System.Windows.Forms.PictureBox
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents vecchia As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents nuova As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents KryptonButton1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
