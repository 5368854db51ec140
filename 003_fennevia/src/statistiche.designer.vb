Partial Class statistiche
    Inherits System.Windows.Forms.Form

    'NOTE: THE FOLLOWING PROCEDURE IS REQUIRED BY THE WINDOWS FORM DESIGNER
    'IT CAN BE MODIFIED USING THE WINDOWS FORM DESIGNER.  
    'DO NOT MODIFY IT USING THE CODE EDITOR.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(statistiche))
        Me.lista_estensioni = New DevComponents.DotNetBar.Controls.ListViewEx()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.GunaSeparator2 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_doc_da_email = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel25 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator13 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_eventi = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator3 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_allegati = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator4 = New Guna.UI.WinForms.GunaSeparator()
        Me.doc_totale_con_allegati = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator5 = New Guna.UI.WinForms.GunaSeparator()
        Me.prom_attivi = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel17 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator6 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_doc = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator7 = New Guna.UI.WinForms.GunaSeparator()
        Me.GunaSeparator8 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_sottofascicoli = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator9 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_sottocarpette = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator10 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_carp_sott_fasc = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator11 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_fascicoli = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator12 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_carpette = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel19 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator14 = New Guna.UI.WinForms.GunaSeparator()
        Me.total_doc_dimensione = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator15 = New Guna.UI.WinForms.GunaSeparator()
        Me.total_dimensione = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel12 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator16 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_back = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel18 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator17 = New Guna.UI.WinForms.GunaSeparator()
        Me.GunaSeparator18 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_num_rubrica = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator19 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_password = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel11 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator20 = New Guna.UI.WinForms.GunaSeparator()
        Me.email_entrata = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel20 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator21 = New Guna.UI.WinForms.GunaSeparator()
        Me.ppdAnteprima = New System.Windows.Forms.PrintPreviewDialog()
        Me.sopra1a = New Guna.UI.WinForms.GunaPanel()
        Me.bt_crea_report = New Bunifu.Framework.UI.BunifuFlatButton()
        Me.Panel_button = New System.Windows.Forms.Panel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.GunaSeparator22 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_qrcode = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonLabel21 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator23 = New Guna.UI.WinForms.GunaSeparator()
        Me.GunaSeparator24 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_prom = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator1 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_memo = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel22 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.GunaSeparator25 = New Guna.UI.WinForms.GunaSeparator()
        Me.txt_ultimo_prot = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel23 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GunaSeparator27 = New Guna.UI.WinForms.GunaSeparator()
        Me.KryptonLabel24 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.tot_doc_rilievo = New Guna.UI.WinForms.GunaTextBox()
        Me.GunaSeparator26 = New Guna.UI.WinForms.GunaSeparator()
        Me.tot_preferiti = New Guna.UI.WinForms.GunaTextBox()
        Me.KryptonLabel26 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.sopra1a.SuspendLayout()
        Me.SuspendLayout()
        '
        'lista_estensioni
        '
        Me.lista_estensioni.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.lista_estensioni.Border.Class = "RibbonGalleryContainer"
        Me.lista_estensioni.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lista_estensioni.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lista_estensioni.DisabledBackColor = System.Drawing.Color.Empty
        Me.lista_estensioni.Enabled = False
        Me.lista_estensioni.ForeColor = System.Drawing.Color.Black
        Me.lista_estensioni.FullRowSelect = True
        Me.lista_estensioni.GridLines = True
        Me.lista_estensioni.HideSelection = False
        Me.lista_estensioni.Location = New System.Drawing.Point(34, 478)
        Me.lista_estensioni.MultiSelect = False
        Me.lista_estensioni.Name = "lista_estensioni"
        Me.lista_estensioni.Size = New System.Drawing.Size(243, 121)
        Me.lista_estensioni.TabIndex = 2152
        Me.lista_estensioni.UseCompatibleStateImageBehavior = False
        Me.lista_estensioni.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Estensione"
        Me.ColumnHeader1.Width = 159
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Totale"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 63
        '
        'ListView2
        '
        Me.ListView2.HideSelection = False
        Me.ListView2.Location = New System.Drawing.Point(1038, 239)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(121, 97)
        Me.ListView2.TabIndex = 2151
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.Visible = False
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(384, 13)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(104, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "STATISTICHE"
        '
        'GunaSeparator2
        '
        Me.GunaSeparator2.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator2.Location = New System.Drawing.Point(601, 103)
        Me.GunaSeparator2.Name = "GunaSeparator2"
        Me.GunaSeparator2.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator2.TabIndex = 2157
        '
        'tot_doc_da_email
        '
        Me.tot_doc_da_email.BackColor = System.Drawing.Color.Transparent
        Me.tot_doc_da_email.BaseColor = System.Drawing.Color.Azure
        Me.tot_doc_da_email.BorderColor = System.Drawing.Color.Gray
        Me.tot_doc_da_email.BorderSize = 1
        Me.tot_doc_da_email.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_doc_da_email.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_doc_da_email.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_doc_da_email.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_doc_da_email.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_doc_da_email.ForeColor = System.Drawing.Color.Black
        Me.tot_doc_da_email.Location = New System.Drawing.Point(599, 115)
        Me.tot_doc_da_email.Name = "tot_doc_da_email"
        Me.tot_doc_da_email.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_doc_da_email.Radius = 2
        Me.tot_doc_da_email.ReadOnly = True
        Me.tot_doc_da_email.SelectedText = ""
        Me.tot_doc_da_email.Size = New System.Drawing.Size(243, 26)
        Me.tot_doc_da_email.TabIndex = 2155
        Me.tot_doc_da_email.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(596, 90)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(162, 19)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel6.TabIndex = 2156
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Documenti importati da Email:"
        '
        'KryptonLabel25
        '
        Me.KryptonLabel25.Location = New System.Drawing.Point(78, 444)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.Size = New System.Drawing.Size(162, 20)
        Me.KryptonLabel25.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel25.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel25.TabIndex = 2158
        Me.KryptonLabel25.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel25.Values.Text = "ESTENSIONE DOCUMENTI"
        '
        'GunaSeparator13
        '
        Me.GunaSeparator13.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator13.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator13.Location = New System.Drawing.Point(36, 464)
        Me.GunaSeparator13.Name = "GunaSeparator13"
        Me.GunaSeparator13.Size = New System.Drawing.Size(245, 10)
        Me.GunaSeparator13.TabIndex = 2159
        '
        'tot_eventi
        '
        Me.tot_eventi.Location = New System.Drawing.Point(598, 265)
        Me.tot_eventi.Name = "tot_eventi"
        Me.tot_eventi.Size = New System.Drawing.Size(112, 19)
        Me.tot_eventi.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.tot_eventi.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.tot_eventi.TabIndex = 2161
        Me.tot_eventi.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.tot_eventi.Values.Text = "Eventi da Ricordare :"
        '
        'GunaSeparator3
        '
        Me.GunaSeparator3.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator3.Location = New System.Drawing.Point(601, 219)
        Me.GunaSeparator3.Name = "GunaSeparator3"
        Me.GunaSeparator3.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator3.TabIndex = 2165
        '
        'tot_allegati
        '
        Me.tot_allegati.BackColor = System.Drawing.Color.Transparent
        Me.tot_allegati.BaseColor = System.Drawing.Color.Azure
        Me.tot_allegati.BorderColor = System.Drawing.Color.Gray
        Me.tot_allegati.BorderSize = 1
        Me.tot_allegati.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_allegati.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_allegati.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_allegati.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_allegati.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_allegati.ForeColor = System.Drawing.Color.Black
        Me.tot_allegati.Location = New System.Drawing.Point(599, 231)
        Me.tot_allegati.Name = "tot_allegati"
        Me.tot_allegati.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_allegati.Radius = 2
        Me.tot_allegati.ReadOnly = True
        Me.tot_allegati.SelectedText = ""
        Me.tot_allegati.Size = New System.Drawing.Size(243, 26)
        Me.tot_allegati.TabIndex = 2163
        Me.tot_allegati.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.Location = New System.Drawing.Point(596, 204)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(173, 19)
        Me.KryptonLabel14.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel14.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel14.TabIndex = 2164
        Me.KryptonLabel14.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel14.Values.Text = "Allegati presenti nei Documenti :"
        '
        'GunaSeparator4
        '
        Me.GunaSeparator4.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator4.Location = New System.Drawing.Point(600, 458)
        Me.GunaSeparator4.Name = "GunaSeparator4"
        Me.GunaSeparator4.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator4.TabIndex = 2168
        '
        'doc_totale_con_allegati
        '
        Me.doc_totale_con_allegati.BackColor = System.Drawing.Color.Transparent
        Me.doc_totale_con_allegati.BaseColor = System.Drawing.Color.Azure
        Me.doc_totale_con_allegati.BorderColor = System.Drawing.Color.Gray
        Me.doc_totale_con_allegati.BorderSize = 1
        Me.doc_totale_con_allegati.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.doc_totale_con_allegati.FocusedBaseColor = System.Drawing.Color.White
        Me.doc_totale_con_allegati.FocusedBorderColor = System.Drawing.Color.Teal
        Me.doc_totale_con_allegati.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.doc_totale_con_allegati.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.doc_totale_con_allegati.ForeColor = System.Drawing.Color.Black
        Me.doc_totale_con_allegati.Location = New System.Drawing.Point(598, 531)
        Me.doc_totale_con_allegati.Name = "doc_totale_con_allegati"
        Me.doc_totale_con_allegati.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.doc_totale_con_allegati.Radius = 2
        Me.doc_totale_con_allegati.ReadOnly = True
        Me.doc_totale_con_allegati.SelectedText = ""
        Me.doc_totale_con_allegati.Size = New System.Drawing.Size(243, 26)
        Me.doc_totale_con_allegati.TabIndex = 2166
        Me.doc_totale_con_allegati.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.Location = New System.Drawing.Point(595, 443)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(101, 19)
        Me.KryptonLabel15.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel15.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel15.TabIndex = 2167
        Me.KryptonLabel15.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel15.Values.Text = "Documenti Totali :"
        '
        'GunaSeparator5
        '
        Me.GunaSeparator5.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator5.Location = New System.Drawing.Point(601, 161)
        Me.GunaSeparator5.Name = "GunaSeparator5"
        Me.GunaSeparator5.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator5.TabIndex = 2171
        '
        'prom_attivi
        '
        Me.prom_attivi.BackColor = System.Drawing.Color.Transparent
        Me.prom_attivi.BaseColor = System.Drawing.Color.Azure
        Me.prom_attivi.BorderColor = System.Drawing.Color.Gray
        Me.prom_attivi.BorderSize = 1
        Me.prom_attivi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.prom_attivi.FocusedBaseColor = System.Drawing.Color.White
        Me.prom_attivi.FocusedBorderColor = System.Drawing.Color.Teal
        Me.prom_attivi.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.prom_attivi.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.prom_attivi.ForeColor = System.Drawing.Color.Black
        Me.prom_attivi.Location = New System.Drawing.Point(599, 173)
        Me.prom_attivi.Name = "prom_attivi"
        Me.prom_attivi.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.prom_attivi.Radius = 2
        Me.prom_attivi.ReadOnly = True
        Me.prom_attivi.SelectedText = ""
        Me.prom_attivi.Size = New System.Drawing.Size(243, 26)
        Me.prom_attivi.TabIndex = 2169
        Me.prom_attivi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel17
        '
        Me.KryptonLabel17.Location = New System.Drawing.Point(596, 146)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.Size = New System.Drawing.Size(190, 19)
        Me.KryptonLabel17.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel17.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel17.TabIndex = 2170
        Me.KryptonLabel17.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel17.Values.Text = "Documenti con promemoria Attivo :"
        '
        'GunaSeparator6
        '
        Me.GunaSeparator6.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator6.Location = New System.Drawing.Point(603, 518)
        Me.GunaSeparator6.Name = "GunaSeparator6"
        Me.GunaSeparator6.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator6.TabIndex = 2174
        '
        'tot_doc
        '
        Me.tot_doc.BackColor = System.Drawing.Color.Transparent
        Me.tot_doc.BaseColor = System.Drawing.Color.Azure
        Me.tot_doc.BorderColor = System.Drawing.Color.Gray
        Me.tot_doc.BorderSize = 1
        Me.tot_doc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_doc.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_doc.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_doc.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_doc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_doc.ForeColor = System.Drawing.Color.Black
        Me.tot_doc.Location = New System.Drawing.Point(598, 471)
        Me.tot_doc.Name = "tot_doc"
        Me.tot_doc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_doc.Radius = 2
        Me.tot_doc.ReadOnly = True
        Me.tot_doc.SelectedText = ""
        Me.tot_doc.Size = New System.Drawing.Size(243, 26)
        Me.tot_doc.TabIndex = 2172
        Me.tot_doc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(598, 504)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(153, 19)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel1.TabIndex = 2173
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Documenti Totali + Allegati :"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(395, 56)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(93, 20)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 2175
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "CONTENITORI"
        '
        'GunaSeparator7
        '
        Me.GunaSeparator7.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator7.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator7.Location = New System.Drawing.Point(316, 74)
        Me.GunaSeparator7.Name = "GunaSeparator7"
        Me.GunaSeparator7.Size = New System.Drawing.Size(245, 10)
        Me.GunaSeparator7.TabIndex = 2176
        '
        'GunaSeparator8
        '
        Me.GunaSeparator8.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator8.Location = New System.Drawing.Point(324, 339)
        Me.GunaSeparator8.Name = "GunaSeparator8"
        Me.GunaSeparator8.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator8.TabIndex = 2191
        '
        'tot_sottofascicoli
        '
        Me.tot_sottofascicoli.BackColor = System.Drawing.Color.Transparent
        Me.tot_sottofascicoli.BaseColor = System.Drawing.Color.Bisque
        Me.tot_sottofascicoli.BorderColor = System.Drawing.Color.Gray
        Me.tot_sottofascicoli.BorderSize = 1
        Me.tot_sottofascicoli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_sottofascicoli.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_sottofascicoli.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_sottofascicoli.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_sottofascicoli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_sottofascicoli.ForeColor = System.Drawing.Color.Black
        Me.tot_sottofascicoli.Location = New System.Drawing.Point(319, 292)
        Me.tot_sottofascicoli.Name = "tot_sottofascicoli"
        Me.tot_sottofascicoli.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_sottofascicoli.Radius = 2
        Me.tot_sottofascicoli.ReadOnly = True
        Me.tot_sottofascicoli.SelectedText = ""
        Me.tot_sottofascicoli.Size = New System.Drawing.Size(243, 26)
        Me.tot_sottofascicoli.TabIndex = 2189
        Me.tot_sottofascicoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(319, 323)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(103, 19)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel3.TabIndex = 2190
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Contenitori Totali :"
        '
        'GunaSeparator9
        '
        Me.GunaSeparator9.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator9.Location = New System.Drawing.Point(321, 162)
        Me.GunaSeparator9.Name = "GunaSeparator9"
        Me.GunaSeparator9.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator9.TabIndex = 2188
        '
        'tot_sottocarpette
        '
        Me.tot_sottocarpette.BackColor = System.Drawing.Color.Transparent
        Me.tot_sottocarpette.BaseColor = System.Drawing.Color.Bisque
        Me.tot_sottocarpette.BorderColor = System.Drawing.Color.Gray
        Me.tot_sottocarpette.BorderSize = 1
        Me.tot_sottocarpette.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_sottocarpette.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_sottocarpette.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_sottocarpette.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_sottocarpette.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_sottocarpette.ForeColor = System.Drawing.Color.Black
        Me.tot_sottocarpette.Location = New System.Drawing.Point(319, 174)
        Me.tot_sottocarpette.Name = "tot_sottocarpette"
        Me.tot_sottocarpette.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_sottocarpette.Radius = 2
        Me.tot_sottocarpette.ReadOnly = True
        Me.tot_sottocarpette.SelectedText = ""
        Me.tot_sottocarpette.Size = New System.Drawing.Size(243, 26)
        Me.tot_sottocarpette.TabIndex = 2186
        Me.tot_sottocarpette.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(316, 146)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(115, 19)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel4.TabIndex = 2187
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Sottocarpette Totali :"
        '
        'GunaSeparator10
        '
        Me.GunaSeparator10.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator10.Location = New System.Drawing.Point(321, 279)
        Me.GunaSeparator10.Name = "GunaSeparator10"
        Me.GunaSeparator10.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator10.TabIndex = 2185
        '
        'tot_carp_sott_fasc
        '
        Me.tot_carp_sott_fasc.BackColor = System.Drawing.Color.Transparent
        Me.tot_carp_sott_fasc.BaseColor = System.Drawing.Color.Bisque
        Me.tot_carp_sott_fasc.BorderColor = System.Drawing.Color.Gray
        Me.tot_carp_sott_fasc.BorderSize = 1
        Me.tot_carp_sott_fasc.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_carp_sott_fasc.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_carp_sott_fasc.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_carp_sott_fasc.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_carp_sott_fasc.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_carp_sott_fasc.ForeColor = System.Drawing.Color.Black
        Me.tot_carp_sott_fasc.Location = New System.Drawing.Point(319, 351)
        Me.tot_carp_sott_fasc.Name = "tot_carp_sott_fasc"
        Me.tot_carp_sott_fasc.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_carp_sott_fasc.Radius = 2
        Me.tot_carp_sott_fasc.ReadOnly = True
        Me.tot_carp_sott_fasc.SelectedText = ""
        Me.tot_carp_sott_fasc.Size = New System.Drawing.Size(243, 26)
        Me.tot_carp_sott_fasc.TabIndex = 2183
        Me.tot_carp_sott_fasc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(316, 263)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(113, 19)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel5.TabIndex = 2184
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "Sottofascicoli Totali :"
        '
        'GunaSeparator11
        '
        Me.GunaSeparator11.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator11.Location = New System.Drawing.Point(321, 219)
        Me.GunaSeparator11.Name = "GunaSeparator11"
        Me.GunaSeparator11.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator11.TabIndex = 2182
        '
        'tot_fascicoli
        '
        Me.tot_fascicoli.BackColor = System.Drawing.Color.Transparent
        Me.tot_fascicoli.BaseColor = System.Drawing.Color.Bisque
        Me.tot_fascicoli.BorderColor = System.Drawing.Color.Gray
        Me.tot_fascicoli.BorderSize = 1
        Me.tot_fascicoli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_fascicoli.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_fascicoli.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_fascicoli.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_fascicoli.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_fascicoli.ForeColor = System.Drawing.Color.Black
        Me.tot_fascicoli.Location = New System.Drawing.Point(319, 231)
        Me.tot_fascicoli.Name = "tot_fascicoli"
        Me.tot_fascicoli.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_fascicoli.Radius = 2
        Me.tot_fascicoli.ReadOnly = True
        Me.tot_fascicoli.SelectedText = ""
        Me.tot_fascicoli.Size = New System.Drawing.Size(243, 26)
        Me.tot_fascicoli.TabIndex = 2180
        Me.tot_fascicoli.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(316, 204)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(88, 19)
        Me.KryptonLabel8.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel8.TabIndex = 2181
        Me.KryptonLabel8.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel8.Values.Text = "Fascicoli Totali :"
        '
        'GunaSeparator12
        '
        Me.GunaSeparator12.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator12.Location = New System.Drawing.Point(321, 104)
        Me.GunaSeparator12.Name = "GunaSeparator12"
        Me.GunaSeparator12.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator12.TabIndex = 2179
        '
        'tot_carpette
        '
        Me.tot_carpette.BackColor = System.Drawing.Color.Transparent
        Me.tot_carpette.BaseColor = System.Drawing.Color.Bisque
        Me.tot_carpette.BorderColor = System.Drawing.Color.Gray
        Me.tot_carpette.BorderSize = 1
        Me.tot_carpette.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_carpette.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_carpette.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_carpette.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_carpette.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_carpette.ForeColor = System.Drawing.Color.Black
        Me.tot_carpette.Location = New System.Drawing.Point(319, 116)
        Me.tot_carpette.Name = "tot_carpette"
        Me.tot_carpette.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_carpette.Radius = 2
        Me.tot_carpette.ReadOnly = True
        Me.tot_carpette.SelectedText = ""
        Me.tot_carpette.Size = New System.Drawing.Size(243, 26)
        Me.tot_carpette.TabIndex = 2177
        Me.tot_carpette.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel19
        '
        Me.KryptonLabel19.Location = New System.Drawing.Point(316, 89)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.Size = New System.Drawing.Size(89, 19)
        Me.KryptonLabel19.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel19.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel19.TabIndex = 2178
        Me.KryptonLabel19.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel19.Values.Text = "Carpette Totali :"
        '
        'GunaSeparator14
        '
        Me.GunaSeparator14.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator14.Location = New System.Drawing.Point(325, 504)
        Me.GunaSeparator14.Name = "GunaSeparator14"
        Me.GunaSeparator14.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator14.TabIndex = 2202
        '
        'total_doc_dimensione
        '
        Me.total_doc_dimensione.BackColor = System.Drawing.Color.Transparent
        Me.total_doc_dimensione.BaseColor = System.Drawing.Color.LavenderBlush
        Me.total_doc_dimensione.BorderColor = System.Drawing.Color.Gray
        Me.total_doc_dimensione.BorderSize = 1
        Me.total_doc_dimensione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.total_doc_dimensione.FocusedBaseColor = System.Drawing.Color.White
        Me.total_doc_dimensione.FocusedBorderColor = System.Drawing.Color.Teal
        Me.total_doc_dimensione.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.total_doc_dimensione.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.total_doc_dimensione.ForeColor = System.Drawing.Color.Black
        Me.total_doc_dimensione.Location = New System.Drawing.Point(323, 516)
        Me.total_doc_dimensione.Name = "total_doc_dimensione"
        Me.total_doc_dimensione.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.total_doc_dimensione.Radius = 2
        Me.total_doc_dimensione.ReadOnly = True
        Me.total_doc_dimensione.SelectedText = ""
        Me.total_doc_dimensione.Size = New System.Drawing.Size(243, 26)
        Me.total_doc_dimensione.TabIndex = 2200
        Me.total_doc_dimensione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(320, 488)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(111, 19)
        Me.KryptonLabel9.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel9.TabIndex = 2201
        Me.KryptonLabel9.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel9.Values.Text = "Cartella Documenti :"
        '
        'GunaSeparator15
        '
        Me.GunaSeparator15.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator15.Location = New System.Drawing.Point(325, 561)
        Me.GunaSeparator15.Name = "GunaSeparator15"
        Me.GunaSeparator15.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator15.TabIndex = 2199
        '
        'total_dimensione
        '
        Me.total_dimensione.BackColor = System.Drawing.Color.Transparent
        Me.total_dimensione.BaseColor = System.Drawing.Color.LavenderBlush
        Me.total_dimensione.BorderColor = System.Drawing.Color.Gray
        Me.total_dimensione.BorderSize = 1
        Me.total_dimensione.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.total_dimensione.FocusedBaseColor = System.Drawing.Color.White
        Me.total_dimensione.FocusedBorderColor = System.Drawing.Color.Teal
        Me.total_dimensione.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.total_dimensione.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.total_dimensione.ForeColor = System.Drawing.Color.Black
        Me.total_dimensione.Location = New System.Drawing.Point(323, 573)
        Me.total_dimensione.Name = "total_dimensione"
        Me.total_dimensione.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.total_dimensione.Radius = 2
        Me.total_dimensione.ReadOnly = True
        Me.total_dimensione.SelectedText = ""
        Me.total_dimensione.Size = New System.Drawing.Size(243, 26)
        Me.total_dimensione.TabIndex = 2197
        Me.total_dimensione.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.Location = New System.Drawing.Point(320, 545)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(134, 19)
        Me.KryptonLabel12.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel12.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel12.TabIndex = 2198
        Me.KryptonLabel12.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel12.Values.Text = "Spazio Totale Occupato :"
        '
        'GunaSeparator16
        '
        Me.GunaSeparator16.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator16.Location = New System.Drawing.Point(325, 446)
        Me.GunaSeparator16.Name = "GunaSeparator16"
        Me.GunaSeparator16.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator16.TabIndex = 2196
        '
        'tot_back
        '
        Me.tot_back.BackColor = System.Drawing.Color.Transparent
        Me.tot_back.BaseColor = System.Drawing.Color.LavenderBlush
        Me.tot_back.BorderColor = System.Drawing.Color.Gray
        Me.tot_back.BorderSize = 1
        Me.tot_back.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_back.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_back.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_back.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_back.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_back.ForeColor = System.Drawing.Color.Black
        Me.tot_back.Location = New System.Drawing.Point(323, 458)
        Me.tot_back.Name = "tot_back"
        Me.tot_back.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_back.Radius = 2
        Me.tot_back.ReadOnly = True
        Me.tot_back.SelectedText = ""
        Me.tot_back.Size = New System.Drawing.Size(243, 26)
        Me.tot_back.TabIndex = 2194
        Me.tot_back.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.Location = New System.Drawing.Point(320, 430)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(93, 19)
        Me.KryptonLabel13.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel13.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel13.TabIndex = 2195
        Me.KryptonLabel13.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel13.Values.Text = "Cartella Backup :"
        '
        'KryptonLabel18
        '
        Me.KryptonLabel18.Location = New System.Drawing.Point(388, 389)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.Size = New System.Drawing.Size(125, 20)
        Me.KryptonLabel18.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel18.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel18.TabIndex = 2192
        Me.KryptonLabel18.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel18.Values.Text = "SPAZIO OCCUPATO"
        '
        'GunaSeparator17
        '
        Me.GunaSeparator17.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator17.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator17.Location = New System.Drawing.Point(320, 407)
        Me.GunaSeparator17.Name = "GunaSeparator17"
        Me.GunaSeparator17.Size = New System.Drawing.Size(245, 10)
        Me.GunaSeparator17.TabIndex = 2193
        '
        'GunaSeparator18
        '
        Me.GunaSeparator18.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator18.Location = New System.Drawing.Point(34, 162)
        Me.GunaSeparator18.Name = "GunaSeparator18"
        Me.GunaSeparator18.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator18.TabIndex = 2213
        '
        'tot_num_rubrica
        '
        Me.tot_num_rubrica.BackColor = System.Drawing.Color.Transparent
        Me.tot_num_rubrica.BaseColor = System.Drawing.Color.Linen
        Me.tot_num_rubrica.BorderColor = System.Drawing.Color.Gray
        Me.tot_num_rubrica.BorderSize = 1
        Me.tot_num_rubrica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_num_rubrica.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_num_rubrica.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_num_rubrica.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_num_rubrica.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_num_rubrica.ForeColor = System.Drawing.Color.Black
        Me.tot_num_rubrica.Location = New System.Drawing.Point(34, 174)
        Me.tot_num_rubrica.Name = "tot_num_rubrica"
        Me.tot_num_rubrica.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_num_rubrica.Radius = 2
        Me.tot_num_rubrica.ReadOnly = True
        Me.tot_num_rubrica.SelectedText = ""
        Me.tot_num_rubrica.Size = New System.Drawing.Size(243, 26)
        Me.tot_num_rubrica.TabIndex = 2211
        Me.tot_num_rubrica.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(30, 147)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(109, 19)
        Me.KryptonLabel10.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel10.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel10.TabIndex = 2212
        Me.KryptonLabel10.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel10.Values.Text = "Contatti in Rubrica :"
        '
        'GunaSeparator19
        '
        Me.GunaSeparator19.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator19.Location = New System.Drawing.Point(34, 219)
        Me.GunaSeparator19.Name = "GunaSeparator19"
        Me.GunaSeparator19.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator19.TabIndex = 2210
        '
        'tot_password
        '
        Me.tot_password.BackColor = System.Drawing.Color.Transparent
        Me.tot_password.BaseColor = System.Drawing.Color.Lavender
        Me.tot_password.BorderColor = System.Drawing.Color.Gray
        Me.tot_password.BorderSize = 1
        Me.tot_password.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_password.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_password.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_password.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_password.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_password.ForeColor = System.Drawing.Color.Black
        Me.tot_password.Location = New System.Drawing.Point(32, 231)
        Me.tot_password.Name = "tot_password"
        Me.tot_password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_password.Radius = 2
        Me.tot_password.ReadOnly = True
        Me.tot_password.SelectedText = ""
        Me.tot_password.Size = New System.Drawing.Size(243, 26)
        Me.tot_password.TabIndex = 2208
        Me.tot_password.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.Location = New System.Drawing.Point(30, 205)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(123, 19)
        Me.KryptonLabel11.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel11.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel11.TabIndex = 2209
        Me.KryptonLabel11.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel11.Values.Text = "Password in Memoria :"
        '
        'GunaSeparator20
        '
        Me.GunaSeparator20.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator20.Location = New System.Drawing.Point(34, 104)
        Me.GunaSeparator20.Name = "GunaSeparator20"
        Me.GunaSeparator20.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator20.TabIndex = 2207
        '
        'email_entrata
        '
        Me.email_entrata.BackColor = System.Drawing.Color.Transparent
        Me.email_entrata.BaseColor = System.Drawing.Color.WhiteSmoke
        Me.email_entrata.BorderColor = System.Drawing.Color.Gray
        Me.email_entrata.BorderSize = 1
        Me.email_entrata.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.email_entrata.FocusedBaseColor = System.Drawing.Color.White
        Me.email_entrata.FocusedBorderColor = System.Drawing.Color.Teal
        Me.email_entrata.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.email_entrata.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.email_entrata.ForeColor = System.Drawing.Color.Black
        Me.email_entrata.Location = New System.Drawing.Point(32, 116)
        Me.email_entrata.Name = "email_entrata"
        Me.email_entrata.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.email_entrata.Radius = 2
        Me.email_entrata.ReadOnly = True
        Me.email_entrata.SelectedText = ""
        Me.email_entrata.Size = New System.Drawing.Size(243, 26)
        Me.email_entrata.TabIndex = 2205
        Me.email_entrata.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel16
        '
        Me.KryptonLabel16.Location = New System.Drawing.Point(30, 90)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.Size = New System.Drawing.Size(93, 19)
        Me.KryptonLabel16.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel16.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel16.TabIndex = 2206
        Me.KryptonLabel16.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel16.Values.Text = "Email in Entrata :"
        '
        'KryptonLabel20
        '
        Me.KryptonLabel20.Location = New System.Drawing.Point(130, 56)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.Size = New System.Drawing.Size(49, 20)
        Me.KryptonLabel20.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel20.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel20.TabIndex = 2203
        Me.KryptonLabel20.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel20.Values.Text = "EXTRA"
        '
        'GunaSeparator21
        '
        Me.GunaSeparator21.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator21.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator21.Location = New System.Drawing.Point(30, 74)
        Me.GunaSeparator21.Name = "GunaSeparator21"
        Me.GunaSeparator21.Size = New System.Drawing.Size(245, 10)
        Me.GunaSeparator21.TabIndex = 2204
        '
        'ppdAnteprima
        '
        Me.ppdAnteprima.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ppdAnteprima.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ppdAnteprima.ClientSize = New System.Drawing.Size(400, 300)
        Me.ppdAnteprima.Enabled = True
        Me.ppdAnteprima.Icon = CType(resources.GetObject("ppdAnteprima.Icon"), System.Drawing.Icon)
        Me.ppdAnteprima.Name = "ppdAnteprima"
        Me.ppdAnteprima.Visible = False
        '
        'sopra1a
        '
        Me.sopra1a.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sopra1a.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra1a.Controls.Add(Me.titolo_form)
        Me.sopra1a.Location = New System.Drawing.Point(0, 0)
        Me.sopra1a.Name = "sopra1a"
        Me.sopra1a.Size = New System.Drawing.Size(883, 49)
        Me.sopra1a.TabIndex = 2306
        '
        'bt_crea_report
        '
        Me.bt_crea_report.Active = False
        Me.bt_crea_report.Activecolor = System.Drawing.Color.White
        Me.bt_crea_report.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bt_crea_report.BackColor = System.Drawing.Color.White
        Me.bt_crea_report.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bt_crea_report.BorderRadius = 0
        Me.bt_crea_report.ButtonText = "&Crea Report"
        Me.bt_crea_report.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_crea_report.DisabledColor = System.Drawing.Color.Gray
        Me.bt_crea_report.Iconcolor = System.Drawing.Color.Transparent
        Me.bt_crea_report.Iconimage = CType(resources.GetObject("bt_crea_report.Iconimage"), System.Drawing.Image)
        Me.bt_crea_report.Iconimage_right = Nothing
        Me.bt_crea_report.Iconimage_right_Selected = Nothing
        Me.bt_crea_report.Iconimage_Selected = Nothing
        Me.bt_crea_report.IconMarginLeft = 0
        Me.bt_crea_report.IconMarginRight = 0
        Me.bt_crea_report.IconRightVisible = True
        Me.bt_crea_report.IconRightZoom = 0R
        Me.bt_crea_report.IconVisible = True
        Me.bt_crea_report.IconZoom = 50.0R
        Me.bt_crea_report.IsTab = False
        Me.bt_crea_report.Location = New System.Drawing.Point(601, 574)
        Me.bt_crea_report.Name = "bt_crea_report"
        Me.bt_crea_report.Normalcolor = System.Drawing.Color.White
        Me.bt_crea_report.OnHovercolor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.bt_crea_report.OnHoverTextColor = System.Drawing.Color.White
        Me.bt_crea_report.selected = False
        Me.bt_crea_report.Size = New System.Drawing.Size(243, 26)
        Me.bt_crea_report.TabIndex = 2309
        Me.bt_crea_report.Text = "&Crea Report"
        Me.bt_crea_report.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.bt_crea_report.Textcolor = System.Drawing.Color.Black
        Me.bt_crea_report.TextFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'Panel_button
        '
        Me.Panel_button.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel_button.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Panel_button.Location = New System.Drawing.Point(601, 564)
        Me.Panel_button.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel_button.Name = "Panel_button"
        Me.Panel_button.Size = New System.Drawing.Size(242, 5)
        Me.Panel_button.TabIndex = 2310
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'GunaSeparator22
        '
        Me.GunaSeparator22.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator22.Location = New System.Drawing.Point(36, 280)
        Me.GunaSeparator22.Name = "GunaSeparator22"
        Me.GunaSeparator22.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator22.TabIndex = 2313
        '
        'tot_qrcode
        '
        Me.tot_qrcode.BackColor = System.Drawing.Color.Transparent
        Me.tot_qrcode.BaseColor = System.Drawing.Color.PaleTurquoise
        Me.tot_qrcode.BorderColor = System.Drawing.Color.Gray
        Me.tot_qrcode.BorderSize = 1
        Me.tot_qrcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_qrcode.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_qrcode.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_qrcode.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_qrcode.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_qrcode.ForeColor = System.Drawing.Color.Black
        Me.tot_qrcode.Location = New System.Drawing.Point(34, 292)
        Me.tot_qrcode.Name = "tot_qrcode"
        Me.tot_qrcode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_qrcode.Radius = 2
        Me.tot_qrcode.ReadOnly = True
        Me.tot_qrcode.SelectedText = ""
        Me.tot_qrcode.Size = New System.Drawing.Size(243, 26)
        Me.tot_qrcode.TabIndex = 2311
        Me.tot_qrcode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(30, 265)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(56, 19)
        Me.KryptonLabel7.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel7.TabIndex = 2312
        Me.KryptonLabel7.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel7.Values.Text = "QRcode :"
        '
        'KryptonLabel21
        '
        Me.KryptonLabel21.Location = New System.Drawing.Point(678, 55)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.Size = New System.Drawing.Size(85, 20)
        Me.KryptonLabel21.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel21.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel21.TabIndex = 2314
        Me.KryptonLabel21.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel21.Values.Text = "DOCUMENTI"
        '
        'GunaSeparator23
        '
        Me.GunaSeparator23.BackColor = System.Drawing.Color.Transparent
        Me.GunaSeparator23.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator23.Location = New System.Drawing.Point(598, 73)
        Me.GunaSeparator23.Name = "GunaSeparator23"
        Me.GunaSeparator23.Size = New System.Drawing.Size(245, 10)
        Me.GunaSeparator23.TabIndex = 2315
        '
        'GunaSeparator24
        '
        Me.GunaSeparator24.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator24.Location = New System.Drawing.Point(600, 280)
        Me.GunaSeparator24.Name = "GunaSeparator24"
        Me.GunaSeparator24.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator24.TabIndex = 2318
        '
        'tot_prom
        '
        Me.tot_prom.BackColor = System.Drawing.Color.Transparent
        Me.tot_prom.BaseColor = System.Drawing.Color.Azure
        Me.tot_prom.BorderColor = System.Drawing.Color.Gray
        Me.tot_prom.BorderSize = 1
        Me.tot_prom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_prom.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_prom.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_prom.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_prom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_prom.ForeColor = System.Drawing.Color.Black
        Me.tot_prom.Location = New System.Drawing.Point(598, 292)
        Me.tot_prom.Name = "tot_prom"
        Me.tot_prom.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_prom.Radius = 2
        Me.tot_prom.ReadOnly = True
        Me.tot_prom.SelectedText = ""
        Me.tot_prom.Size = New System.Drawing.Size(243, 26)
        Me.tot_prom.TabIndex = 2316
        Me.tot_prom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GunaSeparator1
        '
        Me.GunaSeparator1.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator1.Location = New System.Drawing.Point(600, 339)
        Me.GunaSeparator1.Name = "GunaSeparator1"
        Me.GunaSeparator1.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator1.TabIndex = 2321
        '
        'tot_memo
        '
        Me.tot_memo.BackColor = System.Drawing.Color.Transparent
        Me.tot_memo.BaseColor = System.Drawing.Color.Azure
        Me.tot_memo.BorderColor = System.Drawing.Color.Gray
        Me.tot_memo.BorderSize = 1
        Me.tot_memo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_memo.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_memo.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_memo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_memo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_memo.ForeColor = System.Drawing.Color.Black
        Me.tot_memo.Location = New System.Drawing.Point(598, 351)
        Me.tot_memo.Name = "tot_memo"
        Me.tot_memo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_memo.Radius = 2
        Me.tot_memo.ReadOnly = True
        Me.tot_memo.SelectedText = ""
        Me.tot_memo.Size = New System.Drawing.Size(243, 26)
        Me.tot_memo.TabIndex = 2320
        Me.tot_memo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel22
        '
        Me.KryptonLabel22.Location = New System.Drawing.Point(598, 325)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.Size = New System.Drawing.Size(48, 19)
        Me.KryptonLabel22.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel22.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel22.TabIndex = 2319
        Me.KryptonLabel22.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel22.Values.Text = "Memo :"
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
        'GunaSeparator25
        '
        Me.GunaSeparator25.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator25.Location = New System.Drawing.Point(36, 399)
        Me.GunaSeparator25.Name = "GunaSeparator25"
        Me.GunaSeparator25.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator25.TabIndex = 2324
        '
        'txt_ultimo_prot
        '
        Me.txt_ultimo_prot.BackColor = System.Drawing.Color.Transparent
        Me.txt_ultimo_prot.BaseColor = System.Drawing.Color.Turquoise
        Me.txt_ultimo_prot.BorderColor = System.Drawing.Color.Gray
        Me.txt_ultimo_prot.BorderSize = 1
        Me.txt_ultimo_prot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_ultimo_prot.FocusedBaseColor = System.Drawing.Color.White
        Me.txt_ultimo_prot.FocusedBorderColor = System.Drawing.Color.Teal
        Me.txt_ultimo_prot.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.txt_ultimo_prot.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txt_ultimo_prot.ForeColor = System.Drawing.Color.Black
        Me.txt_ultimo_prot.Location = New System.Drawing.Point(34, 411)
        Me.txt_ultimo_prot.Name = "txt_ultimo_prot"
        Me.txt_ultimo_prot.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_ultimo_prot.Radius = 2
        Me.txt_ultimo_prot.ReadOnly = True
        Me.txt_ultimo_prot.SelectedText = ""
        Me.txt_ultimo_prot.Size = New System.Drawing.Size(243, 26)
        Me.txt_ultimo_prot.TabIndex = 2322
        Me.txt_ultimo_prot.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel23
        '
        Me.KryptonLabel23.Location = New System.Drawing.Point(34, 384)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.Size = New System.Drawing.Size(155, 19)
        Me.KryptonLabel23.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel23.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel23.TabIndex = 2323
        Me.KryptonLabel23.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel23.Values.Text = "Ultimo numeri di Protocollo :"
        '
        'GunaSeparator27
        '
        Me.GunaSeparator27.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator27.Location = New System.Drawing.Point(603, 398)
        Me.GunaSeparator27.Name = "GunaSeparator27"
        Me.GunaSeparator27.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator27.TabIndex = 2328
        '
        'KryptonLabel24
        '
        Me.KryptonLabel24.Location = New System.Drawing.Point(598, 384)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.Size = New System.Drawing.Size(130, 19)
        Me.KryptonLabel24.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel24.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel24.TabIndex = 2327
        Me.KryptonLabel24.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel24.Values.Text = "Documenti in Evidenza :"
        '
        'tot_doc_rilievo
        '
        Me.tot_doc_rilievo.BackColor = System.Drawing.Color.Transparent
        Me.tot_doc_rilievo.BaseColor = System.Drawing.Color.Azure
        Me.tot_doc_rilievo.BorderColor = System.Drawing.Color.Gray
        Me.tot_doc_rilievo.BorderSize = 1
        Me.tot_doc_rilievo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_doc_rilievo.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_doc_rilievo.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_doc_rilievo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_doc_rilievo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_doc_rilievo.ForeColor = System.Drawing.Color.Black
        Me.tot_doc_rilievo.Location = New System.Drawing.Point(598, 411)
        Me.tot_doc_rilievo.Name = "tot_doc_rilievo"
        Me.tot_doc_rilievo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_doc_rilievo.Radius = 2
        Me.tot_doc_rilievo.ReadOnly = True
        Me.tot_doc_rilievo.SelectedText = ""
        Me.tot_doc_rilievo.Size = New System.Drawing.Size(243, 26)
        Me.tot_doc_rilievo.TabIndex = 2326
        Me.tot_doc_rilievo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GunaSeparator26
        '
        Me.GunaSeparator26.LineColor = System.Drawing.Color.Gainsboro
        Me.GunaSeparator26.Location = New System.Drawing.Point(36, 339)
        Me.GunaSeparator26.Name = "GunaSeparator26"
        Me.GunaSeparator26.Size = New System.Drawing.Size(217, 10)
        Me.GunaSeparator26.TabIndex = 2331
        '
        'tot_preferiti
        '
        Me.tot_preferiti.BackColor = System.Drawing.Color.Transparent
        Me.tot_preferiti.BaseColor = System.Drawing.Color.SkyBlue
        Me.tot_preferiti.BorderColor = System.Drawing.Color.Gray
        Me.tot_preferiti.BorderSize = 1
        Me.tot_preferiti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.tot_preferiti.FocusedBaseColor = System.Drawing.Color.White
        Me.tot_preferiti.FocusedBorderColor = System.Drawing.Color.Teal
        Me.tot_preferiti.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.tot_preferiti.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.tot_preferiti.ForeColor = System.Drawing.Color.Black
        Me.tot_preferiti.Location = New System.Drawing.Point(34, 351)
        Me.tot_preferiti.Name = "tot_preferiti"
        Me.tot_preferiti.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.tot_preferiti.Radius = 2
        Me.tot_preferiti.ReadOnly = True
        Me.tot_preferiti.SelectedText = ""
        Me.tot_preferiti.Size = New System.Drawing.Size(243, 26)
        Me.tot_preferiti.TabIndex = 2329
        Me.tot_preferiti.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel26
        '
        Me.KryptonLabel26.Location = New System.Drawing.Point(34, 324)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.Size = New System.Drawing.Size(97, 19)
        Me.KryptonLabel26.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel26.StateCommon.ShortText.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.KryptonLabel26.TabIndex = 2330
        Me.KryptonLabel26.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel26.Values.Text = "Preferiti Aggiunti:"
        '
        'statistiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(883, 634)
        Me.Controls.Add(Me.GunaSeparator26)
        Me.Controls.Add(Me.tot_preferiti)
        Me.Controls.Add(Me.KryptonLabel26)
        Me.Controls.Add(Me.GunaSeparator27)
        Me.Controls.Add(Me.KryptonLabel24)
        Me.Controls.Add(Me.tot_doc_rilievo)
        Me.Controls.Add(Me.KryptonLabel17)
        Me.Controls.Add(Me.GunaSeparator25)
        Me.Controls.Add(Me.txt_ultimo_prot)
        Me.Controls.Add(Me.KryptonLabel23)
        Me.Controls.Add(Me.GunaSeparator1)
        Me.Controls.Add(Me.tot_memo)
        Me.Controls.Add(Me.KryptonLabel22)
        Me.Controls.Add(Me.GunaSeparator24)
        Me.Controls.Add(Me.tot_prom)
        Me.Controls.Add(Me.KryptonLabel21)
        Me.Controls.Add(Me.GunaSeparator23)
        Me.Controls.Add(Me.GunaSeparator22)
        Me.Controls.Add(Me.tot_qrcode)
        Me.Controls.Add(Me.KryptonLabel7)
        Me.Controls.Add(Me.bt_crea_report)
        Me.Controls.Add(Me.Panel_button)
        Me.Controls.Add(Me.sopra1a)
        Me.Controls.Add(Me.GunaSeparator18)
        Me.Controls.Add(Me.tot_num_rubrica)
        Me.Controls.Add(Me.KryptonLabel10)
        Me.Controls.Add(Me.GunaSeparator19)
        Me.Controls.Add(Me.tot_password)
        Me.Controls.Add(Me.KryptonLabel11)
        Me.Controls.Add(Me.GunaSeparator20)
        Me.Controls.Add(Me.email_entrata)
        Me.Controls.Add(Me.KryptonLabel16)
        Me.Controls.Add(Me.KryptonLabel20)
        Me.Controls.Add(Me.GunaSeparator21)
        Me.Controls.Add(Me.GunaSeparator14)
        Me.Controls.Add(Me.total_doc_dimensione)
        Me.Controls.Add(Me.KryptonLabel9)
        Me.Controls.Add(Me.GunaSeparator15)
        Me.Controls.Add(Me.total_dimensione)
        Me.Controls.Add(Me.KryptonLabel12)
        Me.Controls.Add(Me.GunaSeparator16)
        Me.Controls.Add(Me.tot_back)
        Me.Controls.Add(Me.KryptonLabel13)
        Me.Controls.Add(Me.KryptonLabel18)
        Me.Controls.Add(Me.GunaSeparator17)
        Me.Controls.Add(Me.GunaSeparator8)
        Me.Controls.Add(Me.tot_sottofascicoli)
        Me.Controls.Add(Me.KryptonLabel3)
        Me.Controls.Add(Me.GunaSeparator9)
        Me.Controls.Add(Me.tot_sottocarpette)
        Me.Controls.Add(Me.KryptonLabel4)
        Me.Controls.Add(Me.GunaSeparator10)
        Me.Controls.Add(Me.tot_carp_sott_fasc)
        Me.Controls.Add(Me.KryptonLabel5)
        Me.Controls.Add(Me.GunaSeparator11)
        Me.Controls.Add(Me.tot_fascicoli)
        Me.Controls.Add(Me.KryptonLabel8)
        Me.Controls.Add(Me.GunaSeparator12)
        Me.Controls.Add(Me.tot_carpette)
        Me.Controls.Add(Me.KryptonLabel19)
        Me.Controls.Add(Me.KryptonLabel2)
        Me.Controls.Add(Me.GunaSeparator7)
        Me.Controls.Add(Me.GunaSeparator6)
        Me.Controls.Add(Me.tot_doc)
        Me.Controls.Add(Me.KryptonLabel1)
        Me.Controls.Add(Me.GunaSeparator5)
        Me.Controls.Add(Me.prom_attivi)
        Me.Controls.Add(Me.GunaSeparator4)
        Me.Controls.Add(Me.doc_totale_con_allegati)
        Me.Controls.Add(Me.KryptonLabel15)
        Me.Controls.Add(Me.GunaSeparator3)
        Me.Controls.Add(Me.tot_allegati)
        Me.Controls.Add(Me.KryptonLabel14)
        Me.Controls.Add(Me.tot_eventi)
        Me.Controls.Add(Me.KryptonLabel25)
        Me.Controls.Add(Me.GunaSeparator13)
        Me.Controls.Add(Me.GunaSeparator2)
        Me.Controls.Add(Me.tot_doc_da_email)
        Me.Controls.Add(Me.KryptonLabel6)
        Me.Controls.Add(Me.lista_estensioni)
        Me.Controls.Add(Me.ListView2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "statistiche"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Statistiche principali del programma"
        Me.sopra1a.ResumeLayout(False)
        Me.sopra1a.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
