<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class attendere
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
        Me.testo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'testo
        '
        Me.testo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.testo.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.testo.ForeColor = System.Drawing.Color.White
        Me.testo.Location = New System.Drawing.Point(0, 0)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(220, 70)
        Me.testo.TabIndex = 0
        Me.testo.Text = "Attendere..."
        Me.testo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'attendere
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(220, 70)
        Me.ControlBox = False
        Me.Controls.Add(Me.testo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "attendere"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Attendere"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents testo As Label
End Class
