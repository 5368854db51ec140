<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class visualizzaunevento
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(visualizzaunevento))
        Me.highlighter1 = New DevComponents.DotNetBar.Validator.Highlighter
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel
        Me.giorni = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.datascadenza = New ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.titolo = New Guna.UI.WinForms.GunaTextBox
        Me.testo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.bt_elimina = New Bunifu.Framework.UI.BunifuFlatButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.bt_salva = New Bunifu.Framework.UI.BunifuFlatButton
        Me.Panel_button = New System.Windows.Forms.Panel
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.timer_chiudi = New System.Windows.Forms.Timer(Me.components)
        Me.txt_autore = New System.Windows.Forms.TextBox
        Me.txt_data = New System.Windows.Forms.Label
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.giorni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1a.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(178, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(160, 21)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "VISUALIZZA EVENTO"
        '
        'giorni
        '
        Me.giorni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.giorni.DropDownWidth = 189
        Me.giorni.Location = New System.Drawing.Point(316, 444)
        Me.giorni.Name = "giorni"
        Me.giorni.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.giorni.Size = New System.Drawing.Size(175, 21)
        Me.giorni.StateActive.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.giorni.StateActive.ComboBox.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.giorni.StateActive.ComboBox.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.giorni.StateCommon.ComboBox.Back.Color1 = System.Drawing.Color.White
        Me.giorni.TabIndex = 1159
        '
        'datascadenza
        '
        Me.datascadenza.CalendarTodayDate = New Date(2015, 7, 17, 0, 0, 0, 0)
        Me.datascadenza.Location = New System.Drawing.Point(27, 444)
        Me.datascadenza.Name = "datascadenza"
        Me.datascadenza.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.datascadenza.Size = New System.Drawing.Size(173, 21)
        Me.datascadenza.StateActive.Back.Color1 = System.Drawing.Color.White
        Me.datascadenza.StateActive.Border.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.datascadenza.StateActive.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.datascadenza.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.datascadenza.TabIndex = 1157
        '
        'sopra1a
        '
        Me.sopra1a.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1a.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1a.Controls.Add(Me.titolo_form)
        Me.sopra1a.Controls.Add(Me.PictureBox1)
        Me.sopra1a.Location = New System.Drawing.Point(1, 0)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(518, 49)
        Me.sopra1a.TabIndex = 2307
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(313, 421)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 17)
        Me.Label6.TabIndex = 2320
        Me.Label6.Text = "Ricorda...Giorni prima"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(24, 421)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 2319
        Me.Label4.Text = "Data ricorrenza"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(98, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(315, 20)
        Me.Label3.TabIndex = 2318
        Me.Label3.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(102, 396)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(315, 20)
        Me.Label1.TabIndex = 2317
        Me.Label1.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(97, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 20)
        Me.Label2.TabIndex = 2316
        Me.Label2.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'titolo
        '
        Me.titolo.BackColor = System.Drawing.Color.Transparent
        Me.titolo.BaseColor = System.Drawing.Color.LavenderBlush
        Me.titolo.BorderColor = System.Drawing.Color.White
        Me.titolo.BorderSize = 1
        Me.titolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo.FocusedBaseColor = System.Drawing.Color.White
        Me.titolo.FocusedBorderColor = System.Drawing.Color.White
        Me.titolo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.titolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo.ForeColor = System.Drawing.Color.Black
        Me.titolo.Location = New System.Drawing.Point(27, 96)
        Me.titolo.Name = "titolo"
        Me.titolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.titolo.Radius = 2
        Me.titolo.SelectedText = ""
        Me.titolo.Size = New System.Drawing.Size(464, 26)
        Me.titolo.TabIndex = 2315
        Me.titolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'testo
        '
        Me.testo.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Ribbon
        Me.testo.Location = New System.Drawing.Point(27, 145)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(464, 246)
        Me.testo.StateCommon.Back.Color1 = System.Drawing.Color.White
        Me.testo.StateCommon.Border.Color1 = System.Drawing.Color.White
        Me.testo.StateCommon.Border.Color2 = System.Drawing.Color.White
        Me.testo.StateCommon.Border.DrawBorders = CType((((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
                    Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.testo.TabIndex = 2314
        '
        'bt_elimina
        '
        Me.bt_elimina.Active = False
        Me.bt_elimina.Activecolor = System.Drawing.Color.White
        Me.bt_elimina.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_elimina.BackColor = System.Drawing.Color.White
        Me.bt_elimina.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_elimina.BorderRadius = 0
        Me.bt_elimina.ButtonText = " &Elimina / Disattiva"
        Me.bt_elimina.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_elimina.DisabledColor = System.Drawing.Color.Gray
        Me.bt_elimina.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_elimina.Iconimage = Nothing
        Me.bt_elimina.Iconimage_right = Nothing
        Me.bt_elimina.Iconimage_right_Selected = Nothing
        Me.bt_elimina.Iconimage_Selected = Nothing
        Me.bt_elimina.IconMarginLeft = 0
        Me.bt_elimina.IconMarginRight = 0
        Me.bt_elimina.IconRightVisible = True
        Me.bt_elimina.IconRightZoom = 0.0R
        Me.bt_elimina.IconVisible = True
        Me.bt_elimina.IconZoom = 90.0R
        Me.bt_elimina.IsTab = False
        Me.bt_elimina.Location = New System.Drawing.Point(27, 489)
        Me.bt_elimina.Name = "bt_elimina"
        Me.bt_elimina.Normalcolor = System.Drawing.Color.White
        Me.bt_elimina.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_elimina.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_elimina.selected = False
        Me.bt_elimina.Size = New System.Drawing.Size(464, 35)
        Me.bt_elimina.TabIndex = 2323
        Me.bt_elimina.Text = " &Elimina / Disattiva"
        Me.bt_elimina.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_elimina.Textcolor = System.Drawing.Color.Black
        Me.bt_elimina.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(27, 481)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(463, 5)
        Me.Panel1.TabIndex = 2324
        '
        'bt_salva
        '
        Me.bt_salva.Active = False
        Me.bt_salva.Activecolor = System.Drawing.Color.White
        Me.bt_salva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_salva.BackColor = System.Drawing.Color.White
        Me.bt_salva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_salva.BorderRadius = 0
        Me.bt_salva.ButtonText = " &Salve le Modifica"
        Me.bt_salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_salva.DisabledColor = System.Drawing.Color.Gray
        Me.bt_salva.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_salva.Iconimage = Nothing
        Me.bt_salva.Iconimage_right = Nothing
        Me.bt_salva.Iconimage_right_Selected = Nothing
        Me.bt_salva.Iconimage_Selected = Nothing
        Me.bt_salva.IconMarginLeft = 0
        Me.bt_salva.IconMarginRight = 0
        Me.bt_salva.IconRightVisible = True
        Me.bt_salva.IconRightZoom = 0.0R
        Me.bt_salva.IconVisible = True
        Me.bt_salva.IconZoom = 90.0R
        Me.bt_salva.IsTab = False
        Me.bt_salva.Location = New System.Drawing.Point(27, 546)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Normalcolor = System.Drawing.Color.White
        Me.bt_salva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_salva.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_salva.selected = False
        Me.bt_salva.Size = New System.Drawing.Size(464, 35)
        Me.bt_salva.TabIndex = 1
        Me.bt_salva.Text = " &Salve le Modifica"
        Me.bt_salva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_salva.Textcolor = System.Drawing.Color.Black
        Me.bt_salva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(27, 538)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(463, 5)
        Me.Panel_button.TabIndex = 2322
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'timer_chiudi
        '
        '
        'txt_autore
        '
        Me.txt_autore.BackColor = System.Drawing.Color.White
        Me.txt_autore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_autore.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.txt_autore.Enabled = False
        Me.txt_autore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_autore.ForeColor = System.Drawing.Color.Black
        Me.txt_autore.Location = New System.Drawing.Point(9, 58)
        Me.txt_autore.Name = "txt_autore"
        Me.txt_autore.ReadOnly = True
        Me.txt_autore.Size = New System.Drawing.Size(501, 13)
        Me.txt_autore.TabIndex = 10841
        Me.txt_autore.Text = "Autore : galdavia"
        Me.txt_autore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txt_data
        '
        Me.txt_data.AutoSize = True
        Me.txt_data.Location = New System.Drawing.Point(472, 21)
        Me.txt_data.Name = "txt_data"
        Me.txt_data.Size = New System.Drawing.Size(39, 13)
        Me.txt_data.TabIndex = 10842
        Me.txt_data.Text = "Label5"
        Me.txt_data.Visible = False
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
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, -4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(34, 49)
        Me.PictureBox1.TabIndex = 2307
        Me.PictureBox1.TabStop = False
        '
        'visualizzaunevento
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(518, 588)
        Me.Controls.Add(Me.txt_autore)
        Me.Controls.Add(Me.bt_elimina)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.giorni)
        Me.Controls.Add(Me.datascadenza)
        Me.Controls.Add(Me.txt_data)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "visualizzaunevento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizza evento"
        CType(Me.giorni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents highlighter1 As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents giorni As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents datascadenza As ComponentFactory.Krypton.Toolkit.KryptonDateTimePicker
    Friend WithEvents sopra1a As Guna.UI.WinForms.GunaPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents titolo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents testo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents bt_elimina As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents bt_salva As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As System.Windows.Forms.Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents timer_chiudi As System.Windows.Forms.Timer
    Friend WithEvents txt_autore As System.Windows.Forms.TextBox
    Friend WithEvents txt_data As System.Windows.Forms.Label
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
