<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.percorsoback = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.percorsodoc = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.percorsodb = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PercosoStandard = New System.Windows.Forms.TextBox()
        Me.styleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.testo = New System.Windows.Forms.Label()
        Me.bk_db = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.bk_doc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.scritta = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ProgressBar2 = New Guna.UI.WinForms.GunaProgressBar()
        Me.ProgressBar1 = New Guna.UI.WinForms.GunaCircleProgressBar()
        Me.GunaLabel3 = New Guna.UI.WinForms.GunaLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.chiudi = New System.Windows.Forms.Timer(Me.components)
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.Controls.Add(Me.percorsoback)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.percorsodoc)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.percorsodb)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(551, 485)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(525, 151)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Database"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(124, 111)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(121, 21)
        Me.ComboBox1.TabIndex = 12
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
        'PercosoStandard
        '
        Me.PercosoStandard.Location = New System.Drawing.Point(786, 459)
        Me.PercosoStandard.Name = "PercosoStandard"
        Me.PercosoStandard.Size = New System.Drawing.Size(10, 20)
        Me.PercosoStandard.TabIndex = 10
        Me.PercosoStandard.Visible = False
        '
        'styleManager1
        '
        Me.styleManager1.ManagerColorTint = System.Drawing.Color.White
        Me.styleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Metro
        Me.styleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.White, System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer)))
        '
        'testo
        '
        Me.testo.AutoSize = True
        Me.testo.BackColor = System.Drawing.Color.Transparent
        Me.testo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.testo.Location = New System.Drawing.Point(115, 562)
        Me.testo.Name = "testo"
        Me.testo.Size = New System.Drawing.Size(19, 13)
        Me.testo.TabIndex = 21
        Me.testo.Text = "    "
        '
        'bk_db
        '
        Me.bk_db.Checked = True
        Me.bk_db.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bk_db.Enabled = False
        Me.bk_db.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.bk_db.Location = New System.Drawing.Point(13, 133)
        Me.bk_db.Name = "bk_db"
        Me.bk_db.Size = New System.Drawing.Size(230, 20)
        Me.bk_db.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.bk_db.TabIndex = 222
        Me.bk_db.Text = "Crea una copia di backup dell'archivio"
        Me.bk_db.Values.Text = "Crea una copia di backup dell'archivio"
        '
        'bk_doc
        '
        Me.bk_doc.Checked = True
        Me.bk_doc.CheckState = System.Windows.Forms.CheckState.Checked
        Me.bk_doc.Enabled = False
        Me.bk_doc.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.bk_doc.Location = New System.Drawing.Point(13, 107)
        Me.bk_doc.Name = "bk_doc"
        Me.bk_doc.Size = New System.Drawing.Size(243, 20)
        Me.bk_doc.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.bk_doc.TabIndex = 221
        Me.bk_doc.Text = "Crea una copia di backup dei documenti"
        Me.bk_doc.Values.Text = "Crea una copia di backup dei documenti"
        '
        'scritta
        '
        Me.scritta.AutoSize = True
        Me.scritta.BackColor = System.Drawing.Color.Transparent
        Me.scritta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.scritta.ForeColor = System.Drawing.Color.White
        Me.scritta.Location = New System.Drawing.Point(4, 171)
        Me.scritta.Name = "scritta"
        Me.scritta.Size = New System.Drawing.Size(83, 13)
        Me.scritta.TabIndex = 343
        Me.scritta.Text = ".....              "
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Fennevia - Backup Automatico"
        Me.NotifyIcon1.Visible = True
        '
        'ProgressBar2
        '
        Me.ProgressBar2.BackColor = System.Drawing.Color.Transparent
        Me.ProgressBar2.BorderColor = System.Drawing.Color.Transparent
        Me.ProgressBar2.BorderSize = 1
        Me.ProgressBar2.ColorStyle = Guna.UI.WinForms.ColorStyle.Light
        Me.ProgressBar2.IdleColor = System.Drawing.Color.Gainsboro
        Me.ProgressBar2.Location = New System.Drawing.Point(0, 195)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.ProgressMaxColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBar2.ProgressMinColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(88, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBar2.Size = New System.Drawing.Size(355, 5)
        Me.ProgressBar2.TabIndex = 624
        '
        'ProgressBar1
        '
        Me.ProgressBar1.AnimationSpeed = 0.6!
        Me.ProgressBar1.BaseColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.ProgressBar1.Font = New System.Drawing.Font("Segoe UI Semilight", 10.0!)
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.ProgressBar1.IdleColor = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(63, Byte), Integer))
        Me.ProgressBar1.IdleOffset = 21
        Me.ProgressBar1.Image = Nothing
        Me.ProgressBar1.ImageSize = New System.Drawing.Size(52, 52)
        Me.ProgressBar1.LineEndCap = System.Drawing.Drawing2D.LineCap.RoundAnchor
        Me.ProgressBar1.LineStartCap = System.Drawing.Drawing2D.LineCap.DiamondAnchor
        Me.ProgressBar1.Location = New System.Drawing.Point(258, 94)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.ProgressMaxColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.ProgressBar1.ProgressMinColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(206, Byte), Integer), CType(CType(155, Byte), Integer))
        Me.ProgressBar1.ProgressOffset = 10
        Me.ProgressBar1.ProgressThickness = 6
        Me.ProgressBar1.Size = New System.Drawing.Size(85, 83)
        Me.ProgressBar1.TabIndex = 627
        Me.ProgressBar1.TextRenderingHint = Guna.UI.WinForms.DrawingTextRenderingHint.ClearTypeGridFit
        Me.ProgressBar1.UseProgressPercentText = True
        Me.ProgressBar1.Value = 100
        '
        'GunaLabel3
        '
        Me.GunaLabel3.AutoSize = True
        Me.GunaLabel3.BackColor = System.Drawing.Color.Transparent
        Me.GunaLabel3.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.GunaLabel3.ForeColor = System.Drawing.Color.DarkSeaGreen
        Me.GunaLabel3.Location = New System.Drawing.Point(34, 18)
        Me.GunaLabel3.Name = "GunaLabel3"
        Me.GunaLabel3.Size = New System.Drawing.Size(289, 13)
        Me.GunaLabel3.TabIndex = 2
        Me.GunaLabel3.Text = "STO EFFETTUANDO IL BACKUP DEGLI ARCHIVI DI FENNEVIA." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 44)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(52, 51)
        Me.PictureBox2.TabIndex = 628
        Me.PictureBox2.TabStop = False
        '
        'chiudi
        '
        Me.chiudi.Interval = 7000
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
        Me.BunifuFormDock1.TitleBarOptions.DoubleClickToExpandWindow = True
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.LightCyan
        Me.Label3.Location = New System.Drawing.Point(50, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(270, 30)
        Me.Label3.TabIndex = 2164
        Me.Label3.Text = "Durante l'operazione si consiglia di non usare il pc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "per non rallentare o bloc" & _
    "care la procedura."
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(355, 200)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ProgressBar2)
        Me.Controls.Add(Me.GunaLabel3)
        Me.Controls.Add(Me.bk_db)
        Me.Controls.Add(Me.bk_doc)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.scritta)
        Me.Controls.Add(Me.testo)
        Me.Controls.Add(Me.PercosoStandard)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fennevia - Backup automatico"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Timer1 As Timer
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents percorsoback As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents percorsodoc As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents percorsodb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents PercosoStandard As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Private WithEvents styleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents testo As Label
    Friend WithEvents bk_db As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents bk_doc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents scritta As Label
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents ProgressBar2 As Guna.UI.WinForms.GunaProgressBar
    Friend WithEvents ProgressBar1 As Guna.UI.WinForms.GunaCircleProgressBar
    Friend WithEvents GunaLabel3 As Guna.UI.WinForms.GunaLabel
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents chiudi As Timer
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents Label3 As Label
End Class
