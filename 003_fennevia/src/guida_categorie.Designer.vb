<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class guida_categorie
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(guida_categorie))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.aggiorna = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(157, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(369, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "COSA SONO I RACCOGLITORI O CATEGORIE ?!?"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(321, 82)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(366, 173)
        Me.TextBox1.TabIndex = 346
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 61)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 300)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 347
        Me.PictureBox1.TabStop = False
        '
        'aggiorna
        '
        Me.aggiorna.Active = False
        Me.aggiorna.Activecolor = System.Drawing.Color.White
        Me.aggiorna.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.aggiorna.BackColor = System.Drawing.Color.White
        Me.aggiorna.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.aggiorna.BorderRadius = 0
        Me.aggiorna.ButtonText = "Ok"
        Me.aggiorna.Cursor = System.Windows.Forms.Cursors.Hand
        Me.aggiorna.DisabledColor = System.Drawing.Color.Gray
        Me.aggiorna.Iconcolor = System.Drawing.Color.Transparent
        Me.aggiorna.Iconimage = Nothing
        Me.aggiorna.Iconimage_right = Nothing
        Me.aggiorna.Iconimage_right_Selected = Nothing
        Me.aggiorna.Iconimage_Selected = Nothing
        Me.aggiorna.IconMarginLeft = 0
        Me.aggiorna.IconMarginRight = 0
        Me.aggiorna.IconRightVisible = True
        Me.aggiorna.IconRightZoom = 0R
        Me.aggiorna.IconVisible = True
        Me.aggiorna.IconZoom = 90.0R
        Me.aggiorna.IsTab = False
        Me.aggiorna.Location = New System.Drawing.Point(418, 286)
        Me.aggiorna.Name = "aggiorna"
        Me.aggiorna.Normalcolor = System.Drawing.Color.White
        Me.aggiorna.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.aggiorna.OnHoverTextColor = System.Drawing.Color.White
        Me.aggiorna.selected = False
        Me.aggiorna.Size = New System.Drawing.Size(180, 23)
        Me.aggiorna.TabIndex = 0
        Me.aggiorna.Text = "Ok"
        Me.aggiorna.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.aggiorna.Textcolor = System.Drawing.Color.Black
        Me.aggiorna.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(418, 278)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(179, 3)
        Me.Panel_button.TabIndex = 2308
        '
        'guida_categorie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(699, 399)
        Me.Controls.Add(Me.aggiorna)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "guida_categorie"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Categorie / Raccoglitori  ?!?"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents aggiorna As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As Panel
End Class
