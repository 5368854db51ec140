<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class guida_inserisci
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.visualizza = New System.Windows.Forms.CheckBox()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Come si inserisce un nuovo documento ?"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(28, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(420, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Scegli la carpetta di destinazione e, se serve, la sottocarpetta, il fascicolo"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(28, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(420, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "e il sottofascicolo in cui archiviare il documento."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(28, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(420, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Aggiungi il file con 'Sfoglia', acquisiscilo dallo scanner, trascinalo con il"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(28, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(420, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Drag And Drop oppure unisci più file in un unico PDF."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(20, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(420, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Titolo, note e allegati"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(28, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(420, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Dai un titolo al documento, controlla la data e aggiungi eventuali note e allegati,"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(28, 148)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(420, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "poi passa il documento nella lista dei documenti da salvare."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(20, 172)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(420, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Promemoria e protocollo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(28, 193)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(420, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Nella scheda del promemoria puoi impostare una scadenza e i giorni di preavviso."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(28, 209)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(420, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Ogni documento salvato riceve il numero di protocollo progressivo dell'anno,"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(28, 225)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(420, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "che può essere anche impresso sul PDF."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(20, 249)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(420, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Salvataggio"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(28, 270)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(420, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Premi 'Salva': tutti i documenti della lista vengono archiviati insieme."
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.Panel4.Controls.Add(Me.visualizza)
        Me.Panel4.Location = New System.Drawing.Point(10, 290)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(547, 22)
        Me.Panel4.TabIndex = 50
        '
        'visualizza
        '
        Me.visualizza.AutoSize = True
        Me.visualizza.ForeColor = System.Drawing.Color.White
        Me.visualizza.Location = New System.Drawing.Point(6, 2)
        Me.visualizza.Name = "visualizza"
        Me.visualizza.Size = New System.Drawing.Size(196, 17)
        Me.visualizza.TabIndex = 51
        Me.visualizza.Text = "&Non visualizzare più questa pagina"
        Me.visualizza.UseVisualStyleBackColor = False
        '
        'bt_chiudi
        '
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(545, 6)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(15, 13)
        Me.bt_chiudi.TabIndex = 52
        Me.bt_chiudi.Text = "X"
        '
        'guida_inserisci
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(566, 326)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "guida_inserisci"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Guida Inserisci Documenti"
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents visualizza As System.Windows.Forms.CheckBox
    Friend WithEvents bt_chiudi As System.Windows.Forms.Label
End Class
