<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class gestione_backup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_backup))
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator12 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator10 = New Guna.UI.WinForms.GunaSeparator()
        Me.giornodasalvare = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.giorni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator9 = New Guna.UI.WinForms.GunaSeparator()
        Me.ck_back_avvio_windows = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.attivabackup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.backdocumenti = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.backupdatabase = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator8 = New Guna.UI.WinForms.GunaSeparator()
        Me.ReflectionImage6 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator11 = New Guna.UI.WinForms.GunaSeparator()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        CType(Me.giornodasalvare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.giorni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel24)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel23)
        Me.KryptonPanel3.Controls.Add(Me.GunaSeparator12)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel21)
        Me.KryptonPanel3.Controls.Add(Me.GunaSeparator10)
        Me.KryptonPanel3.Controls.Add(Me.giornodasalvare)
        Me.KryptonPanel3.Controls.Add(Me.giorni)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel15)
        Me.KryptonPanel3.Controls.Add(Me.GunaSeparator9)
        Me.KryptonPanel3.Controls.Add(Me.ck_back_avvio_windows)
        Me.KryptonPanel3.Controls.Add(Me.attivabackup)
        Me.KryptonPanel3.Controls.Add(Me.backdocumenti)
        Me.KryptonPanel3.Controls.Add(Me.backupdatabase)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel14)
        Me.KryptonPanel3.Controls.Add(Me.GunaSeparator8)
        Me.KryptonPanel3.Controls.Add(Me.ReflectionImage6)
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel22)
        Me.KryptonPanel3.Controls.Add(Me.GunaSeparator11)
        Me.KryptonPanel3.Controls.Add(Me.Label6)
        Me.KryptonPanel3.Location = New System.Drawing.Point(14, 58)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.PanelBackStyle = CType(73, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel3.Size = New System.Drawing.Size(414, 339)
        Me.KryptonPanel3.StateCommon.Color1 = System.Drawing.Color.WhiteSmoke
        Me.KryptonPanel3.StateCommon.Color2 = System.Drawing.Color.White
        Me.KryptonPanel3.TabIndex = 1090
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(220, 180)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(132, 19)
        Me.KryptonLabel24.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel24.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel24.TabIndex = 1107
        Me.KryptonLabel24.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel24.Values.Text = "Conserva ultimi backup :"
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(71, 180)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(118, 19)
        Me.KryptonLabel23.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel23.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel23.TabIndex = 1105
        Me.KryptonLabel23.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel23.Values.Text = "Avvia ogni tot giorni :"
        '
        'GunaSeparator12
        '
        Me.GunaSeparator12.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator12.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator12.Location = New System.Drawing.Point(76, 196)
        Me.GunaSeparator12.Name = "GunaSeparator12"
        Me.GunaSeparator12.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator12.TabIndex = 1106
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(154, 144)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(112, 19)
        Me.KryptonLabel21.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel21.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel21.TabIndex = 1103
        Me.KryptonLabel21.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel21.Values.Text = "PIANIFICA I BACKUP"
        '
        'GunaSeparator10
        '
        Me.GunaSeparator10.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator10.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator10.Location = New System.Drawing.Point(99, 160)
        Me.GunaSeparator10.Name = "GunaSeparator10"
        Me.GunaSeparator10.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator10.TabIndex = 1104
        '
        'giornodasalvare
        '
        Me.giornodasalvare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.giornodasalvare.DropDownWidth = 80
        Me.giornodasalvare.Location = New System.Drawing.Point(228, 208)
        Me.giornodasalvare.Name = "giornodasalvare"
        Me.giornodasalvare.PaletteMode = CType(1, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.giornodasalvare.Size = New System.Drawing.Size(98, 25)
        Me.giornodasalvare.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.giornodasalvare.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.giornodasalvare.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.giornodasalvare.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.giornodasalvare.TabIndex = 1101
        '
        'giorni
        '
        Me.giorni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.giorni.DropDownWidth = 80
        Me.giorni.Location = New System.Drawing.Point(78, 208)
        Me.giorni.Name = "giorni"
        Me.giorni.PaletteMode = CType(1, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.giorni.Size = New System.Drawing.Size(101, 25)
        Me.giorni.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.Gainsboro
        Me.giorni.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.giorni.StateActive.ComboBox.Content.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.giorni.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.giorni.TabIndex = 1099
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(133, 249)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(151, 19)
        Me.KryptonLabel15.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel15.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel15.TabIndex = 1096
        Me.KryptonLabel15.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel15.Values.Text = "ATTIVAZIONE DEL SERVIZIO"
        '
        'GunaSeparator9
        '
        Me.GunaSeparator9.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator9.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator9.Location = New System.Drawing.Point(100, 265)
        Me.GunaSeparator9.Name = "GunaSeparator9"
        Me.GunaSeparator9.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator9.TabIndex = 1097
        '
        'ck_back_avvio_windows
        '
        Me.ck_back_avvio_windows.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_back_avvio_windows.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_back_avvio_windows.Location = New System.Drawing.Point(91, 307)
        Me.ck_back_avvio_windows.Name = "ck_back_avvio_windows"
        Me.ck_back_avvio_windows.Size = New System.Drawing.Size(234, 20)
        Me.ck_back_avvio_windows.TabIndex = 618
        Me.ck_back_avvio_windows.Text = "Lancia Backup all'avvio di Windows"
        Me.ck_back_avvio_windows.Values.Image = CType(resources.GetObject("ck_back_avvio_windows.Values.Image"), System.Drawing.Image)
        Me.ck_back_avvio_windows.Values.Text = "Lancia Backup all'avvio di Windows"
        '
        'attivabackup
        '
        Me.attivabackup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.attivabackup.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.attivabackup.Location = New System.Drawing.Point(91, 281)
        Me.attivabackup.Name = "attivabackup"
        Me.attivabackup.Size = New System.Drawing.Size(149, 20)
        Me.attivabackup.TabIndex = 616
        Me.attivabackup.Text = "Backup Automatico"
        Me.attivabackup.Values.Image = CType(resources.GetObject("attivabackup.Values.Image"), System.Drawing.Image)
        Me.attivabackup.Values.Text = "Backup Automatico"
        '
        'backdocumenti
        '
        Me.backdocumenti.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.backdocumenti.Location = New System.Drawing.Point(91, 108)
        Me.backdocumenti.Name = "backdocumenti"
        Me.backdocumenti.PaletteMode = CType(6, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.backdocumenti.Size = New System.Drawing.Size(235, 26)
        Me.backdocumenti.TabIndex = 23
        Me.backdocumenti.Text = "Backup automatico dei documenti"
        Me.backdocumenti.Values.Image = CType(resources.GetObject("backdocumenti.Values.Image"), System.Drawing.Image)
        Me.backdocumenti.Values.Text = "Backup automatico dei documenti"
        '
        'backupdatabase
        '
        Me.backupdatabase.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.backupdatabase.Location = New System.Drawing.Point(91, 79)
        Me.backupdatabase.Name = "backupdatabase"
        Me.backupdatabase.PaletteMode = CType(6, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.backupdatabase.Size = New System.Drawing.Size(222, 26)
        Me.backupdatabase.TabIndex = 22
        Me.backupdatabase.Text = "Backup automatico degli archivi"
        Me.backupdatabase.Values.Image = CType(resources.GetObject("backupdatabase.Values.Image"), System.Drawing.Image)
        Me.backupdatabase.Values.Text = "Backup automatico degli archivi"
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(93, 16)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(240, 20)
        Me.KryptonLabel14.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel14.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.25!, System.Drawing.FontStyle.Bold)
        Me.KryptonLabel14.TabIndex = 1094
        Me.KryptonLabel14.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel14.Values.Text = "GESTISCI I BACKUP DEL PROGRAMMA"
        '
        'GunaSeparator8
        '
        Me.GunaSeparator8.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator8.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator8.Location = New System.Drawing.Point(99, 32)
        Me.GunaSeparator8.Name = "GunaSeparator8"
        Me.GunaSeparator8.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator8.TabIndex = 1095
        '
        'ReflectionImage6
        '
        Me.ReflectionImage6.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ReflectionImage6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage6.Image = CType(resources.GetObject("ReflectionImage6.Image"), System.Drawing.Image)
        Me.ReflectionImage6.Location = New System.Drawing.Point(23, 49)
        Me.ReflectionImage6.Name = "ReflectionImage6"
        Me.ReflectionImage6.Size = New System.Drawing.Size(44, 70)
        Me.ReflectionImage6.TabIndex = 265
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(95, 49)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(213, 19)
        Me.KryptonLabel22.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel22.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel22.TabIndex = 1086
        Me.KryptonLabel22.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel22.Values.Text = "Scegli una selezione per le tue esigenze :"
        '
        'GunaSeparator11
        '
        Me.GunaSeparator11.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator11.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator11.Location = New System.Drawing.Point(99, 64)
        Me.GunaSeparator11.Name = "GunaSeparator11"
        Me.GunaSeparator11.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator11.TabIndex = 1087
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(52, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(0, 12)
        Me.Label6.TabIndex = 361
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(161, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(161, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Impostazioni Backup"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(1, -1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(442, 49)
        Me.sopra1.TabIndex = 2206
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
        'gestione_backup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(442, 409)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.KryptonPanel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_backup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Backup"
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        CType(Me.giornodasalvare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.giorni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel24 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel23 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator12 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel21 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator10 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents giornodasalvare As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents giorni As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator9 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents ck_back_avvio_windows As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents attivabackup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents backdocumenti As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents backupdatabase As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator8 As Guna.UI.WinForms.GunaSeparator
    Private WithEvents ReflectionImage6 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents KryptonLabel22 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator11 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
