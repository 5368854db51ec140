<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class convalidapassword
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
        Me.lbl_password = New System.Windows.Forms.Label()
        Me.psw = New System.Windows.Forms.TextBox()
        Me.bt_conferma = New System.Windows.Forms.Button()
        Me.bt_annulla = New System.Windows.Forms.Button()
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
        Me.sopra1.Size = New System.Drawing.Size(360, 49)
        Me.sopra1.TabIndex = 10
        '
        'titolo_form
        '
        Me.titolo_form.Dock = System.Windows.Forms.DockStyle.Fill
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(0, 0)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(360, 49)
        Me.titolo_form.TabIndex = 0
        Me.titolo_form.Text = "Convalida Password"
        Me.titolo_form.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_password
        '
        Me.lbl_password.AutoSize = True
        Me.lbl_password.Location = New System.Drawing.Point(30, 68)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(158, 13)
        Me.lbl_password.TabIndex = 1
        Me.lbl_password.Text = "Password dell'amministratore"
        '
        'psw
        '
        Me.psw.Location = New System.Drawing.Point(33, 86)
        Me.psw.Name = "psw"
        Me.psw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.psw.Size = New System.Drawing.Size(294, 20)
        Me.psw.TabIndex = 2
        '
        'bt_conferma
        '
        Me.bt_conferma.Location = New System.Drawing.Point(207, 122)
        Me.bt_conferma.Name = "bt_conferma"
        Me.bt_conferma.Size = New System.Drawing.Size(120, 28)
        Me.bt_conferma.TabIndex = 3
        Me.bt_conferma.Text = "&Conferma"
        Me.bt_conferma.UseVisualStyleBackColor = True
        '
        'bt_annulla
        '
        Me.bt_annulla.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_annulla.Location = New System.Drawing.Point(81, 122)
        Me.bt_annulla.Name = "bt_annulla"
        Me.bt_annulla.Size = New System.Drawing.Size(120, 28)
        Me.bt_annulla.TabIndex = 4
        Me.bt_annulla.Text = "&Annulla"
        Me.bt_annulla.UseVisualStyleBackColor = True
        '
        'convalidapassword
        '
        Me.AcceptButton = Me.bt_conferma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.bt_annulla
        Me.ClientSize = New System.Drawing.Size(360, 166)
        Me.Controls.Add(Me.bt_annulla)
        Me.Controls.Add(Me.bt_conferma)
        Me.Controls.Add(Me.psw)
        Me.Controls.Add(Me.lbl_password)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "convalidapassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Convalida Password"
        Me.sopra1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra1 As Panel
    Friend WithEvents titolo_form As Label
    Friend WithEvents lbl_password As Label
    Friend WithEvents psw As TextBox
    Friend WithEvents bt_conferma As Button
    Friend WithEvents bt_annulla As Button
End Class
