<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rubrina_nuovo_contatto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rubrina_nuovo_contatto))
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.nome_cognome = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.email = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.tel = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.cel = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator5 = New Guna.UI.WinForms.GunaSeparator()
        Me.fax = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator6 = New Guna.UI.WinForms.GunaSeparator()
        Me.via = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.cap = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator8 = New Guna.UI.WinForms.GunaSeparator()
        Me.localita = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator9 = New Guna.UI.WinForms.GunaSeparator()
        Me.nota = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel()
        Me.salva = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.sopra1a.SuspendLayout()
        Me.SuspendLayout()
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(129, 14)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(216, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "Aggiungi un nuovo contatto"
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(61, 80)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 1109
        '
        'nome_cognome
        '
        Me.nome_cognome.BackColor = System.Drawing.Color.Transparent
        Me.nome_cognome.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.nome_cognome.BorderColor = System.Drawing.Color.Gray
        Me.nome_cognome.BorderSize = 1
        Me.nome_cognome.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nome_cognome.FocusedBaseColor = System.Drawing.Color.White
        Me.nome_cognome.FocusedBorderColor = System.Drawing.Color.Teal
        Me.nome_cognome.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.nome_cognome.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nome_cognome.ForeColor = System.Drawing.Color.Black
        Me.nome_cognome.Location = New System.Drawing.Point(57, 92)
        Me.nome_cognome.Name = "nome_cognome"
        Me.nome_cognome.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nome_cognome.Radius = 2
        Me.nome_cognome.SelectedText = ""
        Me.nome_cognome.Size = New System.Drawing.Size(306, 26)
        Me.nome_cognome.TabIndex = 1107
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(56, 64)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(105, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 1108
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Cognome e Nome:"
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(60, 136)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 1112
        '
        'email
        '
        Me.email.BackColor = System.Drawing.Color.Transparent
        Me.email.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.email.BorderColor = System.Drawing.Color.Gray
        Me.email.BorderSize = 1
        Me.email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.email.FocusedBaseColor = System.Drawing.Color.White
        Me.email.FocusedBorderColor = System.Drawing.Color.Teal
        Me.email.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.email.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.email.ForeColor = System.Drawing.Color.Black
        Me.email.Location = New System.Drawing.Point(56, 148)
        Me.email.Name = "email"
        Me.email.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.email.Radius = 2
        Me.email.SelectedText = ""
        Me.email.Size = New System.Drawing.Size(306, 26)
        Me.email.TabIndex = 1110
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(55, 120)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(50, 19)
        Me.KryptonLabel10.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel10.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel10.TabIndex = 1111
        Me.KryptonLabel10.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel10.Values.Text = "E-mail  :"
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(61, 191)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 1115
        '
        'tel
        '
        Me.tel.BackColor = System.Drawing.Color.Transparent
        Me.tel.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.tel.BorderColor = System.Drawing.Color.Gray
        Me.tel.BorderSize = 1
        Me.tel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tel.FocusedBaseColor = System.Drawing.Color.White
        Me.tel.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tel.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tel.ForeColor = System.Drawing.Color.Black
        Me.tel.Location = New System.Drawing.Point(57, 203)
        Me.tel.Name = "tel"
        Me.tel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tel.Radius = 2
        Me.tel.SelectedText = ""
        Me.tel.Size = New System.Drawing.Size(306, 26)
        Me.tel.TabIndex = 1113
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(56, 175)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(63, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 1114
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Telefono  :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(61, 246)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 1118
        '
        'cel
        '
        Me.cel.BackColor = System.Drawing.Color.Transparent
        Me.cel.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.cel.BorderColor = System.Drawing.Color.Gray
        Me.cel.BorderSize = 1
        Me.cel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cel.FocusedBaseColor = System.Drawing.Color.White
        Me.cel.FocusedBorderColor = System.Drawing.Color.Teal
        Me.cel.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.cel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cel.ForeColor = System.Drawing.Color.Black
        Me.cel.Location = New System.Drawing.Point(57, 258)
        Me.cel.Name = "cel"
        Me.cel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.cel.Radius = 2
        Me.cel.SelectedText = ""
        Me.cel.Size = New System.Drawing.Size(306, 26)
        Me.cel.TabIndex = 1116
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(56, 230)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(62, 19)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel2.TabIndex = 1117
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "Cellulare  :"
        '
        'GunaSeparator5
        '
        Me.GunaSeparator5.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator5.Location = New System.Drawing.Point(61, 301)
        Me.GunaSeparator5.Name = "GunaSeparator5"
        Me.GunaSeparator5.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator5.TabIndex = 1121
        '
        'fax
        '
        Me.fax.BackColor = System.Drawing.Color.Transparent
        Me.fax.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.fax.BorderColor = System.Drawing.Color.Gray
        Me.fax.BorderSize = 1
        Me.fax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.fax.FocusedBaseColor = System.Drawing.Color.White
        Me.fax.FocusedBorderColor = System.Drawing.Color.Teal
        Me.fax.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.fax.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.fax.ForeColor = System.Drawing.Color.Black
        Me.fax.Location = New System.Drawing.Point(57, 313)
        Me.fax.Name = "fax"
        Me.fax.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.fax.Radius = 2
        Me.fax.SelectedText = ""
        Me.fax.Size = New System.Drawing.Size(306, 26)
        Me.fax.TabIndex = 1119
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(56, 285)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(35, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 1120
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Fax  :"
        '
        'GunaSeparator6
        '
        Me.GunaSeparator6.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator6.Location = New System.Drawing.Point(61, 357)
        Me.GunaSeparator6.Name = "GunaSeparator6"
        Me.GunaSeparator6.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator6.TabIndex = 1124
        '
        'via
        '
        Me.via.BackColor = System.Drawing.Color.Transparent
        Me.via.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.via.BorderColor = System.Drawing.Color.Gray
        Me.via.BorderSize = 1
        Me.via.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.via.FocusedBaseColor = System.Drawing.Color.White
        Me.via.FocusedBorderColor = System.Drawing.Color.Teal
        Me.via.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.via.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.via.ForeColor = System.Drawing.Color.Black
        Me.via.Location = New System.Drawing.Point(57, 369)
        Me.via.Name = "via"
        Me.via.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.via.Radius = 2
        Me.via.SelectedText = ""
        Me.via.Size = New System.Drawing.Size(205, 26)
        Me.via.TabIndex = 1122
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(56, 341)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(34, 19)
        Me.KryptonLabel11.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel11.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel11.TabIndex = 1123
        Me.KryptonLabel11.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel11.Values.Text = "Via  :"
        '
        'cap
        '
        Me.cap.BackColor = System.Drawing.Color.Transparent
        Me.cap.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.cap.BorderColor = System.Drawing.Color.Gray
        Me.cap.BorderSize = 1
        Me.cap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.cap.FocusedBaseColor = System.Drawing.Color.White
        Me.cap.FocusedBorderColor = System.Drawing.Color.Teal
        Me.cap.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.cap.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.cap.ForeColor = System.Drawing.Color.Black
        Me.cap.Location = New System.Drawing.Point(268, 369)
        Me.cap.Name = "cap"
        Me.cap.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.cap.Radius = 2
        Me.cap.SelectedText = ""
        Me.cap.Size = New System.Drawing.Size(94, 26)
        Me.cap.TabIndex = 1125
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(265, 341)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(38, 19)
        Me.KryptonLabel12.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel12.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel12.TabIndex = 1126
        Me.KryptonLabel12.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel12.Values.Text = "Cap  :"
        '
        'GunaSeparator8
        '
        Me.GunaSeparator8.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator8.Location = New System.Drawing.Point(60, 413)
        Me.GunaSeparator8.Name = "GunaSeparator8"
        Me.GunaSeparator8.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator8.TabIndex = 1130
        '
        'localita
        '
        Me.localita.BackColor = System.Drawing.Color.Transparent
        Me.localita.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.localita.BorderColor = System.Drawing.Color.Gray
        Me.localita.BorderSize = 1
        Me.localita.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.localita.FocusedBaseColor = System.Drawing.Color.White
        Me.localita.FocusedBorderColor = System.Drawing.Color.Teal
        Me.localita.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.localita.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.localita.ForeColor = System.Drawing.Color.Black
        Me.localita.Location = New System.Drawing.Point(56, 425)
        Me.localita.Name = "localita"
        Me.localita.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.localita.Radius = 2
        Me.localita.SelectedText = ""
        Me.localita.Size = New System.Drawing.Size(306, 26)
        Me.localita.TabIndex = 1128
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(55, 397)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(57, 19)
        Me.KryptonLabel13.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel13.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel13.TabIndex = 1129
        Me.KryptonLabel13.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel13.Values.Text = "Località  :"
        '
        'GunaSeparator9
        '
        Me.GunaSeparator9.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator9.Location = New System.Drawing.Point(60, 470)
        Me.GunaSeparator9.Name = "GunaSeparator9"
        Me.GunaSeparator9.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator9.TabIndex = 1133
        '
        'nota
        '
        Me.nota.BackColor = System.Drawing.Color.Transparent
        Me.nota.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.nota.BorderColor = System.Drawing.Color.Gray
        Me.nota.BorderSize = 1
        Me.nota.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.nota.FocusedBaseColor = System.Drawing.Color.White
        Me.nota.FocusedBorderColor = System.Drawing.Color.Teal
        Me.nota.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.nota.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.nota.ForeColor = System.Drawing.Color.Black
        Me.nota.Location = New System.Drawing.Point(56, 482)
        Me.nota.Multiline = True
        Me.nota.Name = "nota"
        Me.nota.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.nota.Radius = 2
        Me.nota.SelectedText = ""
        Me.nota.Size = New System.Drawing.Size(306, 59)
        Me.nota.TabIndex = 1131
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(55, 454)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(44, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel5.TabIndex = 1132
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "Nota  :"
        '
        'sopra1a
        '
        Me.sopra1a.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1a.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1a.Controls.Add(Me.titolo_form)
        Me.sopra1a.Location = New System.Drawing.Point(0, 1)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(422, 49)
        Me.sopra1a.TabIndex = 2287
        '
        'salva
        '
        Me.salva.Active = False
        Me.salva.Activecolor = System.Drawing.Color.White
        Me.salva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.salva.BackColor = System.Drawing.Color.White
        Me.salva.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.salva.BorderRadius = 0
        Me.salva.ButtonText = " &Aggiungi"
        Me.salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.salva.DisabledColor = System.Drawing.Color.Gray
        Me.salva.Iconcolor = System.Drawing.Color.Transparent
        Me.salva.Iconimage = Nothing
        Me.salva.Iconimage_right = Nothing
        Me.salva.Iconimage_right_Selected = Nothing
        Me.salva.Iconimage_Selected = Nothing
        Me.salva.IconMarginLeft = 0
        Me.salva.IconMarginRight = 0
        Me.salva.IconRightVisible = True
        Me.salva.IconRightZoom = 0R
        Me.salva.IconVisible = True
        Me.salva.IconZoom = 90.0R
        Me.salva.IsTab = False
        Me.salva.Location = New System.Drawing.Point(25, 573)
        Me.salva.Name = "salva"
        Me.salva.Normalcolor = System.Drawing.Color.White
        Me.salva.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.salva.OnHoverTextColor = System.Drawing.Color.White
        Me.salva.selected = False
        Me.salva.Size = New System.Drawing.Size(370, 35)
        Me.salva.TabIndex = 2291
        Me.salva.Text = " &Aggiungi"
        Me.salva.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.salva.Textcolor = System.Drawing.Color.Black
        Me.salva.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(25, 565)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(369, 5)
        Me.Panel_button.TabIndex = 2292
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.FromArgb(CType(CType(202, Byte), Integer), CType(CType(215, Byte), Integer), CType(CType(233, Byte), Integer))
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Nothing
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'rubrina_nuovo_contatto
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(422, 618)
        Me.Controls.Add(Me.salva)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.GunaSeparator9)
        Me.Controls.Add(Me.nota)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.GunaSeparator8)
        Me.Controls.Add(Me.localita)
        Me.Controls.Add(Me.KryptonLabel13)
        Me.Controls.Add(Me.cap)
        Me.Controls.Add(Me.KryptonLabel12)
        Me.Controls.Add(Me.GunaSeparator6)
        Me.Controls.Add(Me.via)
        Me.Controls.Add(Me.KryptonLabel11)
        Me.Controls.Add(Me.GunaSeparator5)
        Me.Controls.Add(Me.fax)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.GunaSeparator4)
        Me.Controls.Add(Me.cel)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.Controls.Add(Me.tel)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.email)
        Me.Controls.Add(Me.KryptonLabel10)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.nome_cognome)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "rubrina_nuovo_contatto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuovo contatto"
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents GunaSeparator2 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents nome_cognome As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator1 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents email As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator3 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents tel As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator4 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents cel As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator5 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents fax As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator6 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents via As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel11 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cap As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel12 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator8 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents localita As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GunaSeparator9 As Guna.UI.WinForms.GunaSeparator
    Friend WithEvents nota As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents sopra1a As Guna.UI.WinForms.GunaPanel
    Friend WithEvents salva As Bunifu.Framework.UI.BunifuFlatButton
    Private WithEvents Panel_button As System.Windows.Forms.Panel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
