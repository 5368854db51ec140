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
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserControl1))
        Me.GunaLinePanel1 = New Guna.UI.WinForms.GunaLinePanel()
        Me.bt_invia = New Guna.UI.WinForms.GunaCircleButton()
        Me.txt_proto = New Guna.UI.WinForms.GunaLabel()
        Me.pict_scadenza = New System.Windows.Forms.PictureBox()
        Me.bt_disattiva = New Guna.UI.WinForms.GunaCircleButton()
        Me.bt_visualizza = New Guna.UI.WinForms.GunaCircleButton()
        Me.txt_id = New Guna.UI.WinForms.GunaLabel()
        Me.txt_giorni_prima = New Guna.UI.WinForms.GunaLabel()
        Me.txt_descrizione = New Guna.UI.WinForms.GunaLabel()
        Me.txt_scadenza = New Guna.UI.WinForms.GunaLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GunaLinePanel1.SuspendLayout()
        CType(Me.pict_scadenza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GunaLinePanel1
        '
        Me.GunaLinePanel1.Controls.Add(Me.bt_invia)
        Me.GunaLinePanel1.Controls.Add(Me.txt_proto)
        Me.GunaLinePanel1.Controls.Add(Me.pict_scadenza)
        Me.GunaLinePanel1.Controls.Add(Me.bt_disattiva)
        Me.GunaLinePanel1.Controls.Add(Me.bt_visualizza)
        Me.GunaLinePanel1.Controls.Add(Me.txt_id)
        Me.GunaLinePanel1.Controls.Add(Me.txt_giorni_prima)
        Me.GunaLinePanel1.Controls.Add(Me.txt_descrizione)
        Me.GunaLinePanel1.Controls.Add(Me.txt_scadenza)
        Me.GunaLinePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GunaLinePanel1.LineBottom = 1
        Me.GunaLinePanel1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaLinePanel1.LineStyle = System.Windows.Forms.BorderStyle.None
        Me.GunaLinePanel1.Location = New System.Drawing.Point(0, 0)
        Me.GunaLinePanel1.Name = "GunaLinePanel1"
        Me.GunaLinePanel1.Size = New System.Drawing.Size(937, 50)
        Me.GunaLinePanel1.TabIndex = 1
        '
        'bt_invia
        '
        Me.bt_invia.AnimationHoverSpeed = 0.07!
        Me.bt_invia.AnimationSpeed = 0.03!
        Me.bt_invia.BackColor = System.Drawing.Color.Transparent
        Me.bt_invia.BaseColor = System.Drawing.Color.Transparent
        Me.bt_invia.BorderColor = System.Drawing.Color.Black
        Me.bt_invia.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_invia.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_invia.FocusedColor = System.Drawing.Color.Empty
        Me.bt_invia.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.bt_invia.ForeColor = System.Drawing.Color.White
        Me.bt_invia.Image = CType(resources.GetObject("bt_invia.Image"), System.Drawing.Image)
        Me.bt_invia.ImageSize = New System.Drawing.Size(18, 18)
        Me.bt_invia.Location = New System.Drawing.Point(861, 8)
        Me.bt_invia.Name = "bt_invia"
        Me.bt_invia.OnHoverBaseColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.bt_invia.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_invia.OnHoverForeColor = System.Drawing.Color.White
        Me.bt_invia.OnHoverImage = Nothing
        Me.bt_invia.OnPressedColor = System.Drawing.Color.Black
        Me.bt_invia.Size = New System.Drawing.Size(35, 35)
        Me.bt_invia.TabIndex = 15
        '
        'txt_proto
        '
        Me.txt_proto.AutoSize = True
        Me.txt_proto.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_proto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_proto.Location = New System.Drawing.Point(733, 19)
        Me.txt_proto.Name = "txt_proto"
        Me.txt_proto.Size = New System.Drawing.Size(78, 13)
        Me.txt_proto.TabIndex = 14
        Me.txt_proto.Text = "PROTOCOLLO"
        '
        'pict_scadenza
        '
        Me.pict_scadenza.Image = CType(resources.GetObject("pict_scadenza.Image"), System.Drawing.Image)
        Me.pict_scadenza.Location = New System.Drawing.Point(4, 15)
        Me.pict_scadenza.Name = "pict_scadenza"
        Me.pict_scadenza.Size = New System.Drawing.Size(18, 22)
        Me.pict_scadenza.TabIndex = 13
        Me.pict_scadenza.TabStop = False
        Me.pict_scadenza.Visible = False
        '
        'bt_disattiva
        '
        Me.bt_disattiva.AnimationHoverSpeed = 0.07!
        Me.bt_disattiva.AnimationSpeed = 0.03!
        Me.bt_disattiva.BackColor = System.Drawing.Color.Transparent
        Me.bt_disattiva.BaseColor = System.Drawing.Color.Transparent
        Me.bt_disattiva.BorderColor = System.Drawing.Color.Black
        Me.bt_disattiva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_disattiva.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_disattiva.FocusedColor = System.Drawing.Color.Empty
        Me.bt_disattiva.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.bt_disattiva.ForeColor = System.Drawing.Color.White
        Me.bt_disattiva.Image = CType(resources.GetObject("bt_disattiva.Image"), System.Drawing.Image)
        Me.bt_disattiva.ImageSize = New System.Drawing.Size(18, 18)
        Me.bt_disattiva.Location = New System.Drawing.Point(896, 8)
        Me.bt_disattiva.Name = "bt_disattiva"
        Me.bt_disattiva.OnHoverBaseColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.bt_disattiva.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_disattiva.OnHoverForeColor = System.Drawing.Color.White
        Me.bt_disattiva.OnHoverImage = Nothing
        Me.bt_disattiva.OnPressedColor = System.Drawing.Color.Black
        Me.bt_disattiva.Size = New System.Drawing.Size(35, 35)
        Me.bt_disattiva.TabIndex = 12
        '
        'bt_visualizza
        '
        Me.bt_visualizza.AnimationHoverSpeed = 0.07!
        Me.bt_visualizza.AnimationSpeed = 0.03!
        Me.bt_visualizza.BackColor = System.Drawing.Color.Transparent
        Me.bt_visualizza.BaseColor = System.Drawing.Color.Transparent
        Me.bt_visualizza.BorderColor = System.Drawing.Color.Black
        Me.bt_visualizza.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_visualizza.DialogResult = System.Windows.Forms.DialogResult.None
        Me.bt_visualizza.FocusedColor = System.Drawing.Color.Empty
        Me.bt_visualizza.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.bt_visualizza.ForeColor = System.Drawing.Color.White
        Me.bt_visualizza.Image = CType(resources.GetObject("bt_visualizza.Image"), System.Drawing.Image)
        Me.bt_visualizza.ImageSize = New System.Drawing.Size(20, 20)
        Me.bt_visualizza.Location = New System.Drawing.Point(823, 8)
        Me.bt_visualizza.Name = "bt_visualizza"
        Me.bt_visualizza.OnHoverBaseColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.bt_visualizza.OnHoverBorderColor = System.Drawing.Color.Black
        Me.bt_visualizza.OnHoverForeColor = System.Drawing.Color.White
        Me.bt_visualizza.OnHoverImage = Nothing
        Me.bt_visualizza.OnPressedColor = System.Drawing.Color.Black
        Me.bt_visualizza.Size = New System.Drawing.Size(35, 35)
        Me.bt_visualizza.TabIndex = 10
        '
        'txt_id
        '
        Me.txt_id.AutoSize = True
        Me.txt_id.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_id.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_id.Location = New System.Drawing.Point(675, 19)
        Me.txt_id.Name = "txt_id"
        Me.txt_id.Size = New System.Drawing.Size(18, 13)
        Me.txt_id.TabIndex = 9
        Me.txt_id.Text = "ID"
        '
        'txt_giorni_prima
        '
        Me.txt_giorni_prima.AutoSize = True
        Me.txt_giorni_prima.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_giorni_prima.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_giorni_prima.Location = New System.Drawing.Point(590, 19)
        Me.txt_giorni_prima.Name = "txt_giorni_prima"
        Me.txt_giorni_prima.Size = New System.Drawing.Size(75, 13)
        Me.txt_giorni_prima.TabIndex = 8
        Me.txt_giorni_prima.Text = "Giorni..prima"
        '
        'txt_descrizione
        '
        Me.txt_descrizione.AutoSize = True
        Me.txt_descrizione.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_descrizione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_descrizione.Location = New System.Drawing.Point(133, 18)
        Me.txt_descrizione.Name = "txt_descrizione"
        Me.txt_descrizione.Size = New System.Drawing.Size(66, 13)
        Me.txt_descrizione.TabIndex = 7
        Me.txt_descrizione.Text = "Descrizione"
        '
        'txt_scadenza
        '
        Me.txt_scadenza.AutoSize = True
        Me.txt_scadenza.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Bold)
        Me.txt_scadenza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(92, Byte), Integer))
        Me.txt_scadenza.Location = New System.Drawing.Point(25, 19)
        Me.txt_scadenza.Name = "txt_scadenza"
        Me.txt_scadenza.Size = New System.Drawing.Size(55, 13)
        Me.txt_scadenza.TabIndex = 6
        Me.txt_scadenza.Text = "Scadenza"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.White
        Me.ToolTip1.IsBalloon = True
        '
        'UserControl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.GunaLinePanel1)
        Me.Name = "UserControl1"
        Me.Size = New System.Drawing.Size(937, 50)
        Me.GunaLinePanel1.ResumeLayout(False)
        Me.GunaLinePanel1.PerformLayout()
        CType(Me.pict_scadenza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GunaLinePanel1 As Guna.UI.WinForms.GunaLinePanel
    Friend WithEvents txt_id As Guna.UI.WinForms.GunaLabel
    Friend WithEvents txt_giorni_prima As Guna.UI.WinForms.GunaLabel
    Friend WithEvents txt_descrizione As Guna.UI.WinForms.GunaLabel
    Friend WithEvents txt_scadenza As Guna.UI.WinForms.GunaLabel
    Friend WithEvents bt_disattiva As Guna.UI.WinForms.GunaCircleButton
    Friend WithEvents bt_visualizza As Guna.UI.WinForms.GunaCircleButton
    Friend WithEvents pict_scadenza As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txt_proto As Guna.UI.WinForms.GunaLabel
    Friend WithEvents bt_invia As Guna.UI.WinForms.GunaCircleButton
End Class
