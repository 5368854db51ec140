<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_qrcode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_qrcode))
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.stampa = New System.Windows.Forms.Button()
        Me.ButtonX1 = New System.Windows.Forms.Button()
        Me.edit = New System.Windows.Forms.Button()
        Me.inserisci = New System.Windows.Forms.Button()
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader13 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader14 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader15 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader16 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader17 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader18 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader19 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader20 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader21 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader22 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader23 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader24 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.Button2)
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(888, 49)
        Me.sopra1.TabIndex = 2212
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(415, 15)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(142, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Gestione QR code"
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'PanelEx1
        '
        Me.PanelEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.SidePanel_button)
        Me.PanelEx1.Controls.Add(Me.stampa)
        Me.PanelEx1.Controls.Add(Me.ButtonX1)
        Me.PanelEx1.Controls.Add(Me.edit)
        Me.PanelEx1.Controls.Add(Me.inserisci)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(3, 55)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(880, 48)
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 8
        Me.PanelEx1.TabIndex = 2216
        Me.PanelEx1.Text = "11"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(840, 2)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(43, 44)
        Me.Button2.TabIndex = 2187
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(467, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 44)
        Me.Button1.TabIndex = 2186
        Me.Button1.Text = "&Test QR code"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'SidePanel_button
        '
        Me.SidePanel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(178, Byte), Integer), CType(CType(8, Byte), Integer), CType(CType(55, Byte), Integer))
        Me.SidePanel_button.Location = New System.Drawing.Point(2, 3)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(10, 44)
        Me.SidePanel_button.TabIndex = 2181
        Me.SidePanel_button.Visible = False
        '
        'stampa
        '
        Me.stampa.BackColor = System.Drawing.Color.White
        Me.stampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.stampa.FlatAppearance.BorderSize = 0
        Me.stampa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.stampa.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.stampa.ForeColor = System.Drawing.Color.Black
        Me.stampa.Image = CType(resources.GetObject("stampa.Image"), System.Drawing.Image)
        Me.stampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stampa.Location = New System.Drawing.Point(345, 3)
        Me.stampa.Name = "stampa"
        Me.stampa.Size = New System.Drawing.Size(120, 44)
        Me.stampa.TabIndex = 2185
        Me.stampa.Text = "&Stampa"
        Me.stampa.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.stampa.UseVisualStyleBackColor = False
        '
        'ButtonX1
        '
        Me.ButtonX1.BackColor = System.Drawing.Color.White
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.FlatAppearance.BorderSize = 0
        Me.ButtonX1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonX1.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.ButtonX1.ForeColor = System.Drawing.Color.Black
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonX1.Location = New System.Drawing.Point(233, 3)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(120, 44)
        Me.ButtonX1.TabIndex = 2184
        Me.ButtonX1.Text = "&Elimina"
        Me.ButtonX1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ButtonX1.UseVisualStyleBackColor = False
        '
        'edit
        '
        Me.edit.BackColor = System.Drawing.Color.White
        Me.edit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.edit.FlatAppearance.BorderSize = 0
        Me.edit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.edit.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.edit.ForeColor = System.Drawing.Color.Black
        Me.edit.Image = CType(resources.GetObject("edit.Image"), System.Drawing.Image)
        Me.edit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.edit.Location = New System.Drawing.Point(115, 3)
        Me.edit.Name = "edit"
        Me.edit.Size = New System.Drawing.Size(120, 44)
        Me.edit.TabIndex = 2182
        Me.edit.Text = "Modifica"
        Me.edit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.edit.UseVisualStyleBackColor = False
        '
        'inserisci
        '
        Me.inserisci.BackColor = System.Drawing.Color.White
        Me.inserisci.Cursor = System.Windows.Forms.Cursors.Hand
        Me.inserisci.FlatAppearance.BorderSize = 0
        Me.inserisci.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.inserisci.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.inserisci.ForeColor = System.Drawing.Color.Black
        Me.inserisci.Image = CType(resources.GetObject("inserisci.Image"), System.Drawing.Image)
        Me.inserisci.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.inserisci.Location = New System.Drawing.Point(14, 3)
        Me.inserisci.Name = "inserisci"
        Me.inserisci.Size = New System.Drawing.Size(120, 44)
        Me.inserisci.TabIndex = 2180
        Me.inserisci.Text = "&Inserisci"
        Me.inserisci.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.inserisci.UseVisualStyleBackColor = False
        '
        'mImageList
        '
        Me.mImageList.ImageStream = CType(resources.GetObject("mImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.mImageList.Images.SetKeyName(0, "qrcode_scan_icon_136286.png")
        '
        'Timer1
        '
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader1})
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI Light", 8.75!)
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.mImageList
        Me.ListView1.Location = New System.Drawing.Point(5, 109)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(878, 538)
        Me.ListView1.SmallImageList = Me.mImageList
        Me.ListView1.TabIndex = 2221
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "ID"
        Me.ColumnHeader13.Width = 91
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Codice"
        Me.ColumnHeader14.Width = 110
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Descrizione"
        Me.ColumnHeader15.Width = 159
        '
        'ColumnHeader16
        '
        Me.ColumnHeader16.Text = "Titolo"
        Me.ColumnHeader16.Width = 143
        '
        'ColumnHeader17
        '
        Me.ColumnHeader17.Text = "Carpetta"
        Me.ColumnHeader17.Width = 137
        '
        'ColumnHeader18
        '
        Me.ColumnHeader18.Text = "Sottocarpetta"
        Me.ColumnHeader18.Width = 144
        '
        'ColumnHeader19
        '
        Me.ColumnHeader19.Text = "Fascicolo"
        Me.ColumnHeader19.Width = 117
        '
        'ColumnHeader20
        '
        Me.ColumnHeader20.Text = "Sottofascicolo"
        Me.ColumnHeader20.Width = 114
        '
        'ColumnHeader21
        '
        Me.ColumnHeader21.Text = "Data inserimento"
        Me.ColumnHeader21.Width = 109
        '
        'ColumnHeader22
        '
        Me.ColumnHeader22.Text = "Descrizione Promemoria"
        Me.ColumnHeader22.Width = 206
        '
        'ColumnHeader23
        '
        Me.ColumnHeader23.Text = "Data Scadenza"
        Me.ColumnHeader23.Width = 103
        '
        'ColumnHeader24
        '
        Me.ColumnHeader24.Text = "Giorni Prima"
        Me.ColumnHeader24.Width = 68
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Autosave"
        Me.ColumnHeader1.Width = 40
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
        'gestione_qrcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(888, 653)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_qrcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QRcode"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Private WithEvents SidePanel_button As System.Windows.Forms.Panel
    Private WithEvents stampa As System.Windows.Forms.Button
    Private WithEvents ButtonX1 As System.Windows.Forms.Button
    Private WithEvents edit As System.Windows.Forms.Button
    Private WithEvents inserisci As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents mImageList As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Private WithEvents Button2 As Button
End Class
