<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inserisci_promemoria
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
        Me.testo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.datascadenza = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.giorni = New System.Windows.Forms.ComboBox()
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.bt_annulla = New System.Windows.Forms.Button()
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
        Me.sopra.Size = New System.Drawing.Size(460, 40)
        Me.sopra.TabIndex = 0
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(150, 9)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(160, 21)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "NUOVO PROMEMORIA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Titolo del promemoria :"
        '
        'titolo
        '
        Me.titolo.Location = New System.Drawing.Point(19, 74)
        Me.titolo.MaxLength = 200
        Me.titolo.Name = "titolo"
        Me.titolo.Size = New System.Drawing.Size(422, 20)
        Me.titolo.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(170, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Breve descrizione dell'evento da ricordare :"
        '
        'testo
        '
        Me.testo.Location = New System.Drawing.Point(19, 122)
        Me.testo.Multiline = True
        Me.testo.Name = "testo"
        Me.testo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.testo.Size = New System.Drawing.Size(422, 120)
        Me.testo.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Data ricorrenza :"
        '
        'datascadenza
        '
        Me.datascadenza.CustomFormat = "dd/MM/yyyy HH:mm"
        Me.datascadenza.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.datascadenza.Location = New System.Drawing.Point(19, 274)
        Me.datascadenza.Name = "datascadenza"
        Me.datascadenza.Size = New System.Drawing.Size(200, 20)
        Me.datascadenza.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(238, 256)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(122, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Ricorda...Giorni prima :"
        '
        'giorni
        '
        Me.giorni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.giorni.FormattingEnabled = True
        Me.giorni.Location = New System.Drawing.Point(241, 274)
        Me.giorni.Name = "giorni"
        Me.giorni.Size = New System.Drawing.Size(200, 21)
        Me.giorni.TabIndex = 8
        '
        'bt_salva
        '
        Me.bt_salva.Location = New System.Drawing.Point(331, 314)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(110, 30)
        Me.bt_salva.TabIndex = 9
        Me.bt_salva.Text = " &Salva"
        Me.bt_salva.UseVisualStyleBackColor = True
        '
        'bt_annulla
        '
        Me.bt_annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_annulla.Location = New System.Drawing.Point(215, 314)
        Me.bt_annulla.Name = "bt_annulla"
        Me.bt_annulla.Size = New System.Drawing.Size(110, 30)
        Me.bt_annulla.TabIndex = 10
        Me.bt_annulla.Text = "&Annulla"
        Me.bt_annulla.UseVisualStyleBackColor = True
        '
        'inserisci_promemoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_annulla
        Me.ClientSize = New System.Drawing.Size(460, 360)
        Me.Controls.Add(Me.bt_annulla)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.giorni)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.datascadenza)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.titolo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sopra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "inserisci_promemoria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuovo Promemoria"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra As System.Windows.Forms.Panel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents titolo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents testo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents datascadenza As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents giorni As System.Windows.Forms.ComboBox
    Friend WithEvents bt_salva As System.Windows.Forms.Button
    Friend WithEvents bt_annulla As System.Windows.Forms.Button
End Class
