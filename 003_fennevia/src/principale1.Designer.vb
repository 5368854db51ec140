<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class principale1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(principale1))
        Dim StateProperties5 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties6 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties7 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Dim StateProperties8 As Bunifu.UI.WinForms.BunifuTextBox.StateProperties = New Bunifu.UI.WinForms.BunifuTextBox.StateProperties()
        Me.MenuTop = New System.Windows.Forms.Panel()
        Me.txt_psw = New Bunifu.UI.WinForms.BunifuTextBox()
        Me.Restaurar = New System.Windows.Forms.Label()
        Me.Maximizar = New System.Windows.Forms.Label()
        Me.label5 = New System.Windows.Forms.Label()
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.gunaElipsePanel1 = New Guna.UI.WinForms.GunaElipsePanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MenuTop.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuTop
        '
        Me.MenuTop.BackColor = System.Drawing.Color.White
        Me.MenuTop.BackgroundImage = CType(resources.GetObject("MenuTop.BackgroundImage"), System.Drawing.Image)
        Me.MenuTop.Controls.Add(Me.txt_psw)
        Me.MenuTop.Controls.Add(Me.Restaurar)
        Me.MenuTop.Controls.Add(Me.Maximizar)
        Me.MenuTop.Controls.Add(Me.label5)
        Me.MenuTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.MenuTop.Location = New System.Drawing.Point(201, 0)
        Me.MenuTop.Name = "MenuTop"
        Me.MenuTop.Size = New System.Drawing.Size(1003, 52)
        Me.MenuTop.TabIndex = 1
        '
        'txt_psw
        '
        Me.txt_psw.AcceptsReturn = False
        Me.txt_psw.AcceptsTab = False
        Me.txt_psw.AnimationSpeed = 200
        Me.txt_psw.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.txt_psw.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.txt_psw.BackColor = System.Drawing.Color.White
        Me.txt_psw.BackgroundImage = CType(resources.GetObject("txt_psw.BackgroundImage"), System.Drawing.Image)
        Me.txt_psw.BorderColorActive = System.Drawing.Color.Silver
        Me.txt_psw.BorderColorDisabled = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.txt_psw.BorderColorHover = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txt_psw.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_psw.BorderRadius = 5
        Me.txt_psw.BorderThickness = 1
        Me.txt_psw.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.txt_psw.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_psw.DefaultFont = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.txt_psw.DefaultText = ""
        Me.txt_psw.FillColor = System.Drawing.Color.White
        Me.txt_psw.ForeColor = System.Drawing.Color.Black
        Me.txt_psw.HideSelection = True
        Me.txt_psw.IconLeft = CType(resources.GetObject("txt_psw.IconLeft"), System.Drawing.Image)
        Me.txt_psw.IconLeftCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_psw.IconPadding = 6
        Me.txt_psw.IconRight = Nothing
        Me.txt_psw.IconRightCursor = System.Windows.Forms.Cursors.IBeam
        Me.txt_psw.Lines = New String(-1) {}
        Me.txt_psw.Location = New System.Drawing.Point(18, 12)
        Me.txt_psw.MaxLength = 32767
        Me.txt_psw.MinimumSize = New System.Drawing.Size(100, 15)
        Me.txt_psw.Modified = False
        Me.txt_psw.Multiline = False
        Me.txt_psw.Name = "txt_psw"
        StateProperties5.BorderColor = System.Drawing.Color.Silver
        StateProperties5.FillColor = System.Drawing.Color.Empty
        StateProperties5.ForeColor = System.Drawing.Color.Empty
        StateProperties5.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_psw.OnActiveState = StateProperties5
        StateProperties6.BorderColor = System.Drawing.Color.Empty
        StateProperties6.FillColor = System.Drawing.Color.White
        StateProperties6.ForeColor = System.Drawing.Color.Empty
        StateProperties6.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_psw.OnDisabledState = StateProperties6
        StateProperties7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        StateProperties7.FillColor = System.Drawing.Color.Empty
        StateProperties7.ForeColor = System.Drawing.Color.Empty
        StateProperties7.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_psw.OnHoverState = StateProperties7
        StateProperties8.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        StateProperties8.FillColor = System.Drawing.Color.White
        StateProperties8.ForeColor = System.Drawing.Color.Black
        StateProperties8.PlaceholderForeColor = System.Drawing.Color.Empty
        Me.txt_psw.OnIdleState = StateProperties8
        Me.txt_psw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txt_psw.PlaceholderForeColor = System.Drawing.Color.Silver
        Me.txt_psw.PlaceholderText = "Cerca tra i documenti"
        Me.txt_psw.ReadOnly = False
        Me.txt_psw.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txt_psw.SelectedText = ""
        Me.txt_psw.SelectionLength = 0
        Me.txt_psw.SelectionStart = 0
        Me.txt_psw.ShortcutsEnabled = True
        Me.txt_psw.Size = New System.Drawing.Size(226, 26)
        Me.txt_psw.Style = Bunifu.UI.WinForms.BunifuTextBox._Style.Bunifu
        Me.txt_psw.TabIndex = 2162
        Me.txt_psw.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        Me.txt_psw.TextMarginBottom = 0
        Me.txt_psw.TextMarginLeft = 6
        Me.txt_psw.TextMarginTop = 0
        Me.txt_psw.TextPlaceholder = "Cerca tra i documenti"
        Me.txt_psw.UseSystemPasswordChar = False
        Me.txt_psw.WordWrap = True
        '
        'Restaurar
        '
        Me.Restaurar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Restaurar.AutoSize = True
        Me.Restaurar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Restaurar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Restaurar.ForeColor = System.Drawing.Color.Black
        Me.Restaurar.Location = New System.Drawing.Point(925, 10)
        Me.Restaurar.Name = "Restaurar"
        Me.Restaurar.Size = New System.Drawing.Size(14, 13)
        Me.Restaurar.TabIndex = 8
        Me.Restaurar.Text = "_"
        '
        'Maximizar
        '
        Me.Maximizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Maximizar.AutoSize = True
        Me.Maximizar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Maximizar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Maximizar.ForeColor = System.Drawing.Color.Black
        Me.Maximizar.Location = New System.Drawing.Point(950, 10)
        Me.Maximizar.Name = "Maximizar"
        Me.Maximizar.Size = New System.Drawing.Size(22, 13)
        Me.Maximizar.TabIndex = 7
        Me.Maximizar.Text = "[=]"
        '
        'label5
        '
        Me.label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label5.AutoSize = True
        Me.label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label5.ForeColor = System.Drawing.Color.Black
        Me.label5.Location = New System.Drawing.Point(977, 11)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(15, 13)
        Me.label5.TabIndex = 6
        Me.label5.Text = "X"
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = False
        Me.BunifuFormDock1.AllowFormResizing = True
        Me.BunifuFormDock1.AllowHidingBottomRegion = True
        Me.BunifuFormDock1.AllowOpacityChangesWhileDragging = False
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
        'BunifuDragControl1
        '
        Me.BunifuDragControl1.Fixed = True
        Me.BunifuDragControl1.Horizontal = True
        Me.BunifuDragControl1.TargetControl = Nothing
        Me.BunifuDragControl1.Vertical = True
        '
        'gunaElipsePanel1
        '
        Me.gunaElipsePanel1.BackColor = System.Drawing.Color.Transparent
        Me.gunaElipsePanel1.BaseColor = System.Drawing.Color.White
        Me.gunaElipsePanel1.Location = New System.Drawing.Point(909, 200)
        Me.gunaElipsePanel1.Name = "gunaElipsePanel1"
        Me.gunaElipsePanel1.Size = New System.Drawing.Size(227, 154)
        Me.gunaElipsePanel1.TabIndex = 6
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(55, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(82, Byte), Integer))
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel2.Location = New System.Drawing.Point(0, -1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(201, 653)
        Me.Panel2.TabIndex = 7
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 164)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(200, 10)
        Me.PictureBox1.TabIndex = 8
        Me.PictureBox1.TabStop = False
        '
        'principale1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1201, 651)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.gunaElipsePanel1)
        Me.Controls.Add(Me.MenuTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "principale1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "principale1"
        Me.MenuTop.ResumeLayout(False)
        Me.MenuTop.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents MenuTop As Panel
    Private WithEvents Restaurar As Label
    Private WithEvents Maximizar As Label
    Private WithEvents label5 As Label
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Private WithEvents gunaElipsePanel1 As Guna.UI.WinForms.GunaElipsePanel
    Public WithEvents txt_psw As Bunifu.UI.WinForms.BunifuTextBox
    Private WithEvents Panel2 As Panel
    Friend WithEvents PictureBox1 As PictureBox
End Class
