<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class converti_sottocarpetta_in_carpetta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(converti_sottocarpetta_in_carpetta))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.testo = New DevComponents.DotNetBar.LabelX()
        Me.titolo = New System.Windows.Forms.Label()
        Me.ico = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.lista_finale = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader10 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lista_iniziale = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader12 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.carpetta_iniziale = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout
        Me.SuspendLayout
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
        Me.testo.Location = New System.Drawing.Point(130, 79)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(277, 134)
        Me.testo.TabIndex = 383
        Me.testo.Text = "Con questa funzione puoi convertire una sottocarpetta in carpetta."
        Me.testo.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.testo.WordWrap = true
        '
        'titolo
        '
        Me.titolo.AutoSize = true
        Me.titolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo.Location = New System.Drawing.Point(126, 61)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(258, 16)
        Me.titolo.TabIndex = 382
        Me.titolo.Text = "Converti la Sottocarpetta in Carpetta"
        '
        'ico
        '
        '
        '
        '
        Me.ico.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ico.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ico.Image = CType(resources.GetObject("ico.Image"),System.Drawing.Image)
        Me.ico.Location = New System.Drawing.Point(32, 55)
        Me.ico.Name = "ico"
        Me.ico.Size = New System.Drawing.Size(86, 137)
        Me.ico.TabIndex = 381
        '
        'lista_finale
        '
        Me.lista_finale.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lista_finale.HideSelection = false
        Me.lista_finale.Location = New System.Drawing.Point(576, 224)
        Me.lista_finale.Name = "lista_finale"
        Me.lista_finale.Size = New System.Drawing.Size(394, 168)
        Me.lista_finale.TabIndex = 466
        Me.lista_finale.UseCompatibleStateImageBehavior = false
        Me.lista_finale.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "ID"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Nome"
        Me.ColumnHeader7.Width = 0
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Carpetta"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Sottocarpetta"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Fascicolo"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Sottofascicolo"
        '
        'lista_iniziale
        '
        Me.lista_iniziale.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader14, Me.ColumnHeader12, Me.ColumnHeader13})
        Me.lista_iniziale.HideSelection = false
        Me.lista_iniziale.Location = New System.Drawing.Point(576, 50)
        Me.lista_iniziale.Name = "lista_iniziale"
        Me.lista_iniziale.Size = New System.Drawing.Size(763, 168)
        Me.lista_iniziale.TabIndex = 465
        Me.lista_iniziale.UseCompatibleStateImageBehavior = false
        Me.lista_iniziale.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "ID"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Nome"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Sottocarpetta"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Fascicolo"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Sottofascicolo"
        Me.ColumnHeader5.Width = 108
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "icona_sottocarpetta"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Icona_fascicolo"
        Me.ColumnHeader12.Width = 129
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "icona_sottofascicolo"
        Me.ColumnHeader13.Width = 106
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = true
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12!)
        Me.titolo_form.ForeColor = System.Drawing.Color.Transparent
        Me.titolo_form.Location = New System.Drawing.Point(174, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(118, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "CONVERSIONE"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44,Byte),Integer), CType(CType(50,Byte),Integer), CType(CType(68,Byte),Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(467, 49)
        Me.sopra1.TabIndex = 2185
        '
        'label2
        '
        Me.label2.AutoSize = true
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(108, 207)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(91, 17)
        Me.label2.TabIndex = 2256
        Me.label2.Text = "Sottocarpetta"
        '
        'carpetta_iniziale
        '
        Me.carpetta_iniziale.AcceptsReturn = false
        Me.carpetta_iniziale.AcceptsTab = false
        Me.carpetta_iniziale.AnimationSpeed = 220
        Me.carpetta_iniziale.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.carpetta_iniziale.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.carpetta_iniziale.BackColor = System.Drawing.Color.Transparent
        Me.carpetta_iniziale.BackgroundImage = CType(resources.GetObject("carpetta_iniziale.BackgroundImage"),System.Drawing.Image)
        Me.carpetta_iniziale.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.carpetta_iniziale.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.carpetta_iniziale.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.carpetta_iniziale.BorderColorIdle = System.Drawing.Color.Silver
        Me.carpetta_iniziale.BorderRadius = 1
        Me.carpetta_iniziale.BorderThickness = 1
        Me.carpetta_iniziale.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.carpetta_iniziale.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.carpetta_iniziale.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.carpetta_iniziale.DefaultText = ""
        Me.carpetta_iniziale.FillColor = System.Drawing.Color.White
        Me.carpetta_iniziale.HideSelection = true
        Me.carpetta_iniziale.IconLeft = Nothing
        Me.carpetta_iniziale.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.carpetta_iniziale.IconPadding = 10
        Me.carpetta_iniziale.IconRight = Nothing
        Me.carpetta_iniziale.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.carpetta_iniziale.Lines = New String(-1) {}
        Me.carpetta_iniziale.Location = New System.Drawing.Point(109, 231)
        Me.carpetta_iniziale.MaxLength = 32767
        Me.carpetta_iniziale.MinimumSize = New System.Drawing.Size(100, 35)
        Me.carpetta_iniziale.Modified = false
        Me.carpetta_iniziale.Multiline = false
        Me.carpetta_iniziale.Name = "carpetta_iniziale"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.carpetta_iniziale.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.carpetta_iniziale.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105,Byte),Integer), CType(CType(181,Byte),Integer), CType(CType(255,Byte),Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.carpetta_iniziale.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.carpetta_iniziale.OnIdleState = StateProperties4
        Me.carpetta_iniziale.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.carpetta_iniziale.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.carpetta_iniziale.PlaceholderText = "Sottocarpetta da convertire"
        Me.carpetta_iniziale.ReadOnly = true
        Me.carpetta_iniziale.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.carpetta_iniziale.SelectedText = ""
        Me.carpetta_iniziale.SelectionLength = 0
        Me.carpetta_iniziale.SelectionStart = 0
        Me.carpetta_iniziale.ShortcutsEnabled = true
        Me.carpetta_iniziale.Size = New System.Drawing.Size(278, 35)
        Me.carpetta_iniziale.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.carpetta_iniziale.TabIndex = 2255
        Me.carpetta_iniziale.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.carpetta_iniziale.TextMarginBottom = 0
        Me.carpetta_iniziale.TextMarginLeft = 5
        Me.carpetta_iniziale.TextMarginTop = 0
        Me.carpetta_iniziale.TextPlaceholder = "Sottocarpetta da convertire"
        Me.carpetta_iniziale.UseSystemPasswordChar = false
        Me.carpetta_iniziale.WordWrap = true
        '
        'bt_ok
        '
        Me.bt_ok.Active = false
        Me.bt_ok.Activecolor = System.Drawing.Color.White
        Me.bt_ok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bt_ok.BackColor = System.Drawing.Color.White
        Me.bt_ok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ok.BorderRadius = 0
        Me.bt_ok.ButtonText = "&Effettua la conversione"
        Me.bt_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ok.DisabledColor = System.Drawing.Color.Gray
        Me.bt_ok.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_ok.Iconimage = Nothing
        Me.bt_ok.Iconimage_right = Nothing
        Me.bt_ok.Iconimage_right_Selected = Nothing
        Me.bt_ok.Iconimage_Selected = Nothing
        Me.bt_ok.IconMarginLeft = 0
        Me.bt_ok.IconMarginRight = 0
        Me.bt_ok.IconRightVisible = true
        Me.bt_ok.IconRightZoom = Double.Parse("0", System.Globalization.CultureInfo.InvariantCulture)
        Me.bt_ok.IconVisible = true
        Me.bt_ok.IconZoom = Double.Parse("90", System.Globalization.CultureInfo.InvariantCulture)
        Me.bt_ok.IsTab = false
        Me.bt_ok.Location = New System.Drawing.Point(30, 297)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = false
        Me.bt_ok.Size = New System.Drawing.Size(401, 35)
        Me.bt_ok.TabIndex = 2257
        Me.bt_ok.Text = "&Effettua la conversione"
        Me.bt_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ok.Textcolor = System.Drawing.Color.Black
        Me.bt_ok.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.Panel7.Location = New System.Drawing.Point(30, 288)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(400, 5)
        Me.Panel7.TabIndex = 2258
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = true
        Me.BunifuDragControl1.Horizontal = true
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = true
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = true
        Me.BunifuFormDock1.AllowFormDropShadow = true
        Me.BunifuFormDock1.AllowFormResizing = false
        Me.BunifuFormDock1.AllowHidingBottomRegion = true
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = true
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.BottomBorder.ShowBorder = true
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.LeftBorder.ShowBorder = true
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.RightBorder.ShowBorder = true
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.TopBorder.ShowBorder = true
        Me.BunifuFormDock1.ContainerControl = Me
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(202,Byte),Integer), CType(CType(215,Byte),Integer), CType(CType(233,Byte),Integer))
        Me.BunifuFormDock1.DockingIndicatorsOpacity = 0.5R
        Me.BunifuFormDock1.DockingOptions.DockAll = true
        Me.BunifuFormDock1.DockingOptions.DockBottomLeft = true
        Me.BunifuFormDock1.DockingOptions.DockBottomRight = true
        Me.BunifuFormDock1.DockingOptions.DockFullScreen = true
        Me.BunifuFormDock1.DockingOptions.DockLeft = true
        Me.BunifuFormDock1.DockingOptions.DockRight = true
        Me.BunifuFormDock1.DockingOptions.DockTopLeft = true
        Me.BunifuFormDock1.DockingOptions.DockTopRight = true
        Me.BunifuFormDock1.FormDraggingOpacity = 0.9R
        Me.BunifuFormDock1.ParentForm = Me
        Me.BunifuFormDock1.ShowCursorChanges = true
        Me.BunifuFormDock1.ShowDockingIndicators = true
        Me.BunifuFormDock1.TitleBarOptions.AllowFormDragging = true
        Me.BunifuFormDock1.TitleBarOptions.BunifuFormDock = Me.BunifuFormDock1
        Me.BunifuFormDock1.TitleBarOptions.DoubleClickToExpandWindow = false
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Nothing
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = true
        '
        'converti_sottocarpetta_in_carpetta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(467, 345)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.carpetta_iniziale)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.lista_finale)
        Me.Controls.Add(Me.lista_iniziale)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.ico)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "converti_sottocarpetta_in_carpetta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Converti la Sottocarpetta in Carpetta"
        Me.sopra1.ResumeLayout(false)
        Me.sopra1.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents testo As DevComponents.DotNetBar.LabelX
    Friend WithEvents titolo As System.Windows.Forms.Label
    Friend WithEvents ico As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents lista_finale As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lista_iniziale As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Private WithEvents label2 As System.Windows.Forms.Label
    Public WithEvents carpetta_iniziale As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
