<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gestione_utenti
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
        Me.lv_utenti = New System.Windows.Forms.ListView()
        Me.col_nomeutente = New System.Windows.Forms.ColumnHeader()
        Me.col_nome = New System.Windows.Forms.ColumnHeader()
        Me.col_cognome = New System.Windows.Forms.ColumnHeader()
        Me.col_email = New System.Windows.Forms.ColumnHeader()
        Me.col_id = New System.Windows.Forms.ColumnHeader()
        Me.lbl_nomeutente = New System.Windows.Forms.Label()
        Me.txt_nomeutente = New System.Windows.Forms.TextBox()
        Me.lbl_nome = New System.Windows.Forms.Label()
        Me.txt_nome = New System.Windows.Forms.TextBox()
        Me.lbl_cognome = New System.Windows.Forms.Label()
        Me.txt_cognome = New System.Windows.Forms.TextBox()
        Me.lbl_email = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.lbl_password = New System.Windows.Forms.Label()
        Me.txt_password = New System.Windows.Forms.TextBox()
        Me.lbl_ripeti_password = New System.Windows.Forms.Label()
        Me.txt_ripeti_password = New System.Windows.Forms.TextBox()
        Me.gb_diritti = New System.Windows.Forms.GroupBox()
        Me.ck_raccoglitori_inserisci = New System.Windows.Forms.CheckBox()
        Me.ck_raccoglitori_modifica = New System.Windows.Forms.CheckBox()
        Me.ck_raccoglitori_elimina = New System.Windows.Forms.CheckBox()
        Me.ck_documenti_inserisci = New System.Windows.Forms.CheckBox()
        Me.ck_documenti_modifica = New System.Windows.Forms.CheckBox()
        Me.ck_documenti_elimina = New System.Windows.Forms.CheckBox()
        Me.ck_accessogestioneutenti = New System.Windows.Forms.CheckBox()
        Me.ck_accesso_archivio_password = New System.Windows.Forms.CheckBox()
        Me.ck_accesso_rubrica = New System.Windows.Forms.CheckBox()
        Me.ck_modifica_impostazioni = New System.Windows.Forms.CheckBox()
        Me.ck_visualizza_log = New System.Windows.Forms.CheckBox()
        Me.ck_accesso_applicativo_promemoria = New System.Windows.Forms.CheckBox()
        Me.bt_nuovo = New System.Windows.Forms.Button()
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.bt_elimina = New System.Windows.Forms.Button()
        Me.sopra1.SuspendLayout()
        Me.gb_diritti.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra1
        '
        Me.sopra1.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1.Controls.Add(Me.titolo_form)
        Me.sopra1.Dock = System.Windows.Forms.DockStyle.Top
        Me.sopra1.Location = New System.Drawing.Point(0, 0)
        Me.sopra1.Name = "sopra1"
        Me.sopra1.Size = New System.Drawing.Size(760, 49)
        Me.sopra1.TabIndex = 100
        '
        'titolo_form
        '
        Me.titolo_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(0, 0)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(760, 49)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "Gestione Utenti"
        Me.titolo_form.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lv_utenti
        '
        Me.lv_utenti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.col_nomeutente, Me.col_nome, Me.col_cognome, Me.col_email, Me.col_id})
        Me.lv_utenti.FullRowSelect = True
        Me.lv_utenti.HideSelection = False
        Me.lv_utenti.Location = New System.Drawing.Point(12, 60)
        Me.lv_utenti.MultiSelect = False
        Me.lv_utenti.Name = "lv_utenti"
        Me.lv_utenti.Size = New System.Drawing.Size(420, 420)
        Me.lv_utenti.TabIndex = 1
        Me.lv_utenti.UseCompatibleStateImageBehavior = False
        Me.lv_utenti.View = System.Windows.Forms.View.Details
        '
        'col_nomeutente
        '
        Me.col_nomeutente.Text = "Nome utente"
        Me.col_nomeutente.Width = 110
        '
        'col_nome
        '
        Me.col_nome.Text = "Nome"
        Me.col_nome.Width = 90
        '
        'col_cognome
        '
        Me.col_cognome.Text = "Cognome"
        Me.col_cognome.Width = 90
        '
        'col_email
        '
        Me.col_email.Text = "Email"
        Me.col_email.Width = 125
        '
        'col_id
        '
        Me.col_id.Text = ""
        Me.col_id.Width = 0
        '
        'lbl_nomeutente
        '
        Me.lbl_nomeutente.AutoSize = True
        Me.lbl_nomeutente.Location = New System.Drawing.Point(445, 60)
        Me.lbl_nomeutente.Name = "lbl_nomeutente"
        Me.lbl_nomeutente.Size = New System.Drawing.Size(90, 13)
        Me.lbl_nomeutente.TabIndex = 2
        Me.lbl_nomeutente.Text = "Nome utente"
        '
        'txt_nomeutente
        '
        Me.txt_nomeutente.Location = New System.Drawing.Point(555, 57)
        Me.txt_nomeutente.Name = "txt_nomeutente"
        Me.txt_nomeutente.Size = New System.Drawing.Size(190, 20)
        Me.txt_nomeutente.TabIndex = 3
        '
        'lbl_nome
        '
        Me.lbl_nome.AutoSize = True
        Me.lbl_nome.Location = New System.Drawing.Point(445, 88)
        Me.lbl_nome.Name = "lbl_nome"
        Me.lbl_nome.Size = New System.Drawing.Size(90, 13)
        Me.lbl_nome.TabIndex = 4
        Me.lbl_nome.Text = "Nome"
        '
        'txt_nome
        '
        Me.txt_nome.Location = New System.Drawing.Point(555, 85)
        Me.txt_nome.Name = "txt_nome"
        Me.txt_nome.Size = New System.Drawing.Size(190, 20)
        Me.txt_nome.TabIndex = 5
        '
        'lbl_cognome
        '
        Me.lbl_cognome.AutoSize = True
        Me.lbl_cognome.Location = New System.Drawing.Point(445, 116)
        Me.lbl_cognome.Name = "lbl_cognome"
        Me.lbl_cognome.Size = New System.Drawing.Size(90, 13)
        Me.lbl_cognome.TabIndex = 6
        Me.lbl_cognome.Text = "Cognome"
        '
        'txt_cognome
        '
        Me.txt_cognome.Location = New System.Drawing.Point(555, 113)
        Me.txt_cognome.Name = "txt_cognome"
        Me.txt_cognome.Size = New System.Drawing.Size(190, 20)
        Me.txt_cognome.TabIndex = 7
        '
        'lbl_email
        '
        Me.lbl_email.AutoSize = True
        Me.lbl_email.Location = New System.Drawing.Point(445, 144)
        Me.lbl_email.Name = "lbl_email"
        Me.lbl_email.Size = New System.Drawing.Size(90, 13)
        Me.lbl_email.TabIndex = 8
        Me.lbl_email.Text = "Email"
        '
        'txt_email
        '
        Me.txt_email.Location = New System.Drawing.Point(555, 141)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(190, 20)
        Me.txt_email.TabIndex = 9
        '
        'lbl_password
        '
        Me.lbl_password.AutoSize = True
        Me.lbl_password.Location = New System.Drawing.Point(445, 172)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(90, 13)
        Me.lbl_password.TabIndex = 10
        Me.lbl_password.Text = "Password"
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(555, 169)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_password.Size = New System.Drawing.Size(190, 20)
        Me.txt_password.TabIndex = 11
        '
        'lbl_ripeti_password
        '
        Me.lbl_ripeti_password.AutoSize = True
        Me.lbl_ripeti_password.Location = New System.Drawing.Point(445, 200)
        Me.lbl_ripeti_password.Name = "lbl_ripeti_password"
        Me.lbl_ripeti_password.Size = New System.Drawing.Size(90, 13)
        Me.lbl_ripeti_password.TabIndex = 12
        Me.lbl_ripeti_password.Text = "Ripeti password"
        '
        'txt_ripeti_password
        '
        Me.txt_ripeti_password.Location = New System.Drawing.Point(555, 197)
        Me.txt_ripeti_password.Name = "txt_ripeti_password"
        Me.txt_ripeti_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_ripeti_password.Size = New System.Drawing.Size(190, 20)
        Me.txt_ripeti_password.TabIndex = 13
        '
        'gb_diritti
        '
        Me.gb_diritti.Controls.Add(Me.ck_raccoglitori_inserisci)
        Me.gb_diritti.Controls.Add(Me.ck_raccoglitori_modifica)
        Me.gb_diritti.Controls.Add(Me.ck_raccoglitori_elimina)
        Me.gb_diritti.Controls.Add(Me.ck_documenti_inserisci)
        Me.gb_diritti.Controls.Add(Me.ck_documenti_modifica)
        Me.gb_diritti.Controls.Add(Me.ck_documenti_elimina)
        Me.gb_diritti.Controls.Add(Me.ck_accessogestioneutenti)
        Me.gb_diritti.Controls.Add(Me.ck_accesso_archivio_password)
        Me.gb_diritti.Controls.Add(Me.ck_accesso_rubrica)
        Me.gb_diritti.Controls.Add(Me.ck_modifica_impostazioni)
        Me.gb_diritti.Controls.Add(Me.ck_visualizza_log)
        Me.gb_diritti.Controls.Add(Me.ck_accesso_applicativo_promemoria)
        Me.gb_diritti.Location = New System.Drawing.Point(445, 228)
        Me.gb_diritti.Name = "gb_diritti"
        Me.gb_diritti.Size = New System.Drawing.Size(300, 160)
        Me.gb_diritti.TabIndex = 30
        Me.gb_diritti.TabStop = False
        Me.gb_diritti.Text = "Diritti"
        '
        'ck_raccoglitori_inserisci
        '
        Me.ck_raccoglitori_inserisci.AutoSize = True
        Me.ck_raccoglitori_inserisci.Location = New System.Drawing.Point(10, 20)
        Me.ck_raccoglitori_inserisci.Name = "ck_raccoglitori_inserisci"
        Me.ck_raccoglitori_inserisci.Size = New System.Drawing.Size(140, 17)
        Me.ck_raccoglitori_inserisci.TabIndex = 31
        Me.ck_raccoglitori_inserisci.Text = "Inserire raccoglitori"
        Me.ck_raccoglitori_inserisci.UseVisualStyleBackColor = True
        '
        'ck_raccoglitori_modifica
        '
        Me.ck_raccoglitori_modifica.AutoSize = True
        Me.ck_raccoglitori_modifica.Location = New System.Drawing.Point(155, 20)
        Me.ck_raccoglitori_modifica.Name = "ck_raccoglitori_modifica"
        Me.ck_raccoglitori_modifica.Size = New System.Drawing.Size(140, 17)
        Me.ck_raccoglitori_modifica.TabIndex = 32
        Me.ck_raccoglitori_modifica.Text = "Modificare raccoglitori"
        Me.ck_raccoglitori_modifica.UseVisualStyleBackColor = True
        '
        'ck_raccoglitori_elimina
        '
        Me.ck_raccoglitori_elimina.AutoSize = True
        Me.ck_raccoglitori_elimina.Location = New System.Drawing.Point(10, 42)
        Me.ck_raccoglitori_elimina.Name = "ck_raccoglitori_elimina"
        Me.ck_raccoglitori_elimina.Size = New System.Drawing.Size(140, 17)
        Me.ck_raccoglitori_elimina.TabIndex = 33
        Me.ck_raccoglitori_elimina.Text = "Eliminare raccoglitori"
        Me.ck_raccoglitori_elimina.UseVisualStyleBackColor = True
        '
        'ck_documenti_inserisci
        '
        Me.ck_documenti_inserisci.AutoSize = True
        Me.ck_documenti_inserisci.Location = New System.Drawing.Point(155, 42)
        Me.ck_documenti_inserisci.Name = "ck_documenti_inserisci"
        Me.ck_documenti_inserisci.Size = New System.Drawing.Size(140, 17)
        Me.ck_documenti_inserisci.TabIndex = 34
        Me.ck_documenti_inserisci.Text = "Inserire documenti"
        Me.ck_documenti_inserisci.UseVisualStyleBackColor = True
        '
        'ck_documenti_modifica
        '
        Me.ck_documenti_modifica.AutoSize = True
        Me.ck_documenti_modifica.Location = New System.Drawing.Point(10, 64)
        Me.ck_documenti_modifica.Name = "ck_documenti_modifica"
        Me.ck_documenti_modifica.Size = New System.Drawing.Size(140, 17)
        Me.ck_documenti_modifica.TabIndex = 35
        Me.ck_documenti_modifica.Text = "Modificare documenti"
        Me.ck_documenti_modifica.UseVisualStyleBackColor = True
        '
        'ck_documenti_elimina
        '
        Me.ck_documenti_elimina.AutoSize = True
        Me.ck_documenti_elimina.Location = New System.Drawing.Point(155, 64)
        Me.ck_documenti_elimina.Name = "ck_documenti_elimina"
        Me.ck_documenti_elimina.Size = New System.Drawing.Size(140, 17)
        Me.ck_documenti_elimina.TabIndex = 36
        Me.ck_documenti_elimina.Text = "Eliminare documenti"
        Me.ck_documenti_elimina.UseVisualStyleBackColor = True
        '
        'ck_accessogestioneutenti
        '
        Me.ck_accessogestioneutenti.AutoSize = True
        Me.ck_accessogestioneutenti.Location = New System.Drawing.Point(10, 86)
        Me.ck_accessogestioneutenti.Name = "ck_accessogestioneutenti"
        Me.ck_accessogestioneutenti.Size = New System.Drawing.Size(140, 17)
        Me.ck_accessogestioneutenti.TabIndex = 37
        Me.ck_accessogestioneutenti.Text = "Gestire gli utenti"
        Me.ck_accessogestioneutenti.UseVisualStyleBackColor = True
        '
        'ck_accesso_archivio_password
        '
        Me.ck_accesso_archivio_password.AutoSize = True
        Me.ck_accesso_archivio_password.Location = New System.Drawing.Point(155, 86)
        Me.ck_accesso_archivio_password.Name = "ck_accesso_archivio_password"
        Me.ck_accesso_archivio_password.Size = New System.Drawing.Size(140, 17)
        Me.ck_accesso_archivio_password.TabIndex = 38
        Me.ck_accesso_archivio_password.Text = "Archivio password"
        Me.ck_accesso_archivio_password.UseVisualStyleBackColor = True
        '
        'ck_accesso_rubrica
        '
        Me.ck_accesso_rubrica.AutoSize = True
        Me.ck_accesso_rubrica.Location = New System.Drawing.Point(10, 108)
        Me.ck_accesso_rubrica.Name = "ck_accesso_rubrica"
        Me.ck_accesso_rubrica.Size = New System.Drawing.Size(140, 17)
        Me.ck_accesso_rubrica.TabIndex = 39
        Me.ck_accesso_rubrica.Text = "Rubrica"
        Me.ck_accesso_rubrica.UseVisualStyleBackColor = True
        '
        'ck_modifica_impostazioni
        '
        Me.ck_modifica_impostazioni.AutoSize = True
        Me.ck_modifica_impostazioni.Location = New System.Drawing.Point(155, 108)
        Me.ck_modifica_impostazioni.Name = "ck_modifica_impostazioni"
        Me.ck_modifica_impostazioni.Size = New System.Drawing.Size(140, 17)
        Me.ck_modifica_impostazioni.TabIndex = 40
        Me.ck_modifica_impostazioni.Text = "Modificare le impostazioni"
        Me.ck_modifica_impostazioni.UseVisualStyleBackColor = True
        '
        'ck_visualizza_log
        '
        Me.ck_visualizza_log.AutoSize = True
        Me.ck_visualizza_log.Location = New System.Drawing.Point(10, 130)
        Me.ck_visualizza_log.Name = "ck_visualizza_log"
        Me.ck_visualizza_log.Size = New System.Drawing.Size(140, 17)
        Me.ck_visualizza_log.TabIndex = 41
        Me.ck_visualizza_log.Text = "Visualizzare i log"
        Me.ck_visualizza_log.UseVisualStyleBackColor = True
        '
        'ck_accesso_applicativo_promemoria
        '
        Me.ck_accesso_applicativo_promemoria.AutoSize = True
        Me.ck_accesso_applicativo_promemoria.Location = New System.Drawing.Point(155, 130)
        Me.ck_accesso_applicativo_promemoria.Name = "ck_accesso_applicativo_promemoria"
        Me.ck_accesso_applicativo_promemoria.Size = New System.Drawing.Size(140, 17)
        Me.ck_accesso_applicativo_promemoria.TabIndex = 42
        Me.ck_accesso_applicativo_promemoria.Text = "Promemoria"
        Me.ck_accesso_applicativo_promemoria.UseVisualStyleBackColor = True
        '
        'bt_nuovo
        '
        Me.bt_nuovo.Location = New System.Drawing.Point(445, 400)
        Me.bt_nuovo.Name = "bt_nuovo"
        Me.bt_nuovo.Size = New System.Drawing.Size(96, 28)
        Me.bt_nuovo.TabIndex = 50
        Me.bt_nuovo.Text = "&Nuovo"
        Me.bt_nuovo.UseVisualStyleBackColor = True
        '
        'bt_salva
        '
        Me.bt_salva.Location = New System.Drawing.Point(547, 400)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(96, 28)
        Me.bt_salva.TabIndex = 51
        Me.bt_salva.Text = "&Salva"
        Me.bt_salva.UseVisualStyleBackColor = True
        '
        'bt_elimina
        '
        Me.bt_elimina.Location = New System.Drawing.Point(649, 400)
        Me.bt_elimina.Name = "bt_elimina"
        Me.bt_elimina.Size = New System.Drawing.Size(96, 28)
        Me.bt_elimina.TabIndex = 52
        Me.bt_elimina.Text = "&Elimina"
        Me.bt_elimina.UseVisualStyleBackColor = True
        '
        'gestione_utenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(760, 495)
        Me.Controls.Add(Me.bt_elimina)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.bt_nuovo)
        Me.Controls.Add(Me.gb_diritti)
        Me.Controls.Add(Me.txt_nomeutente)
        Me.Controls.Add(Me.txt_nome)
        Me.Controls.Add(Me.txt_cognome)
        Me.Controls.Add(Me.txt_email)
        Me.Controls.Add(Me.txt_password)
        Me.Controls.Add(Me.txt_ripeti_password)
        Me.Controls.Add(Me.lbl_nomeutente)
        Me.Controls.Add(Me.lbl_nome)
        Me.Controls.Add(Me.lbl_cognome)
        Me.Controls.Add(Me.lbl_email)
        Me.Controls.Add(Me.lbl_password)
        Me.Controls.Add(Me.lbl_ripeti_password)
        Me.Controls.Add(Me.lv_utenti)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "gestione_utenti"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gestione Utenti"
        Me.sopra1.ResumeLayout(False)
        Me.gb_diritti.ResumeLayout(False)
        Me.gb_diritti.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra1 As Panel
    Friend WithEvents titolo_form As Label
    Friend WithEvents lv_utenti As ListView
    Friend WithEvents col_nomeutente As ColumnHeader
    Friend WithEvents col_nome As ColumnHeader
    Friend WithEvents col_cognome As ColumnHeader
    Friend WithEvents col_email As ColumnHeader
    Friend WithEvents col_id As ColumnHeader
    Friend WithEvents lbl_nomeutente As Label
    Friend WithEvents txt_nomeutente As TextBox
    Friend WithEvents lbl_nome As Label
    Friend WithEvents txt_nome As TextBox
    Friend WithEvents lbl_cognome As Label
    Friend WithEvents txt_cognome As TextBox
    Friend WithEvents lbl_email As Label
    Friend WithEvents txt_email As TextBox
    Friend WithEvents lbl_password As Label
    Friend WithEvents txt_password As TextBox
    Friend WithEvents lbl_ripeti_password As Label
    Friend WithEvents txt_ripeti_password As TextBox
    Friend WithEvents gb_diritti As GroupBox
    Friend WithEvents ck_raccoglitori_inserisci As CheckBox
    Friend WithEvents ck_raccoglitori_modifica As CheckBox
    Friend WithEvents ck_raccoglitori_elimina As CheckBox
    Friend WithEvents ck_documenti_inserisci As CheckBox
    Friend WithEvents ck_documenti_modifica As CheckBox
    Friend WithEvents ck_documenti_elimina As CheckBox
    Friend WithEvents ck_accessogestioneutenti As CheckBox
    Friend WithEvents ck_accesso_archivio_password As CheckBox
    Friend WithEvents ck_accesso_rubrica As CheckBox
    Friend WithEvents ck_modifica_impostazioni As CheckBox
    Friend WithEvents ck_visualizza_log As CheckBox
    Friend WithEvents ck_accesso_applicativo_promemoria As CheckBox
    Friend WithEvents bt_nuovo As Button
    Friend WithEvents bt_salva As Button
    Friend WithEvents bt_elimina As Button
End Class
