<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class split_pdf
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
        Me.components = New System.ComponentModel.Container()
        Me.sopra = New System.Windows.Forms.Panel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lista_pagine = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lista_nuovo_documento = New System.Windows.Forms.ListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SpostaSopraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpostaSottoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TogliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_titolo = New System.Windows.Forms.TextBox()
        Me.ck_elimina = New System.Windows.Forms.CheckBox()
        Me.bt_salva = New System.Windows.Forms.Button()
        Me.bt_dividi_tutto = New System.Windows.Forms.Button()
        Me.nome_documento = New System.Windows.Forms.Label()
        Me.sopra.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Dock = System.Windows.Forms.DockStyle.Top
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(620, 40)
        Me.sopra.TabIndex = 0
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(180, 9)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(260, 21)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "SPLITTA IL DOCUMENTO IN PIÙ PAGINE"
        '
        'nome_documento
        '
        Me.nome_documento.AutoEllipsis = True
        Me.nome_documento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nome_documento.Location = New System.Drawing.Point(16, 50)
        Me.nome_documento.Name = "nome_documento"
        Me.nome_documento.Size = New System.Drawing.Size(588, 15)
        Me.nome_documento.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Pagine del documento :"
        '
        'lista_pagine
        '
        Me.lista_pagine.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lista_pagine.FullRowSelect = True
        Me.lista_pagine.HideSelection = False
        Me.lista_pagine.Location = New System.Drawing.Point(19, 92)
        Me.lista_pagine.MultiSelect = False
        Me.lista_pagine.Name = "lista_pagine"
        Me.lista_pagine.Size = New System.Drawing.Size(280, 260)
        Me.lista_pagine.TabIndex = 3
        Me.lista_pagine.UseCompatibleStateImageBehavior = False
        Me.lista_pagine.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pagina"
        Me.ColumnHeader1.Width = 250
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = " "
        Me.ColumnHeader2.Width = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(318, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Pagine del nuovo documento :"
        '
        'lista_nuovo_documento
        '
        Me.lista_nuovo_documento.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lista_nuovo_documento.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lista_nuovo_documento.FullRowSelect = True
        Me.lista_nuovo_documento.HideSelection = False
        Me.lista_nuovo_documento.Location = New System.Drawing.Point(321, 92)
        Me.lista_nuovo_documento.MultiSelect = False
        Me.lista_nuovo_documento.Name = "lista_nuovo_documento"
        Me.lista_nuovo_documento.Size = New System.Drawing.Size(280, 260)
        Me.lista_nuovo_documento.TabIndex = 5
        Me.lista_nuovo_documento.UseCompatibleStateImageBehavior = False
        Me.lista_nuovo_documento.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Nuovo documento"
        Me.ColumnHeader3.Width = 250
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = " "
        Me.ColumnHeader4.Width = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SpostaSopraToolStripMenuItem, Me.SpostaSottoToolStripMenuItem, Me.TogliToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(200, 70)
        '
        'SpostaSopraToolStripMenuItem
        '
        Me.SpostaSopraToolStripMenuItem.Name = "SpostaSopraToolStripMenuItem"
        Me.SpostaSopraToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SpostaSopraToolStripMenuItem.Text = "Sposta sopra"
        '
        'SpostaSottoToolStripMenuItem
        '
        Me.SpostaSottoToolStripMenuItem.Name = "SpostaSottoToolStripMenuItem"
        Me.SpostaSottoToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.SpostaSottoToolStripMenuItem.Text = "Sposta sotto"
        '
        'TogliToolStripMenuItem
        '
        Me.TogliToolStripMenuItem.Name = "TogliToolStripMenuItem"
        Me.TogliToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.TogliToolStripMenuItem.Text = "Togli dal nuovo documento"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 366)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Titolo del nuovo documento :"
        '
        'txt_titolo
        '
        Me.txt_titolo.Location = New System.Drawing.Point(19, 384)
        Me.txt_titolo.MaxLength = 200
        Me.txt_titolo.Name = "txt_titolo"
        Me.txt_titolo.Size = New System.Drawing.Size(582, 20)
        Me.txt_titolo.TabIndex = 7
        '
        'ck_elimina
        '
        Me.ck_elimina.AutoSize = True
        Me.ck_elimina.Location = New System.Drawing.Point(19, 414)
        Me.ck_elimina.Name = "ck_elimina"
        Me.ck_elimina.Size = New System.Drawing.Size(330, 17)
        Me.ck_elimina.TabIndex = 8
        Me.ck_elimina.Text = "Elimina il vecchio documento quando tutte le pagine sono salvate"
        Me.ck_elimina.UseVisualStyleBackColor = True
        '
        'bt_dividi_tutto
        '
        Me.bt_dividi_tutto.Location = New System.Drawing.Point(19, 442)
        Me.bt_dividi_tutto.Name = "bt_dividi_tutto"
        Me.bt_dividi_tutto.Size = New System.Drawing.Size(260, 30)
        Me.bt_dividi_tutto.TabIndex = 9
        Me.bt_dividi_tutto.Text = "&Dividi ogni pagina in un documento"
        Me.bt_dividi_tutto.UseVisualStyleBackColor = True
        '
        'bt_salva
        '
        Me.bt_salva.Enabled = False
        Me.bt_salva.Location = New System.Drawing.Point(401, 442)
        Me.bt_salva.Name = "bt_salva"
        Me.bt_salva.Size = New System.Drawing.Size(200, 30)
        Me.bt_salva.TabIndex = 10
        Me.bt_salva.Text = "&Salva il nuovo documento"
        Me.bt_salva.UseVisualStyleBackColor = True
        '
        'split_pdf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(620, 486)
        Me.Controls.Add(Me.bt_salva)
        Me.Controls.Add(Me.bt_dividi_tutto)
        Me.Controls.Add(Me.ck_elimina)
        Me.Controls.Add(Me.txt_titolo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lista_nuovo_documento)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lista_pagine)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nome_documento)
        Me.Controls.Add(Me.sopra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "split_pdf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Splitta il documento"
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra As System.Windows.Forms.Panel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents nome_documento As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lista_pagine As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lista_nuovo_documento As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SpostaSopraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpostaSottoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TogliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_titolo As System.Windows.Forms.TextBox
    Friend WithEvents ck_elimina As System.Windows.Forms.CheckBox
    Friend WithEvents bt_dividi_tutto As System.Windows.Forms.Button
    Friend WithEvents bt_salva As System.Windows.Forms.Button
End Class
