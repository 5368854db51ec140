<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lista_promemoria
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lista_promemoria))
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.Panel_scadenze_attive = New System.Windows.Forms.Panel()
        Me.GunaShadowPanel3 = New Guna.UI.WinForms.GunaShadowPanel()
        Me.GunaPanel8 = New Guna.UI.WinForms.GunaPanel()
        Me.pn_list = New Guna.UI.WinForms.GunaPanel()
        Me.GunaLinePanel2 = New Guna.UI.WinForms.GunaLinePanel()
        Me.txt_proto = New Guna.UI.WinForms.GunaLabel()
        Me.txt_id = New Guna.UI.WinForms.GunaLabel()
        Me.txt_giorni_prima = New Guna.UI.WinForms.GunaLabel()
        Me.GunaLabel1 = New Guna.UI.WinForms.GunaLabel()
        Me.GunaLabel11 = New Guna.UI.WinForms.GunaLabel()
        Me.GunaLabel12 = New Guna.UI.WinForms.GunaLabel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.combo_selezione = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.sotto = New Guna.UI.WinForms.GunaPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ordina_data_a = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ordina_data_da = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.lista_per_la_stampa = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.sopra.SuspendLayout()
        Me.Panel_scadenze_attive.SuspendLayout()
        Me.GunaShadowPanel3.SuspendLayout()
        Me.GunaPanel8.SuspendLayout()
        Me.GunaLinePanel2.SuspendLayout()
        CType(Me.combo_selezione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sotto.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Location = New System.Drawing.Point(-1, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(966, 33)
        Me.sopra.TabIndex = 1102
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(288, 9)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(288, 15)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "LISTA DEI DOCUMENTI CON PROMEMORIA ATTIVO"
        '
        'Panel_scadenze_attive
        '
        Me.Panel_scadenze_attive.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_scadenze_attive.Controls.Add(Me.GunaShadowPanel3)
        Me.Panel_scadenze_attive.Location = New System.Drawing.Point(-1, 34)
        Me.Panel_scadenze_attive.Name = "Panel_scadenze_attive"
        Me.Panel_scadenze_attive.Size = New System.Drawing.Size(966, 482)
        Me.Panel_scadenze_attive.TabIndex = 1103
        '
        'GunaShadowPanel3
        '
        Me.GunaShadowPanel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GunaShadowPanel3.BackColor = System.Drawing.Color.Transparent
        Me.GunaShadowPanel3.BaseColor = System.Drawing.Color.Transparent
        Me.GunaShadowPanel3.Controls.Add(Me.GunaPanel8)
        Me.GunaShadowPanel3.Location = New System.Drawing.Point(4, 2)
        Me.GunaShadowPanel3.Name = "GunaShadowPanel3"
        Me.GunaShadowPanel3.Padding = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.GunaShadowPanel3.ShadowColor = System.Drawing.Color.Black
        Me.GunaShadowPanel3.ShadowDepth = 30
        Me.GunaShadowPanel3.Size = New System.Drawing.Size(959, 480)
        Me.GunaShadowPanel3.TabIndex = 630
        '
        'GunaPanel8
        '
        Me.GunaPanel8.BackColor = System.Drawing.Color.White
        Me.GunaPanel8.Controls.Add(Me.pn_list)
        Me.GunaPanel8.Controls.Add(Me.GunaLinePanel2)
        Me.GunaPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GunaPanel8.Location = New System.Drawing.Point(4, 2)
        Me.GunaPanel8.Name = "GunaPanel8"
        Me.GunaPanel8.Size = New System.Drawing.Size(951, 474)
        Me.GunaPanel8.TabIndex = 0
        '
        'pn_list
        '
        Me.pn_list.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pn_list.AutoScroll = True
        Me.pn_list.Location = New System.Drawing.Point(0, 50)
        Me.pn_list.Name = "pn_list"
        Me.pn_list.Size = New System.Drawing.Size(951, 424)
        Me.pn_list.TabIndex = 1
        '
        'GunaLinePanel2
        '
        Me.GunaLinePanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GunaLinePanel2.Controls.Add(Me.txt_proto)
        Me.GunaLinePanel2.Controls.Add(Me.txt_id)
        Me.GunaLinePanel2.Controls.Add(Me.txt_giorni_prima)
        Me.GunaLinePanel2.Controls.Add(Me.GunaLabel1)
        Me.GunaLinePanel2.Controls.Add(Me.GunaLabel11)
        Me.GunaLinePanel2.Controls.Add(Me.GunaLabel12)
        Me.GunaLinePanel2.LineBottom = 1
        Me.GunaLinePanel2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaLinePanel2.LineStyle = System.Windows.Forms.BorderStyle.None
        Me.GunaLinePanel2.Location = New System.Drawing.Point(0, 0)
        Me.GunaLinePanel2.Name = "GunaLinePanel2"
        Me.GunaLinePanel2.Size = New System.Drawing.Size(951, 528)
        Me.GunaLinePanel2.TabIndex = 0
        '
        'txt_proto
        '
        Me.txt_proto.AutoSize = True
        Me.txt_proto.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_proto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_proto.Location = New System.Drawing.Point(718, 17)
        Me.txt_proto.Name = "txt_proto"
        Me.txt_proto.Size = New System.Drawing.Size(78, 13)
        Me.txt_proto.TabIndex = 19
        Me.txt_proto.Text = "PROTOCOLLO"
        '
        'txt_id
        '
        Me.txt_id.AutoSize = True
        Me.txt_id.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_id.Location = New System.Drawing.Point(675, 17)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(18, 13)
        Me.txt_id.TabIndex = 16
        Me.txt_id.Text = "ID"
        '
        'txt_giorni_prima
        '
        Me.txt_giorni_prima.AutoSize = True
        Me.txt_giorni_prima.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_giorni_prima.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_giorni_prima.Location = New System.Drawing.Point(564, 17)
        Me.txt_giorni_prima.Name = "txt_giorni_prima"
        Me.txt_giorni_prima.Size = New System.Drawing.Size(75, 13)
        Me.txt_giorni_prima.TabIndex = 15
        Me.txt_giorni_prima.Text = "Giorni..prima"
        '
        'GunaLabel1
        '
        Me.GunaLabel1.AutoSize = True
        Me.GunaLabel1.Font = New System.Drawing.Font("Segoe UI", 6.0!, System.Drawing.FontStyle.Bold)
        Me.GunaLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.GunaLabel1.Location = New System.Drawing.Point(811, 18)
        Me.GunaLabel1.Name = "GunaLabel1"
        Me.GunaLabel1.Size = New System.Drawing.Size(131, 11)
        Me.GunaLabel1.TabIndex = 5
        Me.GunaLabel1.Text = "VISUALIZZA | INVIA | DISATTIVA"
        '
        'GunaLabel11
        '
        Me.GunaLabel11.AutoSize = True
        Me.GunaLabel11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GunaLabel11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.GunaLabel11.Location = New System.Drawing.Point(130, 17)
        Me.GunaLabel11.Name = "GunaLabel11"
        Me.GunaLabel11.Size = New System.Drawing.Size(62, 13)
        Me.GunaLabel11.TabIndex = 1
        Me.GunaLabel11.Text = "Descrizione"
        '
        'GunaLabel12
        '
        Me.GunaLabel12.AutoSize = True
        Me.GunaLabel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.GunaLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.GunaLabel12.Location = New System.Drawing.Point(21, 18)
        Me.GunaLabel12.Name = "GunaLabel12"
        Me.GunaLabel12.Size = New System.Drawing.Size(55, 13)
        Me.GunaLabel12.TabIndex = 0
        Me.GunaLabel12.Text = "Scadenza"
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
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'combo_selezione
        '
        Me.combo_selezione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_selezione.DropDownWidth = 200
        Me.combo_selezione.Location = New System.Drawing.Point(4, 18)
        Me.combo_selezione.Name = "combo_selezione"
        Me.combo_selezione.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.combo_selezione.Size = New System.Drawing.Size(204, 23)
        Me.combo_selezione.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Transparent
        Me.combo_selezione.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_selezione.StateCommon.ComboBox.Border.Color1 = System.Drawing.Color.Silver
        Me.combo_selezione.StateCommon.ComboBox.Border.Color2 = System.Drawing.Color.Silver
        Me.combo_selezione.StateCommon.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.combo_selezione.StateCommon.ComboBox.Content.Color1 = System.Drawing.Color.Black
        Me.combo_selezione.StateCommon.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.combo_selezione.TabIndex = 2201
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.SidePanel_button.Location = New System.Drawing.Point(682, 3)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 44)
        Me.SidePanel_button.TabIndex = 2181
        Me.SidePanel_button.Visible = False
        '
        'sotto
        '
        Me.sotto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sotto.BackColor = System.Drawing.Color.White
        Me.sotto.Controls.Add(Me.Button1)
        Me.sotto.Controls.Add(Me.ordina_data_a)
        Me.sotto.Controls.Add(Me.PictureBox1)
        Me.sotto.Controls.Add(Me.Label2)
        Me.sotto.Controls.Add(Me.ordina_data_da)
        Me.sotto.Controls.Add(Me.PictureBox2)
        Me.sotto.Controls.Add(Me.combo_selezione)
        Me.sotto.Controls.Add(Me.Button3)
        Me.sotto.Controls.Add(Me.SidePanel_button)
        Me.sotto.Controls.Add(Me.Button4)
        Me.sotto.Location = New System.Drawing.Point(-1, 522)
        Me.sotto.Name = "sotto"
        Me.sotto.Size = New System.Drawing.Size(966, 52)
        Me.sotto.TabIndex = 1104
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(638, 17)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(34, 23)
        Me.Button1.TabIndex = 2228
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ordina_data_a
        '
        Me.ordina_data_a.CalendarCloseOnTodayClick = True
        Me.ordina_data_a.CalendarTodayText = "Oggi:"
        Me.ordina_data_a.Location = New System.Drawing.Point(468, 18)
        Me.ordina_data_a.Name = "ordina_data_a"
        Me.ordina_data_a.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.ordina_data_a.Size = New System.Drawing.Size(166, 21)
        Me.ordina_data_a.TabIndex = 2226
        Me.ordina_data_a.UpDownButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ButtonSpec
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(440, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2227
        Me.PictureBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(409, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 19)
        Me.Label2.TabIndex = 2225
        Me.Label2.Text = ">>"
        '
        'ordina_data_da
        '
        Me.ordina_data_da.CalendarCloseOnTodayClick = True
        Me.ordina_data_da.CalendarTodayText = "Oggi:"
        Me.ordina_data_da.Location = New System.Drawing.Point(240, 18)
        Me.ordina_data_da.Name = "ordina_data_da"
        Me.ordina_data_da.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.ordina_data_da.Size = New System.Drawing.Size(166, 21)
        Me.ordina_data_da.TabIndex = 2223
        Me.ordina_data_da.UpDownButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ButtonSpec
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(212, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 2224
        Me.PictureBox2.TabStop = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(684, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(118, 44)
        Me.Button3.TabIndex = 2188
        Me.Button3.Text = "&Salva in PDF"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.White
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(812, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(118, 44)
        Me.Button4.TabIndex = 2185
        Me.Button4.Text = "&Stampa"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = False
        '
        'lista_per_la_stampa
        '
        Me.lista_per_la_stampa.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lista_per_la_stampa.HideSelection = False
        Me.lista_per_la_stampa.Location = New System.Drawing.Point(60, 394)
        Me.lista_per_la_stampa.Name = "lista_per_la_stampa"
        Me.lista_per_la_stampa.Size = New System.Drawing.Size(564, 57)
        Me.lista_per_la_stampa.TabIndex = 0
        Me.lista_per_la_stampa.UseCompatibleStateImageBehavior = False
        Me.lista_per_la_stampa.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 69
        '
        'lista_promemoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(964, 576)
        Me.Controls.Add(Me.sotto)
        Me.Controls.Add(Me.Panel_scadenze_attive)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.lista_per_la_stampa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "lista_promemoria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista Promemoria"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.Panel_scadenze_attive.ResumeLayout(False)
        Me.GunaShadowPanel3.ResumeLayout(False)
        Me.GunaPanel8.ResumeLayout(False)
        Me.GunaLinePanel2.ResumeLayout(False)
        Me.GunaLinePanel2.PerformLayout()
        CType(Me.combo_selezione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sotto.ResumeLayout(False)
        Me.sotto.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents Panel_scadenze_attive As Panel
    Friend WithEvents GunaShadowPanel3 As Guna.UI.WinForms.GunaShadowPanel
    Friend WithEvents GunaPanel8 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents GunaLinePanel2 As Guna.UI.WinForms.GunaLinePanel
    Friend WithEvents GunaLabel1 As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaLabel11 As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaLabel12 As Guna.UI.WinForms.GunaLabel
    Friend WithEvents txt_proto As Guna.UI.WinForms.GunaLabel
    Friend WithEvents txt_id As Guna.UI.WinForms.GunaLabel
    Friend WithEvents txt_giorni_prima As Guna.UI.WinForms.GunaLabel
    Friend WithEvents pn_list As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents combo_selezione As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents sotto As Guna.UI.WinForms.GunaPanel
    Private WithEvents SidePanel_button As Panel
    Private WithEvents Button3 As Button
    Private WithEvents Button4 As Button
    Friend WithEvents lista_per_la_stampa As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Button1 As Button
    Friend WithEvents ordina_data_a As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ordina_data_da As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents PictureBox2 As PictureBox
End Class
