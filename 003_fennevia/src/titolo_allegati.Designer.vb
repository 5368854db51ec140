<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class titolo_allegati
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
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.nome_allegato = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txt_titolo = New System.Windows.Forms.TextBox()
        Me.bt_conferma = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.AutoSize = True
        Me.KryptonLabel1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(200, 15)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = "Inserisci un titolo all'allegato:"
        '
        'nome_allegato
        '
        Me.nome_allegato.AutoEllipsis = True
        Me.nome_allegato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nome_allegato.Location = New System.Drawing.Point(12, 34)
        Me.nome_allegato.Name = "nome_allegato"
        Me.nome_allegato.Size = New System.Drawing.Size(396, 15)
        Me.nome_allegato.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Titolo :"
        '
        'txt_titolo
        '
        Me.txt_titolo.Location = New System.Drawing.Point(60, 61)
        Me.txt_titolo.MaxLength = 150
        Me.txt_titolo.Name = "txt_titolo"
        Me.txt_titolo.Size = New System.Drawing.Size(348, 20)
        Me.txt_titolo.TabIndex = 3
        '
        'bt_conferma
        '
        Me.bt_conferma.Location = New System.Drawing.Point(298, 95)
        Me.bt_conferma.Name = "bt_conferma"
        Me.bt_conferma.Size = New System.Drawing.Size(110, 28)
        Me.bt_conferma.TabIndex = 4
        Me.bt_conferma.Text = "&Conferma"
        Me.bt_conferma.UseVisualStyleBackColor = True
        '
        'titolo_allegati
        '
        Me.AcceptButton = Me.bt_conferma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(420, 135)
        Me.Controls.Add(Me.bt_conferma)
        Me.Controls.Add(Me.txt_titolo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nome_allegato)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "titolo_allegati"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Titolo Allegato"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents nome_allegato As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_titolo As System.Windows.Forms.TextBox
    Friend WithEvents bt_conferma As System.Windows.Forms.Button
End Class
