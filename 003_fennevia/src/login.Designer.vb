<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class login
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
        Me.lbl_utente = New System.Windows.Forms.Label()
        Me.txt_idutente = New System.Windows.Forms.TextBox()
        Me.lbl_password = New System.Windows.Forms.Label()
        Me.txt_psw = New System.Windows.Forms.TextBox()
        Me.bt_login = New System.Windows.Forms.Button()
        Me.bt_recupero = New System.Windows.Forms.LinkLabel()
        Me.txt_primoavvio = New System.Windows.Forms.Label()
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
        Me.titolo_form.Text = "Accesso a Fennevia"
        Me.titolo_form.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_utente
        '
        Me.lbl_utente.AutoSize = True
        Me.lbl_utente.Location = New System.Drawing.Point(30, 68)
        Me.lbl_utente.Name = "lbl_utente"
        Me.lbl_utente.Size = New System.Drawing.Size(65, 13)
        Me.lbl_utente.TabIndex = 1
        Me.lbl_utente.Text = "Nome utente"
        '
        'txt_idutente
        '
        Me.txt_idutente.Location = New System.Drawing.Point(33, 86)
        Me.txt_idutente.Name = "txt_idutente"
        Me.txt_idutente.Size = New System.Drawing.Size(294, 20)
        Me.txt_idutente.TabIndex = 2
        '
        'lbl_password
        '
        Me.lbl_password.AutoSize = True
        Me.lbl_password.Location = New System.Drawing.Point(30, 118)
        Me.lbl_password.Name = "lbl_password"
        Me.lbl_password.Size = New System.Drawing.Size(53, 13)
        Me.lbl_password.TabIndex = 3
        Me.lbl_password.Text = "Password"
        '
        'txt_psw
        '
        Me.txt_psw.Location = New System.Drawing.Point(33, 136)
        Me.txt_psw.Name = "txt_psw"
        Me.txt_psw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txt_psw.Size = New System.Drawing.Size(294, 20)
        Me.txt_psw.TabIndex = 4
        '
        'bt_login
        '
        Me.bt_login.Location = New System.Drawing.Point(207, 172)
        Me.bt_login.Name = "bt_login"
        Me.bt_login.Size = New System.Drawing.Size(120, 28)
        Me.bt_login.TabIndex = 5
        Me.bt_login.Text = "&Accedi"
        Me.bt_login.UseVisualStyleBackColor = True
        '
        'bt_recupero
        '
        Me.bt_recupero.AutoSize = True
        Me.bt_recupero.Location = New System.Drawing.Point(30, 180)
        Me.bt_recupero.Name = "bt_recupero"
        Me.bt_recupero.Size = New System.Drawing.Size(119, 13)
        Me.bt_recupero.TabIndex = 6
        Me.bt_recupero.TabStop = True
        Me.bt_recupero.Text = "Password dimenticata ?"
        '
        'txt_primoavvio
        '
        Me.txt_primoavvio.ForeColor = System.Drawing.Color.DarkRed
        Me.txt_primoavvio.Location = New System.Drawing.Point(30, 212)
        Me.txt_primoavvio.Name = "txt_primoavvio"
        Me.txt_primoavvio.Size = New System.Drawing.Size(297, 32)
        Me.txt_primoavvio.TabIndex = 7
        Me.txt_primoavvio.Text = "Primo accesso: utente Amministratore, password admin. Si consiglia di cambiarla dopo l'accesso."
        Me.txt_primoavvio.Visible = False
        '
        'login
        '
        Me.AcceptButton = Me.bt_login
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(360, 256)
        Me.Controls.Add(Me.txt_primoavvio)
        Me.Controls.Add(Me.bt_recupero)
        Me.Controls.Add(Me.bt_login)
        Me.Controls.Add(Me.txt_psw)
        Me.Controls.Add(Me.lbl_password)
        Me.Controls.Add(Me.txt_idutente)
        Me.Controls.Add(Me.lbl_utente)
        Me.Controls.Add(Me.sopra1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fennevia - Login"
        Me.sopra1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents sopra1 As Panel
    Friend WithEvents titolo_form As Label
    Friend WithEvents lbl_utente As Label
    Friend WithEvents txt_idutente As TextBox
    Friend WithEvents lbl_password As Label
    Friend WithEvents txt_psw As TextBox
    Friend WithEvents bt_login As Button
    Friend WithEvents bt_recupero As LinkLabel
    Friend WithEvents txt_primoavvio As Label
End Class
