<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class upload_in_corso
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lb_messaggio = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lb_messaggio
        '
        Me.lb_messaggio.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lb_messaggio.Location = New System.Drawing.Point(12, 12)
        Me.lb_messaggio.Name = "lb_messaggio"
        Me.lb_messaggio.Size = New System.Drawing.Size(360, 60)
        Me.lb_messaggio.TabIndex = 0
        Me.lb_messaggio.Text = "L'aggiornamento è in fase di caricamento sul server." & vbLf & "Riprova tra qualche minuto."
        Me.lb_messaggio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_chiudi
        '
        Me.bt_chiudi.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.bt_chiudi.Location = New System.Drawing.Point(147, 80)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(90, 28)
        Me.bt_chiudi.TabIndex = 1
        Me.bt_chiudi.Text = "Chiudi"
        '
        'upload_in_corso
        '
        Me.AcceptButton = Me.bt_chiudi
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(384, 120)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.lb_messaggio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "upload_in_corso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aggiornamento in caricamento"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lb_messaggio As System.Windows.Forms.Label
    Friend WithEvents bt_chiudi As System.Windows.Forms.Button
End Class
