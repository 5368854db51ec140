' Sets up and drives the document-insertion form: the Load handler prepares the window, restores
' the chosen category path, checks the user's permission, reads the last document id from the
' database and applies options saved in impostazioni.ini. Load must call caricacat before
' controlloevento, because controlloevento switches the form between document mode and reminder
' mode by reading the selected category text. The list of pending documents holds the file to open
' in its first column and the file to delete in its second. The context menu and double-click
' handlers act on the first selected row.
Imports System.IO
Imports System.Threading
Imports ADODB

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private Sub inseriscidocumenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Double buffering reduces flicker while the many controls below are repainted. TopMost
        ' stays on only until the end of Load.
        Me.SetStyle(System.Windows.Forms.ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        Me.Icon = principale.Icon
        Me.TopMost = True


        ' The version suffix is stripped before it is appended again, so the title holds it once
        ' even if the text already ends with " - v." and the same file version.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion

        barra.BackgroundImage = ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\logo_inserisci.png")
        Me.Size = New Size(910, 708)

        data_ora.Start()

        bt_aggiungi_documento.Enabled = False

        txt_data_ora.Text = Now

        ck_documenti.Checked = True

        Panel_principale.BringToFront()
        loading.Pausa(0)

        titolo_documento.Text = ""

        If principale.verificaattivazione = "no" Then
            Call controlloattivazione()
        End If

        flagchiusura = "0"

        ' Index 0 holds the PDF icon and index 1 the bell icon. The same list serves both the
        ' large and small views.
        ImageList1.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\vis_pdf.png"))
        ImageList1.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\icon_campana.png"))
        lista_documenti_da_salvare.LargeImageList = ImageList1
        lista_documenti_da_salvare.SmallImageList = ImageList1

        Try
            ' Removing the handler before adding it keeps a single subscription when the form
            ' loads more than once. Each step swallows its own error so that a failure here does
            ' not stop Load.
            RemoveHandler fennevia.Utilities.ElevatedDragDropManager.Instance.ElevatedDragDrop, AddressOf My.Forms.drag_and_drop.Form1_ElevatedDragDrop

        Catch ex As Exception

        End Try
        Try
            AddHandler fennevia.Utilities.ElevatedDragDropManager.Instance.ElevatedDragDrop, AddressOf My.Forms.drag_and_drop.Form1_ElevatedDragDrop

        Catch ex As Exception

        End Try
        Try
            fennevia.Utilities.ElevatedDragDropManager.Instance.EnableDragDrop(Me.bt_drag_and_drop_.Handle)

        Catch ex As Exception

        End Try

        txt_data.Text = FormatDateTime(Now, DateFormat.ShortDate)

        ' The category combo is cleared unless the flag holds that exact text; caricacat then
        ' fills it.
        If Not controllocaricacategoria = "principale." Then
            combo_carpetta.Items.Clear()

        End If
        ComboBoxItem1.Visible = True
        caricacat()
        Thread.Sleep(0)

        txt_data.Format = DateTimePickerFormat.Custom
        txt_data.CustomFormat = "dd/MMMM/yyyy"

        txt_data.Value = Now
        ' controlloevento runs only after the categories are loaded, because it reads
        ' combo_carpetta.Text.
        controlloevento()
        disabilatasti()


        data_promemoria.Format = DateTimePickerFormat.Custom
        data_promemoria.CustomFormat = "dd/MM/yyyy HH:mm"

        salva.Enabled = False
        combo_fascicoli.Enabled = False

        ' The loop adds 31 entries, 0 to 30. Index 4 selects the value 4.
        For A = 0 To 30
            giorni_prima_da_ricordare.Items.Add(A)

        Next
        giorni_prima_da_ricordare.SelectedIndex = 4

        loading.Pausa(9000)
        If CInt(loading.leggi_ini(principale.patch_avvioapplicazione & "\impostazioni.ini", "generale", "guida_inserisci")) = 0 Then
            ' Shown once the dialog's modal loop runs: Mono disables every window open when the loop starts.
            Me.BeginInvoke(New MethodInvoker(Sub() guida_inserisci.Show()))
        End If

        ' A stored 0 leaves the protocol-stamp box unchecked, and any other number checks it.
        If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "numero_protocollo")) = 0 Then
            ck_timbro_protocollo.Checked = False
        Else
            ck_timbro_protocollo.Checked = True

        End If

        If combo_sottocarpetta.Items.Count > 0 Then
            combo_sottocarpetta.SelectedIndex = 0
        End If


        ' The deeper the starting level, the more combos are restored: "piupagine" sets the
        ' subfolder, "fascicoli" adds the file, "sottofascicoli" adds the sub-file.
        If pagina = "piupagine" Then
            combo_sottocarpetta.Text = flagsottocarpette
        End If

        If pagina = "fascicoli" Then
            combo_sottocarpetta.Text = flagsottocarpette
            combo_fascicoli.Text = flagfascicoli

        End If
        If pagina = "sottofascicoli" Then
            combo_sottocarpetta.Text = flagsottocarpette
            combo_fascicoli.Text = flagfascicoli
            combo_sottofascicoli.Text = flagsottofascicoli

        End If


        ' The check passes if the user has insert permission or the user id is "Programmatore".
        ' Otherwise an error is shown, the form closes, and Exit Sub skips the database and
        ' settings steps.
        If Not login.documenti_inserisci = True AndAlso Not login.txt_idutente.Text = "Programmatore" Then
            ' Disposing the default instance first makes the next access build a fresh dialog.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()

            Me.Close()
            Exit Sub
        End If
        Dim db As Connection = Nothing
        Dim rc As Recordset = Nothing
        Try
            db = New Connection
            db.ConnectionString = loading.stringa_connect_db
            db.Open()

            rc = New Recordset
            ' The highest id in doc is kept in ultimo_id_documento. If the table is empty or the
            ' query fails, the exception is swallowed and the field keeps its previous value.
            rc.Open("Select TOP 1 * From doc ORDER BY id Desc", db, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ultimo_id_documento = rc.Fields.Item("id").Value
            rc.Update()
            rc.Close()

        Catch ex As Exception

        Finally
            ' Each object is closed only if it is still open, and each close has its own Try, so a
            ' failure on the recordset does not keep the connection open.
            Try
                If rc IsNot Nothing AndAlso rc.State <> ObjectStateEnum.adStateClosed Then rc.Close()
            Catch
            End Try
            Try
                If db IsNot Nothing AndAlso db.State <> ObjectStateEnum.adStateClosed Then db.Close()
            Catch
            End Try
        End Try

        Try
            ' The saved checkbox states are applied only when ricorda_impostazioni reads as true;
            ' otherwise the boxes keep their designer values. The ini text "True" or "False" is
            ' converted to Boolean on assignment.
            If loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ricorda_impostazioni").ToString = True Then
                ck_memorizza_impostazioni.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ricorda_impostazioni").ToString

                ck_titolo.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_titolo").ToString

                ck_data_dafile.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_data_dafile").ToString
                ck_ultimamodifica.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_ultimamodifica").ToString

                ck_qrcode.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_qrcode").ToString

                ck_inserisci_salvati_auto.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_inserisci_salvati_auto").ToString

                ck_reset_cat.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_cat").ToString
                ck_reset_promemoria.Checked = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_promemoria").ToString

            End If

        Catch ex As Exception

            '*** Se non esistono i valori rende il parametro a false
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ricorda_impostazioni", False)


            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_titolo", False)

            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_data_dafile", False)
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_ultimamodifica", False)
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_qrcode", False)
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_inserisci_salvati_auto", False)
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_cat", False)
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "ck_reset_promemoria", False)

        End Try

        Try

            ComboBoxItem1.Items.Add("Visualizza schermata riepilogo dopo il Salvataggio")
            ComboBoxItem1.Items.Add("Nascondi schermata riepilogo dopo il Salvataggio")

            ' A stored 0 selects "Visualizza"; any other value selects "Nascondi".
            If loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo").ToString = 0 Then
                ComboBoxItem1.Text = "Visualizza schermata riepilogo dopo il Salvataggio"
            Else
                ComboBoxItem1.Text = "Nascondi schermata riepilogo dopo il Salvataggio"

            End If
        Catch ex As Exception
            ' The default 0 is written first and then read back, so index 0 ("Visualizza") is
            ' selected.
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo", 0)

            ComboBoxItem1.SelectedIndex = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Inserisci_Documenti", "visualizza_riepilogo").ToString
        End Try


        ' When the form is opened for drag and drop, the main window is hidden and a fresh
        ' drag_and_drop instance is shown. It receives the current counter, which is then
        ' incremented for the next opening.
        If avvia_drag_aperturaform = "1" Then

            principale.Visible = False
            drag_and_drop.Dispose()
            drag_and_drop.test = contatoreflagdrag
            contatoreflagdrag = contatoreflagdrag + 1
            drag_and_drop.Show()

        End If
        ' TopMost is turned off only here, once every dialog raised during Load has been handled.
        Me.TopMost = False
    End Sub

    ''' <summary>
    ''' "Eventi da ricordare" puts the form in reminder mode: document input, folder creation and
    ''' list editing are disabled, promemoria is checked instead of documenti, and the reminder
    ''' panel is brought forward.
    ''' </summary>
    Public Sub controlloevento()

        If combo_carpetta.Text = "Eventi da ricordare" Then

            ins_piu_doc.Enabled = False
            scansioneveloce.Enabled = False
            bt_ins_file.Enabled = False
            lista_documenti_da_salvare.Enabled = False
            txt_data.Enabled = False

            note_del_documento.Enabled = False

            bt_creacarpetta.Enabled = False
            bt_creafascicoli.Enabled = False
            bt_creasottocarpette.Enabled = False
            bt_crea_sottofascicolo.Enabled = False
            combo_fascicoli.Enabled = False

            ck_documenti.Enabled = False
            ck_documenti.Checked = False
            ck_promemoria.Checked = True


            bt_add.Enabled = False

            bt_delete.Enabled = False
            bt_drag_and_drop_.Enabled = False
            bt_opzioni.Visible = False


            Panel_promemoria.BringToFront()

        Else
            ' This branch re-enables only part of what reminder mode disables. The other controls
            ' keep whatever state other code gives them.
            bt_creacarpetta.Enabled = True
            bt_creafascicoli.Enabled = True
            bt_creasottocarpette.Enabled = True
            bt_opzioni.Visible = True
            note_del_documento.Enabled = True
            ins_piu_doc.Enabled = True
            scansioneveloce.Enabled = True

            KryptonRibbonTab3.Select()

            lista_documenti_da_salvare.Enabled = True

            txt_data.Enabled = True

        End If
    End Sub

    Private Sub ricorda_CheckedChanged(sender As Object, e As EventArgs) Handles ricorda.CheckedChanged
        ' A reminder cannot be turned on without a description. Unchecking the box raises this
        ' event again, but with Checked false it does nothing.
        If ricorda.Checked Then
            If testo_promemoria.Text = "" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Per poter attivare il promemoria devi prima inserire una breve descrizione sull evento da ricordare"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                ricorda.Checked = False
            End If
        End If


    End Sub

    Private Sub lista_documenti_da_salvare_MouseClick(sender As Object, e As MouseEventArgs) Handles lista_documenti_da_salvare.MouseClick
        ' MousePosition gives screen coordinates, which is what ContextMenuStrip.Show expects, so
        ' the menu opens at the cursor.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim locazionemouse As Point = New Point
            locazionemouse.X = MousePosition.X
            locazionemouse.Y = MousePosition.Y
            ContextMenuStrip1.Show(locazionemouse.X, locazionemouse.Y)
        End If


        ' Save is enabled only while at least one document is queued.
        If Me.lista_documenti_da_salvare.Items.Count >= 1 Then
            salva.Enabled = True

        Else
            salva.Enabled = False

        End If

    End Sub


    Private Sub lista_documenti_da_salvare_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_documenti_da_salvare.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then


            Try
                ' Lower-casing the extension lets ".PDF" match as well. A PDF path is also stored
                ' in principale.urlanteprimapdf before it is opened. With no row selected,
                ' SelectedItems(0) throws, and the error dialog shows the exception.
                If IO.Path.GetExtension(lista_documenti_da_salvare.SelectedItems(0).SubItems(0).Text).ToLower = ".pdf" Then


                    principale.urlanteprimapdf = lista_documenti_da_salvare.SelectedItems(0).SubItems(0).Text
                    ApriIndirizzo(principale.urlanteprimapdf)

                Else
                    ApriIndirizzo(lista_documenti_da_salvare.SelectedItems(0).SubItems(0).Text)
                End If

            Catch ex As Exception

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

                gestione_errore.ShowDialog()

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Removes the selected row and, if it exists, the file named in the row's second column. The
    ''' first column, the one opened on double-click, is left untouched on disk.
    ''' </summary>
    Private Sub cancellaelemento()


        Try
            If IO.File.Exists(lista_documenti_da_salvare.SelectedItems(0).SubItems(1).Text) = True Then
                File.Delete(lista_documenti_da_salvare.SelectedItems(0).SubItems(1).Text)
            End If


            lista_documenti_da_salvare.SelectedItems(0).Remove()
            ' DoEvents lets the list process the removal before the count below decides whether
            ' Save stays enabled.
            Application.DoEvents()

            If lista_documenti_da_salvare.Items.Count >= 1 Then
                salva.Enabled = True

            Else
                salva.Enabled = False

            End If

        Catch ex As Exception


            ' The error is written to the log with the current user's name before it is shown,
            ' framed by separator lines.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

            gestione_errore.ShowDialog()

        End Try


    End Sub


    ''' <summary>
    ''' The context-menu delete goes through cancellaelemento, so it follows the same file-deletion
    ''' and Save-button rules.
    ''' </summary>
    Private Sub EliminaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaDocumentoToolStripMenuItem.Click
        cancellaelemento()
    End Sub

End Class
