<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class posta_in_uscita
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
        Me.sopra1 = New System.Windows.Forms.Panel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.ck_attiva = New System.Windows.Forms.CheckBox()
        Me.lbl_host = New System.Windows.Forms.Label()
        Me.txt_host = New System.Windows.Forms.TextBox()
        Me.lbl_porta = New System.Windows.Forms.Label()
        Me.txt_porta = New System.Windows.Forms.TextBox()
        Me.ck_protezione = New System.Windows.Forms.CheckBox()
        Me.lbl_nome_utente = New System.Windows.Forms.Label()
        Me.txt_nome_utente = New System.Windows.Forms.TextBox()
        Me.lbl_passw = New System.Windows.Forms.Label()
        Me.txt_passw = New System.Windows.Forms.TextBox()
        Me.lbl_superiore = New System.Windows.Forms.Label()
        Me.txt_superiore = New System.Windows.Forms.TextBox()
        Me.lbl_inferiore = New System.Windows.Forms.Label()
        Me.txt_inferiore = New System.Windows.Forms.TextBox()
        Me.bt_anteprima = New System.Windows.Forms.Button()
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.sopra1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra1
        '
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Dock = System.Windows.Forms.DockStyle.Top
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(460, 49)
        Me.sopra1.TabIndex = 20
        '
        'titolo_form
        '
        Me.titolo_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(0, 0)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(460, 49)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "Posta in Uscita"
        Me.titolo_form.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ck_attiva
        '
        Me.ck_attiva.AutoSize = True
        Me.ck_attiva.Location = New System.Drawing.Point(20, 60)
        Me.ck_attiva.Name = "ck_attiva"
        Me.ck_attiva.Size = New System.Drawing.Size(260, 17)
        Me.ck_attiva.TabIndex = 1
        Me.ck_attiva.Text = "Usa questo server per la posta in uscita"
        Me.ck_attiva.UseVisualStyleBackColor = True
        '
        'lbl_host
        '
        Me.lbl_host.AutoSize = True
        Me.lbl_host.Location = New System.Drawing.Point(17, 88)
        Me.lbl_host.Name = "lbl_host"
        Me.lbl_host.Size = New System.Drawing.Size(72, 13)
        Me.lbl_host.TabIndex = 2
        Me.lbl_host.Text = "Server SMTP"
        '
        'txt_host
        '
        Me.txt_host.Location = New System.Drawing.Point(20, 104)
        Me.txt_host.Name = "txt_host"
        Me.txt_host.Size = New System.Drawing.Size(300, 20)
        Me.txt_host.TabIndex = 3
        '
        'lbl_porta
        '
        Me.lbl_porta.AutoSize = True
        Me.lbl_porta.Location = New System.Drawing.Point(333, 88)
        Me.lbl_porta.Name = "lbl_porta"
        Me.lbl_porta.Size = New System.Drawing.Size(32, 13)
        Me.lbl_porta.TabIndex = 4
        Me.lbl_porta.Text = "Porta"
        '
        'txt_porta
        '
        Me.txt_porta.Location = New System.Drawing.Point(336, 104)
        Me.txt_porta.Name = "txt_porta"
        Me.txt_porta.Size = New System.Drawing.Size(104, 20)
        Me.txt_porta.TabIndex = 5
        '
        'ck_protezione
        '
        Me.ck_protezione.AutoSize = True
        Me.ck_protezione.Location = New System.Drawing.Point(20, 132)
        Me.ck_protezione.Name = "ck_protezione"
        Me.ck_protezione.Size = New System.Drawing.Size(180, 17)
        Me.ck_protezione.TabIndex = 6
        Me.ck_protezione.Text = "Connessione protetta (SSL)"
        Me.ck_protezione.UseVisualStyleBackColor = True
        '
        'lbl_nome_utente
        '
        Me.lbl_nome_utente.AutoSize = True
        Me.lbl_nome_utente.Location = New System.Drawing.Point(17, 158)
        Me.lbl_nome_utente.Name = "lbl_nome_utente"
        Me.lbl_nome_utente.Size = New System.Drawing.Size(65, 13)
        Me.lbl_nome_utente.TabIndex = 7
        Me.lbl_nome_utente.Text = "Nome utente"
        '
        'txt_nome_utente
        '
        Me.txt_nome_utente.Location = New System.Drawing.Point(20, 174)
        Me.txt_nome_utente.Name = "txt_nome_utente"
        Me.txt_nome_utente.Size = New System.Drawing.Size(205, 20)
        Me.txt_nome_utente.TabIndex = 8
        '
        'lbl_passw
        '
        Me.lbl_passw.AutoSize = True
        Me.lbl_passw.Location = New System.Drawing.Point(232, 158)
        Me.lbl_passw.Name = "lbl_passw"
        Me.lbl_passw.Size = New System.Drawing.Size(53, 13)
        Me.lbl_passw.TabIndex = 9
        Me.lbl_passw.Text = "Password"
        '
        'txt_passw
        '
        Me.txt_passw.Location = New System.Drawing.Point(235, 174)
        Me.txt_passw.Name = "txt_passw"
        Me.txt_passw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_passw.Size = New System.Drawing.Size(205, 20)
        Me.txt_passw.TabIndex = 9
        '
        'lbl_superiore
        '
        Me.lbl_superiore.AutoSize = True
        Me.lbl_superiore.Location = New System.Drawing.Point(17, 204)
        Me.lbl_superiore.Name = "lbl_superiore"
        Me.lbl_superiore.Size = New System.Drawing.Size(160, 13)
        Me.lbl_superiore.TabIndex = 10
        Me.lbl_superiore.Text = "Intestazione (sopra il messaggio)"
        '
        'txt_superiore
        '
        Me.txt_superiore.Location = New System.Drawing.Point(20, 220)
        Me.txt_superiore.Multiline = True
        Me.txt_superiore.Name = "txt_superiore"
        Me.txt_superiore.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_superiore.Size = New System.Drawing.Size(420, 60)
        Me.txt_superiore.TabIndex = 11
        '
        'lbl_inferiore
        '
        Me.lbl_inferiore.AutoSize = True
        Me.lbl_inferiore.Location = New System.Drawing.Point(17, 288)
        Me.lbl_inferiore.Name = "lbl_inferiore"
        Me.lbl_inferiore.Size = New System.Drawing.Size(150, 13)
        Me.lbl_inferiore.TabIndex = 12
        Me.lbl_inferiore.Text = "Firma (sotto il messaggio)"
        '
        'txt_inferiore
        '
        Me.txt_inferiore.Location = New System.Drawing.Point(20, 304)
        Me.txt_inferiore.Multiline = True
        Me.txt_inferiore.Name = "txt_inferiore"
        Me.txt_inferiore.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_inferiore.Size = New System.Drawing.Size(420, 60)
        Me.txt_inferiore.TabIndex = 13
        '
        'bt_anteprima
        '
        Me.bt_anteprima.Location = New System.Drawing.Point(20, 378)
        Me.bt_anteprima.Name = "bt_anteprima"
        Me.bt_anteprima.Size = New System.Drawing.Size(140, 28)
        Me.bt_anteprima.TabIndex = 14
        Me.bt_anteprima.Text = "&Anteprima Firma"
        Me.bt_anteprima.UseVisualStyleBackColor = True
        '
        'bt_salva
        '
        Me.bt_salva.Location = New System.Drawing.Point(320, 378)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(120, 28)
        Me.bt_salva.TabIndex = 15
        Me.bt_salva.Text = "&Salva"
        Me.bt_salva.UseVisualStyleBackColor = True
        '
        'posta_in_uscita
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(460, 420)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.bt_anteprima)
        Me.Controls.Add(Me.txt_inferiore)
        Me.Controls.Add(Me.lbl_inferiore)
        Me.Controls.Add(Me.txt_superiore)
        Me.Controls.Add(Me.lbl_superiore)
        Me.Controls.Add(Me.txt_passw)
        Me.Controls.Add(Me.lbl_passw)
        Me.Controls.Add(Me.txt_nome_utente)
        Me.Controls.Add(Me.lbl_nome_utente)
        Me.Controls.Add(Me.ck_protezione)
        Me.Controls.Add(Me.txt_porta)
        Me.Controls.Add(Me.lbl_porta)
        Me.Controls.Add(Me.txt_host)
        Me.Controls.Add(Me.lbl_host)
        Me.Controls.Add(Me.ck_attiva)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "posta_in_uscita"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Posta in Uscita"
        Me.sopra1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra1 As Panel
    Friend WithEvents titolo_form As Label
    Friend WithEvents ck_attiva As CheckBox
    Friend WithEvents lbl_host As Label
    Friend WithEvents txt_host As TextBox
    Friend WithEvents lbl_porta As Label
    Friend WithEvents txt_porta As TextBox
    Friend WithEvents ck_protezione As CheckBox
    Friend WithEvents lbl_nome_utente As Label
    Friend WithEvents txt_nome_utente As TextBox
    Friend WithEvents lbl_passw As Label
    Friend WithEvents txt_passw As TextBox
    Friend WithEvents lbl_superiore As Label
    Friend WithEvents txt_superiore As TextBox
    Friend WithEvents lbl_inferiore As Label
    Friend WithEvents txt_inferiore As TextBox
    Friend WithEvents bt_anteprima As Button
    Friend WithEvents bt_salva As Button
End Class
