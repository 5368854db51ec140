<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class visualizza_email_entrata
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(visualizza_email_entrata))
        Me.wb1 = New System.Windows.Forms.WebBrowser()
        Me.bt_stampa = New DevComponents.DotNetBar.ButtonX()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.id = New System.Windows.Forms.Label()
        Me.data_inserimento = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ult_modifica = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.lblMItt = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.txtOg = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.data = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.txtDest = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.PanelEx1.SuspendLayout()
        Me.sopra.SuspendLayout()
        Me.SuspendLayout()
        '
        'wb1
        '
        Me.wb1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.wb1.Location = New System.Drawing.Point(5, 219)
        Me.wb1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb1.Name = "wb1"
        Me.wb1.ScriptErrorsSuppressed = True
        Me.wb1.Size = New System.Drawing.Size(913, 576)
        Me.wb1.TabIndex = 406
        '
        'bt_stampa
        '
        Me.bt_stampa.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bt_stampa.BackColor = System.Drawing.Color.Transparent
        Me.bt_stampa.ColorTable = CType(0, DevComponents.DotNetBar.eButtonColor)
        Me.bt_stampa.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_stampa.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.bt_stampa.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.bt_stampa.Image = CType(resources.GetObject("bt_stampa.Image"), System.Drawing.Image)
        Me.bt_stampa.Location = New System.Drawing.Point(5, 4)
        Me.bt_stampa.Name = "bt_stampa"
        Me.bt_stampa.Size = New System.Drawing.Size(25, 23)
        Me.bt_stampa.Style = CType(7, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.bt_stampa.TabIndex = 399
        Me.bt_stampa.Text = " "
        Me.bt_stampa.TextColor = System.Drawing.Color.White
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(40, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 16)
        Me.Label6.TabIndex = 396
        Me.Label6.Text = "Id :"
        '
        'id
        '
        Me.id.AutoSize = True
        Me.id.BackColor = System.Drawing.Color.Transparent
        Me.id.ForeColor = System.Drawing.Color.Teal
        Me.id.Location = New System.Drawing.Point(66, 8)
        Me.id.Name = "id"
        Me.id.Size = New System.Drawing.Size(39, 14)
        Me.id.TabIndex = 400
        Me.id.Text = "0000"
        '
        'data_inserimento
        '
        Me.data_inserimento.AutoSize = True
        Me.data_inserimento.BackColor = System.Drawing.Color.Transparent
        Me.data_inserimento.ForeColor = System.Drawing.Color.Teal
        Me.data_inserimento.Location = New System.Drawing.Point(248, 9)
        Me.data_inserimento.Name = "data_inserimento"
        Me.data_inserimento.Size = New System.Drawing.Size(85, 14)
        Me.data_inserimento.TabIndex = 402
        Me.data_inserimento.Text = "00/00/0000"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(113, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 16)
        Me.Label7.TabIndex = 401
        Me.Label7.Text = "Data d'inserimento :"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.Controls.Add(Me.bt_stampa)
        Me.PanelEx1.Controls.Add(Me.ult_modifica)
        Me.PanelEx1.Controls.Add(Me.Label8)
        Me.PanelEx1.Controls.Add(Me.data_inserimento)
        Me.PanelEx1.Controls.Add(Me.Label6)
        Me.PanelEx1.Controls.Add(Me.id)
        Me.PanelEx1.Controls.Add(Me.Label7)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(-1, 55)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(932, 29)
        Me.PanelEx1.Style.BackColor1.Color = System.Drawing.Color.Silver
        Me.PanelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.PanelEx1.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.Style.MarginLeft = 8
        Me.PanelEx1.TabIndex = 408
        '
        'ult_modifica
        '
        Me.ult_modifica.AutoSize = True
        Me.ult_modifica.BackColor = System.Drawing.Color.Transparent
        Me.ult_modifica.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ult_modifica.ForeColor = System.Drawing.Color.Teal
        Me.ult_modifica.Location = New System.Drawing.Point(792, 9)
        Me.ult_modifica.Name = "ult_modifica"
        Me.ult_modifica.Size = New System.Drawing.Size(110, 13)
        Me.ult_modifica.TabIndex = 404
        Me.ult_modifica.Text = "00/00/0000 00.00.00"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(696, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 14)
        Me.Label8.TabIndex = 403
        Me.Label8.Text = "Ultima Modifica :"
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(922, 32)
        Me.sopra.TabIndex = 2154
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(49, 5)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(100, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "ANTEPRIMA"
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(21, 115)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 2160
        '
        'lblMItt
        '
        Me.lblMItt.BackColor = System.Drawing.Color.Transparent
        Me.lblMItt.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.lblMItt.BorderColor = System.Drawing.Color.Gray
        Me.lblMItt.BorderSize = 1
        Me.lblMItt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblMItt.FocusedBaseColor = System.Drawing.Color.White
        Me.lblMItt.FocusedBorderColor = System.Drawing.Color.Teal
        Me.lblMItt.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMItt.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblMItt.ForeColor = System.Drawing.Color.Black
        Me.lblMItt.Location = New System.Drawing.Point(19, 127)
        Me.lblMItt.Name = "lblMItt"
        Me.lblMItt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMItt.Radius = 2
        Me.lblMItt.ReadOnly = True
        Me.lblMItt.Size = New System.Drawing.Size(248, 26)
        Me.lblMItt.TabIndex = 2155
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(16, 99)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(58, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2157
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Mittente :"
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(296, 115)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 2163
        '
        'txtOg
        '
        Me.txtOg.BackColor = System.Drawing.Color.Transparent
        Me.txtOg.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.txtOg.BorderColor = System.Drawing.Color.Gray
        Me.txtOg.BorderSize = 1
        Me.txtOg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOg.FocusedBaseColor = System.Drawing.Color.White
        Me.txtOg.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txtOg.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txtOg.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtOg.ForeColor = System.Drawing.Color.Black
        Me.txtOg.Location = New System.Drawing.Point(294, 127)
        Me.txtOg.Name = "txtOg"
        Me.txtOg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtOg.Radius = 2
        Me.txtOg.ReadOnly = True
        Me.txtOg.Size = New System.Drawing.Size(327, 26)
        Me.txtOg.TabIndex = 2161
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(650, 115)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 2166
        '
        'data
        '
        Me.data.BackColor = System.Drawing.Color.Transparent
        Me.data.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.data.BorderColor = System.Drawing.Color.Gray
        Me.data.BorderSize = 1
        Me.data.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.data.FocusedBaseColor = System.Drawing.Color.White
        Me.data.FocusedBorderColor = System.Drawing.Color.Teal
        Me.data.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.data.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.data.ForeColor = System.Drawing.Color.Black
        Me.data.Location = New System.Drawing.Point(648, 127)
        Me.data.Name = "data"
        Me.data.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.data.Radius = 2
        Me.data.ReadOnly = True
        Me.data.Size = New System.Drawing.Size(248, 26)
        Me.data.TabIndex = 2164
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(645, 99)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(69, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2165
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Data Email :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(21, 173)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 2169
        '
        'txtDest
        '
        Me.txtDest.BackColor = System.Drawing.Color.Transparent
        Me.txtDest.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.txtDest.BorderColor = System.Drawing.Color.Gray
        Me.txtDest.BorderSize = 1
        Me.txtDest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDest.FocusedBaseColor = System.Drawing.Color.White
        Me.txtDest.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txtDest.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txtDest.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtDest.ForeColor = System.Drawing.Color.Black
        Me.txtDest.Location = New System.Drawing.Point(19, 185)
        Me.txtDest.Name = "txtDest"
        Me.txtDest.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDest.Radius = 2
        Me.txtDest.ReadOnly = True
        Me.txtDest.Size = New System.Drawing.Size(248, 26)
        Me.txtDest.TabIndex = 2167
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(16, 157)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(76, 19)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel2.TabIndex = 2168
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "Destinatario :"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(292, 99)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(58, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 2173
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Oggetto :"
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = False
        Me.BunifuFormDock1.AllowHidingBottomRegion = True
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = True
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.BottomBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.BottomBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.LeftBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.LeftBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.RightBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.RightBorder.ShowBorder = True
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderColor = System.Drawing.Color.Silver
        Me.BunifuFormDock1.BorderOptions.TopBorder.BorderThickness = 1
        Me.BunifuFormDock1.BorderOptions.TopBorder.ShowBorder = True
        Me.BunifuFormDock1.ContainerControl = Me
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.BunifuFormDock1.DockingIndicatorsOpacity = 0.5R
        Me.BunifuFormDock1.DockingOptions.DockAll = True
        Me.BunifuFormDock1.DockingOptions.DockBottomLeft = True
        Me.BunifuFormDock1.DockingOptions.DockBottomRight = True
        Me.BunifuFormDock1.DockingOptions.DockFullScreen = True
        Me.BunifuFormDock1.DockingOptions.DockLeft = True
        Me.BunifuFormDock1.DockingOptions.DockRight = True
        Me.BunifuFormDock1.DockingOptions.DockTopLeft = True
        Me.BunifuFormDock1.DockingOptions.DockTopRight = True
        Me.BunifuFormDock1.FormDraggingOpacity = 0.9R
        Me.BunifuFormDock1.ParentForm = Me
        Me.BunifuFormDock1.ShowCursorChanges = True
        Me.BunifuFormDock1.ShowDockingIndicators = True
        Me.BunifuFormDock1.TitleBarOptions.AllowFormDragging = True
        Me.BunifuFormDock1.TitleBarOptions.BunifuFormDock = Me.BunifuFormDock1
        Me.BunifuFormDock1.TitleBarOptions.DoubleClickToExpandWindow = False
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me.sopra
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'visualizza_email_entrata
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(922, 805)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.GunaSeparator4)
        Me.Controls.Add(Me.txtDest)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.Controls.Add(Me.data)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.txtOg)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.lblMItt)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.wb1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "visualizza_email_entrata"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizza E-Mail"
        Me.PanelEx1.ResumeLayout(False)
        Me.PanelEx1.PerformLayout()
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents wb1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents id As System.Windows.Forms.Label
    Friend WithEvents data_inserimento As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ult_modifica As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents bt_stampa As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents lblMItt As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents txtOg As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents GunaSeparator3 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents data As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator4 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents txtDest As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
