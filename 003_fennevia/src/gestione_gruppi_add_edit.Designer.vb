<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_gruppi_add_edit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_gruppi_add_edit))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.nomegruppo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.bt_crea = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(108, 12)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(140, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Titolo del Gruppo"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(433, 49)
        Me.sopra1.TabIndex = 2209
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'nomegruppo
        '
        Me.nomegruppo.AcceptsReturn = False
        Me.nomegruppo.AcceptsTab = False
        Me.nomegruppo.AnimationSpeed = 200
        Me.nomegruppo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.nomegruppo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.nomegruppo.BackColor = System.Drawing.Color.White
        Me.nomegruppo.BackgroundImage = CType(resources.GetObject("nomegruppo.BackgroundImage"), System.Drawing.Image)
        Me.nomegruppo.BorderColorActive = System.Drawing.Color.Silver
        Me.nomegruppo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.nomegruppo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nomegruppo.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nomegruppo.BorderRadius = 5
        Me.nomegruppo.BorderThickness = 1
        Me.nomegruppo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.nomegruppo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nomegruppo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.nomegruppo.DefaultText = ""
        Me.nomegruppo.FillColor = System.Drawing.Color.White
        Me.nomegruppo.HideSelection = True
        Me.nomegruppo.IconLeft = CType(resources.GetObject("nomegruppo.IconLeft"), System.Drawing.Image)
        Me.nomegruppo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomegruppo.IconPadding = 6
        Me.nomegruppo.IconRight = Nothing
        Me.nomegruppo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.nomegruppo.Lines = New String(-1) {}
        Me.nomegruppo.Location = New System.Drawing.Point(20, 85)
        Me.nomegruppo.MaxLength = 32767
        Me.nomegruppo.MinimumSize = New System.Drawing.Size(100, 15)
        Me.nomegruppo.Modified = False
        Me.nomegruppo.Multiline = False
        Me.nomegruppo.Name = "nomegruppo"
        StateProperties1.BorderColor = System.Drawing.Color.Silver
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomegruppo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.Empty
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomegruppo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomegruppo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.nomegruppo.OnIdleState = StateProperties4
        Me.nomegruppo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nomegruppo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.nomegruppo.PlaceholderText = "Titolo del gruppo"
        Me.nomegruppo.ReadOnly = False
        Me.nomegruppo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.nomegruppo.SelectedText = ""
        Me.nomegruppo.SelectionLength = 0
        Me.nomegruppo.SelectionStart = 0
        Me.nomegruppo.ShortcutsEnabled = True
        Me.nomegruppo.Size = New System.Drawing.Size(393, 26)
        Me.nomegruppo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.nomegruppo.TabIndex = 2210
        Me.nomegruppo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.nomegruppo.TextMarginBottom = 0
        Me.nomegruppo.TextMarginLeft = 6
        Me.nomegruppo.TextMarginTop = 0
        Me.nomegruppo.TextPlaceholder = "Titolo del gruppo"
        Me.nomegruppo.UseSystemPasswordChar = False
        Me.nomegruppo.WordWrap = True
        '
        'bt_crea
        '
        Me.bt_crea.Active = False
        Me.bt_crea.Activecolor = System.Drawing.Color.White
        Me.bt_crea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_crea.BackColor = System.Drawing.Color.White
        Me.bt_crea.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_crea.BorderRadius = 0
        Me.bt_crea.ButtonText = "&Conferma"
        Me.bt_crea.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_crea.DisabledColor = System.Drawing.Color.Gray
        Me.bt_crea.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_crea.Iconimage = Nothing
        Me.bt_crea.Iconimage_right = Nothing
        Me.bt_crea.Iconimage_right_Selected = Nothing
        Me.bt_crea.Iconimage_Selected = Nothing
        Me.bt_crea.IconMarginLeft = 0
        Me.bt_crea.IconMarginRight = 0
        Me.bt_crea.IconRightVisible = True
        Me.bt_crea.IconRightZoom = 0R
        Me.bt_crea.IconVisible = True
        Me.bt_crea.IconZoom = 90.0R
        Me.bt_crea.IsTab = False
        Me.bt_crea.Location = New System.Drawing.Point(20, 159)
        Me.bt_crea.Name = "bt_crea"
        Me.bt_crea.Normalcolor = System.Drawing.Color.White
        Me.bt_crea.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_crea.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_crea.selected = False
        Me.bt_crea.Size = New System.Drawing.Size(393, 35)
        Me.bt_crea.TabIndex = 2269
        Me.bt_crea.Text = "&Conferma"
        Me.bt_crea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_crea.Textcolor = System.Drawing.Color.Black
        Me.bt_crea.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(20, 150)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(392, 5)
        Me.Panel7.TabIndex = 2270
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
        'gestione_gruppi_add_edit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(433, 210)
        Me.Controls.Add(Me.bt_crea)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.nomegruppo)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_gruppi_add_edit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nome del gruppo"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents nomegruppo As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents bt_crea As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
