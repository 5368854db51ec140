<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class anteprima_inser_proto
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
        Me.bt_ok = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_ok = New System.Windows.Forms.Panel()
        Me.autochiusura = New System.Windows.Forms.Timer(Me.components)
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GunaVScrollBar1 = New Guna.UI.WinForms.GunaVScrollBar()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.ck_riepilogo = New System.Windows.Forms.CheckBox()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.SuspendLayout()
        '
        'bt_ok
        '
        Me.bt_ok.Active = False
        Me.bt_ok.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.bt_ok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_ok.BackColor = System.Drawing.Color.White
        Me.bt_ok.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_ok.BorderRadius = 0
        Me.bt_ok.ButtonText = "Chiusa automatica ( 10 )"
        Me.bt_ok.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_ok.DisabledColor = System.Drawing.Color.Gray
        Me.bt_ok.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_ok.Iconimage = Nothing
        Me.bt_ok.Iconimage_right = Nothing
        Me.bt_ok.Iconimage_right_Selected = Nothing
        Me.bt_ok.Iconimage_Selected = Nothing
        Me.bt_ok.IconMarginLeft = 0
        Me.bt_ok.IconMarginRight = 0
        Me.bt_ok.IconRightVisible = True
        Me.bt_ok.IconRightZoom = 0.0R
        Me.bt_ok.IconVisible = True
        Me.bt_ok.IconZoom = 90.0R
        Me.bt_ok.IsTab = False
        Me.bt_ok.Location = New System.Drawing.Point(112, 372)
        Me.bt_ok.Name = "bt_ok"
        Me.bt_ok.Normalcolor = System.Drawing.Color.White
        Me.bt_ok.OnHovercolor = System.Drawing.Color.SteelBlue
        Me.bt_ok.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_ok.selected = False
        Me.bt_ok.Size = New System.Drawing.Size(196, 35)
        Me.bt_ok.TabIndex = 4
        Me.bt_ok.Text = "Chiusa automatica ( 10 )"
        Me.bt_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_ok.Textcolor = System.Drawing.Color.Black
        Me.bt_ok.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_ok
        '
        Me.Panel_ok.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_ok.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel_ok.Location = New System.Drawing.Point(112, 362)
        Me.Panel_ok.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_ok.Name = "Panel_ok"
        Me.Panel_ok.Size = New System.Drawing.Size(196, 5)
        Me.Panel_ok.TabIndex = 2189
        '
        'autochiusura
        '
        Me.autochiusura.Interval = 1000
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(146, 313)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(147, 17)
        Me.CheckBox1.TabIndex = 2190
        Me.CheckBox1.Text = "Metti in Pausa la chiusura"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GunaVScrollBar1
        '
        Me.GunaVScrollBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GunaVScrollBar1.LargeChange = 10
        Me.GunaVScrollBar1.Location = New System.Drawing.Point(417, 60)
        Me.GunaVScrollBar1.Maximum = 100
        Me.GunaVScrollBar1.Name = "GunaVScrollBar1"
        Me.GunaVScrollBar1.ScrollIdleColor = System.Drawing.Color.Silver
        Me.GunaVScrollBar1.Size = New System.Drawing.Size(10, 244)
        Me.GunaVScrollBar1.TabIndex = 2191
        Me.GunaVScrollBar1.ThumbColor = System.Drawing.Color.DimGray
        Me.GunaVScrollBar1.ThumbHoverColor = System.Drawing.Color.Gray
        Me.GunaVScrollBar1.ThumbPressedColor = System.Drawing.Color.DarkGray
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader2})
        Me.ListView1.HideSelection = False
        Me.ListView1.LargeImageList = Me.mImageList
        Me.ListView1.Location = New System.Drawing.Point(17, 60)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(382, 244)
        Me.ListView1.SmallImageList = Me.mImageList
        Me.ListView1.TabIndex = 2192
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = " "
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Protocollo"
        Me.ColumnHeader6.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Documento"
        Me.ColumnHeader2.Width = 240
        '
        'mImageList
        '
        Me.mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'sopra
        '
        Me.sopra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Location = New System.Drawing.Point(0, 1)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(434, 49)
        Me.sopra.TabIndex = 2193
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'ck_riepilogo
        '
        Me.ck_riepilogo.AutoSize = True
        Me.ck_riepilogo.Location = New System.Drawing.Point(90, 339)
        Me.ck_riepilogo.Name = "ck_riepilogo"
        Me.ck_riepilogo.Size = New System.Drawing.Size(246, 17)
        Me.ck_riepilogo.TabIndex = 2194
        Me.ck_riepilogo.Text = "Visualizza la schermata al prossimo inserimento"
        Me.ck_riepilogo.UseVisualStyleBackColor = True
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me.sopra
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'anteprima_inser_proto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(434, 414)
        Me.Controls.Add(Me.ck_riepilogo)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.GunaVScrollBar1)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.bt_ok)
        Me.Controls.Add(Me.Panel_ok)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "anteprima_inser_proto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anteprima Inserimento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_ok As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_ok As System.Windows.Forms.Panel
    Friend WithEvents autochiusura As Timer
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents GunaVScrollBar1 As Guna.UI.WinForms.GunaVScrollBar
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents mImageList As ImageList
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents ck_riepilogo As CheckBox
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
