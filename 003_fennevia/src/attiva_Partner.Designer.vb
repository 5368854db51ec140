<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class attiva_Partner
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(attiva_Partner))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.ReflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.sopra1 = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.codice_attivazione = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.bt_attiva = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.txt_pivacliente = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReflectionImage1
        '
        Me.ReflectionImage1.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ReflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage1.Image = CType(resources.GetObject("ReflectionImage1.Image"), System.Drawing.Image)
        Me.ReflectionImage1.Location = New System.Drawing.Point(24, 2)
        Me.ReflectionImage1.Name = "ReflectionImage1"
        Me.ReflectionImage1.Size = New System.Drawing.Size(34, 61)
        Me.ReflectionImage1.TabIndex = 2285
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel5.Location = New System.Drawing.Point(24, 406)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(597, 5)
        Me.Panel5.TabIndex = 2281
        '
        'sopra1
        '
        Me.sopra1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.ReflectionImage1)
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(651, 49)
        Me.sopra1.TabIndex = 2277
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(228, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(189, 21)
        Me.titolo_form.TabIndex = 1083
        Me.titolo_form.Text = "Attivazione del Software"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Silver
        Me.Panel4.ForeColor = System.Drawing.Color.Silver
        Me.Panel4.Location = New System.Drawing.Point(207, 79)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(227, 1)
        Me.Panel4.TabIndex = 2276
        '
        'codice_attivazione
        '
        Me.codice_attivazione.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.codice_attivazione.BackColor = System.Drawing.Color.Transparent
        Me.codice_attivazione.BaseColor = System.Drawing.Color.White
        Me.codice_attivazione.BorderColor = System.Drawing.Color.Gray
        Me.codice_attivazione.BorderSize = 1
        Me.codice_attivazione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.codice_attivazione.FocusedBaseColor = System.Drawing.Color.White
        Me.codice_attivazione.FocusedBorderColor = System.Drawing.Color.Teal
        Me.codice_attivazione.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.codice_attivazione.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.codice_attivazione.ForeColor = System.Drawing.Color.Black
        Me.codice_attivazione.Location = New System.Drawing.Point(25, 88)
        Me.codice_attivazione.Multiline = True
        Me.codice_attivazione.Name = "codice_attivazione"
        Me.codice_attivazione.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.codice_attivazione.Radius = 2
        Me.codice_attivazione.SelectedText = ""
        Me.codice_attivazione.Size = New System.Drawing.Size(596, 203)
        Me.codice_attivazione.TabIndex = 2273
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(203, 58)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(246, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2274
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Registra il tuo software con il codice di licenza :"
        '
        'LabelX4
        '
        Me.LabelX4.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(24, 566)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(884, 29)
        Me.LabelX4.TabIndex = 2268
        Me.LabelX4.Text = "Solo se si vuole rendere il banner pubblicitario invisibile e impedirne l'apertura " &
    "bisogna provvedere alla donazione." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Con la donazione si ha diritto alla licenza."
        Me.LabelX4.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX4.WordWrap = True
        '
        'bt_attiva
        '
        Me.bt_attiva.Active = False
        Me.bt_attiva.Activecolor = System.Drawing.Color.White
        Me.bt_attiva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_attiva.BackColor = System.Drawing.Color.White
        Me.bt_attiva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_attiva.BorderRadius = 0
        Me.bt_attiva.ButtonText = "&Verifica e convalida il codice d'attivazione."
        Me.bt_attiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_attiva.DisabledColor = System.Drawing.Color.Gray
        Me.bt_attiva.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_attiva.Iconimage = Nothing
        Me.bt_attiva.Iconimage_right = Nothing
        Me.bt_attiva.Iconimage_right_Selected = Nothing
        Me.bt_attiva.Iconimage_Selected = Nothing
        Me.bt_attiva.IconMarginLeft = 0
        Me.bt_attiva.IconMarginRight = 0
        Me.bt_attiva.IconRightVisible = True
        Me.bt_attiva.IconRightZoom = 0R
        Me.bt_attiva.IconVisible = True
        Me.bt_attiva.IconZoom = 90.0R
        Me.bt_attiva.IsTab = False
        Me.bt_attiva.Location = New System.Drawing.Point(24, 415)
        Me.bt_attiva.Name = "bt_attiva"
        Me.bt_attiva.Normalcolor = System.Drawing.Color.White
        Me.bt_attiva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_attiva.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_attiva.selected = False
        Me.bt_attiva.Size = New System.Drawing.Size(598, 35)
        Me.bt_attiva.TabIndex = 2280
        Me.bt_attiva.Text = "&Verifica e convalida il codice d'attivazione."
        Me.bt_attiva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_attiva.Textcolor = System.Drawing.Color.Black
        Me.bt_attiva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'txt_pivacliente
        '
        Me.txt_pivacliente.AcceptsReturn = False
        Me.txt_pivacliente.AcceptsTab = False
        Me.txt_pivacliente.AnimationSpeed = 220
        Me.txt_pivacliente.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txt_pivacliente.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txt_pivacliente.AutoSizeHeight = True
        Me.txt_pivacliente.BackColor = System.Drawing.Color.Transparent
        Me.txt_pivacliente.BackgroundImage = CType(resources.GetObject("txt_pivacliente.BackgroundImage"), System.Drawing.Image)
        Me.txt_pivacliente.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.txt_pivacliente.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_pivacliente.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_pivacliente.BorderColorIdle = System.Drawing.Color.Silver
        Me.txt_pivacliente.BorderRadius = 1
        Me.txt_pivacliente.BorderThickness = 1
        Me.txt_pivacliente.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txt_pivacliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_pivacliente.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 9.75!)
        Me.txt_pivacliente.DefaultText = ""
        Me.txt_pivacliente.FillColor = System.Drawing.Color.White
        Me.txt_pivacliente.HideSelection = True
        Me.txt_pivacliente.IconLeft = Nothing
        Me.txt_pivacliente.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_pivacliente.IconPadding = 10
        Me.txt_pivacliente.IconRight = Nothing
        Me.txt_pivacliente.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_pivacliente.Lines = New String(-1) {}
        Me.txt_pivacliente.Location = New System.Drawing.Point(203, 338)
        Me.txt_pivacliente.MaxLength = 32767
        Me.txt_pivacliente.MinimumSize = New System.Drawing.Size(100, 35)
        Me.txt_pivacliente.Modified = False
        Me.txt_pivacliente.Multiline = False
        Me.txt_pivacliente.Name = "txt_pivacliente"
        StateProperties1.BorderColor = System.Drawing.Color.DodgerBlue
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_pivacliente.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_pivacliente.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_pivacliente.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_pivacliente.OnIdleState = StateProperties4
        Me.txt_pivacliente.Padding = New System.Windows.Forms.Padding(3)
        Me.txt_pivacliente.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_pivacliente.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_pivacliente.PlaceholderText = ""
        Me.txt_pivacliente.ReadOnly = True
        Me.txt_pivacliente.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txt_pivacliente.SelectedText = ""
        Me.txt_pivacliente.SelectionLength = 0
        Me.txt_pivacliente.SelectionStart = 0
        Me.txt_pivacliente.ShortcutsEnabled = True
        Me.txt_pivacliente.Size = New System.Drawing.Size(257, 35)
        Me.txt_pivacliente.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.txt_pivacliente.TabIndex = 2306
        Me.txt_pivacliente.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txt_pivacliente.TextMarginBottom = 0
        Me.txt_pivacliente.TextMarginLeft = 5
        Me.txt_pivacliente.TextMarginTop = 0
        Me.txt_pivacliente.TextPlaceholder = ""
        Me.txt_pivacliente.UseSystemPasswordChar = False
        Me.txt_pivacliente.WordWrap = True
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(200, 321)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(106, 13)
        Me.Label63.TabIndex = 2305
        Me.Label63.Text = "Partita iva del Cliente"
        '
        'ReflectionImage2
        '
        Me.ReflectionImage2.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ReflectionImage2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage2.Image = CType(resources.GetObject("ReflectionImage2.Image"), System.Drawing.Image)
        Me.ReflectionImage2.Location = New System.Drawing.Point(158, 312)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(34, 61)
        Me.ReflectionImage2.TabIndex = 2307
        '
        'attiva_Partner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(649, 457)
        Me.Controls.Add(Me.ReflectionImage2)
        Me.Controls.Add(Me.txt_pivacliente)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.sopra1)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.codice_attivazione)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.bt_attiva)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "attiva_Partner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Licenza Partner"
        Me.sopra1.ResumeLayout(False)
        Me.sopra1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ReflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents Panel5 As Panel
    Friend WithEvents sopra1 As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Label
    Friend WithEvents Panel4 As Panel
    Friend WithEvents codice_attivazione As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents bt_attiva As Bunifu.Framework.UI.BunifuFlatButton
    Public WithEvents txt_pivacliente As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents Label63 As Label
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
End Class
