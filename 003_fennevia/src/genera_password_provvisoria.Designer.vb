<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class genera_password_provvisoria
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(genera_password_provvisoria))
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.barra_superiore = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.id_installazione = New System.Windows.Forms.TextBox()
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.email = New System.Windows.Forms.TextBox()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.giorno = New System.Windows.Forms.TextBox()
        Me.anno = New System.Windows.Forms.TextBox()
        Me.pswgenerata = New System.Windows.Forms.TextBox()
        Me.KryptonPanel5 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KryptonPanel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_nomeutente = New System.Windows.Forms.TextBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.KryptonButton1 = New DevComponents.DotNetBar.ButtonX()
        CType(Me.barra_superiore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel4.SuspendLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        CType(Me.KryptonPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel5.SuspendLayout()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo_form.ForeColor = System.Drawing.Color.Silver
        Me.titolo_form.Location = New System.Drawing.Point(184, 11)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(239, 15)
        Me.titolo_form.TabIndex = 447
        Me.titolo_form.Text = "GENERA UNA PASSWORD PROVVISORIA"
        '
        'bt_chiudi
        '
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(589, 6)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(15, 13)
        Me.bt_chiudi.TabIndex = 448
        Me.bt_chiudi.Text = "X"
        '
        'barra_superiore
        '
        Me.barra_superiore.Location = New System.Drawing.Point(1, 37)
        Me.barra_superiore.Name = "barra_superiore"
        Me.barra_superiore.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalOffice2003
        Me.barra_superiore.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.barra_superiore.Size = New System.Drawing.Size(612, 3)
        Me.barra_superiore.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.barra_superiore.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.barra_superiore.TabIndex = 449
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonX1)
        Me.Panel1.Controls.Add(Me.KryptonButton1)
        Me.Panel1.Location = New System.Drawing.Point(1, 265)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(609, 43)
        Me.Panel1.TabIndex = 608
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Location = New System.Drawing.Point(2, 262)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(611, 3)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.TabIndex = 607
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.Label4)
        Me.KryptonPanel2.Location = New System.Drawing.Point(16, 55)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(117, 17)
        Me.KryptonPanel2.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.TabIndex = 610
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(6, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 12)
        Me.Label4.TabIndex = 361
        Me.Label4.Text = "ID dell'utente"
        '
        'id_installazione
        '
        Me.id_installazione.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.id_installazione.Location = New System.Drawing.Point(16, 73)
        Me.id_installazione.Multiline = True
        Me.id_installazione.Name = "id_installazione"
        Me.id_installazione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.id_installazione.Size = New System.Drawing.Size(578, 42)
        Me.id_installazione.TabIndex = 609
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.Label5)
        Me.KryptonPanel4.Location = New System.Drawing.Point(17, 140)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(126, 17)
        Me.KryptonPanel4.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.TabIndex = 612
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(6, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 12)
        Me.Label5.TabIndex = 361
        Me.Label5.Text = "La sua e-mail"
        '
        'email
        '
        Me.email.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.email.Location = New System.Drawing.Point(17, 159)
        Me.email.Name = "email"
        Me.email.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.email.Size = New System.Drawing.Size(296, 20)
        Me.email.TabIndex = 611
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.Label1)
        Me.KryptonPanel3.Location = New System.Drawing.Point(17, 196)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(189, 17)
        Me.KryptonPanel3.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel3.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel3.TabIndex = 614
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(5, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 12)
        Me.Label1.TabIndex = 361
        Me.Label1.Text = "Giorno di validità della password"
        '
        'giorno
        '
        Me.giorno.BackColor = System.Drawing.Color.Teal
        Me.giorno.ForeColor = System.Drawing.Color.White
        Me.giorno.Location = New System.Drawing.Point(17, 215)
        Me.giorno.Name = "giorno"
        Me.giorno.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.giorno.Size = New System.Drawing.Size(112, 20)
        Me.giorno.TabIndex = 613
        '
        'anno
        '
        Me.anno.BackColor = System.Drawing.Color.Teal
        Me.anno.ForeColor = System.Drawing.Color.White
        Me.anno.Location = New System.Drawing.Point(141, 215)
        Me.anno.Name = "anno"
        Me.anno.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.anno.Size = New System.Drawing.Size(129, 20)
        Me.anno.TabIndex = 615
        '
        'pswgenerata
        '
        Me.pswgenerata.BackColor = System.Drawing.Color.Red
        Me.pswgenerata.ForeColor = System.Drawing.Color.White
        Me.pswgenerata.Location = New System.Drawing.Point(371, 215)
        Me.pswgenerata.Name = "pswgenerata"
        Me.pswgenerata.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.pswgenerata.Size = New System.Drawing.Size(219, 20)
        Me.pswgenerata.TabIndex = 616
        '
        'KryptonPanel5
        '
        Me.KryptonPanel5.Controls.Add(Me.Label2)
        Me.KryptonPanel5.Location = New System.Drawing.Point(371, 193)
        Me.KryptonPanel5.Name = "KryptonPanel5"
        Me.KryptonPanel5.Size = New System.Drawing.Size(129, 17)
        Me.KryptonPanel5.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel5.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel5.TabIndex = 617
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(5, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(111, 12)
        Me.Label2.TabIndex = 361
        Me.Label2.Text = "Password di servizio"
        '
        'KryptonPanel6
        '
        Me.KryptonPanel6.Controls.Add(Me.Label3)
        Me.KryptonPanel6.Location = New System.Drawing.Point(371, 137)
        Me.KryptonPanel6.Name = "KryptonPanel6"
        Me.KryptonPanel6.Size = New System.Drawing.Size(126, 17)
        Me.KryptonPanel6.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel6.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel6.TabIndex = 619
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 12)
        Me.Label3.TabIndex = 361
        Me.Label3.Text = "Nome utente"
        '
        'txt_nomeutente
        '
        Me.txt_nomeutente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txt_nomeutente.Location = New System.Drawing.Point(371, 159)
        Me.txt_nomeutente.Name = "txt_nomeutente"
        Me.txt_nomeutente.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_nomeutente.Size = New System.Drawing.Size(219, 20)
        Me.txt_nomeutente.TabIndex = 618
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.Location = New System.Drawing.Point(241, 10)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.ButtonX1.Size = New System.Drawing.Size(134, 23)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 606
        Me.ButtonX1.Text = "&Genera la password"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.KryptonButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonButton1.Image = CType(resources.GetObject("KryptonButton1.Image"), System.Drawing.Image)
        Me.KryptonButton1.Location = New System.Drawing.Point(417, 10)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.KryptonButton1.Size = New System.Drawing.Size(172, 23)
        Me.KryptonButton1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.KryptonButton1.TabIndex = 605
        Me.KryptonButton1.Text = "&Genera e Invia la password"
        '
        'genera_password_provvisoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 309)
        Me.Controls.Add(Me.KryptonPanel6)
        Me.Controls.Add(Me.txt_nomeutente)
        Me.Controls.Add(Me.KryptonPanel5)
        Me.Controls.Add(Me.pswgenerata)
        Me.Controls.Add(Me.anno)
        Me.Controls.Add(Me.KryptonPanel3)
        Me.Controls.Add(Me.giorno)
        Me.Controls.Add(Me.KryptonPanel4)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Controls.Add(Me.id_installazione)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.titolo_form)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.barra_superiore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "genera_password_provvisoria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Genera Password Provvisoria"
        CType(Me.barra_superiore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        CType(Me.KryptonPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel5.ResumeLayout(False)
        Me.KryptonPanel5.PerformLayout()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel6.ResumeLayout(False)
        Me.KryptonPanel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents titolo_form As Label
    Friend WithEvents bt_chiudi As Label
    Friend WithEvents barra_superiore As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents KryptonButton1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label4 As Label
    Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label5 As Label
    Friend WithEvents email As TextBox
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents giorno As TextBox
    Friend WithEvents anno As TextBox
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pswgenerata As TextBox
    Friend WithEvents KryptonPanel5 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label2 As Label
    Friend WithEvents KryptonPanel6 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label3 As Label
    Friend WithEvents txt_nomeutente As TextBox
    Friend WithEvents id_installazione As TextBox
End Class
