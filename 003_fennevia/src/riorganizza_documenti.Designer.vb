<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class riorganizza_documenti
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
        Me.combo_origine = New System.Windows.Forms.ComboBox()
        Me.lista_documenti = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ck_tutti = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.combo_carpetta = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.combo_sottocarpetta = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.combo_fascicoli = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.combo_sottofascicoli = New System.Windows.Forms.ComboBox()
        Me.bt_sposta = New System.Windows.Forms.Button()
        Me.sopra.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Dock = System.Windows.Forms.DockStyle.Top
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(600, 40)
        Me.sopra.TabIndex = 0
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(200, 9)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(200, 21)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "RIORGANIZZA DOCUMENTI"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Carpetta di origine :"
        '
        'combo_origine
        '
        Me.combo_origine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_origine.FormattingEnabled = True
        Me.combo_origine.Location = New System.Drawing.Point(19, 70)
        Me.combo_origine.Name = "combo_origine"
        Me.combo_origine.Size = New System.Drawing.Size(300, 21)
        Me.combo_origine.TabIndex = 2
        '
        'lista_documenti
        '
        Me.lista_documenti.CheckBoxes = True
        Me.lista_documenti.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lista_documenti.FullRowSelect = True
        Me.lista_documenti.HideSelection = False
        Me.lista_documenti.Location = New System.Drawing.Point(19, 100)
        Me.lista_documenti.Name = "lista_documenti"
        Me.lista_documenti.Size = New System.Drawing.Size(560, 250)
        Me.lista_documenti.TabIndex = 3
        Me.lista_documenti.UseCompatibleStateImageBehavior = False
        Me.lista_documenti.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Documento"
        Me.ColumnHeader1.Width = 400
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Data"
        Me.ColumnHeader2.Width = 130
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = " "
        Me.ColumnHeader3.Width = 0
        '
        'ck_tutti
        '
        Me.ck_tutti.AutoSize = True
        Me.ck_tutti.Location = New System.Drawing.Point(19, 356)
        Me.ck_tutti.Name = "ck_tutti"
        Me.ck_tutti.Size = New System.Drawing.Size(100, 17)
        Me.ck_tutti.TabIndex = 4
        Me.ck_tutti.Text = "Seleziona tutti"
        Me.ck_tutti.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.combo_carpetta)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.combo_sottocarpetta)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.combo_fascicoli)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.combo_sottofascicoli)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 382)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 110)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sposta in :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Carpetta :"
        '
        'combo_carpetta
        '
        Me.combo_carpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_carpetta.FormattingEnabled = True
        Me.combo_carpetta.Location = New System.Drawing.Point(13, 36)
        Me.combo_carpetta.Name = "combo_carpetta"
        Me.combo_carpetta.Size = New System.Drawing.Size(260, 21)
        Me.combo_carpetta.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(284, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Sottocarpetta :"
        '
        'combo_sottocarpetta
        '
        Me.combo_sottocarpetta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottocarpetta.FormattingEnabled = True
        Me.combo_sottocarpetta.Location = New System.Drawing.Point(287, 36)
        Me.combo_sottocarpetta.Name = "combo_sottocarpetta"
        Me.combo_sottocarpetta.Size = New System.Drawing.Size(260, 21)
        Me.combo_sottocarpetta.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Fascicolo :"
        '
        'combo_fascicoli
        '
        Me.combo_fascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_fascicoli.FormattingEnabled = True
        Me.combo_fascicoli.Location = New System.Drawing.Point(13, 80)
        Me.combo_fascicoli.Name = "combo_fascicoli"
        Me.combo_fascicoli.Size = New System.Drawing.Size(260, 21)
        Me.combo_fascicoli.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(284, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(150, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Sottofascicolo :"
        '
        'combo_sottofascicoli
        '
        Me.combo_sottofascicoli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo_sottofascicoli.FormattingEnabled = True
        Me.combo_sottofascicoli.Location = New System.Drawing.Point(287, 80)
        Me.combo_sottofascicoli.Name = "combo_sottofascicoli"
        Me.combo_sottofascicoli.Size = New System.Drawing.Size(260, 21)
        Me.combo_sottofascicoli.TabIndex = 13
        '
        'bt_sposta
        '
        Me.bt_sposta.Location = New System.Drawing.Point(359, 502)
        Me.bt_sposta.Name = "bt_sposta"
        Me.bt_sposta.Size = New System.Drawing.Size(220, 30)
        Me.bt_sposta.TabIndex = 14
        Me.bt_sposta.Text = " &Sposta i documenti selezionati"
        Me.bt_sposta.UseVisualStyleBackColor = True
        '
        'riorganizza_documenti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(600, 546)
        Me.Controls.Add(Me.bt_sposta)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ck_tutti)
        Me.Controls.Add(Me.lista_documenti)
        Me.Controls.Add(Me.combo_origine)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sopra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "riorganizza_documenti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Riorganizza Documenti"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra As System.Windows.Forms.Panel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents combo_origine As System.Windows.Forms.ComboBox
    Friend WithEvents lista_documenti As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ck_tutti As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents combo_carpetta As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents combo_sottocarpetta As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents combo_fascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents combo_sottofascicoli As System.Windows.Forms.ComboBox
    Friend WithEvents bt_sposta As System.Windows.Forms.Button
End Class
