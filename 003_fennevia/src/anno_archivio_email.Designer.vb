<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class anno_archivio_email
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(anno_archivio_email))
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.KryptonPanel24 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.salva = New DevComponents.DotNetBar.ButtonX()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.barra_superiore = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel24.SuspendLayout()
        CType(Me.barra_superiore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(23, 43)
        Me.ComboBox1.MaxDropDownItems = 20
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(124, 21)
        Me.ComboBox1.TabIndex = 275
        '
        'KryptonPanel24
        '
        Me.KryptonPanel24.Controls.Add(Me.salva)
        Me.KryptonPanel24.Location = New System.Drawing.Point(-114, 73)
        Me.KryptonPanel24.Name = "KryptonPanel24"
        Me.KryptonPanel24.Size = New System.Drawing.Size(379, 3)
        Me.KryptonPanel24.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel24.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.KryptonPanel24.TabIndex = 336
        '
        'salva
        '
        Me.salva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.salva.BackColor = System.Drawing.Color.Transparent
        Me.salva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.salva.Image = CType(resources.GetObject("salva.Image"), System.Drawing.Image)
        Me.salva.Location = New System.Drawing.Point(290, 1)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(85, 23)
        Me.salva.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.salva.TabIndex = 266
        Me.salva.Text = "Aggiungi"
        Me.salva.TextColor = System.Drawing.Color.White
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo_form.ForeColor = System.Drawing.Color.Silver
        Me.titolo_form.Location = New System.Drawing.Point(64, 4)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(41, 15)
        Me.titolo_form.TabIndex = 443
        Me.titolo_form.Text = "ANNO"
        '
        'barra_superiore
        '
        Me.barra_superiore.Location = New System.Drawing.Point(-1, 29)
        Me.barra_superiore.Name = "barra_superiore"
        Me.barra_superiore.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.barra_superiore.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.barra_superiore.Size = New System.Drawing.Size(377, 3)
        Me.barra_superiore.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.barra_superiore.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.barra_superiore.TabIndex = 445
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(1, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(167, 43)
        Me.Panel1.TabIndex = 452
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
        'anno_archivio_email
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(169, 97)
        Me.Controls.Add(Me.titolo_form)
        Me.Controls.Add(Me.barra_superiore)
        Me.Controls.Add(Me.KryptonPanel24)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "anno_archivio_email"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anno d'archiviazione"
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel24.ResumeLayout(False)
        CType(Me.barra_superiore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents KryptonPanel24 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents salva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents titolo_form As Label
    Friend WithEvents barra_superiore As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
