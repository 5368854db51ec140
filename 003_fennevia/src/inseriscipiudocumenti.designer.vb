<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inseriscipiudocumenti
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows
    'Può essere modificata in Progettazione Windows.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inseriscipiudocumenti))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SpostasopraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpostaSottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaIlDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileName = New System.Windows.Forms.TextBox()
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.agg_file_scanner = New DevComponents.DotNetBar.ButtonX()
        Me.agg_file = New DevComponents.DotNetBar.ButtonX()
        Me.salva = New DevComponents.DotNetBar.ButtonX()
        Me.ListView1 = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.dlgapri = New System.Windows.Forms.OpenFileDialog()
        Me.ProgressBar1 = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpostasopraToolStripMenuItem, Me.SpostaSottoToolStripMenuItem, Me.EliminaIlDocumentoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(188, 70)
        '
        'SpostasopraToolStripMenuItem
        '
        Me.SpostasopraToolStripMenuItem.Image = CType(resources.GetObject("SpostasopraToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpostasopraToolStripMenuItem.Name = "SpostasopraToolStripMenuItem"
        Me.SpostasopraToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SpostasopraToolStripMenuItem.Text = "Sposta sopra"
        '
        'SpostaSottoToolStripMenuItem
        '
        Me.SpostaSottoToolStripMenuItem.Image = CType(resources.GetObject("SpostaSottoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpostaSottoToolStripMenuItem.Name = "SpostaSottoToolStripMenuItem"
        Me.SpostaSottoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SpostaSottoToolStripMenuItem.Text = "Sposta sotto"
        '
        'EliminaIlDocumentoToolStripMenuItem
        '
        Me.EliminaIlDocumentoToolStripMenuItem.Image = CType(resources.GetObject("EliminaIlDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaIlDocumentoToolStripMenuItem.Name = "EliminaIlDocumentoToolStripMenuItem"
        Me.EliminaIlDocumentoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.EliminaIlDocumentoToolStripMenuItem.Text = "Elimina il documento"
        '
        'FileName
        '
        Me.FileName.Location = New System.Drawing.Point(643, 575)
        Me.FileName.Name = "FileName"
        Me.FileName.Size = New System.Drawing.Size(10, 20)
        Me.FileName.TabIndex = 3
        '
        'reflectionImage1
        '
        Me.reflectionImage1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.reflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.reflectionImage1.Image = CType(resources.GetObject("reflectionImage1.Image"), System.Drawing.Image)
        Me.reflectionImage1.Location = New System.Drawing.Point(7, 0)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(55, 92)
        Me.reflectionImage1.TabIndex = 32
        '
        'agg_file_scanner
        '
        Me.agg_file_scanner.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.agg_file_scanner.BackColor = System.Drawing.Color.Transparent
        Me.agg_file_scanner.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.agg_file_scanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.agg_file_scanner.Image = CType(resources.GetObject("agg_file_scanner.Image"), System.Drawing.Image)
        Me.agg_file_scanner.Location = New System.Drawing.Point(162, 2)
        Me.agg_file_scanner.Name = "agg_file_scanner"
        Me.agg_file_scanner.Size = New System.Drawing.Size(153, 42)
        Me.agg_file_scanner.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.agg_file_scanner.TabIndex = 274
        Me.agg_file_scanner.Text = "Aggiungi da &Scanner"
        Me.agg_file_scanner.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.agg_file_scanner.TextColor = System.Drawing.Color.White
        '
        'agg_file
        '
        Me.agg_file.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.agg_file.BackColor = System.Drawing.Color.Transparent
        Me.agg_file.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.agg_file.Cursor = System.Windows.Forms.Cursors.Hand
        Me.agg_file.Image = CType(resources.GetObject("agg_file.Image"), System.Drawing.Image)
        Me.agg_file.Location = New System.Drawing.Point(1, 2)
        Me.agg_file.Name = "agg_file"
        Me.agg_file.Size = New System.Drawing.Size(126, 42)
        Me.agg_file.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.agg_file.TabIndex = 273
        Me.agg_file.Text = "Aggiungi da &File"
        Me.agg_file.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.agg_file.TextColor = System.Drawing.Color.White
        '
        'salva
        '
        Me.salva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.salva.BackColor = System.Drawing.Color.Transparent
        Me.salva.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.salva.Image = CType(resources.GetObject("salva.Image"), System.Drawing.Image)
        Me.salva.Location = New System.Drawing.Point(518, 3)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(129, 40)
        Me.salva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.salva.TabIndex = 272
        Me.salva.Text = "&Salva 0/0"
        Me.salva.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.salva.TextColor = System.Drawing.Color.White
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        '
        '
        '
        Me.ListView1.Border.Class = "ListViewBorder"
        Me.ListView1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ListView1.DisabledBackColor = System.Drawing.Color.Empty
        Me.ListView1.ForeColor = System.Drawing.Color.Black
        Me.ListView1.FullRowSelect = True
        Me.ListView1.GridLines = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(8, 55)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(652, 328)
        Me.ListView1.TabIndex = 271
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.agg_file)
        Me.KryptonPanel1.Controls.Add(Me.agg_file_scanner)
        Me.KryptonPanel1.Controls.Add(Me.salva)
        Me.KryptonPanel1.Location = New System.Drawing.Point(8, 399)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(652, 47)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.TabIndex = 429
        '
        'dlgapri
        '
        Me.dlgapri.Filter = resources.GetString("dlgapri.Filter")
        Me.dlgapri.Multiselect = True
        '
        'ProgressBar1
        '
        '
        '
        '
        Me.ProgressBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBar1.Location = New System.Drawing.Point(8, 387)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(652, 8)
        Me.ProgressBar1.TabIndex = 1093
        Me.ProgressBar1.Text = "ProgressBarX1"
        Me.ProgressBar1.Visible = False
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(123, 19)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(401, 13)
        Me.titolo_form.TabIndex = 433
        Me.titolo_form.Text = "Importa o Acquisisci uno o più file unendoli in un unico documento PDF"
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(669, 49)
        Me.sopra1.TabIndex = 2212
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'inseriscipiudocumenti
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(669, 453)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.FileName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "inseriscipiudocumenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inserisci Documenti - Avanzato"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SpostasopraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpostaSottoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaIlDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileName As System.Windows.Forms.TextBox
    Private WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents agg_file As DevComponents.DotNetBar.ButtonX
    Friend WithEvents salva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ListView1 As DevComponents.DotNetBar.Controls.ListViewEx
    Friend WithEvents agg_file_scanner As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents dlgapri As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ProgressBar1 As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
