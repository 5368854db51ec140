<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_log
    Inherits System.Windows.Forms.Form

    'Form sovrascrive il metodo Dispose per pulire l'elenco dei componenti.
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
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.testo = New System.Windows.Forms.TextBox()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_cancella = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.bt_invia = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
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
        Me.titolo_form.Location = New System.Drawing.Point(212, 15)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(328, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Log delle principali funzioni del programma"
        '
        'testo
        '
        Me.testo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.testo.Location = New System.Drawing.Point(12, 56)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.ReadOnly = True
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(751, 547)
        Me.testo.TabIndex = 1097
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(775, 49)
        Me.sopra1.TabIndex = 2209
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_cancella
        '
        Me.bt_cancella.Active = False
        Me.bt_cancella.Activecolor = System.Drawing.Color.White
        Me.bt_cancella.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_cancella.BackColor = System.Drawing.Color.White
        Me.bt_cancella.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_cancella.BorderRadius = 0
        Me.bt_cancella.ButtonText = "&Cancella log"
        Me.bt_cancella.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cancella.DisabledColor = System.Drawing.Color.Gray
        Me.bt_cancella.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_cancella.Iconimage = Nothing
        Me.bt_cancella.Iconimage_right = Nothing
        Me.bt_cancella.Iconimage_right_Selected = Nothing
        Me.bt_cancella.Iconimage_Selected = Nothing
        Me.bt_cancella.IconMarginLeft = 0
        Me.bt_cancella.IconMarginRight = 0
        Me.bt_cancella.IconRightVisible = True
        Me.bt_cancella.IconRightZoom = 0R
        Me.bt_cancella.IconVisible = True
        Me.bt_cancella.IconZoom = 90.0R
        Me.bt_cancella.IsTab = False
        Me.bt_cancella.Location = New System.Drawing.Point(12, 635)
        Me.bt_cancella.Name = "bt_cancella"
        Me.bt_cancella.Normalcolor = System.Drawing.Color.White
        Me.bt_cancella.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_cancella.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_cancella.selected = False
        Me.bt_cancella.Size = New System.Drawing.Size(751, 35)
        Me.bt_cancella.TabIndex = 2269
        Me.bt_cancella.Text = "&Cancella log"
        Me.bt_cancella.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_cancella.Textcolor = System.Drawing.Color.Black
        Me.bt_cancella.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(12, 626)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(750, 5)
        Me.Panel7.TabIndex = 2270
        '
        'bt_invia
        '
        Me.bt_invia.Active = False
        Me.bt_invia.Activecolor = System.Drawing.Color.White
        Me.bt_invia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_invia.BackColor = System.Drawing.Color.White
        Me.bt_invia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_invia.BorderRadius = 0
        Me.bt_invia.ButtonText = "&Invia i log al programmatore"
        Me.bt_invia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_invia.DisabledColor = System.Drawing.Color.Gray
        Me.bt_invia.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_invia.Iconimage = Nothing
        Me.bt_invia.Iconimage_right = Nothing
        Me.bt_invia.Iconimage_right_Selected = Nothing
        Me.bt_invia.Iconimage_Selected = Nothing
        Me.bt_invia.IconMarginLeft = 0
        Me.bt_invia.IconMarginRight = 0
        Me.bt_invia.IconRightVisible = True
        Me.bt_invia.IconRightZoom = 0R
        Me.bt_invia.IconVisible = True
        Me.bt_invia.IconZoom = 90.0R
        Me.bt_invia.IsTab = False
        Me.bt_invia.Location = New System.Drawing.Point(12, 684)
        Me.bt_invia.Name = "bt_invia"
        Me.bt_invia.Normalcolor = System.Drawing.Color.White
        Me.bt_invia.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_invia.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_invia.selected = False
        Me.bt_invia.Size = New System.Drawing.Size(751, 35)
        Me.bt_invia.TabIndex = 2271
        Me.bt_invia.Text = "&Invia i log al programmatore"
        Me.bt_invia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_invia.Textcolor = System.Drawing.Color.Black
        Me.bt_invia.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(12, 675)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 5)
        Me.Panel1.TabIndex = 2272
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
        'gestione_log
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(775, 728)
        Me.Controls.Add(Me.bt_invia)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt_cancella)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.testo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_log"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Log delle principali funzioni del programma."
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents testo As System.Windows.Forms.TextBox
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents bt_invia As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel1 As Panel
    Friend WithEvents bt_cancella As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
