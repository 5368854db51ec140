<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class inseriscitramitenaps2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(inseriscitramitenaps2))
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ck_interfaccia1 = New System.Windows.Forms.RadioButton()
        Me.ck_interfaccia = New System.Windows.Forms.RadioButton()
        Me.Label_luminosita = New System.Windows.Forms.Label()
        Me.Label_contrasto = New System.Windows.Forms.Label()
        Me.Label_qualita = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dpi = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dimensione_pagina = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.scala = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.allineamento = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.prof_bit = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.alimentazione_carta = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.testo_out = New System.Windows.Forms.TextBox()
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.bt_opzioni_scanner = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.elimina_page_vuote = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.bt_avanzate_naps2 = New DevComponents.DotNetBar.ButtonX()
        Me.ck_driver_avanzata = New System.Windows.Forms.RadioButton()
        Me.lista_sorgente = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.versione_driver = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ck_driver_twain = New System.Windows.Forms.RadioButton()
        Me.ck_driver_wia = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.capovolgi_front_retro = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.adatta_pagina = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.Label_soglia_bianca = New System.Windows.Forms.Label()
        Me.allinea_pagine = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.sopra = New Guna.UI.WinForms.GunaPanel()
        Me.titolo_form = New Guna.UI.WinForms.GunaLabel()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.ck_ocr = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.compressione = New DevComponents.DotNetBar.Controls.Slider()
        Me.contrasto = New DevComponents.DotNetBar.Controls.Slider()
        Me.luminosita = New DevComponents.DotNetBar.Controls.Slider()
        Me.soglia_bianco = New DevComponents.DotNetBar.Controls.Slider()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me._twain32 = New Saraff.Twain.Twain32(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sopra.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.ck_interfaccia1)
        Me.KryptonPanel2.Controls.Add(Me.ck_interfaccia)
        Me.KryptonPanel2.Location = New System.Drawing.Point(12, 187)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(547, 27)
        Me.KryptonPanel2.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.TabIndex = 340
        '
        'ck_interfaccia1
        '
        Me.ck_interfaccia1.AutoSize = True
        Me.ck_interfaccia1.BackColor = System.Drawing.Color.Transparent
        Me.ck_interfaccia1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ck_interfaccia1.Location = New System.Drawing.Point(311, 5)
        Me.ck_interfaccia1.Name = "ck_interfaccia1"
        Me.ck_interfaccia1.Size = New System.Drawing.Size(235, 17)
        Me.ck_interfaccia1.TabIndex = 436
        Me.ck_interfaccia1.Text = "Usa le impostazioni e i driver della stampante"
        Me.ck_interfaccia1.UseVisualStyleBackColor = False
        '
        'ck_interfaccia
        '
        Me.ck_interfaccia.AutoSize = True
        Me.ck_interfaccia.BackColor = System.Drawing.Color.Transparent
        Me.ck_interfaccia.Checked = True
        Me.ck_interfaccia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ck_interfaccia.Location = New System.Drawing.Point(8, 5)
        Me.ck_interfaccia.Name = "ck_interfaccia"
        Me.ck_interfaccia.Size = New System.Drawing.Size(166, 17)
        Me.ck_interfaccia.TabIndex = 435
        Me.ck_interfaccia.TabStop = True
        Me.ck_interfaccia.Text = "Usa le impostazioni sottostanti"
        Me.ck_interfaccia.UseVisualStyleBackColor = False
        '
        'Label_luminosita
        '
        Me.Label_luminosita.AutoSize = True
        Me.Label_luminosita.Location = New System.Drawing.Point(464, 231)
        Me.Label_luminosita.Name = "Label_luminosita"
        Me.Label_luminosita.Size = New System.Drawing.Size(27, 13)
        Me.Label_luminosita.TabIndex = 454
        Me.Label_luminosita.Text = "00%"
        '
        'Label_contrasto
        '
        Me.Label_contrasto.AutoSize = True
        Me.Label_contrasto.Location = New System.Drawing.Point(466, 272)
        Me.Label_contrasto.Name = "Label_contrasto"
        Me.Label_contrasto.Size = New System.Drawing.Size(27, 13)
        Me.Label_contrasto.TabIndex = 452
        Me.Label_contrasto.Text = "00%"
        '
        'Label_qualita
        '
        Me.Label_qualita.AutoSize = True
        Me.Label_qualita.Location = New System.Drawing.Point(467, 318)
        Me.Label_qualita.Name = "Label_qualita"
        Me.Label_qualita.Size = New System.Drawing.Size(27, 13)
        Me.Label_qualita.TabIndex = 450
        Me.Label_qualita.Text = "00%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(156, 312)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 13)
        Me.Label8.TabIndex = 448
        Me.Label8.Text = "Dpi (Risoluzione)"
        '
        'dpi
        '
        Me.dpi.DisplayMember = "Text"
        Me.dpi.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.dpi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dpi.ForeColor = System.Drawing.Color.Black
        Me.dpi.FormattingEnabled = True
        Me.dpi.ItemHeight = 15
        Me.dpi.Location = New System.Drawing.Point(159, 328)
        Me.dpi.Name = "dpi"
        Me.dpi.Size = New System.Drawing.Size(121, 21)
        Me.dpi.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.dpi.TabIndex = 447
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 312)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(98, 13)
        Me.Label7.TabIndex = 446
        Me.Label7.Text = "Dimensione Pagina"
        '
        'dimensione_pagina
        '
        Me.dimensione_pagina.DisplayMember = "Text"
        Me.dimensione_pagina.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.dimensione_pagina.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.dimensione_pagina.ForeColor = System.Drawing.Color.Black
        Me.dimensione_pagina.FormattingEnabled = True
        Me.dimensione_pagina.ItemHeight = 15
        Me.dimensione_pagina.Location = New System.Drawing.Point(19, 328)
        Me.dimensione_pagina.Name = "dimensione_pagina"
        Me.dimensione_pagina.Size = New System.Drawing.Size(121, 21)
        Me.dimensione_pagina.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.dimensione_pagina.TabIndex = 445
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(156, 225)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 444
        Me.Label6.Text = "Scala"
        '
        'scala
        '
        Me.scala.DisplayMember = "Text"
        Me.scala.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.scala.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.scala.ForeColor = System.Drawing.Color.Black
        Me.scala.FormattingEnabled = True
        Me.scala.ItemHeight = 15
        Me.scala.Location = New System.Drawing.Point(159, 241)
        Me.scala.Name = "scala"
        Me.scala.Size = New System.Drawing.Size(121, 21)
        Me.scala.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.scala.TabIndex = 443
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 13)
        Me.Label5.TabIndex = 442
        Me.Label5.Text = "Allineamento Horizzontale"
        '
        'allineamento
        '
        Me.allineamento.DisplayMember = "Text"
        Me.allineamento.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.allineamento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.allineamento.ForeColor = System.Drawing.Color.Black
        Me.allineamento.FormattingEnabled = True
        Me.allineamento.ItemHeight = 15
        Me.allineamento.Location = New System.Drawing.Point(19, 241)
        Me.allineamento.Name = "allineamento"
        Me.allineamento.Size = New System.Drawing.Size(121, 21)
        Me.allineamento.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.allineamento.TabIndex = 441
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(156, 268)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 13)
        Me.Label4.TabIndex = 440
        Me.Label4.Text = "Profondità di Bit"
        '
        'prof_bit
        '
        Me.prof_bit.DisplayMember = "Text"
        Me.prof_bit.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.prof_bit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.prof_bit.ForeColor = System.Drawing.Color.Black
        Me.prof_bit.FormattingEnabled = True
        Me.prof_bit.ItemHeight = 15
        Me.prof_bit.Location = New System.Drawing.Point(159, 284)
        Me.prof_bit.Name = "prof_bit"
        Me.prof_bit.Size = New System.Drawing.Size(121, 21)
        Me.prof_bit.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.prof_bit.TabIndex = 439
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 268)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 438
        Me.Label3.Text = "Alimentazione Carta"
        '
        'alimentazione_carta
        '
        Me.alimentazione_carta.DisplayMember = "Text"
        Me.alimentazione_carta.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.alimentazione_carta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.alimentazione_carta.ForeColor = System.Drawing.Color.Black
        Me.alimentazione_carta.FormattingEnabled = True
        Me.alimentazione_carta.ItemHeight = 15
        Me.alimentazione_carta.Location = New System.Drawing.Point(19, 284)
        Me.alimentazione_carta.Name = "alimentazione_carta"
        Me.alimentazione_carta.Size = New System.Drawing.Size(121, 21)
        Me.alimentazione_carta.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.alimentazione_carta.TabIndex = 437
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Silver
        Me.Label1.Location = New System.Drawing.Point(316, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(218, 13)
        Me.Label1.TabIndex = 434
        Me.Label1.Text = "(Ricordati di selezionare la sorgente scanner)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(319, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 15)
        Me.Label2.TabIndex = 432
        Me.Label2.Text = "Scansione documenti"
        '
        'testo_out
        '
        Me.testo_out.BackColor = System.Drawing.Color.White
        Me.testo_out.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.testo_out.Enabled = False
        Me.testo_out.ForeColor = System.Drawing.Color.Black
        Me.testo_out.Location = New System.Drawing.Point(12, 145)
        Me.testo_out.Multiline = True
        Me.testo_out.Name = "testo_out"
        Me.testo_out.Size = New System.Drawing.Size(547, 27)
        Me.testo_out.TabIndex = 430
        Me.testo_out.UseSystemPasswordChar = True
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.bt_opzioni_scanner)
        Me.KryptonPanel4.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel4.Controls.Add(Me.ButtonX1)
        Me.KryptonPanel4.Controls.Add(Me.Label2)
        Me.KryptonPanel4.Controls.Add(Me.Label1)
        Me.KryptonPanel4.Location = New System.Drawing.Point(14, 493)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(542, 56)
        Me.KryptonPanel4.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.TabIndex = 340
        '
        'bt_opzioni_scanner
        '
        Me.bt_opzioni_scanner.BackColor = System.Drawing.Color.Transparent
        Me.bt_opzioni_scanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_opzioni_scanner.FlatAppearance.BorderSize = 0
        Me.bt_opzioni_scanner.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_opzioni_scanner.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.bt_opzioni_scanner.ForeColor = System.Drawing.Color.White
        Me.bt_opzioni_scanner.Image = CType(resources.GetObject("bt_opzioni_scanner.Image"), System.Drawing.Image)
        Me.bt_opzioni_scanner.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_opzioni_scanner.Location = New System.Drawing.Point(13, 2)
        Me.bt_opzioni_scanner.Name = "bt_opzioni_scanner"
        Me.bt_opzioni_scanner.Size = New System.Drawing.Size(163, 37)
        Me.bt_opzioni_scanner.TabIndex = 2177
        Me.bt_opzioni_scanner.Text = " &Opzioni Scanner"
        Me.bt_opzioni_scanner.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_opzioni_scanner.UseVisualStyleBackColor = False
        Me.bt_opzioni_scanner.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(270, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(44, 43)
        Me.PictureBox1.TabIndex = 433
        Me.PictureBox1.TabStop = False
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.BackColor = System.Drawing.Color.Transparent
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.Location = New System.Drawing.Point(475, 7)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Size = New System.Drawing.Size(54, 23)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 431
        Me.ButtonX1.Text = "Avvia"
        Me.ButtonX1.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.ButtonX1.TextColor = System.Drawing.Color.Yellow
        '
        'elimina_page_vuote
        '
        Me.elimina_page_vuote.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.elimina_page_vuote.Location = New System.Drawing.Point(19, 353)
        Me.elimina_page_vuote.Name = "elimina_page_vuote"
        Me.elimina_page_vuote.Size = New System.Drawing.Size(144, 23)
        Me.elimina_page_vuote.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.elimina_page_vuote.TabIndex = 458
        Me.elimina_page_vuote.Text = "Escludi pagine bianche"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.bt_avanzate_naps2)
        Me.KryptonPanel1.Controls.Add(Me.ck_driver_avanzata)
        Me.KryptonPanel1.Controls.Add(Me.lista_sorgente)
        Me.KryptonPanel1.Controls.Add(Me.versione_driver)
        Me.KryptonPanel1.Controls.Add(Me.ck_driver_twain)
        Me.KryptonPanel1.Controls.Add(Me.ck_driver_wia)
        Me.KryptonPanel1.Controls.Add(Me.Label12)
        Me.KryptonPanel1.Controls.Add(Me.PictureBox2)
        Me.KryptonPanel1.Location = New System.Drawing.Point(12, 75)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(547, 100)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.TabIndex = 460
        '
        'bt_avanzate_naps2
        '
        Me.bt_avanzate_naps2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bt_avanzate_naps2.BackColor = System.Drawing.Color.Transparent
        Me.bt_avanzate_naps2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.bt_avanzate_naps2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_avanzate_naps2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.bt_avanzate_naps2.Image = CType(resources.GetObject("bt_avanzate_naps2.Image"), System.Drawing.Image)
        Me.bt_avanzate_naps2.Location = New System.Drawing.Point(309, 64)
        Me.bt_avanzate_naps2.Name = "bt_avanzate_naps2"
        Me.bt_avanzate_naps2.Size = New System.Drawing.Size(35, 34)
        Me.bt_avanzate_naps2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.bt_avanzate_naps2.TabIndex = 2204
        Me.bt_avanzate_naps2.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        Me.bt_avanzate_naps2.TextColor = System.Drawing.Color.Yellow
        Me.bt_avanzate_naps2.Visible = False
        '
        'ck_driver_avanzata
        '
        Me.ck_driver_avanzata.AutoSize = True
        Me.ck_driver_avanzata.BackColor = System.Drawing.Color.Transparent
        Me.ck_driver_avanzata.ForeColor = System.Drawing.Color.White
        Me.ck_driver_avanzata.Location = New System.Drawing.Point(207, 72)
        Me.ck_driver_avanzata.Name = "ck_driver_avanzata"
        Me.ck_driver_avanzata.Size = New System.Drawing.Size(101, 17)
        Me.ck_driver_avanzata.TabIndex = 2203
        Me.ck_driver_avanzata.TabStop = True
        Me.ck_driver_avanzata.Text = "Driver Avanzato"
        Me.ck_driver_avanzata.UseVisualStyleBackColor = False
        '
        'lista_sorgente
        '
        Me.lista_sorgente.DisplayMember = "Text"
        Me.lista_sorgente.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.lista_sorgente.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lista_sorgente.ForeColor = System.Drawing.Color.Black
        Me.lista_sorgente.FormattingEnabled = True
        Me.lista_sorgente.ItemHeight = 14
        Me.lista_sorgente.Location = New System.Drawing.Point(5, 42)
        Me.lista_sorgente.Name = "lista_sorgente"
        Me.lista_sorgente.Size = New System.Drawing.Size(388, 20)
        Me.lista_sorgente.Sorted = True
        Me.lista_sorgente.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.lista_sorgente.TabIndex = 2202
        '
        'versione_driver
        '
        Me.versione_driver.DisplayMember = "Text"
        Me.versione_driver.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.versione_driver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.versione_driver.ForeColor = System.Drawing.Color.Black
        Me.versione_driver.FormattingEnabled = True
        Me.versione_driver.ItemHeight = 14
        Me.versione_driver.Location = New System.Drawing.Point(425, 42)
        Me.versione_driver.Name = "versione_driver"
        Me.versione_driver.Size = New System.Drawing.Size(114, 20)
        Me.versione_driver.Sorted = True
        Me.versione_driver.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.versione_driver.TabIndex = 464
        '
        'ck_driver_twain
        '
        Me.ck_driver_twain.AutoSize = True
        Me.ck_driver_twain.BackColor = System.Drawing.Color.Transparent
        Me.ck_driver_twain.ForeColor = System.Drawing.Color.White
        Me.ck_driver_twain.Location = New System.Drawing.Point(101, 72)
        Me.ck_driver_twain.Name = "ck_driver_twain"
        Me.ck_driver_twain.Size = New System.Drawing.Size(85, 17)
        Me.ck_driver_twain.TabIndex = 463
        Me.ck_driver_twain.TabStop = True
        Me.ck_driver_twain.Text = "Driver Twain"
        Me.ck_driver_twain.UseVisualStyleBackColor = False
        '
        'ck_driver_wia
        '
        Me.ck_driver_wia.AutoSize = True
        Me.ck_driver_wia.BackColor = System.Drawing.Color.Transparent
        Me.ck_driver_wia.Checked = True
        Me.ck_driver_wia.ForeColor = System.Drawing.Color.White
        Me.ck_driver_wia.Location = New System.Drawing.Point(7, 72)
        Me.ck_driver_wia.Name = "ck_driver_wia"
        Me.ck_driver_wia.Size = New System.Drawing.Size(75, 17)
        Me.ck_driver_wia.TabIndex = 462
        Me.ck_driver_wia.TabStop = True
        Me.ck_driver_wia.Text = "Driver Wia"
        Me.ck_driver_wia.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(40, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(180, 13)
        Me.Label12.TabIndex = 461
        Me.Label12.Text = "Seleziona la sorgente d'acquisizione."
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 9)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 26)
        Me.PictureBox2.TabIndex = 460
        Me.PictureBox2.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(72, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(432, 14)
        Me.Label15.TabIndex = 465
        Me.Label15.Text = "Scansione Multi-Pagina da ADF usando il componente esterno NAPS2"
        '
        'capovolgi_front_retro
        '
        Me.capovolgi_front_retro.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.capovolgi_front_retro.Location = New System.Drawing.Point(19, 412)
        Me.capovolgi_front_retro.Name = "capovolgi_front_retro"
        Me.capovolgi_front_retro.Size = New System.Drawing.Size(173, 23)
        Me.capovolgi_front_retro.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.capovolgi_front_retro.TabIndex = 469
        Me.capovolgi_front_retro.Text = "Capovolgi pagine front-retro"
        '
        'adatta_pagina
        '
        Me.adatta_pagina.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.adatta_pagina.Location = New System.Drawing.Point(19, 381)
        Me.adatta_pagina.Name = "adatta_pagina"
        Me.adatta_pagina.Size = New System.Drawing.Size(173, 23)
        Me.adatta_pagina.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.adatta_pagina.TabIndex = 470
        Me.adatta_pagina.Text = "Adatta a dimensione pagina"
        '
        'Label_soglia_bianca
        '
        Me.Label_soglia_bianca.AutoSize = True
        Me.Label_soglia_bianca.Location = New System.Drawing.Point(467, 360)
        Me.Label_soglia_bianca.Name = "Label_soglia_bianca"
        Me.Label_soglia_bianca.Size = New System.Drawing.Size(27, 13)
        Me.Label_soglia_bianca.TabIndex = 472
        Me.Label_soglia_bianca.Text = "00%"
        '
        'allinea_pagine
        '
        Me.allinea_pagine.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.allinea_pagine.Location = New System.Drawing.Point(19, 440)
        Me.allinea_pagine.Name = "allinea_pagine"
        Me.allinea_pagine.Size = New System.Drawing.Size(195, 23)
        Me.allinea_pagine.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.allinea_pagine.TabIndex = 473
        Me.allinea_pagine.Text = "Allinea le pagine dopo la scansione"
        '
        'sopra
        '
        Me.sopra.BackColor = System.Drawing.Color.FromArgb(CType(CType(44, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.sopra.Controls.Add(Me.titolo_form)
        Me.sopra.Location = New System.Drawing.Point(0, 0)
        Me.sopra.Name = "sopra"
        Me.sopra.Size = New System.Drawing.Size(569, 33)
        Me.sopra.TabIndex = 1101
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!)
        Me.titolo_form.ForeColor = System.Drawing.Color.White
        Me.titolo_form.Location = New System.Drawing.Point(49, 5)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(183, 21)
        Me.titolo_form.TabIndex = 1
        Me.titolo_form.Text = "ACQUISIRE CON NAPS2"
        '
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'ck_ocr
        '
        Me.ck_ocr.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ck_ocr.Location = New System.Drawing.Point(19, 467)
        Me.ck_ocr.Name = "ck_ocr"
        Me.ck_ocr.Size = New System.Drawing.Size(322, 23)
        Me.ck_ocr.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.ck_ocr.TabIndex = 1102
        Me.ck_ocr.Text = "Attiva OCR per facilitare la ricerca del testo dal programma."
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(17, 220)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(542, 270)
        Me.TextBox1.TabIndex = 1103
        Me.TextBox1.Visible = False
        '
        'compressione
        '
        Me.compressione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.compressione.LabelWidth = 80
        Me.compressione.Location = New System.Drawing.Point(304, 331)
        Me.compressione.Name = "compressione"
        Me.compressione.Size = New System.Drawing.Size(257, 23)
        Me.compressione.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.compressione.TabIndex = 449
        Me.compressione.Text = "Qualità"
        Me.compressione.Value = 0
        '
        'contrasto
        '
        Me.contrasto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.contrasto.LabelWidth = 80
        Me.contrasto.Location = New System.Drawing.Point(304, 285)
        Me.contrasto.Maximum = 1000
        Me.contrasto.Minimum = -1000
        Me.contrasto.Name = "contrasto"
        Me.contrasto.Size = New System.Drawing.Size(257, 23)
        Me.contrasto.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.contrasto.TabIndex = 451
        Me.contrasto.Text = "Contrasto"
        Me.contrasto.Value = 0
        '
        'luminosita
        '
        Me.luminosita.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.luminosita.LabelWidth = 80
        Me.luminosita.Location = New System.Drawing.Point(304, 244)
        Me.luminosita.Maximum = 1000
        Me.luminosita.Minimum = -1000
        Me.luminosita.Name = "luminosita"
        Me.luminosita.Size = New System.Drawing.Size(257, 23)
        Me.luminosita.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.luminosita.TabIndex = 453
        Me.luminosita.Text = "Luminosità"
        Me.luminosita.Value = 0
        '
        'soglia_bianco
        '
        Me.soglia_bianco.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.soglia_bianco.LabelWidth = 100
        Me.soglia_bianco.Location = New System.Drawing.Point(281, 370)
        Me.soglia_bianco.Name = "soglia_bianco"
        Me.soglia_bianco.Size = New System.Drawing.Size(281, 23)
        Me.soglia_bianco.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeMobile2014
        Me.soglia_bianco.TabIndex = 471
        Me.soglia_bianco.Text = "Soglia di bianco"
        Me.soglia_bianco.Value = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        '_twain32
        '
        Me._twain32.AppProductName = "Saraff.Twain"
        Me._twain32.Country = Saraff.Twain.TwCountry.ITALY
        Me._twain32.IsTwain2Enable = True
        Me._twain32.Language = Saraff.Twain.TwLanguage.ITALIAN
        Me._twain32.Parent = Nothing
        Me._twain32.ShowUI = False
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
        'inseriscitramitenaps2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(569, 566)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.ck_ocr)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.allinea_pagine)
        Me.Controls.Add(Me.Label_soglia_bianca)
        Me.Controls.Add(Me.soglia_bianco)
        Me.Controls.Add(Me.adatta_pagina)
        Me.Controls.Add(Me.capovolgi_front_retro)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.elimina_page_vuote)
        Me.Controls.Add(Me.KryptonPanel4)
        Me.Controls.Add(Me.Label_luminosita)
        Me.Controls.Add(Me.luminosita)
        Me.Controls.Add(Me.Label_contrasto)
        Me.Controls.Add(Me.contrasto)
        Me.Controls.Add(Me.Label_qualita)
        Me.Controls.Add(Me.compressione)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.dpi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dimensione_pagina)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.scala)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.allineamento)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.prof_bit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.alimentazione_carta)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Controls.Add(Me.testo_out)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "inseriscitramitenaps2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Acquisizione Naps2"
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ck_interfaccia1 As System.Windows.Forms.RadioButton
    Friend WithEvents ck_interfaccia As System.Windows.Forms.RadioButton
    Friend WithEvents Label_luminosita As System.Windows.Forms.Label
    Friend WithEvents Label_contrasto As System.Windows.Forms.Label
    Friend WithEvents Label_qualita As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dpi As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dimensione_pagina As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents scala As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents allineamento As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents prof_bit As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents alimentazione_carta As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents testo_out As System.Windows.Forms.TextBox
    Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents elimina_page_vuote As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ck_driver_twain As System.Windows.Forms.RadioButton
    Friend WithEvents ck_driver_wia As System.Windows.Forms.RadioButton
    Friend WithEvents versione_driver As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents capovolgi_front_retro As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents adatta_pagina As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents Label_soglia_bianca As System.Windows.Forms.Label
    Friend WithEvents allinea_pagine As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents sopra As Guna.UI.WinForms.GunaPanel
    Friend WithEvents titolo_form As Guna.UI.WinForms.GunaLabel
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents ck_ocr As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents soglia_bianco As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents luminosita As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents contrasto As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents compressione As DevComponents.DotNetBar.Controls.Slider
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents _twain32 As Saraff.Twain.Twain32
    Friend WithEvents lista_sorgente As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents bt_avanzate_naps2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ck_driver_avanzata As System.Windows.Forms.RadioButton
    Private WithEvents bt_opzioni_scanner As System.Windows.Forms.Button
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
