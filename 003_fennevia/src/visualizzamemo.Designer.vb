Partial Class visualizzamemo

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BunifuToolTip1 = New Bunifu.UI.WinForms.BunifuToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.verifica = New System.Windows.Forms.Timer(Me.components)
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.titolo = New Guna.UI.WinForms.GunaTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_tot_cerca = New System.Windows.Forms.Label()
        Me.note_file = New System.Windows.Forms.RichTextBox()
        Me.txt_autore = New System.Windows.Forms.TextBox()
        Me.txt_autore_data_prot = New System.Windows.Forms.TextBox()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_carpetta = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_sottocarpetta = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_fascicoli = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.combo_sottofascicoli = New System.Windows.Forms.ComboBox()
        Me.ck_rilievo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ck_preferiti = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.txt_data = New System.Windows.Forms.DateTimePicker()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.giorni = New System.Windows.Forms.ComboBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.testo = New System.Windows.Forms.TextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SidePanel_button = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonX3 = New System.Windows.Forms.Button()
        Me.ButtonX1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.ButtonX2 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.bt_cerca = New System.Windows.Forms.Button()
        Me.bt_cronologia = New System.Windows.Forms.Button()
        Me.bt_email_inviate = New System.Windows.Forms.Button()
        Me.sopra1a.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra1a
        '
        Me.sopra1a.Controls.Add(Me.titolo_form)
        Me.sopra1a.Location = New System.Drawing.Point(0, 0)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(496, 45)
        Me.sopra1a.TabIndex = 1
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.Location = New System.Drawing.Point(190, 12)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(116, 20)
        Me.titolo_form.TabIndex = 2
        Me.titolo_form.Text = "Visualizza Memo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Titolo"
        '
        'titolo
        '
        Me.titolo.Location = New System.Drawing.Point(18, 70)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(458, 22)
        Me.titolo.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Testo della memo"
        '
        'txt_tot_cerca
        '
        Me.txt_tot_cerca.AutoSize = True
        Me.txt_tot_cerca.Location = New System.Drawing.Point(390, 100)
        Me.txt_tot_cerca.Name = "txt_tot_cerca"
        Me.txt_tot_cerca.Size = New System.Drawing.Size(60, 13)
        Me.txt_tot_cerca.TabIndex = 6
        Me.txt_tot_cerca.Text = "Trovati (0)"
        Me.txt_tot_cerca.Visible = False
        '
        'note_file
        '
        Me.note_file.Location = New System.Drawing.Point(18, 118)
        Me.note_file.Name = "note_file"
        Me.note_file.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.note_file.Size = New System.Drawing.Size(458, 142)
        Me.note_file.TabIndex = 7
        Me.note_file.Text = ""
        '
        'txt_autore
        '
        Me.txt_autore.Location = New System.Drawing.Point(18, 266)
        Me.txt_autore.Name = "txt_autore"
        Me.txt_autore.ReadOnly = True
        Me.txt_autore.Size = New System.Drawing.Size(458, 20)
        Me.txt_autore.TabIndex = 8
        '
        'txt_autore_data_prot
        '
        Me.txt_autore_data_prot.Location = New System.Drawing.Point(18, 290)
        Me.txt_autore_data_prot.Name = "txt_autore_data_prot"
        Me.txt_autore_data_prot.ReadOnly = True
        Me.txt_autore_data_prot.Size = New System.Drawing.Size(458, 20)
        Me.txt_autore_data_prot.TabIndex = 9
        '
        'PanelEx1
        '
        Me.PanelEx1.Controls.Add(Me.Panel1)
        Me.PanelEx1.Controls.Add(Me.Panel2)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel15)
        Me.PanelEx1.Controls.Add(Me.combo_carpetta)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel16)
        Me.PanelEx1.Controls.Add(Me.combo_sottocarpetta)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel6)
        Me.PanelEx1.Controls.Add(Me.combo_fascicoli)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel14)
        Me.PanelEx1.Controls.Add(Me.combo_sottofascicoli)
        Me.PanelEx1.Controls.Add(Me.ck_rilievo)
        Me.PanelEx1.Controls.Add(Me.ck_preferiti)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel3)
        Me.PanelEx1.Controls.Add(Me.txt_data)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel2)
        Me.PanelEx1.Controls.Add(Me.giorni)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel1)
        Me.PanelEx1.Controls.Add(Me.testo)
        Me.PanelEx1.Controls.Add(Me.KryptonLabel5)
        Me.PanelEx1.Controls.Add(Me.SidePanel_button)
        Me.PanelEx1.Controls.Add(Me.Button1)
        Me.PanelEx1.Controls.Add(Me.ButtonX3)
        Me.PanelEx1.Controls.Add(Me.ButtonX1)
        Me.PanelEx1.Controls.Add(Me.Button3)
        Me.PanelEx1.Controls.Add(Me.ButtonX2)
        Me.PanelEx1.Controls.Add(Me.Button2)
        Me.PanelEx1.Controls.Add(Me.bt_cerca)
        Me.PanelEx1.Controls.Add(Me.bt_cronologia)
        Me.PanelEx1.Controls.Add(Me.bt_email_inviate)
        Me.PanelEx1.Location = New System.Drawing.Point(0, 318)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(496, 380)
        Me.PanelEx1.TabIndex = 10
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(18, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 23)
        Me.Panel1.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Associato ad un Contenitore"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(266, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 23)
        Me.Panel2.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Promemoria"
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(18, 32)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel15.TabIndex = 15
        Me.KryptonLabel15.Text = "Carpetta"
        '
        'combo_carpetta
        '
        Me.combo_carpetta.FormattingEnabled = True
        Me.combo_carpetta.Location = New System.Drawing.Point(18, 52)
        Me.combo_carpetta.Name = "combo_carpetta"
        Me.combo_carpetta.Size = New System.Drawing.Size(210, 21)
        Me.combo_carpetta.TabIndex = 16
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(18, 80)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel16.TabIndex = 17
        Me.KryptonLabel16.Text = "Sottocarpetta"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.FormattingEnabled = True
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(18, 100)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(210, 21)
        Me.combo_sottocarpetta.TabIndex = 18
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(18, 128)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel6.TabIndex = 19
        Me.KryptonLabel6.Text = "Fascicolo"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.FormattingEnabled = True
        Me.combo_fascicoli.Location = New System.Drawing.Point(18, 148)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.Size = New System.Drawing.Size(210, 21)
        Me.combo_fascicoli.TabIndex = 20
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(18, 176)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel14.TabIndex = 21
        Me.KryptonLabel14.Text = "Sottofascicolo"
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.FormattingEnabled = True
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(18, 196)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(210, 21)
        Me.combo_sottofascicoli.TabIndex = 22
        '
        'ck_rilievo
        '
        Me.ck_rilievo.Location = New System.Drawing.Point(18, 228)
        Me.ck_rilievo.Name = "ck_rilievo"
        Me.ck_rilievo.Size = New System.Drawing.Size(210, 20)
        Me.ck_rilievo.TabIndex = 23
        Me.ck_rilievo.Text = "Metti il documento in rilievo."
        '
        'ck_preferiti
        '
        Me.ck_preferiti.Location = New System.Drawing.Point(18, 252)
        Me.ck_preferiti.Name = "ck_preferiti"
        Me.ck_preferiti.Size = New System.Drawing.Size(210, 20)
        Me.ck_preferiti.TabIndex = 24
        Me.ck_preferiti.Text = "Aggiungi ai preferiti"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(266, 32)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel3.TabIndex = 25
        Me.KryptonLabel3.Text = "Data ricorrenza"
        '
        'txt_data
        '
        Me.txt_data.Location = New System.Drawing.Point(266, 52)
        Me.txt_data.Name = "txt_data"
        Me.txt_data.Size = New System.Drawing.Size(210, 20)
        Me.txt_data.TabIndex = 26
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(266, 80)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel2.TabIndex = 27
        Me.KryptonLabel2.Text = "Giorni prima"
        '
        'giorni
        '
        Me.giorni.FormattingEnabled = True
        Me.giorni.Location = New System.Drawing.Point(266, 100)
        Me.giorni.Name = "giorni"
        Me.giorni.Size = New System.Drawing.Size(210, 21)
        Me.giorni.TabIndex = 28
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(266, 128)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(210, 20)
        Me.KryptonLabel1.TabIndex = 29
        Me.KryptonLabel1.Text = "Descrizione promemoria :"
        '
        'testo
        '
        Me.testo.Location = New System.Drawing.Point(266, 148)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(210, 66)
        Me.testo.TabIndex = 30
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(266, 218)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(210, 32)
        Me.KryptonLabel5.TabIndex = 31
        Me.KryptonLabel5.Text = "(Per attivare il promemoria basta aggiungere del testo)"
        '
        'SidePanel_button
        '
        Me.SidePanel_button.Location = New System.Drawing.Point(10, 290)
        Me.SidePanel_button.Name = "SidePanel_button"
        Me.SidePanel_button.Size = New System.Drawing.Size(5, 36)
        Me.SidePanel_button.TabIndex = 32
        Me.SidePanel_button.Visible = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(18, 290)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 36)
        Me.Button1.TabIndex = 33
        Me.Button1.Text = "Salva"
        '
        'ButtonX3
        '
        Me.ButtonX3.Location = New System.Drawing.Point(110, 290)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Size = New System.Drawing.Size(84, 36)
        Me.ButtonX3.TabIndex = 34
        Me.ButtonX3.Text = "Elimina"
        '
        'ButtonX1
        '
        Me.ButtonX1.Location = New System.Drawing.Point(202, 290)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(84, 36)
        Me.ButtonX1.TabIndex = 35
        Me.ButtonX1.Text = "Stampa"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(294, 290)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(84, 36)
        Me.Button3.TabIndex = 36
        Me.Button3.Text = "Esporta PDF"
        '
        'ButtonX2
        '
        Me.ButtonX2.Location = New System.Drawing.Point(386, 290)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(90, 36)
        Me.ButtonX2.TabIndex = 37
        Me.ButtonX2.Text = "Invia per email"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(18, 336)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 30)
        Me.Button2.TabIndex = 38
        Me.Button2.Text = "Espandi"
        '
        'bt_cerca
        '
        Me.bt_cerca.Location = New System.Drawing.Point(110, 336)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Size = New System.Drawing.Size(84, 30)
        Me.bt_cerca.TabIndex = 39
        Me.bt_cerca.Text = "Cerca testo"
        '
        'bt_cronologia
        '
        Me.bt_cronologia.Location = New System.Drawing.Point(202, 336)
        Me.bt_cronologia.Name = "bt_cronologia"
        Me.bt_cronologia.Size = New System.Drawing.Size(84, 30)
        Me.bt_cronologia.TabIndex = 40
        Me.bt_cronologia.Text = "Cronologia"
        Me.bt_cronologia.Visible = False
        '
        'bt_email_inviate
        '
        Me.bt_email_inviate.Location = New System.Drawing.Point(294, 336)
        Me.bt_email_inviate.Name = "bt_email_inviate"
        Me.bt_email_inviate.Size = New System.Drawing.Size(84, 30)
        Me.bt_email_inviate.TabIndex = 41
        Me.bt_email_inviate.Text = "Email inviate"
        Me.bt_email_inviate.Visible = False
        '
        'visualizzamemo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 700)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_tot_cerca)
        Me.Controls.Add(Me.note_file)
        Me.Controls.Add(Me.txt_autore)
        Me.Controls.Add(Me.txt_autore_data_prot)
        Me.Controls.Add(Me.PanelEx1)
        Me.KeyPreview = True
        Me.Name = "visualizzamemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizza Memo"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
