<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl1
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Me.GunaLinePanel1 = New Guna.UI.WinForms.GunaLinePanel()
        Me.lb_versione = New System.Windows.Forms.Label()
        Me.lb_descrizione = New System.Windows.Forms.Label()
        Me.GunaLinePanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GunaLinePanel1
        '
        Me.GunaLinePanel1.Controls.Add(Me.lb_descrizione)
        Me.GunaLinePanel1.Controls.Add(Me.lb_versione)
        Me.GunaLinePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GunaLinePanel1.LineBottom = 1
        Me.GunaLinePanel1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaLinePanel1.LineStyle = System.Windows.Forms.BorderStyle.None
        Me.GunaLinePanel1.Location = New System.Drawing.Point(0, 0)
        Me.GunaLinePanel1.Name = "GunaLinePanel1"
        Me.GunaLinePanel1.Size = New System.Drawing.Size(667, 60)
        Me.GunaLinePanel1.TabIndex = 0
        '
        'lb_versione
        '
        Me.lb_versione.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lb_versione.ForeColor = System.Drawing.Color.DimGray
        Me.lb_versione.Location = New System.Drawing.Point(8, 4)
        Me.lb_versione.Name = "lb_versione"
        Me.lb_versione.Size = New System.Drawing.Size(90, 52)
        Me.lb_versione.TabIndex = 0
        Me.lb_versione.Text = "Versione"
        Me.lb_versione.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lb_descrizione
        '
        Me.lb_descrizione.AutoSize = True
        Me.lb_descrizione.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lb_descrizione.ForeColor = System.Drawing.Color.DimGray
        Me.lb_descrizione.Location = New System.Drawing.Point(100, 4)
        Me.lb_descrizione.Name = "lb_descrizione"
        Me.lb_descrizione.Size = New System.Drawing.Size(560, 52)
        Me.lb_descrizione.TabIndex = 1
        Me.lb_descrizione.Text = "Descrizione"
        '
        'UserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GunaLinePanel1)
        Me.Name = "UserControl1"
        Me.Size = New System.Drawing.Size(667, 60)
        Me.GunaLinePanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GunaLinePanel1 As Guna.UI.WinForms.GunaLinePanel
    Friend WithEvents lb_versione As System.Windows.Forms.Label
    Friend WithEvents lb_descrizione As System.Windows.Forms.Label
End Class
