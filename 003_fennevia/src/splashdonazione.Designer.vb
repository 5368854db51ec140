<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class splashdonazione
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(splashdonazione))
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ReflectionImage3 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.ReflectionImage2 = New DevComponents.DotNetBar.Controls.ReflectionImage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txt_timer = New System.Windows.Forms.TextBox()
        Me.salva = New DevComponents.DotNetBar.ButtonX()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 13.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Teal
        Me.Label16.Location = New System.Drawing.Point(91, 10)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(425, 25)
        Me.Label16.TabIndex = 352
        Me.Label16.Text = "Aiutaci a crescere con un tuo piccolo contributo."
        '
        'ReflectionImage3
        '
        Me.ReflectionImage3.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.ReflectionImage3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReflectionImage3.Image = CType(resources.GetObject("ReflectionImage3.Image"), System.Drawing.Image)
        Me.ReflectionImage3.Location = New System.Drawing.Point(439, 192)
        Me.ReflectionImage3.Name = "ReflectionImage3"
        Me.ReflectionImage3.Size = New System.Drawing.Size(131, 138)
        Me.ReflectionImage3.TabIndex = 365
        '
        'ReflectionImage2
        '
        '
        '
        '
        Me.ReflectionImage2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage2.BackgroundStyle.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.ReflectionImage2.Image = CType(resources.GetObject("ReflectionImage2.Image"), System.Drawing.Image)
        Me.ReflectionImage2.Location = New System.Drawing.Point(3, 91)
        Me.ReflectionImage2.Name = "ReflectionImage2"
        Me.ReflectionImage2.Size = New System.Drawing.Size(360, 277)
        Me.ReflectionImage2.TabIndex = 362
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(242, 133)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(149, 32)
        Me.Label4.TabIndex = 414
        Me.Label4.Text = "ATTENDERE"
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'txt_timer
        '
        Me.txt_timer.BackColor = System.Drawing.Color.White
        Me.txt_timer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txt_timer.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold)
        Me.txt_timer.Location = New System.Drawing.Point(250, 171)
        Me.txt_timer.Name = "txt_timer"
        Me.txt_timer.ReadOnly = True
        Me.txt_timer.Size = New System.Drawing.Size(131, 36)
        Me.txt_timer.TabIndex = 415
        Me.txt_timer.Text = "000"
        Me.txt_timer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'salva
        '
        Me.salva.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.salva.Cursor = System.Windows.Forms.Cursors.Hand
        Me.salva.Location = New System.Drawing.Point(215, 320)
        Me.salva.Name = "salva"
        Me.salva.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.salva.Size = New System.Drawing.Size(179, 23)
        Me.salva.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.salva.TabIndex = 1047
        Me.salva.Text = " &DONAZIONE"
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
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Nothing
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(26, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(547, 52)
        Me.Label15.TabIndex = 353
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Teal
        Me.Label1.Location = New System.Drawing.Point(5, 290)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 20)
        Me.Label1.TabIndex = 1048
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'splashdonazione
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(605, 360)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.salva)
        Me.Controls.Add(Me.txt_timer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.ReflectionImage3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.ReflectionImage2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "splashdonazione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Aiutaci a Crescere"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents ReflectionImage3 As DevComponents.DotNetBar.Controls.ReflectionImage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txt_timer As System.Windows.Forms.TextBox
    Friend WithEvents salva As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
