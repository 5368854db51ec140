<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mergefile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mergefile))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VisualizzaAnteprimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SopraSopraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpostaSottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView2 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.cancellafile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New DevComponents.DotNetBar.ButtonX()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.sopra.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizzaAnteprimaToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(182, 26)
        '
        'VisualizzaAnteprimaToolStripMenuItem
        '
        Me.VisualizzaAnteprimaToolStripMenuItem.Image = CType(resources.GetObject("VisualizzaAnteprimaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VisualizzaAnteprimaToolStripMenuItem.Name = "VisualizzaAnteprimaToolStripMenuItem"
        Me.VisualizzaAnteprimaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.VisualizzaAnteprimaToolStripMenuItem.Text = "Visualizza anteprima"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.SopraSopraToolStripMenuItem, Me.SpostaSottoToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(182, 70)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ToolStripMenuItem1.Text = "Visualizza anteprima"
        '
        'SopraSopraToolStripMenuItem
        '
        Me.SopraSopraToolStripMenuItem.Image = CType(resources.GetObject("SopraSopraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SopraSopraToolStripMenuItem.Name = "SopraSopraToolStripMenuItem"
        Me.SopraSopraToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SopraSopraToolStripMenuItem.Text = "Sposta sopra"
        '
        'SpostaSottoToolStripMenuItem
        '
        Me.SpostaSottoToolStripMenuItem.Image = CType(resources.GetObject("SpostaSottoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpostaSottoToolStripMenuItem.Name = "SpostaSottoToolStripMenuItem"
        Me.SpostaSottoToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SpostaSottoToolStripMenuItem.Text = "Sposta sotto"
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.BackColor = System.Drawing.Color.AliceBlue
        '
        '
        '
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(14, 64)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(418, 458)
        Me.ListView1.TabIndex = 192
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Documenti singoli (Doppio click)"
        Me.ColumnHeader1.Width = 400
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ""
        Me.ColumnHeader2.Width = 0
        '
        'ListView2
        '
        Me.ListView2.AllowDrop = True
        Me.ListView2.BackColor = System.Drawing.Color.AliceBlue
        '
        '
        '
        Me.ListView2.Border.Class = "ListViewBorder"
        Me.ListView2.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView2.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ListView2.ForeColor = System.Drawing.Color.Black
        Me.ListView2.GridLines = True
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(438, 64)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(418, 458)
        Me.ListView2.TabIndex = 193
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'cancellafile
        '
        Me.cancellafile.Checked = True
        Me.cancellafile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cancellafile.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.cancellafile.Location = New System.Drawing.Point(291, 556)
        Me.cancellafile.Name = "cancellafile"
        Me.cancellafile.Size = New System.Drawing.Size(275, 20)
        Me.cancellafile.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.cancellafile.TabIndex = 190
        Me.cancellafile.Text = "Elimina il vecchio documento dopo averli uniti"
        Me.cancellafile.Values.Text = "Elimina il vecchio documento dopo averli uniti"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(214, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 13)
        Me.Label1.TabIndex = 366
        Me.Label1.Text = "Unione di uno o più file in un unico documento  (Trascina i documenti sulla listv" &
    "iew di destra)"
        '
        'Button1
        '
        Me.Button1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(336, 592)
        Me.Button1.Name = "Button1"
        Me.Button1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.Button1.Size = New System.Drawing.Size(144, 23)
        Me.Button1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Button1.TabIndex = 467
        Me.Button1.Text = "&Salva  (0/0)"
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(870, 32)
        Me.sopra.TabIndex = 1104
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(257, 4)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(309, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "UNISCI I FILE IN UN UNICO DOCUMENTO"
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(304, 531)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 1126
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
        'mergefile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(870, 628)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.cancellafile)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.ListView2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "mergefile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Unisci più file in un unico documento"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents VisualizzaAnteprimaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents SopraSopraToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpostaSottoToolStripMenuItem As ToolStripMenuItem


    Friend WithEvents ListView1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents ListView2 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents cancellafile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
