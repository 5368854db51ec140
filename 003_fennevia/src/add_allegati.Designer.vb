<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class add_allegati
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
    'Non modificarla mai nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(add_allegati))
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.agg_file_scanner = New DevComponents.DotNetBar.ButtonX()
        Me.agg_file = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'bt_chiudi
        '
        Me.bt_chiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!, System.Drawing.FontStyle.Bold)
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(309, 6)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(12, 12)
        Me.bt_chiudi.TabIndex = 431
        Me.bt_chiudi.Text = "X"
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(13, 82)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(266, 18)
        Me.KryptonLabel15.StateCommon.ShortText.Color1 = System.Drawing.Color.Gray
        Me.KryptonLabel15.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.KryptonLabel15.TabIndex = 2322
        Me.KryptonLabel15.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel15.Values.Text = "Per allegare più file in una volta (Ctrl + click su File)"
        '
        'agg_file_scanner
        '
        Me.agg_file_scanner.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.agg_file_scanner.BackColor = System.Drawing.Color.Transparent
        Me.agg_file_scanner.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.agg_file_scanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.agg_file_scanner.Image = CType(resources.GetObject("agg_file_scanner.Image"), System.Drawing.Image)
        Me.agg_file_scanner.Location = New System.Drawing.Point(158, 27)
        Me.agg_file_scanner.Name = "agg_file_scanner"
        Me.agg_file_scanner.Size = New System.Drawing.Size(153, 42)
        Me.agg_file_scanner.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.agg_file_scanner.TabIndex = 274
        Me.agg_file_scanner.Text = "Aggiungi da &Scanner"
        Me.agg_file_scanner.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.agg_file_scanner.TextColor = System.Drawing.Color.Black
        '
        'agg_file
        '
        Me.agg_file.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.agg_file.BackColor = System.Drawing.Color.Transparent
        Me.agg_file.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.agg_file.Cursor = System.Windows.Forms.Cursors.Hand
        Me.agg_file.Image = CType(resources.GetObject("agg_file.Image"), System.Drawing.Image)
        Me.agg_file.Location = New System.Drawing.Point(11, 27)
        Me.agg_file.Name = "agg_file"
        Me.agg_file.Size = New System.Drawing.Size(126, 42)
        Me.agg_file.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.agg_file.TabIndex = 273
        Me.agg_file.Text = "Aggiungi da &File"
        Me.agg_file.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.agg_file.TextColor = System.Drawing.Color.Black
        '
        'add_allegati
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(326, 105)
        Me.Controls.Add(Me.KryptonLabel15)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.agg_file_scanner)
        Me.Controls.Add(Me.agg_file)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "add_allegati"
        Me.Text = "add_allegati"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents agg_file As DevComponents.DotNetBar.ButtonX
    Friend WithEvents agg_file_scanner As DevComponents.DotNetBar.ButtonX
    Friend WithEvents bt_chiudi As Label
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents KryptonLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
