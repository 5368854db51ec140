<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class psw_provvisoria
    Inherits DevComponents.DotNetBar.Office2007Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(psw_provvisoria))
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel3 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.bt_login = New DevComponents.DotNetBar.ButtonX()
        Me.panelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.psw = New System.Windows.Forms.TextBox()
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.autosavedropbox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.autosaveonedrive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.autosavepersonalizzato = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.autosavegoogledrive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.percorso_personalizzato = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.giorno_ultimobackup = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.percorso_googledrive = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.percorso_onedrive = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.percorsodropbox = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.reportupdate = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.controlloaggok = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ultimapulizia = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.smtp_EnableSsl = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.smtp_credentials = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.smtp_porta = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.smtp = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.smtp_psw = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.percorsoversione = New System.Windows.Forms.TextBox()
        Me.percorsoupdate = New System.Windows.Forms.TextBox()
        Me.PercosoStandard = New System.Windows.Forms.TextBox()
        Me.smtp_user = New System.Windows.Forms.TextBox()
        Me.combo_skin = New System.Windows.Forms.ComboBox()
        Me.percorsoback = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.percorsodoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.percorsodb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.id_provvisorio = New System.Windows.Forms.TextBox()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Location = New System.Drawing.Point(166, 77)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(134, 17)
        Me.KryptonPanel1.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel1.TabIndex = 337
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(-1, 0)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(123, 17)
        Me.KryptonLabel1.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel1.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel1.TabIndex = 196
        Me.KryptonLabel1.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel1.Values.Text = "Password Provvisoria :"
        '
        'KryptonPanel3
        '
        Me.KryptonPanel3.Controls.Add(Me.KryptonLabel6)
        Me.KryptonPanel3.Location = New System.Drawing.Point(166, 33)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(155, 17)
        Me.KryptonPanel3.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel3.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel3.TabIndex = 336
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(-1, 0)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(88, 17)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 196
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "ID provvisorio :"
        '
        'bt_login
        '
        Me.bt_login.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.bt_login.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.bt_login.Image = CType(resources.GetObject("bt_login.Image"), System.Drawing.Image)
        Me.bt_login.Location = New System.Drawing.Point(242, 125)
        Me.bt_login.Name = "bt_login"
        Me.bt_login.Size = New System.Drawing.Size(125, 23)
        Me.bt_login.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.bt_login.TabIndex = 334
        Me.bt_login.Text = "Reset Password"
        Me.bt_login.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'panelEx1
        '
        Me.panelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.panelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.panelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelEx1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelEx1.Location = New System.Drawing.Point(0, 0)
        Me.panelEx1.Name = "panelEx1"
        Me.panelEx1.Size = New System.Drawing.Size(380, 22)
        Me.panelEx1.Style.BackColor1.Color = System.Drawing.Color.Silver
        Me.panelEx1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.panelEx1.Style.ForeColor.Color = System.Drawing.Color.Black
        Me.panelEx1.Style.GradientAngle = 90
        Me.panelEx1.Style.MarginLeft = 8
        Me.panelEx1.TabIndex = 333
        Me.panelEx1.Text = "FENNEVIA - Password Provvisoria"
        '
        'psw
        '
        Me.psw.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.psw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.psw.ForeColor = System.Drawing.Color.Blue
        Me.psw.Location = New System.Drawing.Point(166, 95)
        Me.psw.Name = "psw"
        Me.psw.Size = New System.Drawing.Size(199, 20)
        Me.psw.TabIndex = 328
        Me.psw.UseSystemPasswordChar = True
        '
        'reflectionImage1
        '
        Me.reflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.reflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.reflectionImage1.Image = CType(resources.GetObject("reflectionImage1.Image"), System.Drawing.Image)
        Me.reflectionImage1.Location = New System.Drawing.Point(6, 1)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(139, 211)
        Me.reflectionImage1.TabIndex = 332
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.autosavedropbox)
        Me.GroupBox2.Controls.Add(Me.autosaveonedrive)
        Me.GroupBox2.Controls.Add(Me.autosavepersonalizzato)
        Me.GroupBox2.Controls.Add(Me.autosavegoogledrive)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.percorso_personalizzato)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.giorno_ultimobackup)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.percorso_googledrive)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.percorso_onedrive)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.percorsodropbox)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txt_email)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.reportupdate)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.controlloaggok)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.ultimapulizia)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.smtp_EnableSsl)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.smtp_credentials)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.smtp_porta)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.smtp)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.smtp_psw)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.percorsoversione)
        Me.GroupBox2.Controls.Add(Me.percorsoupdate)
        Me.GroupBox2.Controls.Add(Me.PercosoStandard)
        Me.GroupBox2.Controls.Add(Me.smtp_user)
        Me.GroupBox2.Controls.Add(Me.combo_skin)
        Me.GroupBox2.Controls.Add(Me.percorsoback)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.percorsodoc)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.percorsodb)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(35, 42)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(10, 10)
        Me.GroupBox2.TabIndex = 330
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Database"
        '
        'autosavedropbox
        '
        Me.autosavedropbox.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosavedropbox.Location = New System.Drawing.Point(139, 0)
        Me.autosavedropbox.Name = "autosavedropbox"
        Me.autosavedropbox.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.autosavedropbox.Size = New System.Drawing.Size(74, 20)
        Me.autosavedropbox.TabIndex = 52
        Me.autosavedropbox.Text = "Attiva"
        Me.autosavedropbox.Values.Image = CType(resources.GetObject("autosavedropbox.Values.Image"), System.Drawing.Image)
        Me.autosavedropbox.Values.Text = "Attiva"
        '
        'autosaveonedrive
        '
        Me.autosaveonedrive.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosaveonedrive.Location = New System.Drawing.Point(219, 3)
        Me.autosaveonedrive.Name = "autosaveonedrive"
        Me.autosaveonedrive.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.autosaveonedrive.Size = New System.Drawing.Size(74, 20)
        Me.autosaveonedrive.TabIndex = 55
        Me.autosaveonedrive.Text = "Attiva"
        Me.autosaveonedrive.Values.Image = CType(resources.GetObject("autosaveonedrive.Values.Image"), System.Drawing.Image)
        Me.autosaveonedrive.Values.Text = "Attiva"
        '
        'autosavepersonalizzato
        '
        Me.autosavepersonalizzato.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosavepersonalizzato.Location = New System.Drawing.Point(188, 3)
        Me.autosavepersonalizzato.Name = "autosavepersonalizzato"
        Me.autosavepersonalizzato.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.autosavepersonalizzato.Size = New System.Drawing.Size(74, 20)
        Me.autosavepersonalizzato.TabIndex = 54
        Me.autosavepersonalizzato.Text = "Attiva"
        Me.autosavepersonalizzato.Values.Image = CType(resources.GetObject("autosavepersonalizzato.Values.Image"), System.Drawing.Image)
        Me.autosavepersonalizzato.Values.Text = "Attiva"
        '
        'autosavegoogledrive
        '
        Me.autosavegoogledrive.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.autosavegoogledrive.Location = New System.Drawing.Point(187, 3)
        Me.autosavegoogledrive.Name = "autosavegoogledrive"
        Me.autosavegoogledrive.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2007Black
        Me.autosavegoogledrive.Size = New System.Drawing.Size(74, 20)
        Me.autosavegoogledrive.TabIndex = 53
        Me.autosavegoogledrive.Text = "Attiva"
        Me.autosavegoogledrive.Values.Image = CType(resources.GetObject("autosavegoogledrive.Values.Image"), System.Drawing.Image)
        Me.autosavegoogledrive.Values.Text = "Attiva"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(7, 499)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(84, 13)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "P.personalizzato"
        '
        'percorso_personalizzato
        '
        Me.percorso_personalizzato.Location = New System.Drawing.Point(82, 496)
        Me.percorso_personalizzato.Name = "percorso_personalizzato"
        Me.percorso_personalizzato.Size = New System.Drawing.Size(432, 20)
        Me.percorso_personalizzato.TabIndex = 50
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 529)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(107, 13)
        Me.Label18.TabIndex = 49
        Me.Label18.Text = "Giorno_ultimobackup"
        '
        'giorno_ultimobackup
        '
        Me.giorno_ultimobackup.Location = New System.Drawing.Point(254, 522)
        Me.giorno_ultimobackup.Name = "giorno_ultimobackup"
        Me.giorno_ultimobackup.Size = New System.Drawing.Size(266, 20)
        Me.giorno_ultimobackup.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 474)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "P.Googledrive"
        '
        'percorso_googledrive
        '
        Me.percorso_googledrive.Location = New System.Drawing.Point(82, 471)
        Me.percorso_googledrive.Name = "percorso_googledrive"
        Me.percorso_googledrive.Size = New System.Drawing.Size(432, 20)
        Me.percorso_googledrive.TabIndex = 46
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 448)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 13)
        Me.Label21.TabIndex = 45
        Me.Label21.Text = "P.Onedrive"
        '
        'percorso_onedrive
        '
        Me.percorso_onedrive.Location = New System.Drawing.Point(77, 445)
        Me.percorso_onedrive.Name = "percorso_onedrive"
        Me.percorso_onedrive.Size = New System.Drawing.Size(442, 20)
        Me.percorso_onedrive.TabIndex = 44
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(11, 422)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(58, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "P.DropBox"
        '
        'percorsodropbox
        '
        Me.percorsodropbox.Location = New System.Drawing.Point(77, 419)
        Me.percorsodropbox.Name = "percorsodropbox"
        Me.percorsodropbox.Size = New System.Drawing.Size(442, 20)
        Me.percorsodropbox.TabIndex = 42
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(36, 398)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Email"
        '
        'txt_email
        '
        Me.txt_email.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txt_email.Location = New System.Drawing.Point(78, 393)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(441, 20)
        Me.txt_email.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 189)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "Report"
        '
        'reportupdate
        '
        Me.reportupdate.Location = New System.Drawing.Point(77, 186)
        Me.reportupdate.Multiline = True
        Me.reportupdate.Name = "reportupdate"
        Me.reportupdate.Size = New System.Drawing.Size(442, 20)
        Me.reportupdate.TabIndex = 38
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 166)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "UpdateOk"
        '
        'controlloaggok
        '
        Me.controlloaggok.Location = New System.Drawing.Point(77, 163)
        Me.controlloaggok.Name = "controlloaggok"
        Me.controlloaggok.Size = New System.Drawing.Size(442, 20)
        Me.controlloaggok.TabIndex = 36
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 371)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Ultim.Pulizia"
        '
        'ultimapulizia
        '
        Me.ultimapulizia.Location = New System.Drawing.Point(77, 367)
        Me.ultimapulizia.Name = "ultimapulizia"
        Me.ultimapulizia.Size = New System.Drawing.Size(442, 20)
        Me.ultimapulizia.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(282, 351)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(54, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "EnableSsl"
        '
        'smtp_EnableSsl
        '
        Me.smtp_EnableSsl.Location = New System.Drawing.Point(337, 345)
        Me.smtp_EnableSsl.Name = "smtp_EnableSsl"
        Me.smtp_EnableSsl.Size = New System.Drawing.Size(73, 20)
        Me.smtp_EnableSsl.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(136, 350)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 31
        Me.Label14.Text = "Credentials"
        '
        'smtp_credentials
        '
        Me.smtp_credentials.Location = New System.Drawing.Point(201, 346)
        Me.smtp_credentials.Name = "smtp_credentials"
        Me.smtp_credentials.Size = New System.Drawing.Size(73, 20)
        Me.smtp_credentials.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(42, 347)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 29
        Me.Label13.Text = "porta"
        '
        'smtp_porta
        '
        Me.smtp_porta.Location = New System.Drawing.Point(77, 343)
        Me.smtp_porta.Name = "smtp_porta"
        Me.smtp_porta.Size = New System.Drawing.Size(53, 20)
        Me.smtp_porta.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(43, 321)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Smtp"
        '
        'smtp
        '
        Me.smtp.Location = New System.Drawing.Point(78, 317)
        Me.smtp.Name = "smtp"
        Me.smtp.Size = New System.Drawing.Size(442, 20)
        Me.smtp.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Smtp_psw"
        '
        'smtp_psw
        '
        Me.smtp_psw.Location = New System.Drawing.Point(78, 291)
        Me.smtp_psw.Name = "smtp_psw"
        Me.smtp_psw.Size = New System.Drawing.Size(442, 20)
        Me.smtp_psw.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 268)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Smtp_user"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(30, 242)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Percorsi"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(28, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Versione"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(34, 140)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Update"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Skin"
        '
        'percorsoversione
        '
        Me.percorsoversione.Location = New System.Drawing.Point(77, 210)
        Me.percorsoversione.Name = "percorsoversione"
        Me.percorsoversione.Size = New System.Drawing.Size(442, 20)
        Me.percorsoversione.TabIndex = 18
        '
        'percorsoupdate
        '
        Me.percorsoupdate.Location = New System.Drawing.Point(77, 137)
        Me.percorsoupdate.Name = "percorsoupdate"
        Me.percorsoupdate.Size = New System.Drawing.Size(442, 20)
        Me.percorsoupdate.TabIndex = 17
        '
        'PercosoStandard
        '
        Me.PercosoStandard.Location = New System.Drawing.Point(77, 238)
        Me.PercosoStandard.Name = "PercosoStandard"
        Me.PercosoStandard.Size = New System.Drawing.Size(442, 20)
        Me.PercosoStandard.TabIndex = 16
        '
        'smtp_user
        '
        Me.smtp_user.Location = New System.Drawing.Point(77, 264)
        Me.smtp_user.Name = "smtp_user"
        Me.smtp_user.Size = New System.Drawing.Size(442, 20)
        Me.smtp_user.TabIndex = 15
        '
        'combo_skin
        '
        Me.combo_skin.FormattingEnabled = True
        Me.combo_skin.Location = New System.Drawing.Point(77, 110)
        Me.combo_skin.Name = "combo_skin"
        Me.combo_skin.Size = New System.Drawing.Size(442, 21)
        Me.combo_skin.TabIndex = 14
        '
        'percorsoback
        '
        Me.percorsoback.Location = New System.Drawing.Point(77, 84)
        Me.percorsoback.Name = "percorsoback"
        Me.percorsoback.Size = New System.Drawing.Size(442, 20)
        Me.percorsoback.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Percorso Back"
        '
        'percorsodoc
        '
        Me.percorsodoc.Location = New System.Drawing.Point(77, 55)
        Me.percorsodoc.Name = "percorsodoc"
        Me.percorsodoc.Size = New System.Drawing.Size(442, 20)
        Me.percorsodoc.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Percorso doc"
        '
        'percorsodb
        '
        Me.percorsodb.Location = New System.Drawing.Point(77, 29)
        Me.percorsodb.Name = "percorsodb"
        Me.percorsodb.Size = New System.Drawing.Size(442, 20)
        Me.percorsodb.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 32)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(64, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Percorso db"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(19, 42)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(10, 10)
        Me.Button1.TabIndex = 329
        Me.Button1.Text = "Login"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'id_provvisorio
        '
        Me.id_provvisorio.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.id_provvisorio.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.id_provvisorio.ForeColor = System.Drawing.Color.Blue
        Me.id_provvisorio.Location = New System.Drawing.Point(166, 51)
        Me.id_provvisorio.Name = "id_provvisorio"
        Me.id_provvisorio.ReadOnly = True
        Me.id_provvisorio.Size = New System.Drawing.Size(199, 20)
        Me.id_provvisorio.TabIndex = 338
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Location = New System.Drawing.Point(-33, 152)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.Size = New System.Drawing.Size(447, 10)
        Me.KryptonPanel2.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel2.TabIndex = 395
        '
        'psw_provvisoria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 168)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Controls.Add(Me.psw)
        Me.Controls.Add(Me.id_provvisorio)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.KryptonPanel3)
        Me.Controls.Add(Me.bt_login)
        Me.Controls.Add(Me.panelEx1)
        Me.Controls.Add(Me.reflectionImage1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Button1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "psw_provvisoria"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password Provvisoria"
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonPanel3 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents bt_login As DevComponents.DotNetBar.ButtonX
    Friend WithEvents panelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents psw As System.Windows.Forms.TextBox
    Friend WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents autosavedropbox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents autosaveonedrive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents autosavepersonalizzato As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents autosavegoogledrive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents percorso_personalizzato As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents giorno_ultimobackup As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents percorso_googledrive As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents percorso_onedrive As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents percorsodropbox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txt_email As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents reportupdate As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents controlloaggok As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ultimapulizia As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents smtp_EnableSsl As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents smtp_credentials As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents smtp_porta As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents smtp As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents smtp_psw As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents percorsoversione As System.Windows.Forms.TextBox
    Friend WithEvents percorsoupdate As System.Windows.Forms.TextBox
    Friend WithEvents PercosoStandard As System.Windows.Forms.TextBox
    Friend WithEvents smtp_user As System.Windows.Forms.TextBox
    Friend WithEvents combo_skin As System.Windows.Forms.ComboBox
    Friend WithEvents percorsoback As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents percorsodoc As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents percorsodb As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents id_provvisorio As System.Windows.Forms.TextBox
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
End Class
