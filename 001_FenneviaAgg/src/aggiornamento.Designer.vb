<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aggiornamento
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aggiornamento))
        Me.ver = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.veragg = New System.Windows.Forms.Label()
        Me.appoggio = New System.Windows.Forms.TextBox()
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.carica_estensioni = New System.Windows.Forms.Timer(Me.components)
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel()
        Me.GunaShadowPanel2 = New Guna.UI.WinForms.GunaShadowPanel()
        Me.GunaPanel6 = New Guna.UI.WinForms.GunaPanel()
        Me.pn_list = New Guna.UI.WinForms.GunaPanel()
        Me.GunaLinePanel1 = New Guna.UI.WinForms.GunaLinePanel()
        Me.GunaLabel4 = New Guna.UI.WinForms.GunaLabel()
        Me.GunaLabel3 = New Guna.UI.WinForms.GunaLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.aggiorna = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.percentualedownload = New System.Windows.Forms.Label()
        Me.ProgressBarX1 = New Guna.UI.WinForms.GunaProgressBar()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.sopra = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chiudiapp = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1a.SuspendLayout()
        Me.GunaShadowPanel2.SuspendLayout()
        Me.GunaPanel6.SuspendLayout()
        Me.GunaLinePanel1.SuspendLayout()
        Me.sopra.SuspendLayout()
        Me.SuspendLayout()
        '
        'ver
        '
        Me.ver.AutoSize = True
        Me.ver.BackColor = System.Drawing.Color.Transparent
        Me.ver.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.ver.ForeColor = System.Drawing.Color.Black
        Me.ver.Location = New System.Drawing.Point(176, 506)
        Me.ver.Name = "ver"
        Me.ver.Size = New System.Drawing.Size(44, 15)
        Me.ver.TabIndex = 181
        Me.ver.Text = "0.0.0.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(262, 506)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 15)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "Versione Aggiornamento :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(71, 506)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "Versione Attuale :"
        '
        'veragg
        '
        Me.veragg.AutoSize = True
        Me.veragg.BackColor = System.Drawing.Color.Transparent
        Me.veragg.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.veragg.ForeColor = System.Drawing.Color.Black
        Me.veragg.Location = New System.Drawing.Point(413, 506)
        Me.veragg.Name = "veragg"
        Me.veragg.Size = New System.Drawing.Size(44, 15)
        Me.veragg.TabIndex = 183
        Me.veragg.Text = "0.0.0.0"
        '
        'appoggio
        '
        Me.appoggio.Location = New System.Drawing.Point(526, 260)
        Me.appoggio.Name = "appoggio"
        Me.appoggio.Size = New System.Drawing.Size(10, 20)
        Me.appoggio.TabIndex = 344
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.Black
        Me.StyleManager1.ManagerStyle = CType(13, DevComponents.DotNetBar.eStyle)
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer)))
        '
        'carica_estensioni
        '
        Me.carica_estensioni.Interval = 600
        '
        'sopra1a
        '
        Me.sopra1a.BackColor = System.Drawing.Color.White
        Me.sopra1a.Controls.Add(Me.GunaShadowPanel2)
        Me.sopra1a.Controls.Add(Me.Label6)
        Me.sopra1a.Controls.Add(Me.ver)
        Me.sopra1a.Controls.Add(Me.aggiorna)
        Me.sopra1a.Controls.Add(Me.veragg)
        Me.sopra1a.Controls.Add(Me.Panel_button)
        Me.sopra1a.Controls.Add(Me.Label1)
        Me.sopra1a.Controls.Add(Me.percentualedownload)
        Me.sopra1a.Controls.Add(Me.Label2)
        Me.sopra1a.Controls.Add(Me.ProgressBarX1)
        Me.sopra1a.Controls.Add(Me.GunaSeparator1)
        Me.sopra1a.Location = New System.Drawing.Point(-1, 32)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(529, 537)
        Me.sopra1a.TabIndex = 625
        '
        'GunaShadowPanel2
        '
        Me.GunaShadowPanel2.BackColor = System.Drawing.Color.Transparent
        Me.GunaShadowPanel2.BaseColor = System.Drawing.Color.Transparent
        Me.GunaShadowPanel2.Controls.Add(Me.GunaPanel6)
        Me.GunaShadowPanel2.Location = New System.Drawing.Point(5, 9)
        Me.GunaShadowPanel2.Name = "GunaShadowPanel2"
        Me.GunaShadowPanel2.Padding = New System.Windows.Forms.Padding(4, 2, 4, 4)
        Me.GunaShadowPanel2.ShadowColor = System.Drawing.Color.Black
        Me.GunaShadowPanel2.ShadowDepth = 30
        Me.GunaShadowPanel2.Size = New System.Drawing.Size(520, 330)
        Me.GunaShadowPanel2.TabIndex = 2306
        '
        'GunaPanel6
        '
        Me.GunaPanel6.BackColor = System.Drawing.Color.White
        Me.GunaPanel6.Controls.Add(Me.pn_list)
        Me.GunaPanel6.Controls.Add(Me.GunaLinePanel1)
        Me.GunaPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GunaPanel6.Location = New System.Drawing.Point(4, 2)
        Me.GunaPanel6.Name = "GunaPanel6"
        Me.GunaPanel6.Size = New System.Drawing.Size(512, 324)
        Me.GunaPanel6.TabIndex = 0
        '
        'pn_list
        '
        Me.pn_list.AutoScroll = True
        Me.pn_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pn_list.Location = New System.Drawing.Point(0, 50)
        Me.pn_list.Name = "pn_list"
        Me.pn_list.Size = New System.Drawing.Size(512, 274)
        Me.pn_list.TabIndex = 1
        '
        'GunaLinePanel1
        '
        Me.GunaLinePanel1.Controls.Add(Me.GunaLabel4)
        Me.GunaLinePanel1.Controls.Add(Me.GunaLabel3)
        Me.GunaLinePanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GunaLinePanel1.LineBottom = 1
        Me.GunaLinePanel1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaLinePanel1.LineStyle = System.Windows.Forms.BorderStyle.None
        Me.GunaLinePanel1.Location = New System.Drawing.Point(0, 0)
        Me.GunaLinePanel1.Name = "GunaLinePanel1"
        Me.GunaLinePanel1.Size = New System.Drawing.Size(512, 50)
        Me.GunaLinePanel1.TabIndex = 0
        '
        'GunaLabel4
        '
        Me.GunaLabel4.AutoSize = True
        Me.GunaLabel4.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GunaLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.GunaLabel4.Location = New System.Drawing.Point(138, 18)
        Me.GunaLabel4.Name = "GunaLabel4"
        Me.GunaLabel4.Size = New System.Drawing.Size(77, 13)
        Me.GunaLabel4.TabIndex = 1
        Me.GunaLabel4.Text = "DESCRIZIONE"
        '
        'GunaLabel3
        '
        Me.GunaLabel3.AutoSize = True
        Me.GunaLabel3.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.GunaLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.GunaLabel3.Location = New System.Drawing.Point(25, 18)
        Me.GunaLabel3.Name = "GunaLabel3"
        Me.GunaLabel3.Size = New System.Drawing.Size(59, 13)
        Me.GunaLabel3.TabIndex = 0
        Me.GunaLabel3.Text = "VERSIONE"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Gray
        Me.Label6.Location = New System.Drawing.Point(71, 427)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(388, 65)
        Me.Label6.TabIndex = 2305
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'aggiorna
        '
        Me.aggiorna.Active = False
        Me.aggiorna.Activecolor = System.Drawing.Color.White
        Me.aggiorna.BackColor = System.Drawing.Color.White
        Me.aggiorna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.aggiorna.BorderRadius = 0
        Me.aggiorna.ButtonText = "Scarica aggiornamento"
        Me.aggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.aggiorna.DisabledColor = System.Drawing.Color.Gray
        Me.aggiorna.Iconcolor = System.Drawing.Color.Transparent
        Me.aggiorna.Iconimage = Nothing
        Me.aggiorna.Iconimage_right = Nothing
        Me.aggiorna.Iconimage_right_Selected = Nothing
        Me.aggiorna.Iconimage_Selected = Nothing
        Me.aggiorna.IconMarginLeft = 0
        Me.aggiorna.IconMarginRight = 0
        Me.aggiorna.IconRightVisible = True
        Me.aggiorna.IconRightZoom = 0R
        Me.aggiorna.IconVisible = True
        Me.aggiorna.IconZoom = 90.0R
        Me.aggiorna.IsTab = False
        Me.aggiorna.Location = New System.Drawing.Point(162, 387)
        Me.aggiorna.Name = "aggiorna"
        Me.aggiorna.Normalcolor = System.Drawing.Color.White
        Me.aggiorna.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.aggiorna.OnHoverTextColor = System.Drawing.Color.White
        Me.aggiorna.selected = False
        Me.aggiorna.Size = New System.Drawing.Size(203, 35)
        Me.aggiorna.TabIndex = 0
        Me.aggiorna.Text = "Scarica aggiornamento"
        Me.aggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.aggiorna.Textcolor = System.Drawing.Color.Black
        Me.aggiorna.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(162, 382)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(202, 3)
        Me.Panel_button.TabIndex = 2304
        '
        'percentualedownload
        '
        Me.percentualedownload.AutoSize = True
        Me.percentualedownload.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!)
        Me.percentualedownload.ForeColor = System.Drawing.Color.Black
        Me.percentualedownload.Location = New System.Drawing.Point(203, 360)
        Me.percentualedownload.Name = "percentualedownload"
        Me.percentualedownload.Size = New System.Drawing.Size(131, 13)
        Me.percentualedownload.TabIndex = 628
        Me.percentualedownload.Text = "00,00MB \ 00,00MB (0%)"
        '
        'ProgressBarX1
        '
        Me.ProgressBarX1.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBarX1.BorderColor = System.Drawing.Color.Transparent
        Me.ProgressBarX1.BorderSize = 1
        Me.ProgressBarX1.ColorStyle = CType(0, Guna.UI.WinForms.ColorStyle)
        Me.ProgressBarX1.IdleColor = System.Drawing.Color.Gainsboro
        Me.ProgressBarX1.Location = New System.Drawing.Point(0, 532)
        Me.ProgressBarX1.Maximum = 37
        Me.ProgressBarX1.Name = "ProgressBarX1"
        Me.ProgressBarX1.ProgressMaxColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBarX1.ProgressMinColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBarX1.Size = New System.Drawing.Size(530, 5)
        Me.ProgressBarX1.TabIndex = 627
        Me.ProgressBarX1.Visible = False
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(157, 345)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 626
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sopra.Controls.Add(Me.Label3)
        Me.sopra.Location = New System.Drawing.Point(-1, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(531, 35)
        Me.sopra.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(188, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(168, 15)
        Me.Label3.TabIndex = 181
        Me.Label3.Text = "FenneVia - Software Documentale"
        '
        'chiudiapp
        '
        Me.chiudiapp.Interval = 2000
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.WhiteSmoke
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
        'aggiornamento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(529, 570)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.appoggio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "aggiornamento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiornamento"
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        Me.GunaShadowPanel2.ResumeLayout(False)
        Me.GunaPanel6.ResumeLayout(False)
        Me.GunaLinePanel1.ResumeLayout(False)
        Me.GunaLinePanel1.PerformLayout()
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ver As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents veragg As Label

    Friend WithEvents appoggio As System.Windows.Forms.TextBox
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents carica_estensioni As Timer
    Friend WithEvents sopra1a As Guna.UI.WinForms.GunaPanel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents ProgressBarX1 As Guna.UI.WinForms.GunaProgressBar
    Friend WithEvents percentualedownload As Label
    Friend WithEvents aggiorna As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
    Friend WithEvents Label6 As Label
    Friend WithEvents sopra As Panel
    Friend WithEvents Label3 As Label
    Friend WithEvents chiudiapp As Timer
    Friend WithEvents GunaShadowPanel2 As Guna.UI.WinForms.GunaShadowPanel
    Friend WithEvents GunaPanel6 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents pn_list As Guna.UI.WinForms.GunaPanel
    Friend WithEvents GunaLinePanel1 As Guna.UI.WinForms.GunaLinePanel
    Friend WithEvents GunaLabel4 As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaLabel3 As Guna.UI.WinForms.GunaLabel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
