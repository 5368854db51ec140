Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    'Segue InitializeComponentPart4 e precede InitializeComponentPart6: gruppi della scheda Admin,
    'barra del titolo e pannello Partner. I SuspendLayout/BeginInit sono in InitializeComponent,
    'i ResumeLayout/EndInit in InitializeComponentPart7.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        '
        'KryptonGroupBox10
        '
        Me.KryptonGroupBox10.Location = New System.Drawing.Point(386, 226)
        Me.KryptonGroupBox10.Name = "KryptonGroupBox10"
        '
        'KryptonGroupBox10.Panel
        '
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.Button13)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.Button10)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.Button9)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.Button8)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.ReflectionImage10)
        Me.KryptonGroupBox10.Panel.Controls.Add(Me.Button7)
        Me.KryptonGroupBox10.Size = New System.Drawing.Size(480, 110)
        Me.KryptonGroupBox10.TabIndex = 3001
        Me.KryptonGroupBox10.Text = "Strumenti"
        Me.KryptonGroupBox10.Values.Heading = "Strumenti"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(190, 40)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(130, 23)
        Me.Button13.TabIndex = 3002
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(50, 40)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(130, 23)
        Me.Button10.TabIndex = 3003
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(330, 8)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(130, 55)
        Me.Button9.TabIndex = 3004
        Me.Button9.Text = "Genera Password Provvisoria"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(190, 8)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 23)
        Me.Button8.TabIndex = 3005
        Me.Button8.Text = "Attiva la tua multilicenza"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'ReflectionImage10
        '
        Me.ReflectionImage10.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage10.Location = New System.Drawing.Point(8, 8)
        Me.ReflectionImage10.Name = "ReflectionImage10"
        Me.ReflectionImage10.Size = New System.Drawing.Size(32, 32)
        Me.ReflectionImage10.TabIndex = 3006
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(50, 8)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(130, 23)
        Me.Button7.TabIndex = 3007
        Me.Button7.Text = "Menù Manutenzione"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'KryptonGroupBox9
        '
        Me.KryptonGroupBox9.Location = New System.Drawing.Point(14, 8)
        Me.KryptonGroupBox9.Name = "KryptonGroupBox9"
        '
        'KryptonGroupBox9.Panel
        '
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.ReflectionImage9)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.smtp_enabledssl)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.Label43)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.smtp_porta)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.Label44)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.smtp)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.Label45)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.Button11)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.smtp_psw)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.Label46)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.smtp_user)
        Me.KryptonGroupBox9.Panel.Controls.Add(Me.Label47)
        Me.KryptonGroupBox9.Size = New System.Drawing.Size(360, 210)
        Me.KryptonGroupBox9.TabIndex = 3008
        Me.KryptonGroupBox9.Text = "Posta in uscita (SMTP)"
        Me.KryptonGroupBox9.Values.Heading = "Posta in uscita (SMTP)"
        '
        'ReflectionImage9
        '
        Me.ReflectionImage9.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage9.Location = New System.Drawing.Point(8, 8)
        Me.ReflectionImage9.Name = "ReflectionImage9"
        Me.ReflectionImage9.Size = New System.Drawing.Size(32, 32)
        Me.ReflectionImage9.TabIndex = 3009
        '
        'smtp_enabledssl
        '
        Me.smtp_enabledssl.FormattingEnabled = True
        Me.smtp_enabledssl.Location = New System.Drawing.Point(140, 109)
        Me.smtp_enabledssl.Name = "smtp_enabledssl"
        Me.smtp_enabledssl.Size = New System.Drawing.Size(80, 21)
        Me.smtp_enabledssl.TabIndex = 3010
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(50, 112)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(27, 13)
        Me.Label43.TabIndex = 3011
        Me.Label43.Text = "SSL"
        '
        'smtp_porta
        '
        Me.smtp_porta.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.smtp_porta.Location = New System.Drawing.Point(140, 83)
        Me.smtp_porta.Name = "smtp_porta"
        Me.smtp_porta.Size = New System.Drawing.Size(80, 20)
        Me.smtp_porta.TabIndex = 3012
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(50, 86)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(32, 13)
        Me.Label44.TabIndex = 3013
        Me.Label44.Text = "Porta"
        '
        'smtp
        '
        Me.smtp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.smtp.Location = New System.Drawing.Point(140, 5)
        Me.smtp.Name = "smtp"
        Me.smtp.Size = New System.Drawing.Size(200, 20)
        Me.smtp.TabIndex = 3014
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(50, 8)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(70, 13)
        Me.Label45.TabIndex = 3015
        Me.Label45.Text = "Server SMTP"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(265, 150)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 23)
        Me.Button11.TabIndex = 3016
        Me.Button11.Text = "Salva"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'smtp_psw
        '
        Me.smtp_psw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.smtp_psw.Location = New System.Drawing.Point(140, 57)
        Me.smtp_psw.Name = "smtp_psw"
        Me.smtp_psw.Size = New System.Drawing.Size(200, 20)
        Me.smtp_psw.TabIndex = 3017
        Me.smtp_psw.UseSystemPasswordChar = True
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(50, 60)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(53, 13)
        Me.Label46.TabIndex = 3018
        Me.Label46.Text = "Password"
        '
        'smtp_user
        '
        Me.smtp_user.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.smtp_user.Location = New System.Drawing.Point(140, 31)
        Me.smtp_user.Name = "smtp_user"
        Me.smtp_user.Size = New System.Drawing.Size(200, 20)
        Me.smtp_user.TabIndex = 3019
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(50, 34)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(39, 13)
        Me.Label47.TabIndex = 3020
        Me.Label47.Text = "Utente"
        '
        'KryptonGroupBox8
        '
        Me.KryptonGroupBox8.Location = New System.Drawing.Point(386, 8)
        Me.KryptonGroupBox8.Name = "KryptonGroupBox8"
        '
        'KryptonGroupBox8.Panel
        '
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.reportupdate)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.Label48)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.bloccaupdate)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.controlloaggok)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.Label49)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.Button12)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.percorsoversione)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.Label50)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.percorsoupdate)
        Me.KryptonGroupBox8.Panel.Controls.Add(Me.Label51)
        Me.KryptonGroupBox8.Size = New System.Drawing.Size(480, 210)
        Me.KryptonGroupBox8.TabIndex = 3021
        Me.KryptonGroupBox8.Text = "Aggiornamenti"
        Me.KryptonGroupBox8.Values.Heading = "Aggiornamenti"
        '
        'reportupdate
        '
        Me.reportupdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.reportupdate.Location = New System.Drawing.Point(130, 83)
        Me.reportupdate.Name = "reportupdate"
        Me.reportupdate.Size = New System.Drawing.Size(330, 20)
        Me.reportupdate.TabIndex = 3022
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(8, 86)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(84, 13)
        Me.Label48.TabIndex = 3023
        Me.Label48.Text = "Percorso Report"
        '
        'bloccaupdate
        '
        Me.bloccaupdate.Location = New System.Drawing.Point(130, 112)
        Me.bloccaupdate.Name = "bloccaupdate"
        Me.bloccaupdate.Size = New System.Drawing.Size(200, 17)
        Me.bloccaupdate.TabIndex = 3024
        Me.bloccaupdate.Text = "Blocca aggiornamenti"
        Me.bloccaupdate.UseVisualStyleBackColor = True
        '
        'controlloaggok
        '
        Me.controlloaggok.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.controlloaggok.Location = New System.Drawing.Point(130, 57)
        Me.controlloaggok.Name = "controlloaggok"
        Me.controlloaggok.Size = New System.Drawing.Size(330, 20)
        Me.controlloaggok.TabIndex = 3025
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(8, 60)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(103, 13)
        Me.Label49.TabIndex = 3026
        Me.Label49.Text = "Percorso Update ok"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(385, 150)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 23)
        Me.Button12.TabIndex = 3027
        Me.Button12.Text = "Salva"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'percorsoversione
        '
        Me.percorsoversione.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorsoversione.Location = New System.Drawing.Point(130, 31)
        Me.percorsoversione.Name = "percorsoversione"
        Me.percorsoversione.Size = New System.Drawing.Size(330, 20)
        Me.percorsoversione.TabIndex = 3028
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(8, 34)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(90, 13)
        Me.Label50.TabIndex = 3029
        Me.Label50.Text = "Percorso Verifica"
        '
        'percorsoupdate
        '
        Me.percorsoupdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.percorsoupdate.Location = New System.Drawing.Point(130, 5)
        Me.percorsoupdate.Name = "percorsoupdate"
        Me.percorsoupdate.Size = New System.Drawing.Size(330, 20)
        Me.percorsoupdate.TabIndex = 3030
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(8, 8)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(87, 13)
        Me.Label51.TabIndex = 3031
        Me.Label51.Text = "Percorso Update"
        '
        'KryptonGroupBox7
        '
        Me.KryptonGroupBox7.Location = New System.Drawing.Point(14, 226)
        Me.KryptonGroupBox7.Name = "KryptonGroupBox7"
        '
        'KryptonGroupBox7.Panel
        '
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Button6)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Label52)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.ReflectionImage8)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Button3)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.nuovapsw)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Label40)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Button4)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Label41)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Button5)
        Me.KryptonGroupBox7.Panel.Controls.Add(Me.Label42)
        Me.KryptonGroupBox7.Size = New System.Drawing.Size(360, 269)
        Me.KryptonGroupBox7.TabIndex = 3032
        Me.KryptonGroupBox7.Text = "Gestione Login (Admin)"
        Me.KryptonGroupBox7.Values.Heading = "Gestione Login (Admin)"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(265, 125)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 3033
        Me.Button6.Text = "Disattiva"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(50, 130)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(125, 13)
        Me.Label52.TabIndex = 3034
        Me.Label52.Text = "Disattiva modulo di login"
        '
        'ReflectionImage8
        '
        Me.ReflectionImage8.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage8.Location = New System.Drawing.Point(8, 8)
        Me.ReflectionImage8.Name = "ReflectionImage8"
        Me.ReflectionImage8.Size = New System.Drawing.Size(32, 32)
        Me.ReflectionImage8.TabIndex = 3035
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(265, 26)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 3036
        Me.Button3.Text = "Salva"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'nuovapsw
        '
        Me.nuovapsw.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.nuovapsw.Location = New System.Drawing.Point(50, 28)
        Me.nuovapsw.Name = "nuovapsw"
        Me.nuovapsw.Size = New System.Drawing.Size(200, 20)
        Me.nuovapsw.TabIndex = 3037
        Me.nuovapsw.UseSystemPasswordChar = True
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(50, 10)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(80, 13)
        Me.Label40.TabIndex = 3038
        Me.Label40.Text = "Nuova password"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(265, 61)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 3039
        Me.Button4.Text = "Reset"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(50, 66)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(158, 13)
        Me.Label41.TabIndex = 3040
        Me.Label41.Text = "Reset password Amministratore"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(265, 93)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 3041
        Me.Button5.Text = "Attiva"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(50, 98)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(110, 13)
        Me.Label42.TabIndex = 3042
        Me.Label42.Text = "Attiva modulo di login"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(390, 12)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(111, 21)
        Me.titolo_form.TabIndex = 3043
        Me.titolo_form.Text = "Impostazioni"
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.Description = "Seleziona una cartella"
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(905, 46)
        Me.sopra.TabIndex = 3044
        Me.sopra.Controls.Add(Me.titolo_form)
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Silver
        Me.Panel9.Location = New System.Drawing.Point(0, 46)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(905, 3)
        Me.Panel9.TabIndex = 3045
        '
        'Panel_partner
        '
        Me.Panel_partner.Location = New System.Drawing.Point(11, 92)
        Me.Panel_partner.Name = "Panel_partner"
        Me.Panel_partner.Size = New System.Drawing.Size(880, 502)
        Me.Panel_partner.TabIndex = 3046
        Me.Panel_partner.Visible = False
        Me.Panel_partner.Controls.Add(Me.KryptonGroupBox2)
        Me.Panel_partner.Controls.Add(Me.KryptonGroupBox6)
        '
        'KryptonGroupBox2
        '
        Me.KryptonGroupBox2.Location = New System.Drawing.Point(50, 185)
        Me.KryptonGroupBox2.Name = "KryptonGroupBox2"
        '
        'KryptonGroupBox2.Panel
        '
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_partner_sitoweb)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label66)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_partner_pivacliente)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label65)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.ck_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_email_partnerassistenza)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label64)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_piva_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label63)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_prov_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label62)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_pcap_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label61)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_citta_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label60)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_via_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label59)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_num_tel_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label58)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Button16)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_num_cel_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label57)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_email_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label56)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.txt_intestazione_partner)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.Label55)
        Me.KryptonGroupBox2.Panel.Controls.Add(Me.ReflectionImage11)
        Me.KryptonGroupBox2.Size = New System.Drawing.Size(772, 300)
        Me.KryptonGroupBox2.TabIndex = 3047
        Me.KryptonGroupBox2.Text = "Dati Partner"
        Me.KryptonGroupBox2.Values.Heading = "Dati Partner"
        '
        'txt_partner_sitoweb
        '
        Me.txt_partner_sitoweb.Location = New System.Drawing.Point(530, 153)
        Me.txt_partner_sitoweb.MinimumSize = New System.Drawing.Size(100, 35)
        Me.txt_partner_sitoweb.Name = "txt_partner_sitoweb"
        Me.txt_partner_sitoweb.Size = New System.Drawing.Size(233, 35)
        Me.txt_partner_sitoweb.TabIndex = 3048
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(527, 136)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(50, 13)
        Me.Label66.TabIndex = 3049
        Me.Label66.Text = "Sito Web"
        '
        'txt_partner_pivacliente
        '
        Me.txt_partner_pivacliente.Location = New System.Drawing.Point(398, 96)
        Me.txt_partner_pivacliente.MinimumSize = New System.Drawing.Size(100, 35)
        Me.txt_partner_pivacliente.Name = "txt_partner_pivacliente"
        Me.txt_partner_pivacliente.Size = New System.Drawing.Size(127, 35)
        Me.txt_partner_pivacliente.TabIndex = 3050
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(395, 79)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(71, 13)
        Me.Label65.TabIndex = 3051
        Me.Label65.Text = "P.IVA Cliente"
        '
        'ck_partner
        '
        Me.ck_partner.Location = New System.Drawing.Point(533, 105)
        Me.ck_partner.Name = "ck_partner"
        Me.ck_partner.Size = New System.Drawing.Size(120, 17)
        Me.ck_partner.TabIndex = 3052
        Me.ck_partner.Text = "Partner attivo"
        Me.ck_partner.UseVisualStyleBackColor = True
    End Sub

End Class
