<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_gruppi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gestione_gruppi))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificaIlGruppoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.EliminaIlDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.bt_crea = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.combo_categoria = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.men_listview = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.sopra1.SuspendLayout()
        Me.men_listview.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ModificaIlGruppoToolStripMenuItem, Me.ToolStripSeparator6, Me.EliminaIlDocumentoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(174, 60)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(170, 6)
        '
        'ModificaIlGruppoToolStripMenuItem
        '
        Me.ModificaIlGruppoToolStripMenuItem.Image = CType(resources.GetObject("ModificaIlGruppoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaIlGruppoToolStripMenuItem.Name = "ModificaIlGruppoToolStripMenuItem"
        Me.ModificaIlGruppoToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ModificaIlGruppoToolStripMenuItem.Text = "Modifica il Gruppo"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(170, 6)
        '
        'EliminaIlDocumentoToolStripMenuItem
        '
        Me.EliminaIlDocumentoToolStripMenuItem.Image = CType(resources.GetObject("EliminaIlDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaIlDocumentoToolStripMenuItem.Name = "EliminaIlDocumentoToolStripMenuItem"
        Me.EliminaIlDocumentoToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.EliminaIlDocumentoToolStripMenuItem.Text = "Elimina il Gruppo"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(21, 71)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(371, 355)
        Me.ListView1.SmallImageList = Me.mImageList
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
        Me.ListView1.StateImageList = Me.mImageList
        Me.ListView1.TabIndex = 461
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nome del Gruppo"
        Me.ColumnHeader1.Width = 329
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "id"
        Me.ColumnHeader2.Width = 0
        '
        'mImageList
        '
        Me.mImageList.ImageStream = CType(resources.GetObject("mImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.mImageList.Images.SetKeyName(0, "export-2_icon-icons.com_63131.png")
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(169, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(125, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Crea un Gruppo"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(413, 49)
        Me.sopra1.TabIndex = 2208
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'bt_crea
        '
        Me.bt_crea.Active = False
        Me.bt_crea.Activecolor = System.Drawing.Color.White
        Me.bt_crea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_crea.BackColor = System.Drawing.Color.White
        Me.bt_crea.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_crea.BorderRadius = 0
        Me.bt_crea.ButtonText = "&Aggiungi un nuovo gruppo"
        Me.bt_crea.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_crea.DisabledColor = System.Drawing.Color.Gray
        Me.bt_crea.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_crea.Iconimage = Nothing
        Me.bt_crea.Iconimage_right = Nothing
        Me.bt_crea.Iconimage_right_Selected = Nothing
        Me.bt_crea.Iconimage_Selected = Nothing
        Me.bt_crea.IconMarginLeft = 0
        Me.bt_crea.IconMarginRight = 0
        Me.bt_crea.IconRightVisible = True
        Me.bt_crea.IconRightZoom = 0R
        Me.bt_crea.IconVisible = True
        Me.bt_crea.IconZoom = 90.0R
        Me.bt_crea.IsTab = False
        Me.bt_crea.Location = New System.Drawing.Point(21, 488)
        Me.bt_crea.Name = "bt_crea"
        Me.bt_crea.Normalcolor = System.Drawing.Color.White
        Me.bt_crea.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_crea.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_crea.selected = False
        Me.bt_crea.Size = New System.Drawing.Size(372, 35)
        Me.bt_crea.TabIndex = 2267
        Me.bt_crea.Text = "&Aggiungi un nuovo gruppo"
        Me.bt_crea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_crea.Textcolor = System.Drawing.Color.Black
        Me.bt_crea.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel7.Location = New System.Drawing.Point(21, 479)
        Me.Panel7.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(371, 5)
        Me.Panel7.TabIndex = 2268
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
        'combo_categoria
        '
        Me.combo_categoria.DropDownHeight = 200
        Me.combo_categoria.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_categoria.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.combo_categoria.FormattingEnabled = True
        Me.combo_categoria.IntegralHeight = False
        Me.combo_categoria.ItemHeight = 16
        Me.combo_categoria.Location = New System.Drawing.Point(21, 450)
        Me.combo_categoria.Name = "combo_categoria"
        Me.combo_categoria.Size = New System.Drawing.Size(371, 24)
        Me.combo_categoria.TabIndex = 10937
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(21, 430)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(223, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.DimGray
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 10936
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Crea un gruppo all'interno della schermata"
        '
        'men_listview
        '
        Me.men_listview.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_listview.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem16})
        Me.men_listview.Name = "men_listview"
        Me.men_listview.Size = New System.Drawing.Size(160, 26)
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Image = CType(resources.GetObject("ToolStripMenuItem16.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(159, 22)
        Me.ToolStripMenuItem16.Text = "Aggiugi Gruppo"
        '
        'gestione_gruppi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(413, 530)
        Me.Controls.Add(Me.combo_categoria)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.bt_crea)
        Me.Controls.Add(Me.Panel7)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.ListView1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_gruppi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Crea gruppo."
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.men_listview.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents EliminaIlDocumentoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListView1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ModificaIlGruppoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents titolo_form As Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Public WithEvents mImageList As ImageList
    Friend WithEvents bt_crea As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel7 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents combo_categoria As ComboBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents men_listview As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem16 As ToolStripMenuItem
End Class
