<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aggiungi_email_entrata_outlook_anteprima_mail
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
    'Non modificarla utilizzando l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(aggiungi_email_entrata_outlook_anteprima_mail))
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.txt_autore = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.oggetto = New Guna.UI.WinForms.GunaTextBox()
        Me.wb1 = New System.Windows.Forms.WebBrowser()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lista_allegati = New System.Windows.Forms.ListView()
        Me.mImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.VisualizzaLegameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'bt_chiudi
        '
        Me.bt_chiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(943, 10)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(15, 13)
        Me.bt_chiudi.TabIndex = 0
        Me.bt_chiudi.Text = "X"
        '
        'txt_autore
        '
        Me.txt_autore.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_autore.BackColor = System.Drawing.Color.White
        Me.txt_autore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_autore.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.txt_autore.Enabled = False
        Me.txt_autore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.txt_autore.ForeColor = System.Drawing.Color.Black
        Me.txt_autore.Location = New System.Drawing.Point(22, 33)
        Me.txt_autore.Name = "txt_autore"
        Me.txt_autore.ReadOnly = True
        Me.txt_autore.Size = New System.Drawing.Size(930, 13)
        Me.txt_autore.TabIndex = 1
        Me.txt_autore.Text = "Mittente : galdavia"
        Me.txt_autore.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(340, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(315, 20)
        Me.Label3.TabIndex = 10851
        Me.Label3.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(340, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 20)
        Me.Label2.TabIndex = 10850
        Me.Label2.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'oggetto
        '
        Me.oggetto.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.oggetto.BackColor = System.Drawing.Color.Transparent
        Me.oggetto.BaseColor = System.Drawing.Color.LavenderBlush
        Me.oggetto.BorderColor = System.Drawing.Color.White
        Me.oggetto.BorderSize = 1
        Me.oggetto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.oggetto.FocusedBaseColor = System.Drawing.Color.White
        Me.oggetto.FocusedBorderColor = System.Drawing.Color.White
        Me.oggetto.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.oggetto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oggetto.ForeColor = System.Drawing.Color.Black
        Me.oggetto.Location = New System.Drawing.Point(20, 67)
        Me.oggetto.Name = "oggetto"
        Me.oggetto.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.oggetto.Radius = 2
        Me.oggetto.ReadOnly = True
        Me.oggetto.Size = New System.Drawing.Size(930, 26)
        Me.oggetto.TabIndex = 10849
        Me.oggetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'wb1
        '
        Me.wb1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wb1.Location = New System.Drawing.Point(5, 119)
        Me.wb1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb1.Name = "wb1"
        Me.wb1.ScriptErrorsSuppressed = True
        Me.wb1.Size = New System.Drawing.Size(955, 643)
        Me.wb1.TabIndex = 10854
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(823, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 13)
        Me.PictureBox1.TabIndex = 10855
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Location = New System.Drawing.Point(847, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Archivia l'email"
        '
        'lista_allegati
        '
        Me.lista_allegati.BackColor = System.Drawing.SystemColors.Window
        Me.lista_allegati.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lista_allegati.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lista_allegati.ForeColor = System.Drawing.Color.Black
        Me.lista_allegati.FullRowSelect = True
        Me.lista_allegati.HideSelection = False
        Me.lista_allegati.LargeImageList = Me.mImageList
        Me.lista_allegati.Location = New System.Drawing.Point(2, 662)
        Me.lista_allegati.Name = "lista_allegati"
        Me.lista_allegati.Size = New System.Drawing.Size(959, 100)
        Me.lista_allegati.SmallImageList = Me.mImageList
        Me.lista_allegati.TabIndex = 10857
        Me.lista_allegati.UseCompatibleStateImageBehavior = False
        '
        'mImageList
        '
        Me.mImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.mImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.mImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VisualizzaLegameToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(149, 26)
        '
        'VisualizzaLegameToolStripMenuItem
        '
        Me.VisualizzaLegameToolStripMenuItem.Image = CType(resources.GetObject("VisualizzaLegameToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VisualizzaLegameToolStripMenuItem.Name = "VisualizzaLegameToolStripMenuItem"
        Me.VisualizzaLegameToolStripMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.VisualizzaLegameToolStripMenuItem.Text = "Salva Allegato"
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = False
        Me.BunifuFormDock1.AllowHidingBottomRegion = True
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = False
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'aggiungi_email_entrata_outlook_anteprima_mail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 763)
        Me.Controls.Add(Me.wb1)
        Me.Controls.Add(Me.lista_allegati)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.txt_autore)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.oggetto)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "aggiungi_email_entrata_outlook_anteprima_mail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "aggiungi_email_entrata_outlook_anteprima_mail"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bt_chiudi As Label
    Friend WithEvents txt_autore As TextBox
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Friend WithEvents oggetto As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents wb1 As WebBrowser
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lista_allegati As ListView
    Friend WithEvents mImageList As ImageList
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents VisualizzaLegameToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
