<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class organigramma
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(organigramma))
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.ck_vis_categorie = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.lista = New DevComponents.AdvTree.AdvTree()
        Me.ColumnHeader1 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader2 = New DevComponents.AdvTree.ColumnHeader()
        Me.ColumnHeader3 = New DevComponents.AdvTree.ColumnHeader()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.men_file = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.EsportaIlFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout()
        CType(Me.lista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.men_file.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.ck_vis_categorie)
        Me.sopra1.Controls.Add(Me.ck_rilievo)
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(1064, 49)
        Me.sopra1.TabIndex = 2209
        '
        'ck_vis_categorie
        '
        Me.ck_vis_categorie.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_vis_categorie.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_vis_categorie.Location = New System.Drawing.Point(206, 18)
        Me.ck_vis_categorie.Name = "ck_vis_categorie"
        Me.ck_vis_categorie.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me.ck_vis_categorie.Size = New System.Drawing.Size(189, 16)
        Me.ck_vis_categorie.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.ck_vis_categorie.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ck_vis_categorie.TabIndex = 10963
        Me.ck_vis_categorie.Text = "Visualizza conteggio Categorie"
        Me.ck_vis_categorie.Values.Image = CType(resources.GetObject("KryptonCheckBox1.Values.Image"), System.Drawing.Image)
        Me.ck_vis_categorie.Values.Text = "Visualizza conteggio Categorie"
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_rilievo.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.ck_rilievo.Location = New System.Drawing.Point(11, 18)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Silver
        Me.ck_rilievo.Size = New System.Drawing.Size(183, 16)
        Me.ck_rilievo.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.ck_rilievo.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.ck_rilievo.TabIndex = 10962
        Me.ck_rilievo.Text = "Visualizza solo Doc. in rilievo."
        Me.ck_rilievo.Values.Image = CType(resources.GetObject("ck_rilievo.Values.Image"), System.Drawing.Image)
        Me.ck_rilievo.Values.Text = "Visualizza solo Doc. in rilievo."
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(359, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(198, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Organigramma completo."
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'lista
        '
        Me.lista.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.lista.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lista.BackColor = System.Drawing.SystemColors.Window
        Me.lista.BackgroundStyle.Class = "TreeBorderKey"
        Me.lista.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lista.Columns.Add(Me.ColumnHeader1)
        Me.lista.Columns.Add(Me.ColumnHeader2)
        Me.lista.Columns.Add(Me.ColumnHeader3)
        Me.lista.DragDropEnabled = False
        Me.lista.DragDropNodeCopyEnabled = False
        Me.lista.Location = New System.Drawing.Point(2, 50)
        Me.lista.Name = "lista"
        Me.lista.NodesConnector = Me.NodeConnector1
        Me.lista.NodeStyle = Me.ElementStyle1
        Me.lista.PathSeparator = ";"
        Me.lista.Size = New System.Drawing.Size(1062, 651)
        Me.lista.Styles.Add(Me.ElementStyle1)
        Me.lista.TabIndex = 2210
        Me.lista.Text = "AdvTree1"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Name = "ColumnHeader1"
        Me.ColumnHeader1.Text = "Per effettuare un operazione su un documento usare il tasto destro del mouse."
        Me.ColumnHeader1.Width.Absolute = 510
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Name = "ColumnHeader2"
        Me.ColumnHeader2.Text = "  "
        Me.ColumnHeader2.Width.Absolute = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Name = "ColumnHeader3"
        Me.ColumnHeader3.Width.Absolute = 370
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'men_file
        '
        Me.men_file.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_file.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiFileToolStripMenuItem, Me.ToolStripSeparator16, Me.EsportaIlFileToolStripMenuItem})
        Me.men_file.Name = "men_allegati"
        Me.men_file.Size = New System.Drawing.Size(144, 54)
        '
        'AggiungiFileToolStripMenuItem
        '
        Me.AggiungiFileToolStripMenuItem.Image = CType(resources.GetObject("AggiungiFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AggiungiFileToolStripMenuItem.Name = "AggiungiFileToolStripMenuItem"
        Me.AggiungiFileToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.AggiungiFileToolStripMenuItem.Text = "Apri il File"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(140, 6)
        '
        'EsportaIlFileToolStripMenuItem
        '
        Me.EsportaIlFileToolStripMenuItem.Image = CType(resources.GetObject("EsportaIlFileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EsportaIlFileToolStripMenuItem.Name = "EsportaIlFileToolStripMenuItem"
        Me.EsportaIlFileToolStripMenuItem.Size = New System.Drawing.Size(143, 22)
        Me.EsportaIlFileToolStripMenuItem.Text = "Esporta il File"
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
        'organigramma
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1064, 701)
        Me.Controls.Add(Me.lista)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "organigramma"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Organigramma"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        CType(Me.lista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.men_file.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Label
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents lista As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents ColumnHeader1 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader2 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents ColumnHeader3 As DevComponents.AdvTree.ColumnHeader
    Friend WithEvents men_file As ContextMenuStrip
    Friend WithEvents AggiungiFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EsportaIlFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ToolStripSeparator16 As ToolStripSeparator
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents ck_rilievo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ck_vis_categorie As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
