<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Guida_ricerca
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
    'può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Guida_ricerca))
        Me.KryptonPanel4 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.visualizza = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.reflectionImage1 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.bt_chiudi = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel4
        '
        Me.KryptonPanel4.Controls.Add(Me.visualizza)
        Me.KryptonPanel4.Location = New System.Drawing.Point(5, 242)
        Me.KryptonPanel4.Name = "KryptonPanel4"
        Me.KryptonPanel4.Size = New System.Drawing.Size(691, 20)
        Me.KryptonPanel4.StateCommon.Color1 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.StateCommon.Color2 = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.KryptonPanel4.TabIndex = 398
        '
        'visualizza
        '
        Me.visualizza.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.AlternateControl
        Me.visualizza.Location = New System.Drawing.Point(5, 1)
        Me.visualizza.Name = "visualizza"
        Me.visualizza.Size = New System.Drawing.Size(196, 17)
        Me.visualizza.StateCommon.ShortText.Color1 = System.Drawing.Color.White
        Me.visualizza.StateCommon.ShortText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.visualizza.TabIndex = 19
        Me.visualizza.Text = "&Non visualizzare più questa pagina"
        Me.visualizza.Values.Text = "&Non visualizzare più questa pagina"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(131, 119)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(392, 13)
        Me.Label13.TabIndex = 395
        Me.Label13.Text = "- Prima opzione 'Carpetta' : puoi selezionare la carpetta dove ricercare i documen" &
    "ti"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(137, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(349, 13)
        Me.Label14.TabIndex = 394
        Me.Label14.Text = "Hai diverse opzioni da poter settare per le tue ricerche che si dividono in:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(137, 63)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(343, 13)
        Me.Label15.TabIndex = 393
        Me.Label15.Text = "Le impostazioni avanzate che essa presenta sono molteplici ed efficaci."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(137, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(367, 13)
        Me.Label16.TabIndex = 392
        Me.Label16.Text = "La ricerca avanzata di fennevia è una funzione veramente importante e potente."
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(158, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(288, 13)
        Me.Label17.TabIndex = 391
        Me.Label17.Text = "In cosa consiste la funzione 'Ricerca Avanzata' ?"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(138, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 384
        Me.Label8.Text = "NOVITA'"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(139, 13)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(19, 19)
        Me.PictureBox3.TabIndex = 396
        Me.PictureBox3.TabStop = False
        '
        'reflectionImage1
        '
        Me.reflectionImage1.BackColor = System.Drawing.Color.Transparent
        Me.reflectionImage1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.reflectionImage1.Image = CType(resources.GetObject("reflectionImage1.Image"), System.Drawing.Image)
        Me.reflectionImage1.Location = New System.Drawing.Point(5, 4)
        Me.reflectionImage1.Name = "reflectionImage1"
        Me.reflectionImage1.Size = New System.Drawing.Size(126, 220)
        Me.reflectionImage1.TabIndex = 379
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(131, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(562, 13)
        Me.Label1.TabIndex = 399
        Me.Label1.Text = "- Seconda opzione 'Cerca per' : permette di poter settare dove ricercare la parola" &
    " chiave. (Titolo / Memo, nei file,ecc..)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 188)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(441, 13)
        Me.Label2.TabIndex = 400
        Me.Label2.Text = "Puoi ricercare anche nei contenuti interni dei file Word, Excel e anche nei docum" &
    "enti PDF/A"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(132, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(486, 13)
        Me.Label3.TabIndex = 401
        Me.Label3.Text = "- Terza opzione 'Ordina la ricerca per' + 'Cresc,Desc' : permette di poter cambia" &
    "re l'ordine della ricerca."
        '
        'bt_chiudi
        '
        Me.bt_chiudi.AutoSize = True
        Me.bt_chiudi.BackColor = System.Drawing.Color.Transparent
        Me.bt_chiudi.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_chiudi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_chiudi.ForeColor = System.Drawing.Color.Black
        Me.bt_chiudi.Location = New System.Drawing.Point(680, 6)
        Me.bt_chiudi.Name = "bt_chiudi"
        Me.bt_chiudi.Size = New System.Drawing.Size(15, 13)
        Me.bt_chiudi.TabIndex = 613
        Me.bt_chiudi.Text = "X"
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
        Me.BunifuFormDock1.DockingIndicatorsColor = System.Drawing.Color.White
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        '
        'Guida_ricerca
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(701, 267)
        Me.Controls.Add(Me.bt_chiudi)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.KryptonPanel4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.reflectionImage1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Guida_ricerca"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Guida ricerca avanzata"
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents KryptonPanel4 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents visualizza As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bt_chiudi As System.Windows.Forms.Label
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
End Class
