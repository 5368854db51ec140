<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class visualizza_espandi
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(visualizza_espandi))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.titolo = New Guna.UI.WinForms.GunaTextBox()
        Me.BunifuDragControl1 = New Bunifu.Framework.UI.BunifuDragControl(Me.components)
        Me.BunifuFormDock1 = New Bunifu.UI.WinForms.BunifuFormDock()
        Me.note_file = New System.Windows.Forms.RichTextBox()
        Me.bt_cerca = New System.Windows.Forms.Button()
        Me.txt_tot_cerca = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(246, -5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(315, 20)
        Me.Label3.TabIndex = 10845
        Me.Label3.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI Semibold", 10.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(246, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(315, 20)
        Me.Label2.TabIndex = 10843
        Me.Label2.Text = "- - - - - - - - - - - - - - - - - - - - - - - - - - - - - - -"
        '
        'titolo
        '
        Me.titolo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.titolo.BackColor = System.Drawing.Color.Transparent
        Me.titolo.BaseColor = System.Drawing.Color.LavenderBlush
        Me.titolo.BorderColor = System.Drawing.Color.White
        Me.titolo.BorderSize = 1
        Me.titolo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.titolo.FocusedBaseColor = System.Drawing.Color.White
        Me.titolo.FocusedBorderColor = System.Drawing.Color.White
        Me.titolo.FocusedForeColor = System.Drawing.SystemColors.ControlText
        Me.titolo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.titolo.ForeColor = System.Drawing.Color.Black
        Me.titolo.Location = New System.Drawing.Point(19, 15)
        Me.titolo.Name = "titolo"
        Me.titolo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.titolo.Radius = 2
        Me.titolo.ReadOnly = True
        Me.titolo.SelectedText = ""
        Me.titolo.Size = New System.Drawing.Size(764, 26)
        Me.titolo.TabIndex = 10842
        Me.titolo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'note_file
        '
        Me.note_file.BackColor = System.Drawing.Color.White
        Me.note_file.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.note_file.Location = New System.Drawing.Point(19, 82)
        Me.note_file.Name = "note_file"
        Me.note_file.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.note_file.Size = New System.Drawing.Size(764, 658)
        Me.note_file.TabIndex = 10974
        Me.note_file.Text = ""
        '
        'bt_cerca
        '
        Me.bt_cerca.BackColor = System.Drawing.Color.White
        Me.bt_cerca.Cursor = System.Windows.Forms.Cursors.Hand
        Me.bt_cerca.FlatAppearance.BorderSize = 0
        Me.bt_cerca.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_cerca.Font = New System.Drawing.Font("Century Gothic", 8.0!)
        Me.bt_cerca.ForeColor = System.Drawing.Color.Black
        Me.bt_cerca.Image = CType(resources.GetObject("bt_cerca.Image"), System.Drawing.Image)
        Me.bt_cerca.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.bt_cerca.Location = New System.Drawing.Point(351, 43)
        Me.bt_cerca.Name = "bt_cerca"
        Me.bt_cerca.Size = New System.Drawing.Size(96, 21)
        Me.bt_cerca.TabIndex = 10979
        Me.bt_cerca.Text = "&Cerca testo"
        Me.bt_cerca.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_cerca.UseVisualStyleBackColor = False
        '
        'txt_tot_cerca
        '
        Me.txt_tot_cerca.AutoSize = True
        Me.txt_tot_cerca.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.txt_tot_cerca.Location = New System.Drawing.Point(473, 48)
        Me.txt_tot_cerca.Name = "txt_tot_cerca"
        Me.txt_tot_cerca.Size = New System.Drawing.Size(53, 13)
        Me.txt_tot_cerca.TabIndex = 10983
        Me.txt_tot_cerca.Text = "Trovati (0)"
        Me.txt_tot_cerca.Visible = False
        '
        'visualizza_espandi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(800, 752)
        Me.Controls.Add(Me.txt_tot_cerca)
        Me.Controls.Add(Me.bt_cerca)
        Me.Controls.Add(Me.note_file)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.titolo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MinimizeBox = False
        Me.Name = "visualizza_espandi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Visualizza nota del documento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label3 As Label
    Private WithEvents Label2 As Label
    Friend WithEvents titolo As Guna.UI.WinForms.GunaTextBox
    Friend WithEvents BunifuDragControl1 As Bunifu.Framework.UI.BunifuDragControl
    Friend WithEvents BunifuFormDock1 As Bunifu.UI.WinForms.BunifuFormDock
    Friend WithEvents note_file As RichTextBox
    Private WithEvents bt_cerca As Button
    Friend WithEvents txt_tot_cerca As Label
End Class
