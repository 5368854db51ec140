Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(principale))
        Me.KryptonPanel3.Location = New System.Drawing.Point(26, 147)
        Me.KryptonPanel3.Name = "KryptonPanel3"
        Me.KryptonPanel3.Size = New System.Drawing.Size(47, 18)
        Me.KryptonPanel3.StateCommon.Color1 = System.Drawing.SystemColors.Control
        Me.KryptonPanel3.StateCommon.Color2 = System.Drawing.SystemColors.Control
        Me.KryptonPanel3.StateDisabled.Color1 = System.Drawing.Color.Gray
        Me.KryptonPanel3.StateDisabled.Color2 = System.Drawing.Color.Gray
        Me.KryptonPanel3.TabIndex = 209
        Me.BunifuToolTip1.SetToolTip(Me.KryptonPanel3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonPanel3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonPanel3, "")
        Me.KryptonLabel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.KryptonLabel6.Location = New System.Drawing.Point(0, 1)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(27, 14)
        Me.KryptonLabel6.StateCommon.ShortText.Color1 = System.Drawing.Color.Black
        Me.KryptonLabel6.StateCommon.ShortText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KryptonLabel6.TabIndex = 196
        Me.BunifuToolTip1.SetToolTip(Me.KryptonLabel6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonLabel6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonLabel6, "")
        Me.KryptonLabel6.Values.ImageTransparentColor = System.Drawing.Color.Transparent
        Me.KryptonLabel6.Values.Text = "Da :"
        Me.bar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.bar1.Controls.Add(Me.Label1)
        Me.bar1.Controls.Add(Me.nomecarpetta)
        Me.bar1.Controls.Add(Me.total_doc_dimensione)
        Me.bar1.Controls.Add(Me.separatore)
        Me.bar1.Controls.Add(Me.tot_documenti)
        Me.bar1.Font = New System.Drawing.Font("Segoe UI Semibold", 8.0!)
        Me.bar1.Location = New System.Drawing.Point(0, 926)
        Me.bar1.Name = "bar1"
        Me.bar1.Size = New System.Drawing.Size(1287, 24)
        Me.bar1.TabIndex = 2322
        Me.BunifuToolTip1.SetToolTip(Me.bar1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.bar1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.bar1, "")
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(258, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "|"
        Me.BunifuToolTip1.SetToolTip(Me.Label1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label1, "")
        Me.nomecarpetta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nomecarpetta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.nomecarpetta.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nomecarpetta.ForeColor = System.Drawing.Color.White
        Me.nomecarpetta.Location = New System.Drawing.Point(284, 6)
        Me.nomecarpetta.Name = "nomecarpetta"
        Me.nomecarpetta.ReadOnly = True
        Me.nomecarpetta.Size = New System.Drawing.Size(997, 15)
        Me.nomecarpetta.TabIndex = 3
        Me.BunifuToolTip1.SetToolTip(Me.nomecarpetta, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.nomecarpetta, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.nomecarpetta, "")
        Me.total_doc_dimensione.AutoSize = True
        Me.total_doc_dimensione.BackColor = System.Drawing.Color.Transparent
        Me.total_doc_dimensione.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.total_doc_dimensione.Location = New System.Drawing.Point(134, 6)
        Me.total_doc_dimensione.Name = "total_doc_dimensione"
        Me.total_doc_dimensione.Size = New System.Drawing.Size(106, 13)
        Me.total_doc_dimensione.TabIndex = 2
        Me.total_doc_dimensione.Text = "|                               |"
        Me.BunifuToolTip1.SetToolTip(Me.total_doc_dimensione, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.total_doc_dimensione, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.total_doc_dimensione, "")
        Me.separatore.AutoSize = True
        Me.separatore.BackColor = System.Drawing.Color.Transparent
        Me.separatore.ForeColor = System.Drawing.Color.White
        Me.separatore.Location = New System.Drawing.Point(111, 6)
        Me.separatore.Name = "separatore"
        Me.separatore.Size = New System.Drawing.Size(10, 13)
        Me.separatore.TabIndex = 1
        Me.separatore.Text = "|"
        Me.BunifuToolTip1.SetToolTip(Me.separatore, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.separatore, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.separatore, "")
        Me.tot_documenti.AutoSize = True
        Me.tot_documenti.BackColor = System.Drawing.Color.Transparent
        Me.tot_documenti.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.tot_documenti.Location = New System.Drawing.Point(4, 6)
        Me.tot_documenti.Name = "tot_documenti"
        Me.tot_documenti.Size = New System.Drawing.Size(103, 13)
        Me.tot_documenti.TabIndex = 0
        Me.tot_documenti.Text = "                               |"
        Me.tot_documenti.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BunifuToolTip1.SetToolTip(Me.tot_documenti, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.tot_documenti, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.tot_documenti, "")
        Me.dlgapri.Filter = "File Immagini|*.jpg;*.jpeg;*.bmp;*.tif;*.png;*.tiff"
        Me.dlgapri.Multiselect = True
        '
        'apri_scorciatoia
        '
        Me.apri_scorciatoia.Interval = 1000
        '
        'LabelItem38
        '
        CType(Me.LabelItem38, DevComponents.DotNetBar.BaseItem).Name = "LabelItem38"
        Me.LabelItem38.Text = "          "
        '
        'aggiorna_recenti
        '
        Me.aggiorna_recenti.Interval = 1000
        '
        'aggiorna_orario
        '
        Me.aggiorna_orario.Interval = 1000
        '
        'BunifuFormDock1
        '
        Me.BunifuFormDock1.AllowFormDragging = True
        Me.BunifuFormDock1.AllowFormDropShadow = True
        Me.BunifuFormDock1.AllowFormResizing = True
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
        Me.BunifuFormDock1.TitleBarOptions.DoubleClickToExpandWindow = True
        Me.BunifuFormDock1.TitleBarOptions.TitleBarControl = Me
        Me.BunifuFormDock1.TitleBarOptions.UseBackColorOnDockingIndicators = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1286, 951)
        Me.Controls.Add(Me.bar1)
        Me.Controls.Add(Me.ribbonControl1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "principale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Fennevia - Software Documentale"
        Me.men_documenti.ResumeLayout(False)
        Me.men_sotto_carpette.ResumeLayout(False)
        Me.men_promemoria.ResumeLayout(False)
        Me.men_carpette.ResumeLayout(False)
        Me.men_memo.ResumeLayout(False)
        Me.ribbonControl1.ResumeLayout(False)
        Me.ribbonControl1.PerformLayout()
        Me.RibbonPanel3.ResumeLayout(False)
        Me.RibbonPanel2.ResumeLayout(False)
        Me.men_mail_entrata.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.bt_ricerca_avanzata, System.ComponentModel.ISupportInitialize).EndInit()
        Me.men_listview.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.BunifuShadowPanel3.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        Me.BunifuShadowPanel2.ResumeLayout(False)
        Me.BunifuShadowPanel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.user_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.bt_add_user, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bt_user_edit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bt_logout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BunifuShadowPanel1.ResumeLayout(False)
        Me.BunifuShadowPanel1.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.ordinamento1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel10.ResumeLayout(False)
        Me.KryptonPanel10.PerformLayout()
        CType(Me.KryptonPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel7.ResumeLayout(False)
        Me.KryptonPanel7.PerformLayout()
        CType(Me.ordinamento, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KryptonPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel4.ResumeLayout(False)
        Me.KryptonPanel4.PerformLayout()
        CType(Me.KryptonPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel3.ResumeLayout(False)
        Me.KryptonPanel3.PerformLayout()
        Me.bar1.ResumeLayout(False)
        Me.bar1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
