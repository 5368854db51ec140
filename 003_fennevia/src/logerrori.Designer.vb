<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class logerrori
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
        Me.dimensionifile = New System.Windows.Forms.TextBox()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.email = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.nome = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.allegato = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.testo = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.Button1 = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'dimensionifile
        '
        Me.dimensionifile.BackColor = System.Drawing.Color.White
        Me.dimensionifile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dimensionifile.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.dimensionifile.ForeColor = System.Drawing.Color.Black
        Me.dimensionifile.Location = New System.Drawing.Point(251, 199)
        Me.dimensionifile.Name = "dimensionifile"
        Me.dimensionifile.Size = New System.Drawing.Size(80, 15)
        Me.dimensionifile.TabIndex = 197
        Me.dimensionifile.Text = "0,0 Mb"
        Me.dimensionifile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(136, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(79, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Invia Mail"
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(14, 62)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(46, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 1104
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Email  :"
        '
        'email
        '
        Me.email.BackColor = System.Drawing.Color.Transparent
        Me.email.BaseColor = System.Drawing.Color.GhostWhite
        Me.email.BorderColor = System.Drawing.Color.Gray
        Me.email.BorderSize = 1
        Me.email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.email.FocusedBaseColor = System.Drawing.Color.White
        Me.email.FocusedBorderColor = System.Drawing.Color.Teal
        Me.email.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.email.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.email.ForeColor = System.Drawing.Color.Black
        Me.email.Location = New System.Drawing.Point(17, 90)
        Me.email.Name = "email"
        Me.email.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.email.Radius = 2
        Me.email.Size = New System.Drawing.Size(314, 26)
        Me.email.TabIndex = 0
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(19, 78)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 1105
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(17, 125)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(111, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel5.TabIndex = 1107
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "Nome e Cognome  :"
        '
        'nome
        '
        Me.nome.BackColor = System.Drawing.Color.Transparent
        Me.nome.BaseColor = System.Drawing.Color.LavenderBlush
        Me.nome.BorderColor = System.Drawing.Color.Gray
        Me.nome.BorderSize = 1
        Me.nome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nome.FocusedBaseColor = System.Drawing.Color.White
        Me.nome.FocusedBorderColor = System.Drawing.Color.Teal
        Me.nome.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.nome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nome.ForeColor = System.Drawing.Color.Black
        Me.nome.Location = New System.Drawing.Point(17, 156)
        Me.nome.Name = "nome"
        Me.nome.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nome.Radius = 2
        Me.nome.Size = New System.Drawing.Size(314, 26)
        Me.nome.TabIndex = 1
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(22, 142)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 1108
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(17, 193)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(60, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 1110
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Allegato  :"
        '
        'allegato
        '
        Me.allegato.BackColor = System.Drawing.Color.Transparent
        Me.allegato.BaseColor = System.Drawing.Color.Beige
        Me.allegato.BorderColor = System.Drawing.Color.Gray
        Me.allegato.BorderSize = 1
        Me.allegato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.allegato.FocusedBaseColor = System.Drawing.Color.White
        Me.allegato.FocusedBorderColor = System.Drawing.Color.Teal
        Me.allegato.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.allegato.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.allegato.ForeColor = System.Drawing.Color.Black
        Me.allegato.Location = New System.Drawing.Point(17, 222)
        Me.allegato.Name = "allegato"
        Me.allegato.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.allegato.Radius = 2
        Me.allegato.ReadOnly = True
        Me.allegato.Size = New System.Drawing.Size(314, 26)
        Me.allegato.TabIndex = 1109
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(22, 209)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 1111
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(17, 254)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(46, 19)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel2.TabIndex = 1113
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "Testo  :"
        '
        'testo
        '
        Me.testo.BackColor = System.Drawing.Color.Transparent
        Me.testo.BaseColor = System.Drawing.Color.LavenderBlush
        Me.testo.BorderColor = System.Drawing.Color.Gray
        Me.testo.BorderSize = 1
        Me.testo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.FocusedBaseColor = System.Drawing.Color.White
        Me.testo.FocusedBorderColor = System.Drawing.Color.Teal
        Me.testo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.testo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.testo.ForeColor = System.Drawing.Color.Black
        Me.testo.Location = New System.Drawing.Point(17, 283)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testo.Radius = 2
        Me.testo.Size = New System.Drawing.Size(317, 111)
        Me.testo.TabIndex = 3
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(22, 270)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 1114
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(1, 1)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(352, 49)
        Me.sopra1.TabIndex = 2213
        '
        'Button1
        '
        Me.Button1.Active = False
        Me.Button1.Activecolor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(139, Byte), Integer), CType(CType(87, Byte), Integer))
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.BorderRadius = 0
        Me.Button1.ButtonText = " &Invio Modulo"
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.DisabledColor = System.Drawing.Color.Gray
        Me.Button1.Iconcolor = System.Drawing.Color.Transparent
        Me.Button1.Iconimage = Nothing
        Me.Button1.Iconimage_right = Nothing
        Me.Button1.Iconimage_right_Selected = Nothing
        Me.Button1.Iconimage_Selected = Nothing
        Me.Button1.IconMarginLeft = 0
        Me.Button1.IconMarginRight = 0
        Me.Button1.IconRightVisible = True
        Me.Button1.IconRightZoom = 0R
        Me.Button1.IconVisible = True
        Me.Button1.IconZoom = 90.0R
        Me.Button1.IsTab = False
        Me.Button1.Location = New System.Drawing.Point(17, 421)
        Me.Button1.Name = "Button1"
        Me.Button1.Normalcolor = System.Drawing.Color.White
        Me.Button1.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.OnHoverTextColor = System.Drawing.Color.White
        Me.Button1.selected = False
        Me.Button1.Size = New System.Drawing.Size(317, 35)
        Me.Button1.TabIndex = 2237
        Me.Button1.Text = " &Invio Modulo"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Button1.Textcolor = System.Drawing.Color.Black
        Me.Button1.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(17, 413)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(316, 5)
        Me.Panel_button.TabIndex = 2238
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'logerrori
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(353, 470)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.GunaSeparator4)
        Me.Controls.Add(Me.dimensionifile)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.allegato)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.nome)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "logerrori"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dimensionifile As System.Windows.Forms.TextBox
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents email As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator3 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents nome As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents allegato As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents testo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator4 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents Button1 As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As System.Windows.Forms.Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
