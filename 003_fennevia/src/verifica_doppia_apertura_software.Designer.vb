<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class verifica_doppia_apertura_software
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(verifica_doppia_apertura_software))
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.bt_chiudi = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.bt_avvia = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.label2 = New System.Windows.Forms.Label()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1a.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(348, 32)
        Me.sopra.TabIndex = 2154
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(97, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(150, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "DOPPIA APERTURA"
        '
        'sopra1a
        '
        Me.sopra1a.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1a.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1a.Controls.Add(Me.PictureBox1)
        Me.sopra1a.Controls.Add(Me.titolo_form)
        Me.sopra1a.Location = New System.Drawing.Point(0, 32)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(348, 49)
        Me.sopra1a.TabIndex = 2305
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(58, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(39, 50)
        Me.PictureBox1.TabIndex = 2316
        Me.PictureBox1.TabStop = False
        '
        'bt_chiudi
        '
        Me.bt_chiudi.Active = False
        Me.bt_chiudi.Activecolor = System.Drawing.Color.White
        Me.bt_chiudi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_chiudi.BackColor = System.Drawing.Color.White
        Me.bt_chiudi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_chiudi.BorderRadius = 0
        Me.bt_chiudi.ButtonText = " &Chiudi il programma"
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.DisabledColor = System.Drawing.Color.Gray
        Me.bt_chiudi.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Iconimage = Nothing
        Me.bt_chiudi.Iconimage_right = Nothing
        Me.bt_chiudi.Iconimage_right_Selected = Nothing
        Me.bt_chiudi.Iconimage_Selected = Nothing
        Me.bt_chiudi.IconMarginLeft = 0
        Me.bt_chiudi.IconMarginRight = 0
        Me.bt_chiudi.IconRightVisible = True
        Me.bt_chiudi.IconRightZoom = 0R
        Me.bt_chiudi.IconVisible = True
        Me.bt_chiudi.IconZoom = 90.0R
        Me.bt_chiudi.IsTab = False
        Me.bt_chiudi.Location = New System.Drawing.Point(50, 277)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Normalcolor = System.Drawing.Color.White
        Me.bt_chiudi.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_chiudi.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_chiudi.selected = False
        Me.bt_chiudi.Size = New System.Drawing.Size(248, 35)
        Me.bt_chiudi.TabIndex = 2311
        Me.bt_chiudi.Text = " &Chiudi il programma"
        Me.bt_chiudi.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_chiudi.Textcolor = System.Drawing.Color.Black
        Me.bt_chiudi.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(50, 269)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(247, 5)
        Me.Panel_button.TabIndex = 2312
        '
        'bt_avvia
        '
        Me.bt_avvia.Active = False
        Me.bt_avvia.Activecolor = System.Drawing.Color.White
        Me.bt_avvia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_avvia.BackColor = System.Drawing.Color.White
        Me.bt_avvia.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_avvia.BorderRadius = 0
        Me.bt_avvia.ButtonText = "&Avvia ugualmente il programma"
        Me.bt_avvia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_avvia.DisabledColor = System.Drawing.Color.Gray
        Me.bt_avvia.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_avvia.Iconimage = Nothing
        Me.bt_avvia.Iconimage_right = Nothing
        Me.bt_avvia.Iconimage_right_Selected = Nothing
        Me.bt_avvia.Iconimage_Selected = Nothing
        Me.bt_avvia.IconMarginLeft = 0
        Me.bt_avvia.IconMarginRight = 0
        Me.bt_avvia.IconRightVisible = True
        Me.bt_avvia.IconRightZoom = 0R
        Me.bt_avvia.IconVisible = True
        Me.bt_avvia.IconZoom = 90.0R
        Me.bt_avvia.IsTab = False
        Me.bt_avvia.Location = New System.Drawing.Point(50, 216)
        Me.bt_avvia.Name = "bt_avvia"
        Me.bt_avvia.Normalcolor = System.Drawing.Color.White
        Me.bt_avvia.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_avvia.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_avvia.selected = False
        Me.bt_avvia.Size = New System.Drawing.Size(248, 35)
        Me.bt_avvia.TabIndex = 2313
        Me.bt_avvia.Text = "&Avvia ugualmente il programma"
        Me.bt_avvia.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_avvia.Textcolor = System.Drawing.Color.Black
        Me.bt_avvia.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(50, 208)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(247, 5)
        Me.Panel1.TabIndex = 2314
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.label2.ForeColor = System.Drawing.Color.Gray
        Me.label2.Location = New System.Drawing.Point(36, 125)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(275, 40)
        Me.label2.TabIndex = 2315
        Me.label2.Text = "Software già avviato sul tuo computer, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                cosa desideri fare?!?"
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'verifica_doppia_apertura_software
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(348, 339)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.bt_avvia)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.sopra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "verifica_doppia_apertura_software"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Apertura FenneVia"
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents sopra1a As Guna.UI.WinForms.GunaPanel
    Friend WithEvents bt_chiudi As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Friend WithEvents bt_avvia As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel1 As Panel
    Private WithEvents label2 As Label
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
