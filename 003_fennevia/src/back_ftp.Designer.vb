<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class back_ftp
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(back_ftp))
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.id_inst = New System.Windows.Forms.TextBox()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.porta = New System.Windows.Forms.TextBox()
        Me.txtpsw = New System.Windows.Forms.TextBox()
        Me.txtuser = New System.Windows.Forms.TextBox()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButtonX2 = New DevComponents.DotNetBar.ButtonX()
        Me.donazione = New System.Windows.Forms.ComboBox()
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.scadenza = New System.Windows.Forms.TextBox()
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel5 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.cod = New System.Windows.Forms.TextBox()
        Me.verifica = New System.Windows.Forms.PictureBox()
        Me.cod_giorni = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KryptonPanel6 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel7 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel24 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonPanel8 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel9 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel10 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.titolo_form = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.barra_superiore = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.ButtonX3 = New DevComponents.DotNetBar.ButtonX()
        Me.trasferimento = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel4.SuspendLayout()
        CType(Me.KryptonPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel5.SuspendLayout()
        CType(Me.verifica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel6.SuspendLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel7.SuspendLayout()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel8.SuspendLayout()
        CType(Me.KryptonPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel9.SuspendLayout()
        CType(Me.KryptonPanel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel10.SuspendLayout()
        CType(Me.barra_superiore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'reflectionImage1
        '
        Me.reflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.reflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.reflectionImage1.Image = CType(resources.GetObject("reflectionImage1.Image"), System.Drawing.Image)
        Me.reflectionImage1.Location = New System.Drawing.Point(4, 33)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(186, 317)
        Me.reflectionImage1.TabIndex = 17
        '
        'id_inst
        '
        Me.id_inst.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.id_inst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.id_inst.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.id_inst.ForeColor = System.Drawing.Color.Black
        Me.id_inst.Location = New System.Drawing.Point(292, 84)
        Me.id_inst.Name = "id_inst"
        Me.id_inst.ReadOnly = True
        Me.id_inst.Size = New System.Drawing.Size(320, 21)
        Me.id_inst.TabIndex = 334
        Me.id_inst.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel3.Location = New System.Drawing.Point(208, 84)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(90, 21)
        Me.KryptonPanel3.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel3.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel3.TabIndex = 333
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(-1, 2)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(78, 17)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 196
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "ID dispositivo"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(290, 241)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(176, 21)
        Me.TextBox1.TabIndex = 336
        Me.TextBox1.Text = "ftp.backup-service.example"
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Location = New System.Drawing.Point(208, 241)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(90, 21)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.TabIndex = 335
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(0, 2)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(72, 17)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 196
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Indirizzo Ftp"
        '
        'porta
        '
        Me.porta.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.porta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.porta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.porta.ForeColor = System.Drawing.Color.Black
        Me.porta.Location = New System.Drawing.Point(527, 241)
        Me.porta.Name = "porta"
        Me.porta.ReadOnly = True
        Me.porta.Size = New System.Drawing.Size(85, 21)
        Me.porta.TabIndex = 337
        Me.porta.Text = "21"
        Me.porta.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtpsw
        '
        Me.txtpsw.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtpsw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtpsw.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpsw.ForeColor = System.Drawing.Color.Black
        Me.txtpsw.Location = New System.Drawing.Point(290, 1024)
        Me.txtpsw.Name = "txtpsw"
        Me.txtpsw.ReadOnly = True
        Me.txtpsw.Size = New System.Drawing.Size(320, 21)
        Me.txtpsw.TabIndex = 340
        Me.txtpsw.UseSystemPasswordChar = True
        '
        'txtuser
        '
        Me.txtuser.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtuser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtuser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuser.ForeColor = System.Drawing.Color.Black
        Me.txtuser.Location = New System.Drawing.Point(304, 278)
        Me.txtuser.Name = "txtuser"
        Me.txtuser.ReadOnly = True
        Me.txtuser.Size = New System.Drawing.Size(306, 21)
        Me.txtuser.TabIndex = 339
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel2.Location = New System.Drawing.Point(208, 278)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(100, 21)
        Me.KryptonPanel2.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.TabIndex = 338
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(-1, 3)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(60, 17)
        Me.KryptonLabel4.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel4.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel4.TabIndex = 196
        Me.KryptonLabel4.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel4.Values.Text = "Username"
        '
        'ButtonX2
        '
        Me.ButtonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX2.Image = CType(resources.GetObject("ButtonX2.Image"), System.Drawing.Image)
        Me.ButtonX2.Location = New System.Drawing.Point(532, 175)
        Me.ButtonX2.Name = "ButtonX2"
        Me.ButtonX2.Size = New System.Drawing.Size(79, 23)
        Me.ButtonX2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX2.TabIndex = 343
        Me.ButtonX2.Text = "Donazione"
        Me.ButtonX2.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'donazione
        '
        Me.donazione.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.donazione.FormattingEnabled = True
        Me.donazione.Location = New System.Drawing.Point(272, 112)
        Me.donazione.Name = "donazione"
        Me.donazione.Size = New System.Drawing.Size(137, 21)
        Me.donazione.TabIndex = 344
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPanel4.Location = New System.Drawing.Point(208, 112)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(66, 21)
        Me.KryptonPanel4.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.TabIndex = 346
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(-1, 2)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(62, 17)
        Me.KryptonLabel7.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel7.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel7.TabIndex = 196
        Me.KryptonLabel7.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel7.Values.Text = "Donazione"
        '
        'scadenza
        '
        Me.scadenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.scadenza.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.scadenza.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scadenza.ForeColor = System.Drawing.Color.Black
        Me.scadenza.Location = New System.Drawing.Point(501, 112)
        Me.scadenza.Name = "scadenza"
        Me.scadenza.ReadOnly = True
        Me.scadenza.Size = New System.Drawing.Size(111, 21)
        Me.scadenza.TabIndex = 347
        Me.scadenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(-1, -1)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(405, 17)
        Me.KryptonLabel9.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel9.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel9.TabIndex = 196
        Me.KryptonLabel9.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel9.Values.Text = "Codice Bonus ( Se hai un codice sconto inseriscilo sotto per avere giorni gratis)"
        '
        'KryptonPanel5
        '
        Me.KryptonPanel5.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPanel5.Location = New System.Drawing.Point(207, 152)
        Me.KryptonPanel5.Name = "KryptonPanel5"
        Me.KryptonPanel5.Size = New System.Drawing.Size(405, 16)
        Me.KryptonPanel5.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel5.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel5.TabIndex = 349
        '
        'cod
        '
        Me.cod.BackColor = System.Drawing.Color.PowderBlue
        Me.cod.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cod.ForeColor = System.Drawing.Color.Black
        Me.cod.Location = New System.Drawing.Point(208, 176)
        Me.cod.MaxLength = 14
        Me.cod.Name = "cod"
        Me.cod.Size = New System.Drawing.Size(120, 21)
        Me.cod.TabIndex = 354
        Me.cod.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'verifica
        '
        Me.verifica.Image = CType(resources.GetObject("verifica.Image"), System.Drawing.Image)
        Me.verifica.Location = New System.Drawing.Point(509, 177)
        Me.verifica.Name = "verifica"
        Me.verifica.Size = New System.Drawing.Size(20, 18)
        Me.verifica.TabIndex = 356
        Me.verifica.TabStop = False
        '
        'cod_giorni
        '
        Me.cod_giorni.BackColor = System.Drawing.Color.LightSteelBlue
        Me.cod_giorni.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cod_giorni.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cod_giorni.ForeColor = System.Drawing.Color.Black
        Me.cod_giorni.Location = New System.Drawing.Point(348, 176)
        Me.cod_giorni.Name = "cod_giorni"
        Me.cod_giorni.Size = New System.Drawing.Size(157, 21)
        Me.cod_giorni.TabIndex = 361
        Me.cod_giorni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(334, 180)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 362
        Me.Label1.Text = "-"
        '
        'KryptonPanel6
        '
        Me.KryptonPanel6.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPanel6.Location = New System.Drawing.Point(208, 53)
        Me.KryptonPanel6.Name = "KryptonPanel6"
        Me.KryptonPanel6.Size = New System.Drawing.Size(404, 20)
        Me.KryptonPanel6.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.KryptonPanel6.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KryptonPanel6.TabIndex = 366
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(2, 2)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(124, 17)
        Me.KryptonLabel8.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel8.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel8.TabIndex = 196
        Me.KryptonLabel8.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel8.Values.Text = "Attivazione del servizio"
        '
        'KryptonPanel7
        '
        Me.KryptonPanel7.Controls.Add(Me.KryptonLabel10)
        Me.KryptonPanel7.Location = New System.Drawing.Point(206, 210)
        Me.KryptonPanel7.Name = "KryptonPanel7"
        Me.KryptonPanel7.Size = New System.Drawing.Size(404, 20)
        Me.KryptonPanel7.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.KryptonPanel7.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.KryptonPanel7.TabIndex = 367
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.Location = New System.Drawing.Point(2, 2)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(142, 17)
        Me.KryptonLabel10.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel10.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel10.TabIndex = 196
        Me.KryptonLabel10.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel10.Values.Text = "Impostazioni per il backup"
        '
        'KryptonPanel24
        '
        Me.KryptonPanel24.Location = New System.Drawing.Point(0, 326)
        Me.KryptonPanel24.Name = "KryptonPanel24"
        Me.KryptonPanel24.Size = New System.Drawing.Size(623, 3)
        Me.KryptonPanel24.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel24.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.KryptonPanel24.TabIndex = 369
        '
        'KryptonPanel8
        '
        Me.KryptonPanel8.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel8.Location = New System.Drawing.Point(415, 112)
        Me.KryptonPanel8.Name = "KryptonPanel8"
        Me.KryptonPanel8.Size = New System.Drawing.Size(96, 21)
        Me.KryptonPanel8.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel8.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel8.TabIndex = 370
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(-1, 2)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(84, 17)
        Me.KryptonLabel5.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel5.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel5.TabIndex = 196
        Me.KryptonLabel5.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel5.Values.Text = "Data Scadenza"
        '
        'KryptonPanel9
        '
        Me.KryptonPanel9.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel9.Location = New System.Drawing.Point(471, 241)
        Me.KryptonPanel9.Name = "KryptonPanel9"
        Me.KryptonPanel9.Size = New System.Drawing.Size(72, 21)
        Me.KryptonPanel9.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel9.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel9.TabIndex = 371
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(1, 2)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(36, 17)
        Me.KryptonLabel2.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel2.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel2.TabIndex = 196
        Me.KryptonLabel2.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel2.Values.Text = "Porta"
        '
        'KryptonPanel10
        '
        Me.KryptonPanel10.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPanel10.Location = New System.Drawing.Point(208, 1024)
        Me.KryptonPanel10.Name = "KryptonPanel10"
        Me.KryptonPanel10.Size = New System.Drawing.Size(89, 21)
        Me.KryptonPanel10.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel10.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel10.TabIndex = 372
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(1, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(57, 17)
        Me.KryptonLabel3.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel3.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel3.TabIndex = 196
        Me.KryptonLabel3.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel3.Values.Text = "Password"
        '
        'titolo_form
        '
        Me.titolo_form.AutoSize = True
        Me.titolo_form.BackColor = System.Drawing.Color.Transparent
        Me.titolo_form.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo_form.ForeColor = System.Drawing.Color.Silver
        Me.titolo_form.Location = New System.Drawing.Point(245, 8)
        Me.titolo_form.Name = "titolo_form"
        Me.titolo_form.Size = New System.Drawing.Size(147, 15)
        Me.titolo_form.TabIndex = 442
        Me.titolo_form.Text = "BACKUP / RESTORE FTP"
        Me.titolo_form.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'bt_chiudi
        '
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(604, 6)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(15, 13)
        Me.bt_chiudi.TabIndex = 443
        Me.bt_chiudi.Text = "X"
        '
        'barra_superiore
        '
        Me.barra_superiore.Location = New System.Drawing.Point(-12, 31)
        Me.barra_superiore.Name = "barra_superiore"
        Me.barra_superiore.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.ProfessionalSystem
        Me.barra_superiore.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelSeparator
        Me.barra_superiore.Size = New System.Drawing.Size(692, 3)
        Me.barra_superiore.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.barra_superiore.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(103, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.barra_superiore.TabIndex = 444
        '
        'ButtonX3
        '
        Me.ButtonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX3.Image = CType(resources.GetObject("ButtonX3.Image"), System.Drawing.Image)
        Me.ButtonX3.Location = New System.Drawing.Point(458, 341)
        Me.ButtonX3.Name = "ButtonX3"
        Me.ButtonX3.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.ButtonX3.Size = New System.Drawing.Size(149, 23)
        Me.ButtonX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX3.TabIndex = 454
        Me.ButtonX3.Text = "&Visualizza i Backup"
        '
        'trasferimento
        '
        Me.trasferimento.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.trasferimento.Cursor = System.Windows.Forms.Cursors.Hand
        Me.trasferimento.Image = CType(resources.GetObject("trasferimento.Image"), System.Drawing.Image)
        Me.trasferimento.Location = New System.Drawing.Point(191, 341)
        Me.trasferimento.Name = "trasferimento"
        Me.trasferimento.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.trasferimento.Size = New System.Drawing.Size(219, 23)
        Me.trasferimento.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.trasferimento.TabIndex = 455
        Me.trasferimento.Text = "&Avvia trasferimento ultimo Backup"
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonX1.Image = CType(resources.GetObject("ButtonX1.Image"), System.Drawing.Image)
        Me.ButtonX1.Location = New System.Drawing.Point(17, 341)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.ButtonX1.Size = New System.Drawing.Size(125, 23)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.TabIndex = 456
        Me.ButtonX1.Text = "&Verifica Servizio"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(1, 329)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(622, 46)
        Me.Panel1.TabIndex = 457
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
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'back_ftp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 376)
        Me.Controls.Add(Me.ButtonX1)
        Me.Controls.Add(Me.trasferimento)
        Me.Controls.Add(Me.ButtonX3)
        Me.Controls.Add(Me.titolo_form)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.barra_superiore)
        Me.Controls.Add(Me.txtpsw)
        Me.Controls.Add(Me.KryptonPanel10)
        Me.Controls.Add(Me.porta)
        Me.Controls.Add(Me.KryptonPanel9)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.scadenza)
        Me.Controls.Add(Me.KryptonPanel8)
        Me.Controls.Add(Me.donazione)
        Me.Controls.Add(Me.id_inst)
        Me.Controls.Add(Me.KryptonPanel24)
        Me.Controls.Add(Me.KryptonPanel7)
        Me.Controls.Add(Me.KryptonPanel6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cod_giorni)
        Me.Controls.Add(Me.verifica)
        Me.Controls.Add(Me.cod)
        Me.Controls.Add(Me.KryptonPanel5)
        Me.Controls.Add(Me.KryptonPanel4)
        Me.Controls.Add(Me.ButtonX2)
        Me.Controls.Add(Me.txtuser)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.KryptonPanel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.reflectionImage1)
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "back_ftp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        CType(Me.KryptonPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel5.ResumeLayout(False)
        Me.KryptonPanel5.PerformLayout()
        CType(Me.verifica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel6.ResumeLayout(False)
        Me.KryptonPanel6.PerformLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel7.ResumeLayout(False)
        Me.KryptonPanel7.PerformLayout()
        CType(Me.KryptonPanel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel8.ResumeLayout(False)
        Me.KryptonPanel8.PerformLayout()
        CType(Me.KryptonPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel9.ResumeLayout(False)
        Me.KryptonPanel9.PerformLayout()
        CType(Me.KryptonPanel10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel10.ResumeLayout(False)
        Me.KryptonPanel10.PerformLayout()
        CType(Me.barra_superiore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents id_inst As System.Windows.Forms.TextBox
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents porta As System.Windows.Forms.TextBox
    Friend WithEvents txtpsw As System.Windows.Forms.TextBox
    Friend WithEvents txtuser As System.Windows.Forms.TextBox
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents donazione As ComboBox
    Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents scadenza As TextBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel5 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents cod As TextBox
    Friend WithEvents verifica As PictureBox
    Friend WithEvents cod_giorni As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents KryptonPanel6 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel7 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel24 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonPanel8 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel9 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel10 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents titolo_form As System.Windows.Forms.Label
    Friend WithEvents bt_chiudi As System.Windows.Forms.Label
    Friend WithEvents barra_superiore As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents trasferimento As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
