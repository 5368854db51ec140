<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inserisci_e_genera_qrcode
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.titolo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.descrizione = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.combo_carpetta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.combo_sottocarpetta = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combo_fascicoli = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.combo_sottofascicoli = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.nota_promemoria = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.datascadenza = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.giorni = New System.Windows.Forms.ComboBox()
        Me.ck_autosave = New System.Windows.Forms.CheckBox()
        Me.anteprima = New System.Windows.Forms.PictureBox()
        Me.lb_codice = New System.Windows.Forms.Label()
        Me.bt_stampa = New System.Windows.Forms.Button()
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.sopra.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.anteprima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Dock = System.Windows.Forms.DockStyle.Top
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(640, 40)
        Me.sopra.TabIndex = 0
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(250, 9)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(140, 21)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "INSERISCI QR CODE"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Titolo del documento :"
        '
        'titolo
        '
        Me.titolo.MaxLength = 200
        Me.titolo.Location = New System.Drawing.Point(19, 70)
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(380, 20)
        Me.titolo.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Descrizione / note del documento :"
        '
        'descrizione
        '
        Me.descrizione.Multiline = True
        Me.descrizione.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.descrizione.Location = New System.Drawing.Point(19, 116)
        Me.descrizione.Name = "descrizione"
        Me.descrizione.Size = New System.Drawing.Size(380, 60)
        Me.descrizione.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 186)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Carpetta :"
        '
        'combo_carpetta
        '
        Me.combo_carpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carpetta.FormattingEnabled = True
        Me.combo_carpetta.Location = New System.Drawing.Point(19, 204)
        Me.combo_carpetta.Name = "combo_carpetta"
        Me.combo_carpetta.Size = New System.Drawing.Size(185, 21)
        Me.combo_carpetta.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(212, 186)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Sottocarpetta :"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.FormattingEnabled = True
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(215, 204)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(184, 21)
        Me.combo_sottocarpetta.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 232)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Fascicolo :"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_fascicoli.FormattingEnabled = True
        Me.combo_fascicoli.Location = New System.Drawing.Point(19, 250)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.Size = New System.Drawing.Size(185, 21)
        Me.combo_fascicoli.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(212, 232)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(150, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Sottofascicolo :"
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottofascicoli.FormattingEnabled = True
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(215, 250)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(184, 21)
        Me.combo_sottofascicoli.TabIndex = 12
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.nota_promemoria)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.datascadenza)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.giorni)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 284)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(380, 130)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Promemoria"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(150, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Testo del promemoria :"
        '
        'nota_promemoria
        '
        Me.nota_promemoria.Multiline = True
        Me.nota_promemoria.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.nota_promemoria.Location = New System.Drawing.Point(13, 38)
        Me.nota_promemoria.Name = "nota_promemoria"
        Me.nota_promemoria.Size = New System.Drawing.Size(354, 40)
        Me.nota_promemoria.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Data di scadenza :"
        '
        'datascadenza
        '
        Me.datascadenza.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.datascadenza.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datascadenza.Location = New System.Drawing.Point(13, 100)
        Me.datascadenza.Name = "datascadenza"
        Me.datascadenza.Size = New System.Drawing.Size(170, 20)
        Me.datascadenza.TabIndex = 17
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(196, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Ricorda...Giorni prima :"
        '
        'giorni
        '
        Me.giorni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.giorni.FormattingEnabled = True
        Me.giorni.Location = New System.Drawing.Point(199, 100)
        Me.giorni.Name = "giorni"
        Me.giorni.Size = New System.Drawing.Size(168, 21)
        Me.giorni.TabIndex = 19
        '
        'ck_autosave
        '
        Me.ck_autosave.AutoSize = True
        Me.ck_autosave.Location = New System.Drawing.Point(19, 424)
        Me.ck_autosave.Name = "ck_autosave"
        Me.ck_autosave.Size = New System.Drawing.Size(330, 17)
        Me.ck_autosave.TabIndex = 20
        Me.ck_autosave.Text = "Salva automaticamente il documento dopo la scansione"
        Me.ck_autosave.UseVisualStyleBackColor = True
        '
        'anteprima
        '
        Me.anteprima.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.anteprima.Location = New System.Drawing.Point(420, 70)
        Me.anteprima.Name = "anteprima"
        Me.anteprima.Size = New System.Drawing.Size(200, 200)
        Me.anteprima.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.anteprima.TabIndex = 21
        Me.anteprima.TabStop = False
        '
        'lb_codice
        '
        Me.lb_codice.AutoSize = True
        Me.lb_codice.Location = New System.Drawing.Point(420, 278)
        Me.lb_codice.Name = "lb_codice"
        Me.lb_codice.Size = New System.Drawing.Size(150, 13)
        Me.lb_codice.TabIndex = 22
        Me.lb_codice.Text = ""
        '
        'bt_stampa
        '
        Me.bt_stampa.Location = New System.Drawing.Point(420, 450)
        Me.bt_stampa.Name = "bt_stampa"
        Me.bt_stampa.Size = New System.Drawing.Size(95, 30)
        Me.bt_stampa.TabIndex = 23
        Me.bt_stampa.Text = "S&tampa"
        Me.bt_stampa.UseVisualStyleBackColor = True
        '
        'bt_salva
        '
        Me.bt_salva.Location = New System.Drawing.Point(525, 450)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(95, 30)
        Me.bt_salva.TabIndex = 24
        Me.bt_salva.Text = " &Salva"
        Me.bt_salva.UseVisualStyleBackColor = True
        '
        'inserisci_e_genera_qrcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(640, 494)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.bt_stampa)
        Me.Controls.Add(Me.lb_codice)
        Me.Controls.Add(Me.anteprima)
        Me.Controls.Add(Me.ck_autosave)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.combo_sottofascicoli)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.combo_fascicoli)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.combo_sottocarpetta)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.combo_carpetta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.descrizione)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sopra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "inserisci_e_genera_qrcode"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "QR code"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.anteprima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra As System.Windows.Forms.Panel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents titolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combo_carpetta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents combo_sottocarpetta As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents combo_fascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents combo_sottofascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nota_promemoria As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents datascadenza As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents giorni As System.Windows.Forms.ComboBox
    Friend WithEvents ck_autosave As System.Windows.Forms.CheckBox
    Friend WithEvents anteprima As System.Windows.Forms.PictureBox
    Friend WithEvents lb_codice As System.Windows.Forms.Label
    Friend WithEvents bt_stampa As System.Windows.Forms.Button
    Friend WithEvents bt_salva As System.Windows.Forms.Button
End Class
