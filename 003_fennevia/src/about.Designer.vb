<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class about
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
        Me.lbl_nome = New System.Windows.Forms.Label()
        Me.lbl_versione = New System.Windows.Forms.Label()
        Me.lbl_id = New System.Windows.Forms.Label()
        Me.txt_idinstallazione = New System.Windows.Forms.TextBox()
        Me.bt_chiudi = New System.Windows.Forms.Button()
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
        Me.sopra1.Size = New System.Drawing.Size(420, 49)
        Me.sopra1.TabIndex = 10
        '
        'titolo_form
        '
        Me.titolo_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(0, 0)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(420, 49)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "Informazioni"
        Me.titolo_form.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_nome
        '
        Me.lbl_nome.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!)
        Me.lbl_nome.Location = New System.Drawing.Point(20, 62)
        Me.lbl_nome.Name = "lbl_nome"
        Me.lbl_nome.Size = New System.Drawing.Size(380, 24)
        Me.lbl_nome.TabIndex = 1
        Me.lbl_nome.Text = "Fennevia - Software Documentale"
        '
        'lbl_versione
        '
        Me.lbl_versione.Location = New System.Drawing.Point(20, 92)
        Me.lbl_versione.Name = "lbl_versione"
        Me.lbl_versione.Size = New System.Drawing.Size(380, 18)
        Me.lbl_versione.TabIndex = 2
        Me.lbl_versione.Text = "Versione"
        '
        'lbl_id
        '
        Me.lbl_id.Location = New System.Drawing.Point(20, 120)
        Me.lbl_id.Name = "lbl_id"
        Me.lbl_id.Size = New System.Drawing.Size(380, 18)
        Me.lbl_id.TabIndex = 3
        Me.lbl_id.Text = "ID installazione"
        '
        'txt_idinstallazione
        '
        Me.txt_idinstallazione.Location = New System.Drawing.Point(23, 140)
        Me.txt_idinstallazione.Multiline = True
        Me.txt_idinstallazione.Name = "txt_idinstallazione"
        Me.txt_idinstallazione.ReadOnly = True
        Me.txt_idinstallazione.Size = New System.Drawing.Size(377, 46)
        Me.txt_idinstallazione.TabIndex = 4
        '
        'bt_chiudi
        '
        Me.bt_chiudi.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_chiudi.Location = New System.Drawing.Point(280, 200)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(120, 28)
        Me.bt_chiudi.TabIndex = 5
        Me.bt_chiudi.Text = "&Chiudi"
        Me.bt_chiudi.UseVisualStyleBackColor = True
        '
        'about
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_chiudi
        Me.ClientSize = New System.Drawing.Size(420, 244)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.txt_idinstallazione)
        Me.Controls.Add(Me.lbl_id)
        Me.Controls.Add(Me.lbl_versione)
        Me.Controls.Add(Me.lbl_nome)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "about"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informazioni su Fennevia"
        Me.sopra1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra1 As Panel
    Friend WithEvents titolo_form As Label
    Friend WithEvents lbl_nome As Label
    Friend WithEvents lbl_versione As Label
    Friend WithEvents lbl_id As Label
    Friend WithEvents txt_idinstallazione As TextBox
    Friend WithEvents bt_chiudi As Button
End Class
