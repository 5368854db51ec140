<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ricercatestomemo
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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ricercatestomemo))
        Dim StateProperties1 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties2 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties3 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties4 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.testo = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.bt_cerca = New System.Windows.Forms.Button()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.TextBox()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'testo
        '
        Me.testo.AcceptsReturn = False
        Me.testo.AcceptsTab = False
        Me.testo.AnimationSpeed = 220
        Me.testo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.testo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.testo.AutoSizeHeight = True
        Me.testo.BackColor = System.Drawing.Color.Transparent
        Me.testo.BackgroundImage = CType(resources.GetObject("testo.BackgroundImage"), System.Drawing.Image)
        Me.testo.BorderColorActive = System.Drawing.Color.DodgerBlue
        Me.testo.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.testo.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(181, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.testo.BorderColorIdle = System.Drawing.Color.Silver
        Me.testo.BorderRadius = 1
        Me.testo.BorderThickness = 1
        Me.testo.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.testo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.testo.DefaultText = ""
        Me.testo.FillColor = System.Drawing.Color.White
        Me.testo.HideSelection = True
        Me.testo.IconLeft = CType(resources.GetObject("testo.IconLeft"), System.Drawing.Image)
        Me.testo.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.IconPadding = 6
        Me.testo.IconRight = Nothing
        Me.testo.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.testo.Lines = New String(-1) {}
        Me.testo.Location = New System.Drawing.Point(13, 31)
        Me.testo.MaxLength = 32767
        Me.testo.MinimumSize = New System.Drawing.Size(100, 29)
        Me.testo.Modified = False
        Me.testo.Multiline = False
        Me.testo.Name = "testo"
        StateProperties1.BorderColor = System.Drawing.Color.Silver
        StateProperties1.FillColor = System.Drawing.Color.Empty
        StateProperties1.ForeColor = System.Drawing.Color.Empty
        StateProperties1.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnActiveState = StateProperties1
        StateProperties2.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties2.FillColor = System.Drawing.Color.White
        StateProperties2.ForeColor = System.Drawing.Color.Empty
        StateProperties2.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo.OnDisabledState = StateProperties2
        StateProperties3.BorderColor = System.Drawing.Color.Silver
        StateProperties3.FillColor = System.Drawing.Color.Empty
        StateProperties3.ForeColor = System.Drawing.Color.Empty
        StateProperties3.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnHoverState = StateProperties3
        StateProperties4.BorderColor = System.Drawing.Color.Silver
        StateProperties4.FillColor = System.Drawing.Color.White
        StateProperties4.ForeColor = System.Drawing.Color.Empty
        StateProperties4.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.testo.OnIdleState = StateProperties4
        Me.testo.Padding = New System.Windows.Forms.Padding(3)
        Me.testo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.testo.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.testo.PlaceholderText = "Testo da ricercare"
        Me.testo.ReadOnly = False
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.testo.SelectedText = ""
        Me.testo.SelectionLength = 0
        Me.testo.SelectionStart = 0
        Me.testo.ShortcutsEnabled = True
        Me.testo.Size = New System.Drawing.Size(247, 29)
        Me.testo.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.testo.TabIndex = 2251
        Me.testo.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.testo.TextMarginBottom = 0
        Me.testo.TextMarginLeft = 6
        Me.testo.TextMarginTop = 0
        Me.testo.TextPlaceholder = "Testo da ricercare"
        Me.testo.UseSystemPasswordChar = False
        Me.testo.WordWrap = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Silver
        Me.Panel3.ForeColor = System.Drawing.Color.Silver
        Me.Panel3.Location = New System.Drawing.Point(82, 412)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(227, 1)
        Me.Panel3.TabIndex = 2254
        '
        'bt_cerca
        '
        Me.bt_cerca.BackColor = System.Drawing.Color.White
        Me.bt_cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cerca.FlatAppearance.BorderSize = 0
        Me.bt_cerca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cerca.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.bt_cerca.ForeColor = System.Drawing.Color.Black
        Me.bt_cerca.Image = CType(resources.GetObject("bt_cerca.Image"), System.Drawing.Image)
        Me.bt_cerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cerca.Location = New System.Drawing.Point(275, 27)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Size = New System.Drawing.Size(118, 40)
        Me.bt_cerca.TabIndex = 10981
        Me.bt_cerca.Text = "&Cerca Testo"
        Me.bt_cerca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cerca.UseVisualStyleBackColor = False
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Label1)
        Me.Panel9.Location = New System.Drawing.Point(0, 91)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(404, 24)
        Me.Panel9.TabIndex = 10982
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Label1.Enabled = False
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(4, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 15)
        Me.Label1.TabIndex = 2303
        Me.Label1.Text = "Evidenzio tutte le voci trovate"
        '
        'ricercatestomemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(402, 115)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.bt_cerca)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ricercatestomemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ricerca testo Memo"
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents testo As Bunifu.UI.WinForms.BunifuTextBox
    Friend WithEvents Panel3 As Panel
    Private WithEvents bt_cerca As Button
    Friend WithEvents Panel9 As Panel
    Friend WithEvents Label1 As TextBox
End Class
