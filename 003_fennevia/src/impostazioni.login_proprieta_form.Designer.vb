Partial Class impostazioni
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(impostazioni))
        Me.BunifuToolTip1.SetToolTip(Me.Label55, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label55, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label55, "")
        Me.ReflectionImage11.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage11.Image = CType(resources.GetObject("ReflectionImage11.Image"), System.Drawing.Image)
        Me.ReflectionImage11.Location = New System.Drawing.Point(9, 7)
        Me.ReflectionImage11.Name = "ReflectionImage11"
        Me.ReflectionImage11.Size = New System.Drawing.Size(32, 32)
        Me.ReflectionImage11.TabIndex = 27
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage11, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage11, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage11, "")
        '
        'KryptonGroupBox6
        '
        Me.KryptonGroupBox6.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.KryptonGroupBox6.Location = New System.Drawing.Point(50, 13)
        Me.KryptonGroupBox6.Name = "KryptonGroupBox6"
        '
        'KryptonGroupBox6.Panel
        '
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Button19)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Button18)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Button25)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Label68)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.ReflectionImage15)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Button27)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Label70)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Button28)
        Me.KryptonGroupBox6.Panel.Controls.Add(Me.Label71)
        Me.BunifuToolTip1.SetToolTip(Me.KryptonGroupBox6.Panel, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonGroupBox6.Panel, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonGroupBox6.Panel, "")
        Me.KryptonGroupBox6.Size = New System.Drawing.Size(772, 165)
        Me.KryptonGroupBox6.TabIndex = 271
        Me.KryptonGroupBox6.Text = "Gestione Login"
        Me.BunifuToolTip1.SetToolTip(Me.KryptonGroupBox6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.KryptonGroupBox6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.KryptonGroupBox6, "")
        Me.KryptonGroupBox6.Values.Heading = "Gestione Login"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(429, 49)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(132, 23)
        Me.Button19.TabIndex = 30
        Me.Button19.Text = "Lista Licenze"
        Me.BunifuToolTip1.SetToolTip(Me.Button19, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button19, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button19, "")
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(429, 16)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(132, 23)
        Me.Button18.TabIndex = 31
        Me.Button18.Text = "Modulo Reset Password"
        Me.BunifuToolTip1.SetToolTip(Me.Button18, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button18, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button18, "")
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(294, 84)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(75, 23)
        Me.Button25.TabIndex = 28
        Me.Button25.Text = "Disabilita"
        Me.BunifuToolTip1.SetToolTip(Me.Button25, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button25, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button25, "")
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Location = New System.Drawing.Point(159, 88)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(121, 13)
        Me.Label68.TabIndex = 27
        Me.Label68.Text = "Disattiva modulo di login"
        Me.BunifuToolTip1.SetToolTip(Me.Label68, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label68, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label68, "")
        '
        'ReflectionImage15
        '
        Me.ReflectionImage15.BackColor = System.Drawing.Color.Transparent
        Me.ReflectionImage15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ReflectionImage15.Image = CType(resources.GetObject("ReflectionImage15.Image"), System.Drawing.Image)
        Me.ReflectionImage15.Location = New System.Drawing.Point(6, -15)
        Me.ReflectionImage15.Name = "ReflectionImage15"
        Me.ReflectionImage15.Size = New System.Drawing.Size(139, 211)
        Me.ReflectionImage15.TabIndex = 26
        Me.BunifuToolTip1.SetToolTip(Me.ReflectionImage15, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ReflectionImage15, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ReflectionImage15, "")
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(294, 52)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(75, 23)
        Me.Button27.TabIndex = 12
        Me.Button27.Text = "Attiva"
        Me.BunifuToolTip1.SetToolTip(Me.Button27, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button27, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button27, "")
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Location = New System.Drawing.Point(159, 58)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(107, 13)
        Me.Label70.TabIndex = 11
        Me.Label70.Text = "Attiva modulo di login"
        Me.BunifuToolTip1.SetToolTip(Me.Label70, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label70, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label70, "")
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(294, 16)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(75, 23)
        Me.Button28.TabIndex = 10
        Me.Button28.Text = "Reset"
        Me.BunifuToolTip1.SetToolTip(Me.Button28, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Button28, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Button28, "")
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Location = New System.Drawing.Point(159, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(121, 26)
        Me.Label71.TabIndex = 9
        Me.Label71.Text = "Reset password" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "'Amministratore' in admin"
        Me.BunifuToolTip1.SetToolTip(Me.Label71, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.Label71, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.Label71, "")
        '
        'impostazioni
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(905, 626)
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.sopra)
        Me.Controls.Add(Me.GunaPanel2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.agenda_text)
        Me.Controls.Add(Me.back)
        Me.Controls.Add(Me.tabella_principale)
        Me.Controls.Add(Me.Panel_partner)
        Me.Controls.Add(Me.tabella_gestione_admin)
        Me.Controls.Add(Me.tabella_gestione_cloud)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "impostazioni"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Impostazioni"
        Me.GunaPanel2.ResumeLayout(False)
        Me.tabella_principale.ResumeLayout(False)
        CType(Me.pannello_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pannello_1.ResumeLayout(False)
        Me.pannello_1.PerformLayout()
        CType(Me.pannello_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pannello_2.ResumeLayout(False)
        Me.pannello_2.PerformLayout()
        CType(Me.bt_imp_avan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bt_reset_file_acquisito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bt_reset_file_importato, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabella_gestione_cloud.ResumeLayout(False)
        Me.tabella_gestione_cloud.PerformLayout()
        CType(Me.KryptonPanel17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel17.ResumeLayout(False)
        Me.KryptonPanel17.PerformLayout()
        CType(Me.KryptonPanel16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel16.ResumeLayout(False)
        Me.KryptonPanel16.PerformLayout()
        CType(Me.KryptonPanel15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel15.ResumeLayout(False)
        Me.KryptonPanel15.PerformLayout()
        CType(Me.KryptonPanel14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel14.ResumeLayout(False)
        Me.KryptonPanel14.PerformLayout()
        Me.tabella_gestione_admin.ResumeLayout(False)
        CType(Me.KryptonGroupBox1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.Panel.ResumeLayout(False)
        Me.KryptonGroupBox1.Panel.PerformLayout()
        CType(Me.KryptonGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox1.ResumeLayout(False)
        CType(Me.KryptonGroupBox10.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox10.Panel.ResumeLayout(False)
        CType(Me.KryptonGroupBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox10.ResumeLayout(False)
        CType(Me.KryptonGroupBox9.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox9.Panel.ResumeLayout(False)
        Me.KryptonGroupBox9.Panel.PerformLayout()
        CType(Me.KryptonGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox9.ResumeLayout(False)
        CType(Me.KryptonGroupBox8.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox8.Panel.ResumeLayout(False)
        Me.KryptonGroupBox8.Panel.PerformLayout()
        CType(Me.KryptonGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox8.ResumeLayout(False)
        CType(Me.KryptonGroupBox7.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox7.Panel.ResumeLayout(False)
        Me.KryptonGroupBox7.Panel.PerformLayout()
        CType(Me.KryptonGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox7.ResumeLayout(False)
        Me.sopra.ResumeLayout(False)
        Me.sopra.PerformLayout()
        Me.Panel_partner.ResumeLayout(False)
        CType(Me.KryptonGroupBox2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.Panel.ResumeLayout(False)
        Me.KryptonGroupBox2.Panel.PerformLayout()
        CType(Me.KryptonGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox2.ResumeLayout(False)
        CType(Me.KryptonGroupBox6.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox6.Panel.ResumeLayout(False)
        Me.KryptonGroupBox6.Panel.PerformLayout()
        CType(Me.KryptonGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroupBox6.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
