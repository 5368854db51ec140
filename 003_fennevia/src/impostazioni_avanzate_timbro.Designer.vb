<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class impostazioni_avanzate_timbro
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni_avanzate_timbro))
        Me.salva = New DevComponents.DotNetBar.ButtonX
        Me.combo_size = New Bunifu.UI.WinForms.BunifuDropdown
        Me.combo_colore = New Bunifu.UI.WinForms.BunifuDropdown
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.labelcombo_carattere = New System.Windows.Forms.Label
        Me.combo_carattere = New Bunifu.UI.WinForms.BunifuDropdown
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX
        Me.SuspendLayout()
        '
        'salva
        '
        Me.salva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.salva.BackColor = System.Drawing.Color.Transparent
        Me.salva.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.salva.Image = CType(resources.GetObject("salva.Image"), System.Drawing.Image)
        Me.salva.Location = New System.Drawing.Point(327, 70)
        Me.salva.Name = "salva"
        Me.salva.Size = New System.Drawing.Size(77, 42)
        Me.salva.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.salva.TabIndex = 433
        Me.salva.Text = "&Salva"
        Me.salva.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.salva.TextColor = System.Drawing.Color.Black
        '
        'combo_size
        '
        Me.combo_size.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_size.BackgroundColor = System.Drawing.Color.White
        Me.combo_size.BorderColor = System.Drawing.Color.White
        Me.combo_size.BorderRadius = 0
        Me.combo_size.Color = System.Drawing.Color.White
        Me.combo_size.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_size.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_size.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.combo_size.DisabledColor = System.Drawing.Color.Gray
        Me.combo_size.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_size.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_size.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_size.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_size.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_size.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_size.FillDropDown = False
        Me.combo_size.FillIndicator = False
        Me.combo_size.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_size.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_size.ForeColor = System.Drawing.Color.Black
        Me.combo_size.FormattingEnabled = True
        Me.combo_size.Icon = Nothing
        Me.combo_size.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_size.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_size.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_size.IndicatorThickness = 2
        Me.combo_size.IsDropdownOpened = False
        Me.combo_size.ItemBackColor = System.Drawing.Color.White
        Me.combo_size.ItemBorderColor = System.Drawing.Color.White
        Me.combo_size.ItemForeColor = System.Drawing.Color.Black
        Me.combo_size.ItemHeight = 18
        Me.combo_size.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_size.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_size.ItemTopMargin = 0
        Me.combo_size.Location = New System.Drawing.Point(131, 33)
        Me.combo_size.Name = "combo_size"
        Me.combo_size.Size = New System.Drawing.Size(98, 24)
        Me.combo_size.TabIndex = 2318
        Me.combo_size.Text = Nothing
        Me.combo_size.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_size.TextLeftMargin = 5
        '
        'combo_colore
        '
        Me.combo_colore.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_colore.BackgroundColor = System.Drawing.Color.White
        Me.combo_colore.BorderColor = System.Drawing.Color.White
        Me.combo_colore.BorderRadius = 0
        Me.combo_colore.Color = System.Drawing.Color.White
        Me.combo_colore.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_colore.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_colore.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_colore.DisabledColor = System.Drawing.Color.Gray
        Me.combo_colore.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_colore.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_colore.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_colore.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_colore.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_colore.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_colore.FillDropDown = False
        Me.combo_colore.FillIndicator = False
        Me.combo_colore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_colore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_colore.ForeColor = System.Drawing.Color.Black
        Me.combo_colore.FormattingEnabled = True
        Me.combo_colore.Icon = Nothing
        Me.combo_colore.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_colore.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_colore.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_colore.IndicatorThickness = 2
        Me.combo_colore.IsDropdownOpened = False
        Me.combo_colore.ItemBackColor = System.Drawing.Color.White
        Me.combo_colore.ItemBorderColor = System.Drawing.Color.White
        Me.combo_colore.ItemForeColor = System.Drawing.Color.Black
        Me.combo_colore.ItemHeight = 18
        Me.combo_colore.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_colore.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_colore.ItemTopMargin = 0
        Me.combo_colore.Location = New System.Drawing.Point(10, 33)
        Me.combo_colore.Name = "combo_colore"
        Me.combo_colore.Size = New System.Drawing.Size(115, 24)
        Me.combo_colore.TabIndex = 2317
        Me.combo_colore.Text = Nothing
        Me.combo_colore.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_colore.TextLeftMargin = 5
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gray
        Me.Label23.Location = New System.Drawing.Point(7, 11)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 17)
        Me.Label23.TabIndex = 2316
        Me.Label23.Text = "Colore testo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(128, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 17)
        Me.Label1.TabIndex = 2319
        Me.Label1.Text = "Grandezza"
        '
        'labelcombo_carattere
        '
        Me.labelcombo_carattere.AutoSize = True
        Me.labelcombo_carattere.BackColor = System.Drawing.Color.Transparent
        Me.labelcombo_carattere.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelcombo_carattere.ForeColor = System.Drawing.Color.Gray
        Me.labelcombo_carattere.Location = New System.Drawing.Point(232, 9)
        Me.labelcombo_carattere.Name = "labelcombo_carattere"
        Me.labelcombo_carattere.Size = New System.Drawing.Size(64, 17)
        Me.labelcombo_carattere.TabIndex = 2321
        Me.labelcombo_carattere.Text = "Carattere"
        '
        'combo_carattere
        '
        Me.combo_carattere.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.combo_carattere.BackgroundColor = System.Drawing.Color.White
        Me.combo_carattere.BorderColor = System.Drawing.Color.White
        Me.combo_carattere.BorderRadius = 0
        Me.combo_carattere.Color = System.Drawing.Color.White
        Me.combo_carattere.Direction = Bunifu.UI.WinForms.BunifuDropdown.Directions.Down
        Me.combo_carattere.DisabledBackColor = System.Drawing.Color.Gray
        Me.combo_carattere.DisabledBorderColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.combo_carattere.DisabledColor = System.Drawing.Color.Gray
        Me.combo_carattere.DisabledForeColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.combo_carattere.DisabledIndicatorColor = System.Drawing.Color.DarkGray
        Me.combo_carattere.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.combo_carattere.DropdownBorderThickness = Bunifu.UI.WinForms.BunifuDropdown.BorderThickness.Thick
        Me.combo_carattere.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carattere.DropDownTextAlign = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_carattere.FillDropDown = False
        Me.combo_carattere.FillIndicator = False
        Me.combo_carattere.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.combo_carattere.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.combo_carattere.ForeColor = System.Drawing.Color.Black
        Me.combo_carattere.FormattingEnabled = True
        Me.combo_carattere.Icon = Nothing
        Me.combo_carattere.IndicatorAlignment = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_carattere.IndicatorColor = System.Drawing.Color.Teal
        Me.combo_carattere.IndicatorLocation = Bunifu.UI.WinForms.BunifuDropdown.Indicator.Right
        Me.combo_carattere.IndicatorThickness = 2
        Me.combo_carattere.IsDropdownOpened = False
        Me.combo_carattere.ItemBackColor = System.Drawing.Color.White
        Me.combo_carattere.ItemBorderColor = System.Drawing.Color.White
        Me.combo_carattere.ItemForeColor = System.Drawing.Color.Black
        Me.combo_carattere.ItemHeight = 18
        Me.combo_carattere.ItemHighLightColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.combo_carattere.ItemHighLightForeColor = System.Drawing.Color.Black
        Me.combo_carattere.ItemTopMargin = 0
        Me.combo_carattere.Location = New System.Drawing.Point(235, 34)
        Me.combo_carattere.Name = "combo_carattere"
        Me.combo_carattere.Size = New System.Drawing.Size(169, 24)
        Me.combo_carattere.TabIndex = 2320
        Me.combo_carattere.Text = Nothing
        Me.combo_carattere.TextAlignment = Bunifu.UI.WinForms.BunifuDropdown.TextAlign.Left
        Me.combo_carattere.TextLeftMargin = 5
        '
        'Timer1
        '
        Me.Timer1.Interval = 900
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.Location = New System.Drawing.Point(161, 70)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(153, 42)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.ButtonX1.TabIndex = 2322
        Me.ButtonX1.Text = "Effettua Test e Salva"
        Me.ButtonX1.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.ButtonX1.TextColor = System.Drawing.Color.Black
        '
        'impostazioni_avanzate_timbro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(421, 115)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.salva)
        Me.Controls.Add(Me.labelcombo_carattere)
        Me.Controls.Add(Me.combo_carattere)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.combo_size)
        Me.Controls.Add(Me.combo_colore)
        Me.Controls.Add(Me.Label23)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "impostazioni_avanzate_timbro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impostazioni Timbro"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents salva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents combo_size As Bunifu.UI.WinForms.BunifuDropdown
    Friend WithEvents combo_colore As Bunifu.UI.WinForms.BunifuDropdown
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents labelcombo_carattere As System.Windows.Forms.Label
    Friend WithEvents combo_carattere As Bunifu.UI.WinForms.BunifuDropdown
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
End Class
