<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class anteprima_email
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(anteprima_email))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.mittente = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.destinatario = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lista_allegati = New System.Windows.Forms.ListView()
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader11 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.txt_oggetto = New Guna.UI.WinForms.GunaTextBox()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.ButtonX1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.testo = New System.Windows.Forms.RichTextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 61)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(87, 108)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 338
        Me.PictureBox1.TabStop = False
        '
        'mittente
        '
        Me.mittente.BackColor = System.Drawing.Color.Transparent
        Me.mittente.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.mittente.BorderColor = System.Drawing.Color.Gray
        Me.mittente.BorderSize = 1
        Me.mittente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.mittente.FocusedBaseColor = System.Drawing.Color.White
        Me.mittente.FocusedBorderColor = System.Drawing.Color.Teal
        Me.mittente.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.mittente.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mittente.ForeColor = System.Drawing.Color.Black
        Me.mittente.Location = New System.Drawing.Point(106, 87)
        Me.mittente.Name = "mittente"
        Me.mittente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.mittente.Radius = 2
        Me.mittente.ReadOnly = True
        Me.mittente.SelectedText = ""
        Me.mittente.Size = New System.Drawing.Size(415, 26)
        Me.mittente.TabIndex = 2158
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(103, 59)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(62, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 2159
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Mittente  :"
        '
        'destinatario
        '
        Me.destinatario.BackColor = System.Drawing.Color.Transparent
        Me.destinatario.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.destinatario.BorderColor = System.Drawing.Color.Gray
        Me.destinatario.BorderSize = 1
        Me.destinatario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.destinatario.FocusedBaseColor = System.Drawing.Color.White
        Me.destinatario.FocusedBorderColor = System.Drawing.Color.Teal
        Me.destinatario.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.destinatario.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.destinatario.ForeColor = System.Drawing.Color.Black
        Me.destinatario.Location = New System.Drawing.Point(106, 149)
        Me.destinatario.Name = "destinatario"
        Me.destinatario.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.destinatario.Radius = 2
        Me.destinatario.ReadOnly = True
        Me.destinatario.SelectedText = ""
        Me.destinatario.Size = New System.Drawing.Size(415, 26)
        Me.destinatario.TabIndex = 2161
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(103, 121)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(79, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel5.TabIndex = 2162
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "Destinatario  :"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(103, 255)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(60, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2165
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Allegato  :"
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(100, 409)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(46, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2168
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Testo  :"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(226, 15)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(129, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Anteprima Email"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.ForeColor = System.Drawing.Color.Silver
        Me.Panel1.Location = New System.Drawing.Point(108, 79)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 1)
        Me.Panel1.TabIndex = 2173
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Silver
        Me.Panel2.ForeColor = System.Drawing.Color.Silver
        Me.Panel2.Location = New System.Drawing.Point(108, 142)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(394, 1)
        Me.Panel2.TabIndex = 2174
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.ForeColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(108, 276)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(394, 1)
        Me.Panel3.TabIndex = 2175
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.ForeColor = System.Drawing.Color.Silver
        Me.Panel4.Location = New System.Drawing.Point(103, 430)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(394, 1)
        Me.Panel4.TabIndex = 2176
        '
        'lista_allegati
        '
        Me.lista_allegati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lista_allegati.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader7, Me.ColumnHeader11, Me.ColumnHeader1})
        Me.lista_allegati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lista_allegati.FullRowSelect = True
        Me.lista_allegati.HideSelection = False
        Me.lista_allegati.LargeImageList = Me.mImageList
        Me.lista_allegati.Location = New System.Drawing.Point(106, 283)
        Me.lista_allegati.Name = "lista_allegati"
        Me.lista_allegati.Size = New System.Drawing.Size(415, 115)
        Me.lista_allegati.SmallImageList = Me.mImageList
        Me.lista_allegati.TabIndex = 2178
        Me.lista_allegati.UseCompatibleStateImageBehavior = False
        Me.lista_allegati.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = ""
        Me.ColumnHeader7.Width = 281
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Dimensione"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 111
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "MD5"
        Me.ColumnHeader1.Width = 130
        '
        'mImageList
        '
        Me.mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Silver
        Me.Panel6.ForeColor = System.Drawing.Color.Silver
        Me.Panel6.Location = New System.Drawing.Point(106, 209)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(394, 1)
        Me.Panel6.TabIndex = 2181
        '
        'txt_oggetto
        '
        Me.txt_oggetto.BackColor = System.Drawing.Color.Transparent
        Me.txt_oggetto.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.txt_oggetto.BorderColor = System.Drawing.Color.Gray
        Me.txt_oggetto.BorderSize = 1
        Me.txt_oggetto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_oggetto.FocusedBaseColor = System.Drawing.Color.White
        Me.txt_oggetto.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txt_oggetto.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_oggetto.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_oggetto.ForeColor = System.Drawing.Color.Black
        Me.txt_oggetto.Location = New System.Drawing.Point(107, 216)
        Me.txt_oggetto.Name = "txt_oggetto"
        Me.txt_oggetto.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_oggetto.Radius = 2
        Me.txt_oggetto.ReadOnly = True
        Me.txt_oggetto.SelectedText = ""
        Me.txt_oggetto.Size = New System.Drawing.Size(414, 26)
        Me.txt_oggetto.TabIndex = 2179
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(1, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(553, 49)
        Me.sopra1.TabIndex = 2182
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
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
        Me.ButtonX1.ButtonText = "&Stampa"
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
        Me.ButtonX1.Location = New System.Drawing.Point(16, 612)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Normalcolor = System.Drawing.Color.White
        Me.ButtonX1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonX1.OnHoverTextColor = System.Drawing.Color.White
        Me.ButtonX1.selected = False
        Me.ButtonX1.Size = New System.Drawing.Size(517, 35)
        Me.ButtonX1.TabIndex = 2243
        Me.ButtonX1.Text = "&Stampa"
        Me.ButtonX1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ButtonX1.Textcolor = System.Drawing.Color.Black
        Me.ButtonX1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(16, 603)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(516, 5)
        Me.Panel7.TabIndex = 2244
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(103, 189)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 2263
        Me.Label1.Text = "Oggetto :"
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
        'testo
        '
        Me.testo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.testo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.testo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.testo.ForeColor = System.Drawing.Color.Black
        Me.testo.Location = New System.Drawing.Point(106, 447)
        Me.testo.Name = "testo"
        Me.testo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(415, 132)
        Me.testo.TabIndex = 10975
        Me.testo.Text = ""
        '
        'anteprima_email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(553, 657)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.txt_oggetto)
        Me.Controls.Add(Me.lista_allegati)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.destinatario)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.mittente)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "anteprima_email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anteprima"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents mittente As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents destinatario As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lista_allegati As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Public WithEvents mImageList As System.Windows.Forms.ImageList
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents txt_oggetto As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents ButtonX1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents testo As System.Windows.Forms.RichTextBox
End Class
