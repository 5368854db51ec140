<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class verifica_categorie_mancanti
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(verifica_categorie_mancanti))
        Me.GunaPanel1 = New Guna.UI.WinForms.GunaPanel()
        Me.totale_item = New System.Windows.Forms.Label()
        Me.barra_bassa = New Guna.UI.WinForms.GunaSeparator()
        Me.Button1 = New DevComponents.DotNetBar.ButtonX()
        Me.totale = New System.Windows.Forms.Label()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.listview1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.GunaPanel1.SuspendLayout()
        Me.sopra.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GunaPanel1
        '
        Me.GunaPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GunaPanel1.BackColor = System.Drawing.Color.White
        Me.GunaPanel1.Controls.Add(Me.totale_item)
        Me.GunaPanel1.Controls.Add(Me.barra_bassa)
        Me.GunaPanel1.Controls.Add(Me.Button1)
        Me.GunaPanel1.Controls.Add(Me.totale)
        Me.GunaPanel1.Location = New System.Drawing.Point(2, 567)
        Me.GunaPanel1.Name = "GunaPanel1"
        Me.GunaPanel1.Size = New System.Drawing.Size(1010, 148)
        Me.GunaPanel1.TabIndex = 1120
        '
        'totale_item
        '
        Me.totale_item.AutoSize = True
        Me.totale_item.Location = New System.Drawing.Point(441, 19)
        Me.totale_item.Name = "totale_item"
        Me.totale_item.Size = New System.Drawing.Size(39, 13)
        Me.totale_item.TabIndex = 1116
        Me.totale_item.Text = "Label1"
        '
        'barra_bassa
        '
        Me.barra_bassa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.barra_bassa.LineColor = System.Drawing.Color.Gainsboro
        Me.barra_bassa.Location = New System.Drawing.Point(384, 26)
        Me.barra_bassa.Name = "barra_bassa"
        Me.barra_bassa.Size = New System.Drawing.Size(217, 10)
        Me.barra_bassa.TabIndex = 1115
        '
        'Button1
        '
        Me.Button1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(421, 98)
        Me.Button1.Name = "Button1"
        Me.Button1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.Button1.Size = New System.Drawing.Size(137, 23)
        Me.Button1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.Button1.TabIndex = 1055
        Me.Button1.Text = " &Stampa Lista"
        '
        'totale
        '
        Me.totale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.totale.AutoSize = True
        Me.totale.Location = New System.Drawing.Point(397, 52)
        Me.totale.Name = "totale"
        Me.totale.Size = New System.Drawing.Size(193, 13)
        Me.totale.TabIndex = 1056
        Me.totale.Text = "Documenti mancanti nella cartella ( 00 )"
        '
        'sopra
        '
        Me.sopra.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Location = New System.Drawing.Point(0, 1)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(1015, 55)
        Me.sopra.TabIndex = 1119
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(49, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(585, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "VERIFICA E VISUALIZZA EVENTUALI DOCUMENTI MANCANTI DALLA CARTELLA"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.listview1)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 68)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(989, 488)
        Me.GroupBox3.TabIndex = 1118
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Elenco dei documenti mancanti nella cartella..  Si consiglia di ricaricarli"
        '
        'listview1
        '
        Me.listview1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.listview1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.listview1.Border.Class = "ListViewBorder"
        Me.listview1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.listview1.DisabledBackColor = System.Drawing.Color.Empty
        Me.listview1.ForeColor = System.Drawing.Color.Black
        Me.listview1.FullRowSelect = True
        Me.listview1.HideSelection = False
        Me.listview1.Location = New System.Drawing.Point(8, 21)
        Me.listview1.Name = "listview1"
        Me.listview1.Size = New System.Drawing.Size(974, 461)
        Me.listview1.TabIndex = 0
        Me.listview1.UseCompatibleStateImageBehavior = False
        Me.listview1.View = System.Windows.Forms.View.Details
        '
        'mImageList
        '
        Me.mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList.ImageSize = New System.Drawing.Size(15, 22)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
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
        'verifica_categorie_mancanti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1015, 716)
        Me.Controls.Add(Me.GunaPanel1)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.GroupBox3)
        Me.MinimizeBox = False
        Me.Name = "verifica_categorie_mancanti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verifica Categorie Mancanti"
        Me.GunaPanel1.ResumeLayout(False)
        Me.GunaPanel1.PerformLayout()
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GunaPanel1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents barra_bassa As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents Button1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents totale As System.Windows.Forms.Label
    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents listview1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents mImageList As System.Windows.Forms.ImageList
    Friend WithEvents totale_item As System.Windows.Forms.Label
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
