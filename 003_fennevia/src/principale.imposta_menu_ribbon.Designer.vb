Partial Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(principale))
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(224, 225)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(1057, 701)
        Me.ListView1.TabIndex = 0
        Me.BunifuToolTip1.SetToolTip(Me.ListView1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ListView1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ListView1, "")
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'men_sotto_carpette
        '
        Me.men_sotto_carpette.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_sotto_carpette.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_sotto_carpette.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiUnDocumentoToolStripMenuItem, Me.AggiungiUnaMemoToolStripMenuItem, Me.ToolStripSeparator1, Me.CreaFascicoloToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripMenuItem8, Me.ToolStripSeparator41, Me.ToolStripMenuItem7, Me.ToolStripSeparator21, Me.ToolStripMenuItem4, Me.ToolStripSeparator4, Me.SpostaInUnaltraCarpettaToolStripMenuItem, Me.ToolStripSeparator3, Me.RinominaCarpettaToolStripMenuItem, Me.ToolStripSeparator22, Me.EliminaCarpettaToolStripMenuItem})
        Me.men_sotto_carpette.Name = "ContextMenuStrip3"
        Me.men_sotto_carpette.Size = New System.Drawing.Size(222, 262)
        Me.BunifuToolTip1.SetToolTip(Me.men_sotto_carpette, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_sotto_carpette, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_sotto_carpette, "")
        '
        'AggiungiUnDocumentoToolStripMenuItem
        '
        Me.AggiungiUnDocumentoToolStripMenuItem.Image = CType(resources.GetObject("AggiungiUnDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AggiungiUnDocumentoToolStripMenuItem.Name = "AggiungiUnDocumentoToolStripMenuItem"
        Me.AggiungiUnDocumentoToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.AggiungiUnDocumentoToolStripMenuItem.Text = "Aggiungi un Documento"
        '
        'AggiungiUnaMemoToolStripMenuItem
        '
        Me.AggiungiUnaMemoToolStripMenuItem.Image = CType(resources.GetObject("AggiungiUnaMemoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AggiungiUnaMemoToolStripMenuItem.Name = "AggiungiUnaMemoToolStripMenuItem"
        Me.AggiungiUnaMemoToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.AggiungiUnaMemoToolStripMenuItem.Text = "Aggiungi una Memo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'CreaFascicoloToolStripMenuItem
        '
        Me.CreaFascicoloToolStripMenuItem.Image = CType(resources.GetObject("CreaFascicoloToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreaFascicoloToolStripMenuItem.Name = "CreaFascicoloToolStripMenuItem"
        Me.CreaFascicoloToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.CreaFascicoloToolStripMenuItem.Text = "Crea Fascicolo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem8.Text = "Crea Scorciatoia su Desktop"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.bt_drop_cloud, Me.bt_onedrive_cloud, Me.bt_googledrive_cloud, Me.bt_personalizzato_cloud, Me.ToolStripMenuItem14})
        Me.ToolStripMenuItem7.Image = CType(resources.GetObject("ToolStripMenuItem7.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem7.Text = "Condividi su Cloud"
        '
        'bt_drop_cloud
        '
        Me.bt_drop_cloud.Image = CType(resources.GetObject("bt_drop_cloud.Image"), System.Drawing.Image)
        Me.bt_drop_cloud.Name = "bt_drop_cloud"
        Me.bt_drop_cloud.Size = New System.Drawing.Size(185, 24)
        Me.bt_drop_cloud.Text = "DropBox"
        '
        'bt_onedrive_cloud
        '
        Me.bt_onedrive_cloud.Image = CType(resources.GetObject("bt_onedrive_cloud.Image"), System.Drawing.Image)
        Me.bt_onedrive_cloud.Name = "bt_onedrive_cloud"
        Me.bt_onedrive_cloud.Size = New System.Drawing.Size(185, 24)
        Me.bt_onedrive_cloud.Text = "OneDrive"
        '
        'bt_googledrive_cloud
        '
        Me.bt_googledrive_cloud.Image = CType(resources.GetObject("bt_googledrive_cloud.Image"), System.Drawing.Image)
        Me.bt_googledrive_cloud.Name = "bt_googledrive_cloud"
        Me.bt_googledrive_cloud.Size = New System.Drawing.Size(185, 24)
        Me.bt_googledrive_cloud.Text = "Google Drive"
        '
        'bt_personalizzato_cloud
        '
        Me.bt_personalizzato_cloud.Image = CType(resources.GetObject("bt_personalizzato_cloud.Image"), System.Drawing.Image)
        Me.bt_personalizzato_cloud.Name = "bt_personalizzato_cloud"
        Me.bt_personalizzato_cloud.Size = New System.Drawing.Size(185, 24)
        Me.bt_personalizzato_cloud.Text = "Cloud Personalizzato"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = CType(resources.GetObject("ToolStripMenuItem14.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(185, 24)
        Me.ToolStripMenuItem14.Text = "Cambia i Percorsi"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem4.Text = "Converti in Carpetta"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(218, 6)
        '
        'SpostaInUnaltraCarpettaToolStripMenuItem
        '
        Me.SpostaInUnaltraCarpettaToolStripMenuItem.Image = CType(resources.GetObject("SpostaInUnaltraCarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SpostaInUnaltraCarpettaToolStripMenuItem.Name = "SpostaInUnaltraCarpettaToolStripMenuItem"
        Me.SpostaInUnaltraCarpettaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.SpostaInUnaltraCarpettaToolStripMenuItem.Text = "Sposta di carpetta"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(218, 6)
        '
        'RinominaCarpettaToolStripMenuItem
        '
        Me.RinominaCarpettaToolStripMenuItem.Image = CType(resources.GetObject("RinominaCarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RinominaCarpettaToolStripMenuItem.Name = "RinominaCarpettaToolStripMenuItem"
        Me.RinominaCarpettaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.RinominaCarpettaToolStripMenuItem.Text = "Modifica SottoCarpetta"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(218, 6)
        '
        'EliminaCarpettaToolStripMenuItem
        '
        Me.EliminaCarpettaToolStripMenuItem.Image = CType(resources.GetObject("EliminaCarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaCarpettaToolStripMenuItem.Name = "EliminaCarpettaToolStripMenuItem"
        Me.EliminaCarpettaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.EliminaCarpettaToolStripMenuItem.Text = "Elimina Sottocarpette"
        '
        'men_promemoria
        '
        Me.men_promemoria.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_promemoria.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_promemoria.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EliminaEventoToolStripMenuItem})
        Me.men_promemoria.Name = "ContextMenuStrip4"
        Me.men_promemoria.Size = New System.Drawing.Size(184, 28)
        Me.BunifuToolTip1.SetToolTip(Me.men_promemoria, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_promemoria, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_promemoria, "")
        '
        'EliminaEventoToolStripMenuItem
        '
        Me.EliminaEventoToolStripMenuItem.Image = CType(resources.GetObject("EliminaEventoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaEventoToolStripMenuItem.Name = "EliminaEventoToolStripMenuItem"
        Me.EliminaEventoToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.EliminaEventoToolStripMenuItem.Text = "Elimina Promemoria"
        '
        'men_carpette
        '
        Me.men_carpette.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_carpette.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_carpette.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiUnDocumentoToolStripMenuItem1, Me.ToolStripSeparator17, Me.ConvertiInSottocarpettaToolStripMenuItem, Me.ToolStripSeparator16, Me.ProtezioneToolStripMenuItem, Me.ToolStripSeparator18, Me.ModificaCategoriaToolStripMenuItem, Me.ToolStripSeparator15, Me.CreaScorciatoiaSuDesktopToolStripMenuItem, Me.ToolStripSeparator19, Me.CondividiCarpettaToolStripMenuItem, Me.ToolStripSeparator24, Me.EliminaCategoriaToolStripMenuItem})
        Me.men_carpette.Name = "ContextMenuStrip1"
        Me.men_carpette.Size = New System.Drawing.Size(222, 208)
        Me.BunifuToolTip1.SetToolTip(Me.men_carpette, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_carpette, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_carpette, "")
        '
        'AggiungiUnDocumentoToolStripMenuItem1
        '
        Me.AggiungiUnDocumentoToolStripMenuItem1.Image = CType(resources.GetObject("AggiungiUnDocumentoToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AggiungiUnDocumentoToolStripMenuItem1.Name = "AggiungiUnDocumentoToolStripMenuItem1"
        Me.AggiungiUnDocumentoToolStripMenuItem1.Size = New System.Drawing.Size(221, 24)
        Me.AggiungiUnDocumentoToolStripMenuItem1.Text = "Inserisci un Documento"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(218, 6)
        '
        'ConvertiInSottocarpettaToolStripMenuItem
        '
        Me.ConvertiInSottocarpettaToolStripMenuItem.Image = CType(resources.GetObject("ConvertiInSottocarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConvertiInSottocarpettaToolStripMenuItem.Name = "ConvertiInSottocarpettaToolStripMenuItem"
        Me.ConvertiInSottocarpettaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.ConvertiInSottocarpettaToolStripMenuItem.Text = "Converti in Sottocarpetta"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(218, 6)
        '
        'ProtezioneToolStripMenuItem
        '
        Me.ProtezioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiPasswordToolStripMenuItem, Me.ModificaPasswordToolStripMenuItem1, Me.EliminaPasswordToolStripMenuItem1})
        Me.ProtezioneToolStripMenuItem.Image = CType(resources.GetObject("ProtezioneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProtezioneToolStripMenuItem.Name = "ProtezioneToolStripMenuItem"
        Me.ProtezioneToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.ProtezioneToolStripMenuItem.Text = "Protezione Carpetta"
        '
        'AggiungiPasswordToolStripMenuItem
        '
        Me.AggiungiPasswordToolStripMenuItem.Image = CType(resources.GetObject("AggiungiPasswordToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AggiungiPasswordToolStripMenuItem.Name = "AggiungiPasswordToolStripMenuItem"
        Me.AggiungiPasswordToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.AggiungiPasswordToolStripMenuItem.Text = "Aggiungi Password"
        '
        'ModificaPasswordToolStripMenuItem1
        '
        Me.ModificaPasswordToolStripMenuItem1.Image = CType(resources.GetObject("ModificaPasswordToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ModificaPasswordToolStripMenuItem1.Name = "ModificaPasswordToolStripMenuItem1"
        Me.ModificaPasswordToolStripMenuItem1.Size = New System.Drawing.Size(177, 24)
        Me.ModificaPasswordToolStripMenuItem1.Text = "Modifica Password"
        '
        'EliminaPasswordToolStripMenuItem1
        '
        Me.EliminaPasswordToolStripMenuItem1.Image = CType(resources.GetObject("EliminaPasswordToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.EliminaPasswordToolStripMenuItem1.Name = "EliminaPasswordToolStripMenuItem1"
        Me.EliminaPasswordToolStripMenuItem1.Size = New System.Drawing.Size(177, 24)
        Me.EliminaPasswordToolStripMenuItem1.Text = "Elimina Password"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(218, 6)
        '
        'ModificaCategoriaToolStripMenuItem
        '
        Me.ModificaCategoriaToolStripMenuItem.Image = CType(resources.GetObject("ModificaCategoriaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ModificaCategoriaToolStripMenuItem.Name = "ModificaCategoriaToolStripMenuItem"
        Me.ModificaCategoriaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.ModificaCategoriaToolStripMenuItem.Text = "Modifica Carpetta"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(218, 6)
        '
        'CreaScorciatoiaSuDesktopToolStripMenuItem
        '
        Me.CreaScorciatoiaSuDesktopToolStripMenuItem.Image = CType(resources.GetObject("CreaScorciatoiaSuDesktopToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CreaScorciatoiaSuDesktopToolStripMenuItem.Name = "CreaScorciatoiaSuDesktopToolStripMenuItem"
        Me.CreaScorciatoiaSuDesktopToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.CreaScorciatoiaSuDesktopToolStripMenuItem.Text = "Crea Scorciatoia su Desktop"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(218, 6)
        '
        'CondividiCarpettaToolStripMenuItem
        '
        Me.CondividiCarpettaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DropBoxToolStripMenuItem, Me.OneDriveToolStripMenuItem1, Me.GoogleDriveToolStripMenuItem, Me.CloudPersonalizzatoToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.CondividiCarpettaToolStripMenuItem.Image = CType(resources.GetObject("CondividiCarpettaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CondividiCarpettaToolStripMenuItem.Name = "CondividiCarpettaToolStripMenuItem"
        Me.CondividiCarpettaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.CondividiCarpettaToolStripMenuItem.Text = "Condividi su Cloud"
        '
        'DropBoxToolStripMenuItem
        '
        Me.DropBoxToolStripMenuItem.Image = CType(resources.GetObject("DropBoxToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DropBoxToolStripMenuItem.Name = "DropBoxToolStripMenuItem"
        Me.DropBoxToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.DropBoxToolStripMenuItem.Text = "DropBox"
        '
        'OneDriveToolStripMenuItem1
        '
        Me.OneDriveToolStripMenuItem1.Image = CType(resources.GetObject("OneDriveToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.OneDriveToolStripMenuItem1.Name = "OneDriveToolStripMenuItem1"
        Me.OneDriveToolStripMenuItem1.Size = New System.Drawing.Size(185, 24)
        Me.OneDriveToolStripMenuItem1.Text = "OneDrive"
        '
        'GoogleDriveToolStripMenuItem
        '
        Me.GoogleDriveToolStripMenuItem.Image = CType(resources.GetObject("GoogleDriveToolStripMenuItem.Image"), System.Drawing.Image)
        Me.GoogleDriveToolStripMenuItem.Name = "GoogleDriveToolStripMenuItem"
        Me.GoogleDriveToolStripMenuItem.Size = New System.Drawing.Size(185, 24)
        Me.GoogleDriveToolStripMenuItem.Text = "Google Drive"
        '
        'CloudPersonalizzatoToolStripMenuItem1
        '
        Me.CloudPersonalizzatoToolStripMenuItem1.Image = CType(resources.GetObject("CloudPersonalizzatoToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.CloudPersonalizzatoToolStripMenuItem1.Name = "CloudPersonalizzatoToolStripMenuItem1"
        Me.CloudPersonalizzatoToolStripMenuItem1.Size = New System.Drawing.Size(185, 24)
        Me.CloudPersonalizzatoToolStripMenuItem1.Text = "Cloud Personalizzato"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(185, 24)
        Me.ToolStripMenuItem2.Text = "Cambia i Percorsi"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(218, 6)
        '
        'EliminaCategoriaToolStripMenuItem
        '
        Me.EliminaCategoriaToolStripMenuItem.Image = CType(resources.GetObject("EliminaCategoriaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EliminaCategoriaToolStripMenuItem.Name = "EliminaCategoriaToolStripMenuItem"
        Me.EliminaCategoriaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.EliminaCategoriaToolStripMenuItem.Text = "Elimina Carpetta"
        '
        'highlighter1
        '
        Me.highlighter1.ContainerControl = Me
        '
        'men_memo
        '
        Me.men_memo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.men_memo.ImageScalingSize = New System.Drawing.Size(17, 17)
        Me.men_memo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem6, Me.ToolStripSeparator13, Me.ToolStripMenuItem15, Me.ToolStripSeparator47, Me.ToolStripMenuItem10, Me.ToolStripSeparator43, Me.AggiungiAPreferitiToolStripMenuItem1, Me.ToolStripSeparator45, Me.ToolStripMenuItem11, Me.ToolStripSeparator5, Me.StampaToolStripMenuItem, Me.ToolStripSeparator14, Me.ToolStripMenuItem3})
        Me.men_memo.Name = "ContextMenuStrip4"
        Me.men_memo.Size = New System.Drawing.Size(222, 208)
        Me.BunifuToolTip1.SetToolTip(Me.men_memo, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.men_memo, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.men_memo, "")
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem6.Text = "Invia per email"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Image = CType(resources.GetObject("ToolStripMenuItem15.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem15.Text = "Sposta di Categoria"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Image = CType(resources.GetObject("ToolStripMenuItem10.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem10.Text = "Crea Scorciatoia su Desktop"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(218, 6)
        '
        'AggiungiAPreferitiToolStripMenuItem1
        '
        Me.AggiungiAPreferitiToolStripMenuItem1.Image = CType(resources.GetObject("AggiungiAPreferitiToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.AggiungiAPreferitiToolStripMenuItem1.Name = "AggiungiAPreferitiToolStripMenuItem1"
        Me.AggiungiAPreferitiToolStripMenuItem1.Size = New System.Drawing.Size(221, 24)
        Me.AggiungiAPreferitiToolStripMenuItem1.Text = "Aggiungi a Preferiti"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Image = CType(resources.GetObject("ToolStripMenuItem11.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem11.Text = "Esporta il Documento"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(218, 6)
        '
        'StampaToolStripMenuItem
        '
        Me.StampaToolStripMenuItem.Image = CType(resources.GetObject("StampaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Size = New System.Drawing.Size(221, 24)
        Me.StampaToolStripMenuItem.Text = "Stampa"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(218, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(221, 24)
        Me.ToolStripMenuItem3.Text = "Elimina"
        '
        'ribbonControl1
        '
        Me.ribbonControl1.BackColor = System.Drawing.SystemColors.Control
        Me.ribbonControl1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ribbonControl1.CaptionVisible = True
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel3)
        Me.ribbonControl1.Controls.Add(Me.RibbonPanel2)
        Me.ribbonControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ribbonControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonControl1.ForeColor = System.Drawing.Color.Black
        Me.ribbonControl1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ApplicationButton1, Me.RibbonTabItem4, Me.RibbonTabItem3, Me.ButtonItem63, Me.LabelItem11, Me.ButtonItem64, Me.ButtonItem68, Me.bt_statistiche, Me.bt_web, Me.b_attiva, Me.bt_impost, Me.bt_about})
        Me.ribbonControl1.KeyTipsFont = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonControl1.Location = New System.Drawing.Point(5, 1)
        Me.ribbonControl1.Name = "ribbonControl1"
        Me.ribbonControl1.QuickToolbarItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem1})
        Me.ribbonControl1.RibbonStripFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbonControl1.Size = New System.Drawing.Size(1276, 186)
        Me.ribbonControl1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.ribbonControl1.SystemText.MaximizeRibbonText = "&Maximize the Ribbon"
        Me.ribbonControl1.SystemText.MinimizeRibbonText = "Mi&nimize the Ribbon"
        Me.ribbonControl1.SystemText.QatAddItemText = "&Add to Quick Access Toolbar"
        Me.ribbonControl1.SystemText.QatCustomizeMenuLabel = "<b>Customize Quick Access Toolbar</b>"
        Me.ribbonControl1.SystemText.QatCustomizeText = "&Customize Quick Access Toolbar..."
        Me.ribbonControl1.SystemText.QatDialogAddButton = "&Add >>"
        Me.ribbonControl1.SystemText.QatDialogCancelButton = "Cancel"
        Me.ribbonControl1.SystemText.QatDialogCaption = "Customize Quick Access Toolbar"
        Me.ribbonControl1.SystemText.QatDialogCategoriesLabel = "&Choose commands from:"
        Me.ribbonControl1.SystemText.QatDialogOkButton = "OK"
        Me.ribbonControl1.SystemText.QatDialogPlacementCheckbox = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbonControl1.SystemText.QatDialogRemoveButton = "&Remove"
        Me.ribbonControl1.SystemText.QatPlaceAboveRibbonText = "&Place Quick Access Toolbar above the Ribbon"
        Me.ribbonControl1.SystemText.QatPlaceBelowRibbonText = "&Place Quick Access Toolbar below the Ribbon"
        Me.ribbonControl1.SystemText.QatRemoveItemText = "&Remove from Quick Access Toolbar"
        Me.ribbonControl1.TabGroupHeight = 14
        Me.ribbonControl1.TabGroups.AddRange(New DevComponents.DotNetBar.RibbonTabItemGroup() {Me.RibbonTabItemGroup3})
        Me.ribbonControl1.TabIndex = 0
        Me.BunifuToolTip1.SetToolTip(Me.ribbonControl1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.ribbonControl1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.ribbonControl1, "")
        '
        'RibbonPanel3
        '
        Me.RibbonPanel3.ColorSchemeStyle = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonPanel3.Controls.Add(Me.barra_attivazione)
        Me.RibbonPanel3.Controls.Add(Me.RibbonBar6)
        Me.RibbonPanel3.Controls.Add(Me.RibbonBar1)
        Me.RibbonPanel3.Controls.Add(Me.RibbonBar14)
        Me.RibbonPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RibbonPanel3.Location = New System.Drawing.Point(0, 58)
        Me.RibbonPanel3.Name = "RibbonPanel3"
        Me.RibbonPanel3.Padding = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.RibbonPanel3.Size = New System.Drawing.Size(1276, 128)
        Me.RibbonPanel3.Style.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonPanel3.TabIndex = 3
        Me.BunifuToolTip1.SetToolTip(Me.RibbonPanel3, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonPanel3, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonPanel3, "")
        '
        'barra_attivazione
        '
        Me.barra_attivazione.AutoOverflowEnabled = True
        Me.barra_attivazione.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barra_attivazione.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barra_attivazione.ContainerControlProcessDialogKey = True
        Me.barra_attivazione.DialogLauncherVisible = True
        Me.barra_attivazione.Dock = System.Windows.Forms.DockStyle.Left
        Me.barra_attivazione.DragDropSupport = True
        Me.barra_attivazione.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_attivazione})
        Me.barra_attivazione.Location = New System.Drawing.Point(1282, 0)
        Me.barra_attivazione.Name = "barra_attivazione"
        Me.barra_attivazione.Size = New System.Drawing.Size(73, 126)
        Me.barra_attivazione.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.barra_attivazione.TabIndex = 21
        Me.barra_attivazione.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barra_attivazione.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuToolTip1.SetToolTip(Me.barra_attivazione, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.barra_attivazione, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.barra_attivazione, "")
        Me.barra_attivazione.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'bt_attivazione
        '
        Me.bt_attivazione.Image = CType(resources.GetObject("bt_attivazione.Image"), System.Drawing.Image)
        Me.bt_attivazione.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_attivazione.ImageSmall = CType(resources.GetObject("bt_attivazione.ImageSmall"), System.Drawing.Image)
        Me.bt_attivazione.Name = "bt_attivazione"
        Me.bt_attivazione.SubItemsExpandWidth = 14
        Me.bt_attivazione.Text = "Modulo di Attivazione"
        '
        'RibbonBar6
        '
        Me.RibbonBar6.AutoOverflowEnabled = True
        Me.RibbonBar6.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.ContainerControlProcessDialogKey = True
        Me.RibbonBar6.DialogLauncherVisible = True
        Me.RibbonBar6.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar6.DragDropSupport = True
        Me.RibbonBar6.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem3, Me.Bt_add_rubrica, Me.bt_gestione_password})
        Me.RibbonBar6.Location = New System.Drawing.Point(1080, 0)
        Me.RibbonBar6.Name = "RibbonBar6"
        Me.RibbonBar6.Size = New System.Drawing.Size(202, 126)
        Me.RibbonBar6.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonBar6.TabIndex = 23
        Me.RibbonBar6.Text = "Extra"
        Me.RibbonBar6.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar6.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuToolTip1.SetToolTip(Me.RibbonBar6, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonBar6, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonBar6, "")
        Me.RibbonBar6.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'ButtonItem3
        '
        Me.ButtonItem3.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem3.Image = CType(resources.GetObject("ButtonItem3.Image"), System.Drawing.Image)
        Me.ButtonItem3.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.ButtonItem3.Name = "ButtonItem3"
        Me.ButtonItem3.SubItemsExpandWidth = 14
        Me.ButtonItem3.Text = "Gestione QRcode"
        '
        'Bt_add_rubrica
        '
        Me.Bt_add_rubrica.Image = CType(resources.GetObject("Bt_add_rubrica.Image"), System.Drawing.Image)
        Me.Bt_add_rubrica.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.Bt_add_rubrica.Name = "Bt_add_rubrica"
        Me.Bt_add_rubrica.Text = "&Rubrica Telefonica"
        Me.Bt_add_rubrica.Tooltip = "Crea e visualizza la tua rubrica telefonica."
        '
        'bt_gestione_password
        '
        Me.bt_gestione_password.Image = CType(resources.GetObject("bt_gestione_password.Image"), System.Drawing.Image)
        Me.bt_gestione_password.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_gestione_password.Name = "bt_gestione_password"
        Me.bt_gestione_password.Text = "&Archivio Password"
        Me.bt_gestione_password.Tooltip = "Gestione e memorizzazione delle tue password personali."
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = True
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.DialogLauncherVisible = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar1.DragDropSupport = True
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_aggiungi_documenti, Me.bt_add_Promemoria, Me.bt_add_memo, Me.bt_add_email, Me.ItemContainer19, Me.ItemContainer5, Me.ItemContainer13, Me.ItemContainer17, Me.ItemContainer9, Me.barr, Me.ItemContainer18})
        Me.RibbonBar1.Location = New System.Drawing.Point(458, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(622, 126)
        Me.RibbonBar1.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonBar1.TabIndex = 11
        Me.RibbonBar1.Text = "Documenti"
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuToolTip1.SetToolTip(Me.RibbonBar1, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonBar1, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonBar1, "")
        Me.RibbonBar1.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'bt_aggiungi_documenti
        '
        Me.bt_aggiungi_documenti.Image = CType(resources.GetObject("bt_aggiungi_documenti.Image"), System.Drawing.Image)
        Me.bt_aggiungi_documenti.ImagePaddingHorizontal = 10
        Me.bt_aggiungi_documenti.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_aggiungi_documenti.Name = "bt_aggiungi_documenti"
        Me.bt_aggiungi_documenti.NotificationMarkColor = System.Drawing.Color.DarkGray
        Me.bt_aggiungi_documenti.NotificationMarkText = "+"
        Me.bt_aggiungi_documenti.Text = "Nuovo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Documento"
        Me.bt_aggiungi_documenti.Tooltip = "Aggiungi un nuovo documento."
        '
        'bt_add_Promemoria
        '
        Me.bt_add_Promemoria.Image = CType(resources.GetObject("bt_add_Promemoria.Image"), System.Drawing.Image)
        Me.bt_add_Promemoria.ImagePaddingHorizontal = 10
        Me.bt_add_Promemoria.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_add_Promemoria.Name = "bt_add_Promemoria"
        Me.bt_add_Promemoria.NotificationMarkColor = System.Drawing.Color.LightGray
        Me.bt_add_Promemoria.NotificationMarkText = "+"
        Me.bt_add_Promemoria.Text = "Nuovo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Promemoria"
        Me.bt_add_Promemoria.Tooltip = "Aggiungi un nuovo promemoria."
        '
        'bt_add_memo
        '
        Me.bt_add_memo.Image = CType(resources.GetObject("bt_add_memo.Image"), System.Drawing.Image)
        Me.bt_add_memo.ImagePaddingHorizontal = 27
        Me.bt_add_memo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_add_memo.Name = "bt_add_memo"
        Me.bt_add_memo.NotificationMarkColor = System.Drawing.Color.Linen
        Me.bt_add_memo.NotificationMarkText = "+"
        Me.bt_add_memo.Text = "Nuova" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Memo"
        Me.bt_add_memo.Tooltip = "Crea un documento di testo."
        '
        'bt_add_email
        '
        Me.bt_add_email.Image = CType(resources.GetObject("bt_add_email.Image"), System.Drawing.Image)
        Me.bt_add_email.ImagePaddingHorizontal = 32
        Me.bt_add_email.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_add_email.ImageSmall = CType(resources.GetObject("bt_add_email.ImageSmall"), System.Drawing.Image)
        Me.bt_add_email.Name = "bt_add_email"
        Me.bt_add_email.NotificationMarkColor = System.Drawing.Color.Silver
        Me.bt_add_email.NotificationMarkText = "+"
        Me.bt_add_email.SubItemsExpandWidth = 14
        Me.bt_add_email.Text = "Nuova" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Email"
        Me.bt_add_email.Tooltip = "Importa un email nel programma e memorizzala."
        '
        'ItemContainer19
        '
        Me.ItemContainer19.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer19.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer19.Name = "ItemContainer19"
        Me.ItemContainer19.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem30})
        Me.ItemContainer19.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer19.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer19.TitleText = "   "
        '
        'LabelItem30
        '
        Me.LabelItem30.Name = "LabelItem30"
        Me.LabelItem30.Text = " "
        '
        'ItemContainer5
        '
        Me.ItemContainer5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer5.Name = "ItemContainer5"
        Me.ItemContainer5.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer5.TitleText = "   "
        '
        'ItemContainer13
        '
        Me.ItemContainer13.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.ItemSpacing = 3
        Me.ItemContainer13.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer13.Name = "ItemContainer13"
        Me.ItemContainer13.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem5, Me.bt_send_mail, Me.ButtonItem2})
        Me.ItemContainer13.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer13.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'ButtonItem5
        '
        Me.ButtonItem5.AutoExpandOnClick = True
        Me.ButtonItem5.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem5.Image = CType(resources.GetObject("ButtonItem5.Image"), System.Drawing.Image)
        Me.ButtonItem5.Name = "ButtonItem5"
        Me.ButtonItem5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem43, Me.LabelItem1, Me.ck_titolo5, Me.LabelItem48, Me.ck_titolo1, Me.LabelItem47, Me.ck_titolo6, Me.LabelItem50, Me.ck_titolo7, Me.LabelItem51, Me.ck_titolo2, Me.LabelItem52, Me.ck_titolo3, Me.LabelItem53, Me.ck_titolo4, Me.LabelItem4, Me.LabelItem5})
        Me.ButtonItem5.Text = "&Personalizza Documenti"
        Me.ButtonItem5.Tooltip = "Cambia il modo di visualizzare i documenti"
        '
        'LabelItem43
        '
        Me.LabelItem43.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem43.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem43.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem43.Name = "LabelItem43"
        Me.LabelItem43.PaddingBottom = 1
        Me.LabelItem43.PaddingLeft = 10
        Me.LabelItem43.PaddingTop = -12
        Me.LabelItem43.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem43.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem44})
        Me.LabelItem43.Text = " "
        '
        'LabelItem44
        '
        Me.LabelItem44.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem44.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem44.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem44.Name = "LabelItem44"
        Me.LabelItem44.PaddingBottom = 1
        Me.LabelItem44.PaddingLeft = 10
        Me.LabelItem44.PaddingTop = 1
        Me.LabelItem44.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem44.Text = " "
        '
        'LabelItem1
        '
        Me.LabelItem1.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem1.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem1.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.PaddingBottom = 1
        Me.LabelItem1.PaddingLeft = 10
        Me.LabelItem1.PaddingTop = 1
        Me.LabelItem1.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem1.Text = "-------------------------------------"
        '
        'ck_titolo5
        '
        Me.ck_titolo5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo5.Name = "ck_titolo5"
        Me.ck_titolo5.Text = "Titolo / Data / Protocollo / Dimensioni    "
        '
        'LabelItem48
        '
        Me.LabelItem48.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem48.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem48.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem48.Name = "LabelItem48"
        Me.LabelItem48.PaddingBottom = 1
        Me.LabelItem48.PaddingLeft = 10
        Me.LabelItem48.PaddingTop = 1
        Me.LabelItem48.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem48.Text = "-------------------------------------"
        '
        'ck_titolo1
        '
        Me.ck_titolo1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo1.Name = "ck_titolo1"
        Me.ck_titolo1.Text = "Titolo / Data / Dimensioni"
        '
        'LabelItem47
        '
        Me.LabelItem47.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem47.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem47.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem47.Name = "LabelItem47"
        Me.LabelItem47.PaddingBottom = 1
        Me.LabelItem47.PaddingLeft = 10
        Me.LabelItem47.PaddingTop = 1
        Me.LabelItem47.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem47.Text = "-------------------------------------"
        '
        'ck_titolo6
        '
        Me.ck_titolo6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo6.Name = "ck_titolo6"
        Me.ck_titolo6.Text = "Titolo / Data / Protocollo"
        '
        'LabelItem50
        '
        Me.LabelItem50.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem50.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem50.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem50.Name = "LabelItem50"
        Me.LabelItem50.PaddingBottom = 1
        Me.LabelItem50.PaddingLeft = 10
        Me.LabelItem50.PaddingTop = 1
        Me.LabelItem50.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem50.Text = "-------------------------------------"
        '
        'ck_titolo7
        '
        Me.ck_titolo7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo7.Name = "ck_titolo7"
        Me.ck_titolo7.Text = "Titolo / Protocollo"
        '
        'LabelItem51
        '
        Me.LabelItem51.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem51.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem51.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem51.Name = "LabelItem51"
        Me.LabelItem51.PaddingBottom = 1
        Me.LabelItem51.PaddingLeft = 10
        Me.LabelItem51.PaddingTop = 1
        Me.LabelItem51.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem51.Text = "-------------------------------------"
        '
        'ck_titolo2
        '
        Me.ck_titolo2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo2.Name = "ck_titolo2"
        Me.ck_titolo2.Text = "Titolo / Dimensioni"
        '
        'LabelItem52
        '
        Me.LabelItem52.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem52.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem52.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem52.Name = "LabelItem52"
        Me.LabelItem52.PaddingBottom = 1
        Me.LabelItem52.PaddingLeft = 10
        Me.LabelItem52.PaddingTop = 1
        Me.LabelItem52.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem52.Text = "-------------------------------------"
        '
        'ck_titolo3
        '
        Me.ck_titolo3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo3.Name = "ck_titolo3"
        Me.ck_titolo3.Text = "Titolo / Data"
        '
        'LabelItem53
        '
        Me.LabelItem53.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem53.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem53.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem53.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem53.Name = "LabelItem53"
        Me.LabelItem53.PaddingBottom = 1
        Me.LabelItem53.PaddingLeft = 10
        Me.LabelItem53.PaddingTop = 1
        Me.LabelItem53.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem53.Text = "-------------------------------------"
        '
        'ck_titolo4
        '
        Me.ck_titolo4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ck_titolo4.Name = "ck_titolo4"
        Me.ck_titolo4.Text = "Titolo"
        '
        'LabelItem4
        '
        Me.LabelItem4.BackColor = System.Drawing.Color.Transparent
        Me.LabelItem4.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem4.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem4.Name = "LabelItem4"
        Me.LabelItem4.PaddingBottom = 1
        Me.LabelItem4.PaddingLeft = 10
        Me.LabelItem4.PaddingTop = 1
        Me.LabelItem4.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem4.Text = "-------------------------------------"
        '
        'LabelItem5
        '
        Me.LabelItem5.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem5.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem5.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem5.Name = "LabelItem5"
        Me.LabelItem5.PaddingBottom = 1
        Me.LabelItem5.PaddingLeft = 10
        Me.LabelItem5.PaddingTop = -12
        Me.LabelItem5.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem5.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem8})
        Me.LabelItem5.Text = " "
        '
        'LabelItem8
        '
        Me.LabelItem8.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.LabelItem8.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.LabelItem8.BorderType = DevComponents.DotNetBar.eBorderType.Etched
        Me.LabelItem8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(21, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.LabelItem8.Name = "LabelItem8"
        Me.LabelItem8.PaddingBottom = 1
        Me.LabelItem8.PaddingLeft = 10
        Me.LabelItem8.PaddingTop = 1
        Me.LabelItem8.SingleLineColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(197, Byte), Integer))
        Me.LabelItem8.Text = " "
        '
        'bt_send_mail
        '
        Me.bt_send_mail.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_send_mail.Image = CType(resources.GetObject("bt_send_mail.Image"), System.Drawing.Image)
        Me.bt_send_mail.Name = "bt_send_mail"
        Me.bt_send_mail.Text = "Email Inviate"
        Me.bt_send_mail.Tooltip = "Crea QRcode personalizzati per applicarli sui documenti e velocizzare l'importazi" &
    "one dei documenti con parametri personalizzati a tuo piacimento."
        '
        'ButtonItem2
        '
        Me.ButtonItem2.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ButtonItem2.Image = CType(resources.GetObject("ButtonItem2.Image"), System.Drawing.Image)
        Me.ButtonItem2.Name = "ButtonItem2"
        Me.ButtonItem2.Text = "Elenco Preferiti"
        '
        'ItemContainer17
        '
        Me.ItemContainer17.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer17.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer17.Name = "ItemContainer17"
        Me.ItemContainer17.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem36})
        Me.ItemContainer17.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer17.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer17.TitleText = "   "
        '
        'LabelItem36
        '
        Me.LabelItem36.Name = "LabelItem36"
        Me.LabelItem36.Text = " "
        '
        'ItemContainer9
        '
        Me.ItemContainer9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer9.Name = "ItemContainer9"
        Me.ItemContainer9.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer9.TitleText = "   "
        '
        'barr
        '
        Me.barr.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barr.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.barr.Name = "barr"
        Me.barr.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonItem60, Me.bt_stampante, Me.bt_prome})
        Me.barr.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barr.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.barr.TitleText = "   "
        '
        'ButtonItem60
        '
        Me.ButtonItem60.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.ButtonItem60.Image = CType(resources.GetObject("ButtonItem60.Image"), System.Drawing.Image)
        Me.ButtonItem60.Name = "ButtonItem60"
        Me.ButtonItem60.Text = "Riorganizza Documenti  "
        Me.ButtonItem60.Tooltip = "Funzione per poter spostare in massa più documenti di categoria."
        '
        'bt_stampante
        '
        Me.bt_stampante.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_stampante.Image = CType(resources.GetObject("bt_stampante.Image"), System.Drawing.Image)
        Me.bt_stampante.Name = "bt_stampante"
        Me.bt_stampante.Text = " &Lista Documenti"
        Me.bt_stampante.Tooltip = "Stampa e visualizza tutta la lista dei documenti inseriti."
        '
        'bt_prome
        '
        Me.bt_prome.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.bt_prome.Image = CType(resources.GetObject("bt_prome.Image"), System.Drawing.Image)
        Me.bt_prome.Name = "bt_prome"
        Me.bt_prome.Text = "Lista Promemoria"
        '
        'ItemContainer18
        '
        Me.ItemContainer18.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer18.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer18.Name = "ItemContainer18"
        Me.ItemContainer18.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem39})
        Me.ItemContainer18.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer18.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer18.TitleText = "   "
        '
        'LabelItem39
        '
        Me.LabelItem39.Name = "LabelItem39"
        Me.LabelItem39.Text = " "
        '
        'RibbonBar14
        '
        Me.RibbonBar14.AutoOverflowEnabled = True
        Me.RibbonBar14.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar14.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar14.ContainerControlProcessDialogKey = True
        Me.RibbonBar14.DialogLauncherVisible = True
        Me.RibbonBar14.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonBar14.DragDropSupport = True
        Me.RibbonBar14.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bt_aggiungi_carpette, Me.bt_aggiungi_sottocarpette, Me.bt_aggiungi_fascicolo, Me.bt_aggiungi_sottofascicolo, Me.ItemContainer15, Me.ItemContainer14})
        Me.RibbonBar14.Location = New System.Drawing.Point(3, 0)
        Me.RibbonBar14.Name = "RibbonBar14"
        Me.RibbonBar14.Size = New System.Drawing.Size(455, 126)
        Me.RibbonBar14.Style = CType(9, DevComponents.DotNetBar.eDotNetBarStyle)
        Me.RibbonBar14.TabIndex = 20
        Me.RibbonBar14.Text = "Raccoglitori"
        Me.RibbonBar14.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar14.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.BunifuToolTip1.SetToolTip(Me.RibbonBar14, "")
        Me.BunifuToolTip1.SetToolTipIcon(Me.RibbonBar14, Nothing)
        Me.BunifuToolTip1.SetToolTipTitle(Me.RibbonBar14, "")
        Me.RibbonBar14.VerticalItemAlignment = DevComponents.DotNetBar.eVerticalItemsAlignment.Middle
        '
        'bt_aggiungi_carpette
        '
        Me.bt_aggiungi_carpette.Image = CType(resources.GetObject("bt_aggiungi_carpette.Image"), System.Drawing.Image)
        Me.bt_aggiungi_carpette.ImagePaddingHorizontal = 15
        Me.bt_aggiungi_carpette.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_aggiungi_carpette.Name = "bt_aggiungi_carpette"
        Me.bt_aggiungi_carpette.NotificationMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.bt_aggiungi_carpette.NotificationMarkText = "+"
        Me.bt_aggiungi_carpette.SubItemsExpandWidth = 14
        Me.bt_aggiungi_carpette.Text = "Crea" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Carpette"
        Me.bt_aggiungi_carpette.Tooltip = "Crea una nuova Categoria"
        '
        'bt_aggiungi_sottocarpette
        '
        Me.bt_aggiungi_sottocarpette.Image = CType(resources.GetObject("bt_aggiungi_sottocarpette.Image"), System.Drawing.Image)
        Me.bt_aggiungi_sottocarpette.ImagePaddingHorizontal = 15
        Me.bt_aggiungi_sottocarpette.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_aggiungi_sottocarpette.Name = "bt_aggiungi_sottocarpette"
        Me.bt_aggiungi_sottocarpette.NotificationMarkText = "+"
        Me.bt_aggiungi_sottocarpette.SubItemsExpandWidth = 14
        Me.bt_aggiungi_sottocarpette.Text = "Crea" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sottocarpette"
        Me.bt_aggiungi_sottocarpette.Tooltip = "Crea una nuova Categoria"
        '
        'bt_aggiungi_fascicolo
        '
        Me.bt_aggiungi_fascicolo.Image = CType(resources.GetObject("bt_aggiungi_fascicolo.Image"), System.Drawing.Image)
        Me.bt_aggiungi_fascicolo.ImagePaddingHorizontal = 18
        Me.bt_aggiungi_fascicolo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_aggiungi_fascicolo.Name = "bt_aggiungi_fascicolo"
        Me.bt_aggiungi_fascicolo.NotificationMarkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt_aggiungi_fascicolo.NotificationMarkText = "+"
        Me.bt_aggiungi_fascicolo.SubItemsExpandWidth = 14
        Me.bt_aggiungi_fascicolo.Text = "Crea" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Fascicolo"
        Me.bt_aggiungi_fascicolo.Tooltip = "Crea una nuova Categoria"
        '
        'bt_aggiungi_sottofascicolo
        '
        Me.bt_aggiungi_sottofascicolo.Image = CType(resources.GetObject("bt_aggiungi_sottofascicolo.Image"), System.Drawing.Image)
        Me.bt_aggiungi_sottofascicolo.ImagePaddingHorizontal = 15
        Me.bt_aggiungi_sottofascicolo.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.bt_aggiungi_sottofascicolo.Name = "bt_aggiungi_sottofascicolo"
        Me.bt_aggiungi_sottofascicolo.NotificationMarkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bt_aggiungi_sottofascicolo.NotificationMarkText = "+"
        Me.bt_aggiungi_sottofascicolo.SubItemsExpandWidth = 14
        Me.bt_aggiungi_sottofascicolo.Text = "Crea" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sottofascicolo"
        Me.bt_aggiungi_sottofascicolo.Tooltip = "Crea una nuova Categoria"
        '
        'ItemContainer15
        '
        Me.ItemContainer15.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer15.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemContainer15.Name = "ItemContainer15"
        Me.ItemContainer15.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem35})
        Me.ItemContainer15.TitleMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer15.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer15.TitleText = "   "
    End Sub

End Class
