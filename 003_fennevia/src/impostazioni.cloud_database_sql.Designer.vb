Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Imports Bunifu.UI.WinForms

Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni))
        Dim StateProperties9 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties10 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties11 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties12 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.percorsodropbox.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorsodropbox.IconPadding = 6
        Me.percorsodropbox.IconRight = Nothing
        Me.percorsodropbox.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.percorsodropbox.Lines = New String(-1) {}
        Me.percorsodropbox.Location = New System.Drawing.Point(75, 122)
        Me.percorsodropbox.MaxLength = 32767
        Me.percorsodropbox.MinimumSize = New System.Drawing.Size(100, 15)
        Me.percorsodropbox.Modified = False
        Me.percorsodropbox.Multiline = False
        Me.percorsodropbox.Name = "percorsodropbox"
        StateProperties9.BorderColor = System.Drawing.Color.Silver
        StateProperties9.FillColor = System.Drawing.Color.Empty
        StateProperties9.ForeColor = System.Drawing.Color.Empty
        StateProperties9.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorsodropbox.OnActiveState = StateProperties9
        StateProperties10.BorderColor = System.Drawing.Color.Empty
        StateProperties10.FillColor = System.Drawing.Color.White
        StateProperties10.ForeColor = System.Drawing.Color.Empty
        StateProperties10.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorsodropbox.OnDisabledState = StateProperties10
        StateProperties11.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties11.FillColor = System.Drawing.Color.Empty
        StateProperties11.ForeColor = System.Drawing.Color.Empty
        StateProperties11.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorsodropbox.OnHoverState = StateProperties11
        StateProperties12.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties12.FillColor = System.Drawing.Color.White
        StateProperties12.ForeColor = System.Drawing.Color.Empty
        StateProperties12.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.percorsodropbox.OnIdleState = StateProperties12
        Me.percorsodropbox.Padding = New System.Windows.Forms.Padding(3)
        Me.percorsodropbox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.percorsodropbox.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.percorsodropbox.PlaceholderText = "Percoso"
        Me.percorsodropbox.ReadOnly = True
        Me.percorsodropbox.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.percorsodropbox.SelectedText = ""
        Me.percorsodropbox.SelectionLength = 0
        Me.percorsodropbox.SelectionStart = 0
        Me.percorsodropbox.ShortcutsEnabled = True
        Me.percorsodropbox.Size = New System.Drawing.Size(275, 35)
        Me.percorsodropbox.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.percorsodropbox.TabIndex = 2306
        Me.percorsodropbox.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.percorsodropbox.TextMarginBottom = 0
        Me.percorsodropbox.TextMarginLeft = 6
        Me.percorsodropbox.TextMarginTop = 0
        Me.percorsodropbox.TextPlaceholder = "Percoso"
        Me.BunifuToolTip1.SetToolTip(Me.percorsodropbox, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.percorsodropbox, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.percorsodropbox, "")
        Me.percorsodropbox.UseSystemPasswordChar = False
        Me.percorsodropbox.WordWrap = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Silver
        Me.Panel10.Location = New System.Drawing.Point(364, 122)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(5, 35)
        Me.Panel10.TabIndex = 2305
        Me.BunifuToolTip1.SetToolTip(Me.Panel10, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel10, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel10, "")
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
        Me.Button1.Location = New System.Drawing.Point(371, 122)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(51, 35)
        Me.Button1.TabIndex = 2304
        Me.Button1.Text = "&Sfoglia"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BunifuToolTip1.SetToolTip(Me.Button1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button1, "")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'bt_salva_cloud
        '
        Me.bt_salva_cloud.Active = False
        Me.bt_salva_cloud.Activecolor = System.Drawing.Color.White
        Me.bt_salva_cloud.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_salva_cloud.BackColor = System.Drawing.Color.White
        Me.bt_salva_cloud.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_salva_cloud.BorderRadius = 0
        Me.bt_salva_cloud.ButtonText = " &Salva modifiche"
        Me.bt_salva_cloud.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salva_cloud.DisabledColor = System.Drawing.Color.Gray
        Me.bt_salva_cloud.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_salva_cloud.Iconimage = Nothing
        Me.bt_salva_cloud.Iconimage_right = Nothing
        Me.bt_salva_cloud.Iconimage_right_Selected = Nothing
        Me.bt_salva_cloud.Iconimage_Selected = Nothing
        Me.bt_salva_cloud.IconMarginLeft = 0
        Me.bt_salva_cloud.IconMarginRight = 0
        Me.bt_salva_cloud.IconRightVisible = True
        Me.bt_salva_cloud.IconRightZoom = 0.0R
        Me.bt_salva_cloud.IconVisible = True
        Me.bt_salva_cloud.IconZoom = 90.0R
        Me.bt_salva_cloud.IsTab = False
        Me.bt_salva_cloud.Location = New System.Drawing.Point(323, 455)
        Me.bt_salva_cloud.Name = "bt_salva_cloud"
        Me.bt_salva_cloud.Normalcolor = System.Drawing.Color.White
        Me.bt_salva_cloud.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_salva_cloud.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_salva_cloud.selected = False
        Me.bt_salva_cloud.Size = New System.Drawing.Size(205, 35)
        Me.bt_salva_cloud.TabIndex = 2302
        Me.bt_salva_cloud.Text = " &Salva modifiche"
        Me.bt_salva_cloud.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_salva_cloud.Textcolor = System.Drawing.Color.Black
        Me.bt_salva_cloud.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BunifuToolTip1.SetToolTip(Me.bt_salva_cloud, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bt_salva_cloud, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bt_salva_cloud, "")
        '
        'Panel13
        '
        Me.Panel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel13.Location = New System.Drawing.Point(323, 448)
        Me.Panel13.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(204, 5)
        Me.Panel13.TabIndex = 2303
        Me.BunifuToolTip1.SetToolTip(Me.Panel13, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Panel13, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Panel13, "")
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(507, 261)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(128, 19)
        Me.KryptonLabel19.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel19.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel19.TabIndex = 1136
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel19, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel19, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel19, "")
        Me.KryptonLabel19.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel19.Values.Text = "Cloud personalizzato :"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 6.75!)
        Me.Label12.Location = New System.Drawing.Point(508, 356)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(212, 12)
        Me.Label12.TabIndex = 1135
        Me.Label12.Text = "(Seleziona una cartella condivisa collegata al servizio."
        Me.BunifuToolTip1.SetToolTip(Me.Label12, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label12, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label12, "")
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(505, 293)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(98, 19)
        Me.KryptonLabel11.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel11.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel11.TabIndex = 1133
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel11, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel11, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel11, "")
        Me.KryptonLabel11.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel11.Values.Text = "Percorso cartella :"
        '
        'GunaSeparator20
        '
        Me.GunaSeparator20.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator20.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator20.Location = New System.Drawing.Point(510, 309)
        Me.GunaSeparator20.Name = "GunaSeparator20"
        Me.GunaSeparator20.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator20.TabIndex = 1134
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator20, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator20, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator20, "")
        '
        'GunaSeparator21
        '
        Me.GunaSeparator21.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator21.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator21.Location = New System.Drawing.Point(510, 278)
        Me.GunaSeparator21.Name = "GunaSeparator21"
        Me.GunaSeparator21.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator21.TabIndex = 1132
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator21, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator21, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator21, "")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label13.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label13.Location = New System.Drawing.Point(507, 372)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(279, 13)
        Me.Label13.TabIndex = 1129
        Me.Label13.Text = "Abilita il salvataggio automatico ad ogni inserimento"
        Me.BunifuToolTip1.SetToolTip(Me.Label13, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label13, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label13, "")
        '
        'ReflectionImage6
        '
        Me.ReflectionImage6.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage6.Image = CType(resources.GetObject("ReflectionImage6.Image"), System.Drawing.Image)
        Me.ReflectionImage6.Location = New System.Drawing.Point(452, 263)
        Me.ReflectionImage6.Name = "ReflectionImage6"
        Me.ReflectionImage6.Size = New System.Drawing.Size(45, 70)
        Me.ReflectionImage6.TabIndex = 1126
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage6, "")
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 6.75!)
        Me.Label6.Location = New System.Drawing.Point(508, 160)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(212, 12)
        Me.Label6.TabIndex = 1125
        Me.Label6.Text = "(Seleziona una cartella condivisa collegata al servizio."
        Me.BunifuToolTip1.SetToolTip(Me.Label6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label6, "")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 6.75!)
        Me.Label2.Location = New System.Drawing.Point(73, 161)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(212, 12)
        Me.Label2.TabIndex = 1124
        Me.Label2.Text = "(Seleziona una cartella condivisa collegata al servizio."
        Me.BunifuToolTip1.SetToolTip(Me.Label2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label2, "")
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(505, 97)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(98, 19)
        Me.KryptonLabel10.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel10.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel10.TabIndex = 1122
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel10, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel10, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel10, "")
        Me.KryptonLabel10.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel10.Values.Text = "Percorso cartella :"
        '
        'GunaSeparator12
        '
        Me.GunaSeparator12.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator12.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator12.Location = New System.Drawing.Point(510, 113)
        Me.GunaSeparator12.Name = "GunaSeparator12"
        Me.GunaSeparator12.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator12.TabIndex = 1123
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator12, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator12, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator12, "")
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(505, 66)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(86, 19)
        Me.KryptonLabel18.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel18.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel18.TabIndex = 1120
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel18, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel18, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel18, "")
        Me.KryptonLabel18.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel18.Values.Text = "Google Drive :"
        '
        'GunaSeparator19
        '
        Me.GunaSeparator19.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator19.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator19.Location = New System.Drawing.Point(510, 82)
        Me.GunaSeparator19.Name = "GunaSeparator19"
        Me.GunaSeparator19.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator19.TabIndex = 1121
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator19, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator19, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator19, "")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label11.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label11.Location = New System.Drawing.Point(507, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(279, 13)
        Me.Label11.TabIndex = 1114
        Me.Label11.Text = "Abilita il salvataggio automatico ad ogni inserimento"
        Me.BunifuToolTip1.SetToolTip(Me.Label11, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label11, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label11, "")
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(70, 294)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(98, 19)
        Me.KryptonLabel15.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel15.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel15.TabIndex = 1111
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel15, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel15, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel15, "")
        Me.KryptonLabel15.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel15.Values.Text = "Percorso cartella :"
        '
        'GunaSeparator10
        '
        Me.GunaSeparator10.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator10.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator10.Location = New System.Drawing.Point(75, 310)
        Me.GunaSeparator10.Name = "GunaSeparator10"
        Me.GunaSeparator10.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator10.TabIndex = 1112
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator10, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator10, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator10, "")
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(70, 263)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(66, 19)
        Me.KryptonLabel17.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel17.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel17.TabIndex = 1109
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel17, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel17, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel17, "")
        Me.KryptonLabel17.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel17.Values.Text = "OneDrive :"
        '
        'GunaSeparator11
        '
        Me.GunaSeparator11.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator11.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator11.Location = New System.Drawing.Point(75, 279)
        Me.GunaSeparator11.Name = "GunaSeparator11"
        Me.GunaSeparator11.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator11.TabIndex = 1110
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator11, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator11, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator11, "")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label7.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label7.Location = New System.Drawing.Point(72, 373)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(279, 13)
        Me.Label7.TabIndex = 1103
        Me.Label7.Text = "Abilita il salvataggio automatico ad ogni inserimento"
        Me.BunifuToolTip1.SetToolTip(Me.Label7, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label7, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label7, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 6.75!)
        Me.Label10.Location = New System.Drawing.Point(73, 355)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(212, 12)
        Me.Label10.TabIndex = 1102
        Me.Label10.Text = "(Seleziona una cartella condivisa collegata al servizio."
        Me.BunifuToolTip1.SetToolTip(Me.Label10, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label10, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label10, "")
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(70, 98)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(98, 19)
        Me.KryptonLabel9.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel9.TabIndex = 1100
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel9, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel9, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel9, "")
        Me.KryptonLabel9.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel9.Values.Text = "Percorso cartella :"
        '
        'GunaSeparator9
        '
        Me.GunaSeparator9.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator9.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator9.Location = New System.Drawing.Point(75, 114)
        Me.GunaSeparator9.Name = "GunaSeparator9"
        Me.GunaSeparator9.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator9.TabIndex = 1101
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator9, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator9, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator9, "")
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(70, 67)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(64, 19)
        Me.KryptonLabel14.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel14.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel14.TabIndex = 1098
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel14, "")
        Me.KryptonLabel14.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel14.Values.Text = "DropBox :"
        '
        'GunaSeparator8
        '
        Me.GunaSeparator8.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator8.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator8.Location = New System.Drawing.Point(75, 83)
        Me.GunaSeparator8.Name = "GunaSeparator8"
        Me.GunaSeparator8.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator8.TabIndex = 1099
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator8, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator8, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator8, "")
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(323, 29)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(269, 20)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 1096
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel6, "")
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "IMPOSTAZIONE PER I VARI SERVIZI CLOUD :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(339, 45)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 1097
        Me.BunifuToolTip1.SetToolTip(Me.GunaSeparator4, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.GunaSeparator4, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.GunaSeparator4, "")
        '
        'autosavepersonalizzato
        '
        Me.autosavepersonalizzato.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.autosavepersonalizzato.Location = New System.Drawing.Point(510, 392)
        Me.autosavepersonalizzato.Name = "autosavepersonalizzato"
        Me.autosavepersonalizzato.Size = New System.Drawing.Size(66, 13)
        Me.autosavepersonalizzato.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.autosavepersonalizzato.TabIndex = 382
        Me.BunifuToolTip1.SetToolTip(Me.autosavepersonalizzato, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.autosavepersonalizzato, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.autosavepersonalizzato, "")
        '
        'autosavegoogledrive
        '
        Me.autosavegoogledrive.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.autosavegoogledrive.Location = New System.Drawing.Point(510, 197)
        Me.autosavegoogledrive.Name = "autosavegoogledrive"
        Me.autosavegoogledrive.Size = New System.Drawing.Size(66, 13)
        Me.autosavegoogledrive.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.autosavegoogledrive.TabIndex = 381
        Me.BunifuToolTip1.SetToolTip(Me.autosavegoogledrive, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.autosavegoogledrive, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.autosavegoogledrive, "")
        '
        'autosaveonedrive
        '
        Me.autosaveonedrive.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.autosaveonedrive.Location = New System.Drawing.Point(75, 392)
        Me.autosaveonedrive.Name = "autosaveonedrive"
        Me.autosaveonedrive.Size = New System.Drawing.Size(66, 13)
        Me.autosaveonedrive.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.autosaveonedrive.TabIndex = 380
        Me.BunifuToolTip1.SetToolTip(Me.autosaveonedrive, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.autosaveonedrive, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.autosaveonedrive, "")
        '
        'autosavedropbox
        '
        Me.autosavedropbox.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.autosavedropbox.Location = New System.Drawing.Point(75, 198)
        Me.autosavedropbox.Name = "autosavedropbox"
        Me.autosavedropbox.Size = New System.Drawing.Size(66, 13)
        Me.autosavedropbox.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.autosavedropbox.TabIndex = 379
        Me.BunifuToolTip1.SetToolTip(Me.autosavedropbox, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.autosavedropbox, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.autosavedropbox, "")
        '
        'KryptonPanel17
        '
        Me.KryptonPanel17.Controls.Add(Me.Label34)
        Me.KryptonPanel17.Controls.Add(Me.Label30)
        Me.KryptonPanel17.Location = New System.Drawing.Point(453, 228)
        Me.KryptonPanel17.Name = "KryptonPanel17"
        Me.KryptonPanel17.Size = New System.Drawing.Size(404, 12)
        Me.KryptonPanel17.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KryptonPanel17.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel17.TabIndex = 372
        Me.BunifuToolTip1.SetToolTip(Me.KryptonPanel17, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonPanel17, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonPanel17, "")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(3, -1)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(49, 13)
        Me.Label34.TabIndex = 36
        Me.Label34.Text = "Stato : "
        Me.BunifuToolTip1.SetToolTip(Me.Label34, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label34, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label34, "")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(49, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(165, 13)
        Me.Label30.TabIndex = 37
        Me.Label30.Text = "Percorso trovato per GoogleDrive"
        Me.BunifuToolTip1.SetToolTip(Me.Label30, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label30, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label30, "")
        '
        'KryptonPanel16
        '
        Me.KryptonPanel16.Controls.Add(Me.Label26)
        Me.KryptonPanel16.Controls.Add(Me.Label27)
        Me.KryptonPanel16.Location = New System.Drawing.Point(18, 229)
        Me.KryptonPanel16.Name = "KryptonPanel16"
        Me.KryptonPanel16.Size = New System.Drawing.Size(404, 12)
        Me.KryptonPanel16.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.KryptonPanel16.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel16.TabIndex = 371
        Me.BunifuToolTip1.SetToolTip(Me.KryptonPanel16, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonPanel16, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonPanel16, "")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(3, -1)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(49, 13)
        Me.Label26.TabIndex = 27
        Me.Label26.Text = "Stato : "
        Me.BunifuToolTip1.SetToolTip(Me.Label26, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label26, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label26, "")
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(49, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(147, 13)
        Me.Label27.TabIndex = 28
        Me.Label27.Text = "Percorso trovato per DropBox"
        Me.BunifuToolTip1.SetToolTip(Me.Label27, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label27, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label27, "")
        '
        'KryptonPanel15
        '
        Me.KryptonPanel15.Controls.Add(Me.Label29)
        Me.KryptonPanel15.Controls.Add(Me.Label28)
        Me.KryptonPanel15.Location = New System.Drawing.Point(18, 421)
        Me.KryptonPanel15.Name = "KryptonPanel15"
        Me.KryptonPanel15.Size = New System.Drawing.Size(404, 12)
        Me.KryptonPanel15.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.KryptonPanel15.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel15.TabIndex = 370
        Me.BunifuToolTip1.SetToolTip(Me.KryptonPanel15, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonPanel15, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonPanel15, "")
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(2, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 28
        Me.Label29.Text = "Stato : "
        Me.BunifuToolTip1.SetToolTip(Me.Label29, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label29, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label29, "")
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(49, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(151, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Percorso trovato per OneDrive"
        Me.BunifuToolTip1.SetToolTip(Me.Label28, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label28, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label28, "")
        '
        'KryptonPanel14
        '
        Me.KryptonPanel14.Controls.Add(Me.Label21)
        Me.KryptonPanel14.Controls.Add(Me.Label15)
        Me.KryptonPanel14.Location = New System.Drawing.Point(452, 421)
        Me.KryptonPanel14.Name = "KryptonPanel14"
        Me.KryptonPanel14.Size = New System.Drawing.Size(405, 12)
        Me.KryptonPanel14.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KryptonPanel14.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel14.TabIndex = 369
        Me.BunifuToolTip1.SetToolTip(Me.KryptonPanel14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonPanel14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonPanel14, "")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(3, -1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "Stato : "
        Me.BunifuToolTip1.SetToolTip(Me.Label21, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label21, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label21, "")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(49, -1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(210, 13)
        Me.Label15.TabIndex = 264
        Me.Label15.Text = "Percorso trovato per il cloud Personalizzato"
        Me.BunifuToolTip1.SetToolTip(Me.Label15, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label15, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label15, "")
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(763, 394)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.KryptonButton3.Size = New System.Drawing.Size(57, 18)
        Me.KryptonButton3.StateCommon.Content.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonButton3.TabIndex = 364
        Me.BunifuToolTip1.SetToolTip(Me.KryptonButton3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonButton3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonButton3, "")
        Me.KryptonButton3.Values.Image = CType(resources.GetObject("KryptonButton3.Values.Image"), System.Drawing.Image)
        Me.KryptonButton3.Values.Text = "Disattiva"
        '
        'ReflectionImage3
        '
        Me.ReflectionImage3.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage3.Image = CType(resources.GetObject("ReflectionImage3.Image"), System.Drawing.Image)
        Me.ReflectionImage3.Location = New System.Drawing.Point(452, 67)
        Me.ReflectionImage3.Name = "ReflectionImage3"
        Me.ReflectionImage3.Size = New System.Drawing.Size(45, 70)
        Me.ReflectionImage3.TabIndex = 362
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage3, "")
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(18, 278)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(46, 70)
        Me.ReflectionImage1.TabIndex = 361
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage1, "")
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage2.Image = CType(resources.GetObject("ReflectionImage2.Image"), System.Drawing.Image)
        Me.ReflectionImage2.Location = New System.Drawing.Point(18, 67)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(45, 70)
        Me.ReflectionImage2.TabIndex = 360
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage2, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage2, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage2, "")
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(72, 177)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(279, 13)
        Me.Label33.TabIndex = 346
        Me.Label33.Text = "Abilita il salvataggio automatico ad ogni inserimento"
        Me.BunifuToolTip1.SetToolTip(Me.Label33, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label33, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label33, "")
        '
        'tabella_gestione_admin
        '
        Me.tabella_gestione_admin.Controls.Add(Me.KryptonGroupBox1)
        Me.tabella_gestione_admin.Controls.Add(Me.KryptonGroupBox10)
        Me.tabella_gestione_admin.Controls.Add(Me.KryptonGroupBox9)
        Me.tabella_gestione_admin.Controls.Add(Me.KryptonGroupBox8)
        Me.tabella_gestione_admin.Controls.Add(Me.KryptonGroupBox7)
        Me.tabella_gestione_admin.Location = New System.Drawing.Point(11, 92)
        Me.tabella_gestione_admin.Name = "tabella_gestione_admin"
        Me.tabella_gestione_admin.Size = New System.Drawing.Size(880, 502)
        Me.tabella_gestione_admin.TabIndex = 1103
        Me.BunifuToolTip1.SetToolTip(Me.tabella_gestione_admin, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.tabella_gestione_admin, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.tabella_gestione_admin, "")
        '
        'KryptonGroupBox1
        '
        Me.KryptonGroupBox1.GroupBackStyle = CType(1, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonGroupBox1.Location = New System.Drawing.Point(386, 344)
        Me.KryptonGroupBox1.Name = "KryptonGroupBox1"
        '
        'KryptonGroupBox1.Panel
        '
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Button15)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txt_passw)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.ck_db_sql)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Label16)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txt_userid)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Label20)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Button14)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txt_nomedb)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Label22)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.txt_nomeistanza)
        Me.KryptonGroupBox1.Panel.Controls.Add(Me.Label36)
        Me.BunifuToolTip1.SetToolTip(Me.KryptonGroupBox1.Panel, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonGroupBox1.Panel, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonGroupBox1.Panel, "")
        Me.KryptonGroupBox1.Size = New System.Drawing.Size(480, 151)
        Me.KryptonGroupBox1.TabIndex = 276
        Me.KryptonGroupBox1.Text = "Database SQL"
        Me.BunifuToolTip1.SetToolTip(Me.KryptonGroupBox1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonGroupBox1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonGroupBox1, "")
        Me.KryptonGroupBox1.Values.Heading = "Database SQL"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(309, 100)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(75, 23)
        Me.Button15.TabIndex = 276
        Me.Button15.Text = "Test"
        Me.BunifuToolTip1.SetToolTip(Me.Button15, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button15, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button15, "")
        Me.Button15.UseVisualStyleBackColor = True
        '
        'txt_passw
        '
        Me.txt_passw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_passw.Location = New System.Drawing.Point(88, 77)
        Me.txt_passw.Name = "txt_passw"
        Me.txt_passw.Size = New System.Drawing.Size(378, 20)
        Me.txt_passw.TabIndex = 24
        Me.BunifuToolTip1.SetToolTip(Me.txt_passw, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.txt_passw, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.txt_passw, "")
        Me.txt_passw.UseSystemPasswordChar = True
        '
        'ck_db_sql
        '
        Me.ck_db_sql.AutoSize = True
        Me.ck_db_sql.BackColor = System.Drawing.Color.Transparent
        Me.ck_db_sql.Location = New System.Drawing.Point(8, 104)
        Me.ck_db_sql.Name = "ck_db_sql"
        Me.ck_db_sql.Size = New System.Drawing.Size(96, 17)
        Me.ck_db_sql.TabIndex = 275
        Me.ck_db_sql.Text = "Database SQL"
        Me.BunifuToolTip1.SetToolTip(Me.ck_db_sql, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ck_db_sql, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ck_db_sql, "")
        Me.ck_db_sql.UseVisualStyleBackColor = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(4, 80)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(53, 13)
        Me.Label16.TabIndex = 23
        Me.Label16.Text = "Password"
        Me.BunifuToolTip1.SetToolTip(Me.Label16, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label16, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label16, "")
        '
        'txt_userid
        '
        Me.txt_userid.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_userid.Location = New System.Drawing.Point(88, 53)
        Me.txt_userid.Name = "txt_userid"
        Me.txt_userid.Size = New System.Drawing.Size(378, 20)
        Me.txt_userid.TabIndex = 21
        Me.BunifuToolTip1.SetToolTip(Me.txt_userid, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.txt_userid, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.txt_userid, "")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(3, 56)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 20
        Me.Label20.Text = "User ID"
        Me.BunifuToolTip1.SetToolTip(Me.Label20, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label20, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label20, "")
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(391, 100)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(75, 23)
        Me.Button14.TabIndex = 19
        Me.Button14.Text = "Salva"
        Me.BunifuToolTip1.SetToolTip(Me.Button14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button14, "")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'txt_nomedb
        '
        Me.txt_nomedb.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_nomedb.Location = New System.Drawing.Point(88, 29)
        Me.txt_nomedb.Name = "txt_nomedb"
        Me.txt_nomedb.Size = New System.Drawing.Size(378, 20)
        Me.txt_nomedb.TabIndex = 18
        Me.BunifuToolTip1.SetToolTip(Me.txt_nomedb, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.txt_nomedb, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.txt_nomedb, "")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(3, 32)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(53, 13)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "Nome DB"
        Me.BunifuToolTip1.SetToolTip(Me.Label22, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label22, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label22, "")
        '
        'txt_nomeistanza
        '
        Me.txt_nomeistanza.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_nomeistanza.Location = New System.Drawing.Point(88, 3)
        Me.txt_nomeistanza.Multiline = True
        Me.txt_nomeistanza.Name = "txt_nomeistanza"
        Me.txt_nomeistanza.Size = New System.Drawing.Size(378, 20)
        Me.txt_nomeistanza.TabIndex = 16
        Me.BunifuToolTip1.SetToolTip(Me.txt_nomeistanza, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.txt_nomeistanza, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.txt_nomeistanza, "")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(3, 6)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(72, 13)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "Nome Istanza"
        Me.BunifuToolTip1.SetToolTip(Me.Label36, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label36, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label36, "")
        '
        'KryptonGroupBox10
        '
        Me.KryptonGroupBox10.GroupBackStyle = CType(1, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
    End Sub
End Class
