<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class sposta_sotto_carpetta
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.nome_sottocarpetta = New Guna.UI.WinForms.GunaTextBox()
        Me.imgicona = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.carpette = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel()
        Me.ButtonX1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.carpette, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1a.SuspendLayout()
        Me.SuspendLayout()
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(71, 94)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 1138
        '
        'nome_sottocarpetta
        '
        Me.nome_sottocarpetta.BackColor = System.Drawing.Color.Transparent
        Me.nome_sottocarpetta.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.nome_sottocarpetta.BorderColor = System.Drawing.Color.Gray
        Me.nome_sottocarpetta.BorderSize = 1
        Me.nome_sottocarpetta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_sottocarpetta.FocusedBaseColor = System.Drawing.Color.White
        Me.nome_sottocarpetta.FocusedBorderColor = System.Drawing.Color.Teal
        Me.nome_sottocarpetta.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.nome_sottocarpetta.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nome_sottocarpetta.ForeColor = System.Drawing.Color.Black
        Me.nome_sottocarpetta.Location = New System.Drawing.Point(69, 106)
        Me.nome_sottocarpetta.Name = "nome_sottocarpetta"
        Me.nome_sottocarpetta.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nome_sottocarpetta.Radius = 2
        Me.nome_sottocarpetta.ReadOnly = True
        Me.nome_sottocarpetta.SelectedText = ""
        Me.nome_sottocarpetta.Size = New System.Drawing.Size(248, 26)
        Me.nome_sottocarpetta.TabIndex = 1132
        '
        'imgicona
        '
        Me.imgicona.LineColor = System.Drawing.Color.Gainsboro
        Me.imgicona.Location = New System.Drawing.Point(70, 181)
        Me.imgicona.Name = "imgicona"
        Me.imgicona.Size = New System.Drawing.Size(217, 10)
        Me.imgicona.TabIndex = 1137
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(66, 78)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(47, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 1134
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Nome :"
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(66, 167)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(107, 19)
        Me.KryptonLabel8.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel8.TabIndex = 1135
        Me.KryptonLabel8.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel8.Values.Text = "Seleziona carpetta :"
        '
        'carpette
        '
        Me.carpette.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.carpette.DropDownWidth = 140
        Me.carpette.Location = New System.Drawing.Point(69, 192)
        Me.carpette.Name = "carpette"
        Me.carpette.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.carpette.Size = New System.Drawing.Size(248, 28)
        Me.carpette.Sorted = True
        Me.carpette.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.carpette.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.DarkGray
        Me.carpette.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.carpette.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 12.75!, System.Drawing.FontStyle.Bold)
        Me.carpette.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.carpette.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Teal
        Me.carpette.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpette.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.carpette.StateCommon.DropBack.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpette.StateCommon.DropBack.Color2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.carpette.TabIndex = 1133
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(58, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(166, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Sposta Sottocarpetta"
        '
        'sopra1a
        '
        Me.sopra1a.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1a.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1a.Controls.Add(Me.titolo_form)
        Me.sopra1a.Location = New System.Drawing.Point(0, 1)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(385, 49)
        Me.sopra1a.TabIndex = 2304
        '
        'ButtonX1
        '
        Me.ButtonX1.Active = False
        Me.ButtonX1.Activecolor = System.Drawing.Color.White
        Me.ButtonX1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonX1.BackColor = System.Drawing.Color.White
        Me.ButtonX1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ButtonX1.BorderRadius = 0
        Me.ButtonX1.ButtonText = " &Sposta"
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.DisabledColor = System.Drawing.Color.Gray
        Me.ButtonX1.Iconcolor = System.Drawing.Color.Transparent
        Me.ButtonX1.Iconimage = Nothing
        Me.ButtonX1.Iconimage_right = Nothing
        Me.ButtonX1.Iconimage_right_Selected = Nothing
        Me.ButtonX1.Iconimage_Selected = Nothing
        Me.ButtonX1.IconMarginLeft = 0
        Me.ButtonX1.IconMarginRight = 0
        Me.ButtonX1.IconRightVisible = True
        Me.ButtonX1.IconRightZoom = 0R
        Me.ButtonX1.IconVisible = True
        Me.ButtonX1.IconZoom = 90.0R
        Me.ButtonX1.IsTab = False
        Me.ButtonX1.Location = New System.Drawing.Point(34, 289)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Normalcolor = System.Drawing.Color.White
        Me.ButtonX1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonX1.OnHoverTextColor = System.Drawing.Color.White
        Me.ButtonX1.selected = False
        Me.ButtonX1.Size = New System.Drawing.Size(316, 35)
        Me.ButtonX1.TabIndex = 2305
        Me.ButtonX1.Text = " &Sposta"
        Me.ButtonX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButtonX1.Textcolor = System.Drawing.Color.Black
        Me.ButtonX1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(34, 281)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(315, 5)
        Me.Panel_button.TabIndex = 2306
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
        'sposta_sotto_carpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(385, 346)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.nome_sottocarpetta)
        Me.Controls.Add(Me.imgicona)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.KryptonLabel8)
        Me.Controls.Add(Me.carpette)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "sposta_sotto_carpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sposta Sottocarpetta"
        CType(Me.carpette, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents nome_sottocarpetta As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents imgicona As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents carpette As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents sopra1a As Guna.UI.WinForms.GunaPanel
    Friend WithEvents ButtonX1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
