<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class contatta_programmatore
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
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(contatta_programmatore))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.id_inst = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.nome_cognome = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.mittente = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.bt_invio = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txt_allegato = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator5 = New Guna.UI.WinForms.GunaSeparator()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.testo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(114, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(198, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "CONTATTA L'ASSISTENZA"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(22, 270)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(46, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 1129
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Testo  :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(27, 286)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 1130
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(22, 206)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(95, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel5.TabIndex = 1127
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "ID Installazione  :"
        '
        'id_inst
        '
        Me.id_inst.BackColor = System.Drawing.Color.Transparent
        Me.id_inst.BaseColor = System.Drawing.Color.Beige
        Me.id_inst.BorderColor = System.Drawing.Color.Gray
        Me.id_inst.BorderSize = 1
        Me.id_inst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.id_inst.FocusedBaseColor = System.Drawing.Color.White
        Me.id_inst.FocusedBorderColor = System.Drawing.Color.Teal
        Me.id_inst.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.id_inst.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.id_inst.ForeColor = System.Drawing.Color.Black
        Me.id_inst.Location = New System.Drawing.Point(22, 235)
        Me.id_inst.Name = "id_inst"
        Me.id_inst.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.id_inst.Radius = 2
        Me.id_inst.ReadOnly = True
        Me.id_inst.SelectedText = ""
        Me.id_inst.Size = New System.Drawing.Size(371, 26)
        Me.id_inst.TabIndex = 2
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(27, 222)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 1128
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(22, 138)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(111, 19)
        Me.KryptonLabel7.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel7.TabIndex = 1124
        Me.KryptonLabel7.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel7.Values.Text = "Nome e Cognome  :"
        '
        'nome_cognome
        '
        Me.nome_cognome.BackColor = System.Drawing.Color.Transparent
        Me.nome_cognome.BaseColor = System.Drawing.Color.LavenderBlush
        Me.nome_cognome.BorderColor = System.Drawing.Color.Gray
        Me.nome_cognome.BorderSize = 1
        Me.nome_cognome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_cognome.FocusedBaseColor = System.Drawing.Color.White
        Me.nome_cognome.FocusedBorderColor = System.Drawing.Color.Teal
        Me.nome_cognome.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.nome_cognome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nome_cognome.ForeColor = System.Drawing.Color.Black
        Me.nome_cognome.Location = New System.Drawing.Point(22, 169)
        Me.nome_cognome.Name = "nome_cognome"
        Me.nome_cognome.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nome_cognome.Radius = 2
        Me.nome_cognome.SelectedText = ""
        Me.nome_cognome.Size = New System.Drawing.Size(371, 26)
        Me.nome_cognome.TabIndex = 1
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(27, 155)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 1125
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(19, 71)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(46, 19)
        Me.KryptonLabel8.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel8.TabIndex = 1122
        Me.KryptonLabel8.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel8.Values.Text = "Email  :"
        '
        'mittente
        '
        Me.mittente.BackColor = System.Drawing.Color.Transparent
        Me.mittente.BaseColor = System.Drawing.Color.GhostWhite
        Me.mittente.BorderColor = System.Drawing.Color.Gray
        Me.mittente.BorderSize = 1
        Me.mittente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.FocusedBaseColor = System.Drawing.Color.White
        Me.mittente.FocusedBorderColor = System.Drawing.Color.Teal
        Me.mittente.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.mittente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mittente.ForeColor = System.Drawing.Color.Black
        Me.mittente.Location = New System.Drawing.Point(22, 99)
        Me.mittente.Name = "mittente"
        Me.mittente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.mittente.Radius = 2
        Me.mittente.SelectedText = ""
        Me.mittente.Size = New System.Drawing.Size(372, 26)
        Me.mittente.TabIndex = 0
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(24, 87)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 1123
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(417, 49)
        Me.sopra1.TabIndex = 2214
        '
        'bt_invio
        '
        Me.bt_invio.Active = False
        Me.bt_invio.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_invio.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_invio.BackColor = System.Drawing.Color.White
        Me.bt_invio.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_invio.BorderRadius = 0
        Me.bt_invio.ButtonText = " &Invio Modulo"
        Me.bt_invio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_invio.DisabledColor = System.Drawing.Color.Gray
        Me.bt_invio.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_invio.Iconimage = Nothing
        Me.bt_invio.Iconimage_right = Nothing
        Me.bt_invio.Iconimage_right_Selected = Nothing
        Me.bt_invio.Iconimage_Selected = Nothing
        Me.bt_invio.IconMarginLeft = 0
        Me.bt_invio.IconMarginRight = 0
        Me.bt_invio.IconRightVisible = True
        Me.bt_invio.IconRightZoom = 0.0R
        Me.bt_invio.IconVisible = True
        Me.bt_invio.IconZoom = 90.0R
        Me.bt_invio.IsTab = False
        Me.bt_invio.Location = New System.Drawing.Point(22, 495)
        Me.bt_invio.Name = "bt_invio"
        Me.bt_invio.Normalcolor = System.Drawing.Color.White
        Me.bt_invio.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_invio.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_invio.selected = False
        Me.bt_invio.Size = New System.Drawing.Size(372, 35)
        Me.bt_invio.TabIndex = 6
        Me.bt_invio.Text = " &Invio Modulo"
        Me.bt_invio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_invio.Textcolor = System.Drawing.Color.Black
        Me.bt_invio.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(22, 487)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(371, 5)
        Me.Panel_button.TabIndex = 2240
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(22, 404)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(60, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2242
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Allegato  :"
        '
        'txt_allegato
        '
        Me.txt_allegato.BackColor = System.Drawing.Color.Transparent
        Me.txt_allegato.BaseColor = System.Drawing.Color.Ivory
        Me.txt_allegato.BorderColor = System.Drawing.Color.Gray
        Me.txt_allegato.BorderSize = 1
        Me.txt_allegato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_allegato.FocusedBaseColor = System.Drawing.Color.White
        Me.txt_allegato.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txt_allegato.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_allegato.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_allegato.ForeColor = System.Drawing.Color.Black
        Me.txt_allegato.Location = New System.Drawing.Point(22, 433)
        Me.txt_allegato.Name = "txt_allegato"
        Me.txt_allegato.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_allegato.Radius = 2
        Me.txt_allegato.ReadOnly = True
        Me.txt_allegato.SelectedText = ""
        Me.txt_allegato.Size = New System.Drawing.Size(306, 26)
        Me.txt_allegato.TabIndex = 4
        '
        'GunaSeparator5
        '
        Me.GunaSeparator5.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator5.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator5.Location = New System.Drawing.Point(27, 420)
        Me.GunaSeparator5.Name = "GunaSeparator5"
        Me.GunaSeparator5.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator5.TabIndex = 2243
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.Silver
        Me.SidePanel_button.Location = New System.Drawing.Point(333, 433)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 26)
        Me.SidePanel_button.TabIndex = 2294
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Button1.Location = New System.Drawing.Point(340, 433)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 26)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "&Sfoglia"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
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
        'testo
        '
        Me.testo.AcceptsReturn = False
        Me.testo.AcceptsTab = False
        Me.testo.AnimationSpeed = 200
        Me.testo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.testo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.testo.AutoSizeHeight = True
        Me.testo.BackColor = System.Drawing.Color.White
        Me.testo.BackgroundImage = CType(resources.GetObject("testo.BackgroundImage"), System.Drawing.Image)
        Me.testo.BorderColorActive = System.Drawing.Color.Silver
        Me.testo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.testo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testo.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testo.BorderRadius = 5
        Me.testo.BorderThickness = 1
        Me.testo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.testo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.testo.DefaultText = ""
        Me.testo.FillColor = System.Drawing.Color.White
        Me.testo.ForeColor = System.Drawing.Color.Black
        Me.testo.HideSelection = True
        Me.testo.IconLeft = Nothing
        Me.testo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.IconPadding = 6
        Me.testo.IconRight = Nothing
        Me.testo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.Lines = New String(-1) {}
        Me.testo.Location = New System.Drawing.Point(22, 302)
        Me.testo.MaxLength = 32767
        Me.testo.MinimumSize = New System.Drawing.Size(100, 15)
        Me.testo.Modified = False
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        StateProperties1.BorderColor = System.Drawing.Color.Silver
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.Empty
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Black
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnIdleState = StateProperties4
        Me.testo.Padding = New System.Windows.Forms.Padding(3)
        Me.testo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testo.PlaceholderForeColor = System.Drawing.Color.Gray
        Me.testo.PlaceholderText = "Inserisci il testo della mail prima di inviarla."
        Me.testo.ReadOnly = False
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.testo.SelectedText = ""
        Me.testo.SelectionLength = 0
        Me.testo.SelectionStart = 0
        Me.testo.ShortcutsEnabled = True
        Me.testo.Size = New System.Drawing.Size(371, 96)
        Me.testo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.testo.TabIndex = 2295
        Me.testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.testo.TextMarginBottom = 0
        Me.testo.TextMarginLeft = 6
        Me.testo.TextMarginTop = 0
        Me.testo.TextPlaceholder = "Inserisci il testo della mail prima di inviarla."
        Me.testo.UseSystemPasswordChar = False
        Me.testo.WordWrap = True
        '
        'contatta_programmatore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(417, 537)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.SidePanel_button)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.txt_allegato)
        Me.Controls.Add(Me.GunaSeparator5)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.GunaSeparator4)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.id_inst)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.KryptonLabel7)
        Me.Controls.Add(Me.nome_cognome)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.KryptonLabel8)
        Me.Controls.Add(Me.mittente)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.Controls.Add(Me.bt_invio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "contatta_programmatore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Invia E-mail"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator4 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents id_inst As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents nome_cognome As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents mittente As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator3 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents bt_invio As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txt_allegato As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator5 As Guna.UI.WinForms.GunaSeparator
    Private WithEvents SidePanel_button As Panel
    Private WithEvents Button1 As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents testo As Bunifu.UI.WinForms.BunifuTextBox
End Class
