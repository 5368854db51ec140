<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class menu_mail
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
        Me.sopra = New System.Windows.Forms.Panel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.lb_protocollo = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_mittente = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_a = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_oggetto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.data = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txt_msg = New System.Windows.Forms.TextBox()
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.sopra.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Dock = System.Windows.Forms.DockStyle.Top
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(540, 40)
        Me.sopra.TabIndex = 0
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(170, 9)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(200, 21)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "E-MAIL IN ENTRATA"
        '
        'lb_protocollo
        '
        Me.lb_protocollo.AutoSize = True
        Me.lb_protocollo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lb_protocollo.Location = New System.Drawing.Point(16, 52)
        Me.lb_protocollo.Name = "lb_protocollo"
        Me.lb_protocollo.Size = New System.Drawing.Size(150, 13)
        Me.lb_protocollo.TabIndex = 1
        Me.lb_protocollo.Text = "Protocollo N. "
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Mittente :"
        '
        'txt_mittente
        '
        Me.txt_mittente.Location = New System.Drawing.Point(120, 77)
        Me.txt_mittente.Name = "txt_mittente"
        Me.txt_mittente.Size = New System.Drawing.Size(400, 20)
        Me.txt_mittente.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "E-mail mittente :"
        '
        'txt_email
        '
        Me.txt_email.Location = New System.Drawing.Point(120, 103)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(400, 20)
        Me.txt_email.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Destinatario :"
        '
        'txt_a
        '
        Me.txt_a.Location = New System.Drawing.Point(120, 129)
        Me.txt_a.Name = "txt_a"
        Me.txt_a.Size = New System.Drawing.Size(400, 20)
        Me.txt_a.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Oggetto :"
        '
        'txt_oggetto
        '
        Me.txt_oggetto.Location = New System.Drawing.Point(120, 155)
        Me.txt_oggetto.Name = "txt_oggetto"
        Me.txt_oggetto.Size = New System.Drawing.Size(400, 20)
        Me.txt_oggetto.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Data e-mail :"
        '
        'data
        '
        Me.data.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.data.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.data.Location = New System.Drawing.Point(120, 181)
        Me.data.Name = "data"
        Me.data.Size = New System.Drawing.Size(170, 20)
        Me.data.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 212)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Testo dell'e-mail :"
        '
        'txt_msg
        '
        Me.txt_msg.Multiline = True
        Me.txt_msg.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_msg.Location = New System.Drawing.Point(19, 230)
        Me.txt_msg.Name = "txt_msg"
        Me.txt_msg.Size = New System.Drawing.Size(501, 190)
        Me.txt_msg.TabIndex = 13
        '
        'bt_salva
        '
        Me.bt_salva.Location = New System.Drawing.Point(390, 432)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(130, 30)
        Me.bt_salva.TabIndex = 14
        Me.bt_salva.Text = " &Salva"
        Me.bt_salva.UseVisualStyleBackColor = True
        '
        'menu_mail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(540, 476)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.txt_msg)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_oggetto)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_a)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_email)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_mittente)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb_protocollo)
        Me.Controls.Add(Me.sopra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "menu_mail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Protocollo e-mail in entrata"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra As System.Windows.Forms.Panel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents lb_protocollo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_mittente As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_email As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_a As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_oggetto As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents data As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_msg As System.Windows.Forms.TextBox
    Friend WithEvents bt_salva As System.Windows.Forms.Button
End Class
