<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class proteggipdf_edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(proteggipdf_edit))
        Me.verifica_vecchia = New System.Windows.Forms.PictureBox()
        Me.verifica = New System.Windows.Forms.PictureBox()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator9 = New Guna.UI.WinForms.GunaSeparator()
        Me.txt_vecchiapassword = New Guna.UI.WinForms.GunaTextBox()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.txt_passwordnuova = New Guna.UI.WinForms.GunaTextBox()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.pulsante = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.verifica_vecchia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.verifica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'verifica_vecchia
        '
        Me.verifica_vecchia.Image = CType(resources.GetObject("verifica_vecchia.Image"), System.Drawing.Image)
        Me.verifica_vecchia.Location = New System.Drawing.Point(309, 94)
        Me.verifica_vecchia.Name = "verifica_vecchia"
        Me.verifica_vecchia.Size = New System.Drawing.Size(26, 21)
        Me.verifica_vecchia.TabIndex = 273
        Me.verifica_vecchia.TabStop = False
        '
        'verifica
        '
        Me.verifica.Image = CType(resources.GetObject("verifica.Image"), System.Drawing.Image)
        Me.verifica.Location = New System.Drawing.Point(309, 161)
        Me.verifica.Name = "verifica"
        Me.verifica.Size = New System.Drawing.Size(26, 21)
        Me.verifica.TabIndex = 271
        Me.verifica.TabStop = False
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(94, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(176, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "MODIFICA PASSWORD"
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(71, 219)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 1127
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(66, 64)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(103, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 1125
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Password vecchia :"
        '
        'GunaSeparator9
        '
        Me.GunaSeparator9.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator9.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator9.Location = New System.Drawing.Point(71, 80)
        Me.GunaSeparator9.Name = "GunaSeparator9"
        Me.GunaSeparator9.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator9.TabIndex = 1126
        '
        'txt_vecchiapassword
        '
        Me.txt_vecchiapassword.BackColor = System.Drawing.Color.Transparent
        Me.txt_vecchiapassword.BaseColor = System.Drawing.Color.Lavender
        Me.txt_vecchiapassword.BorderColor = System.Drawing.Color.Gray
        Me.txt_vecchiapassword.BorderSize = 1
        Me.txt_vecchiapassword.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_vecchiapassword.FocusedBaseColor = System.Drawing.Color.White
        Me.txt_vecchiapassword.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txt_vecchiapassword.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_vecchiapassword.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_vecchiapassword.ForeColor = System.Drawing.Color.Black
        Me.txt_vecchiapassword.Location = New System.Drawing.Point(71, 91)
        Me.txt_vecchiapassword.Name = "txt_vecchiapassword"
        Me.txt_vecchiapassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_vecchiapassword.Radius = 2
        Me.txt_vecchiapassword.Size = New System.Drawing.Size(232, 26)
        Me.txt_vecchiapassword.TabIndex = 1121
        Me.txt_vecchiapassword.UseSystemPasswordChar = True
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(23, 64)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(35, 72)
        Me.ReflectionImage1.TabIndex = 1122
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(66, 130)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(97, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 1130
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Password nuova :"
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(71, 146)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 1131
        '
        'txt_passwordnuova
        '
        Me.txt_passwordnuova.BackColor = System.Drawing.Color.Transparent
        Me.txt_passwordnuova.BaseColor = System.Drawing.Color.Lavender
        Me.txt_passwordnuova.BorderColor = System.Drawing.Color.Gray
        Me.txt_passwordnuova.BorderSize = 1
        Me.txt_passwordnuova.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_passwordnuova.FocusedBaseColor = System.Drawing.Color.White
        Me.txt_passwordnuova.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txt_passwordnuova.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_passwordnuova.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_passwordnuova.ForeColor = System.Drawing.Color.Black
        Me.txt_passwordnuova.Location = New System.Drawing.Point(71, 157)
        Me.txt_passwordnuova.Name = "txt_passwordnuova"
        Me.txt_passwordnuova.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_passwordnuova.Radius = 2
        Me.txt_passwordnuova.Size = New System.Drawing.Size(232, 26)
        Me.txt_passwordnuova.TabIndex = 1128
        Me.txt_passwordnuova.UseSystemPasswordChar = True
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(363, 49)
        Me.sopra1.TabIndex = 2286
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'pulsante
        '
        Me.pulsante.Active = False
        Me.pulsante.Activecolor = System.Drawing.Color.White
        Me.pulsante.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pulsante.BackColor = System.Drawing.Color.White
        Me.pulsante.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pulsante.BorderRadius = 0
        Me.pulsante.ButtonText = " &Cambia"
        Me.pulsante.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pulsante.DisabledColor = System.Drawing.Color.Gray
        Me.pulsante.Iconcolor = System.Drawing.Color.Transparent
        Me.pulsante.Iconimage = Nothing
        Me.pulsante.Iconimage_right = Nothing
        Me.pulsante.Iconimage_right_Selected = Nothing
        Me.pulsante.Iconimage_Selected = Nothing
        Me.pulsante.IconMarginLeft = 0
        Me.pulsante.IconMarginRight = 0
        Me.pulsante.IconRightVisible = True
        Me.pulsante.IconRightZoom = 0.0R
        Me.pulsante.IconVisible = True
        Me.pulsante.IconZoom = 90.0R
        Me.pulsante.IsTab = False
        Me.pulsante.Location = New System.Drawing.Point(25, 223)
        Me.pulsante.Name = "pulsante"
        Me.pulsante.Normalcolor = System.Drawing.Color.White
        Me.pulsante.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.pulsante.OnHoverTextColor = System.Drawing.Color.White
        Me.pulsante.selected = False
        Me.pulsante.Size = New System.Drawing.Size(312, 35)
        Me.pulsante.TabIndex = 2289
        Me.pulsante.Text = " &Cambia"
        Me.pulsante.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.pulsante.Textcolor = System.Drawing.Color.Black
        Me.pulsante.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(25, 215)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(311, 5)
        Me.Panel_button.TabIndex = 2290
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'proteggipdf_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(363, 268)
        Me.Controls.Add(Me.pulsante)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.txt_passwordnuova)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.GunaSeparator9)
        Me.Controls.Add(Me.txt_vecchiapassword)
        Me.Controls.Add(Me.ReflectionImage1)
        Me.Controls.Add(Me.verifica_vecchia)
        Me.Controls.Add(Me.verifica)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "proteggipdf_edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Protezione"
        CType(Me.verifica_vecchia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.verifica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents verifica_vecchia As System.Windows.Forms.PictureBox
    Friend WithEvents verifica As System.Windows.Forms.PictureBox
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaSeparator3 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator9 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents txt_vecchiapassword As Guna.UI.WinForms.GunaTextBox
    Private WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents txt_passwordnuova As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents pulsante As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
