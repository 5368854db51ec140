<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlert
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
        Me.barra = New System.Windows.Forms.Panel()
        Me.lbl_titolo = New System.Windows.Forms.Label()
        Me.lbl_messaggio = New System.Windows.Forms.Label()
        Me.timer_chiusura = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'barra
        '
        Me.barra.BackColor = System.Drawing.Color.SeaGreen
        Me.barra.Dock = System.Windows.Forms.DockStyle.Left
        Me.barra.Location = New System.Drawing.Point(0, 0)
        Me.barra.Name = "barra"
        Me.barra.Size = New System.Drawing.Size(8, 84)
        Me.barra.TabIndex = 0
        '
        'lbl_titolo
        '
        Me.lbl_titolo.AutoEllipsis = True
        Me.lbl_titolo.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lbl_titolo.ForeColor = System.Drawing.Color.White
        Me.lbl_titolo.Location = New System.Drawing.Point(18, 6)
        Me.lbl_titolo.Name = "lbl_titolo"
        Me.lbl_titolo.Size = New System.Drawing.Size(322, 22)
        Me.lbl_titolo.TabIndex = 1
        Me.lbl_titolo.Text = "Titolo"
        '
        'lbl_messaggio
        '
        Me.lbl_messaggio.AutoEllipsis = True
        Me.lbl_messaggio.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lbl_messaggio.ForeColor = System.Drawing.Color.White
        Me.lbl_messaggio.Location = New System.Drawing.Point(18, 30)
        Me.lbl_messaggio.Name = "lbl_messaggio"
        Me.lbl_messaggio.Size = New System.Drawing.Size(322, 48)
        Me.lbl_messaggio.TabIndex = 2
        Me.lbl_messaggio.Text = "Messaggio"
        '
        'timer_chiusura
        '
        Me.timer_chiusura.Interval = 4000
        '
        'frmAlert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(350, 84)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_messaggio)
        Me.Controls.Add(Me.lbl_titolo)
        Me.Controls.Add(Me.barra)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAlert"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Avviso"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents barra As Panel
    Friend WithEvents lbl_titolo As Label
    Friend WithEvents lbl_messaggio As Label
    Friend WithEvents timer_chiusura As Timer
End Class
