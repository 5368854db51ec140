<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class lista_licenze
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(lista_licenze))
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RinominaCarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaCarpettaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.menu.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelEx1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(924, 22)
        '
        '
        '
        Me.panelEx1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.panelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.panelEx1.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.Style.MarginLeft = 8
        Me.panelEx1.TabIndex = 175
        Me.panelEx1.Text = "Licenze presenti nel database"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.AliceBlue
        '
        '
        '
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 22)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(924, 580)
        Me.ListView1.TabIndex = 272
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Codice Licenza"
        Me.ColumnHeader1.Width = 924
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Width = 0
        '
        'menu
        '
        Me.menu.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.menu.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RinominaCarpettaToolStripMenuItem, Me.EliminaCarpettaToolStripMenuItem})
        Me.menu.Name = "ContextMenuStrip3"
        Me.menu.Size = New System.Drawing.Size(115, 52)
        '
        'RinominaCarpettaToolStripMenuItem
        '
        Me.RinominaCarpettaToolStripMenuItem.Image = CType(resources.GetObject("RinominaCarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RinominaCarpettaToolStripMenuItem.Name = "RinominaCarpettaToolStripMenuItem"
        Me.RinominaCarpettaToolStripMenuItem.Size = New System.Drawing.Size(114, 24)
        Me.RinominaCarpettaToolStripMenuItem.Text = "Copia"
        '
        'EliminaCarpettaToolStripMenuItem
        '
        Me.EliminaCarpettaToolStripMenuItem.Image = CType(resources.GetObject("EliminaCarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaCarpettaToolStripMenuItem.Name = "EliminaCarpettaToolStripMenuItem"
        Me.EliminaCarpettaToolStripMenuItem.Size = New System.Drawing.Size(114, 24)
        Me.EliminaCarpettaToolStripMenuItem.Text = "Elimina"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nome PC"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Nome U"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "So"
        '
        'lista_licenze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 602)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.panelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "lista_licenze"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lista delle licenze presenti"
        Me.menu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Public WithEvents ListView1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RinominaCarpettaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaCarpettaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
End Class
