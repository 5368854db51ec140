' Event handlers for the main form's side panel. They open dialogs, start helper programs from the
' program folder, rebuild the document list with a chosen order and date range, remove password
' protection from a document, and log out the user by restarting the program. Many handlers read
' the first selected row of ListView1 and its sub-items. The ordering handlers always set the
' shared fields ordinaper (sort column) and ordinaper1 (direction) before calling
' visualizzadocumenti, which depends on them. Connection string, logging, pauses, INI writes and
' cloud folder paths all come from the loading module.
Imports ADODB
Imports DevComponents.DotNetBar
Imports Microsoft.Win32
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Starts ripristinabackup.exe from the program folder, passing loading.id_installazione as its
    ''' command-line argument, then waits through loading.Pausa(9000). Any exception, such as a
    ''' missing executable making Process.Start throw, goes to the log as a block of four lines: two
    ''' "***" separators around the message and the stack trace. No Handles clause is attached, so
    ''' it runs only if wired elsewhere.
    ''' </summary>
    Private Sub ButtonItem7_Click_1(sender As Object, e As EventArgs)


        MessageBoxEx.EnableGlass = False
        Try

            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Avviato modulo ripristino backup ", True)
            Process.Start(IO.Path.Combine(Application.StartupPath, "ripristinabackup.exe"), loading.id_installazione)
            loading.Pausa(9000)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' Replace strips every space from the stack trace, which makes the logged trace one
            ' compact line.
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the first selected row directly, so a row must be selected. Image index 5 marks a
    ''' protected document. Any other index shows "not protected" and stops before the database is
    ''' touched.
    ''' </summary>
    Private Sub SbloccaIlDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles sproteggi_doc.Click
        If ListView1.SelectedItems(0).ImageIndex <> 5 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul documento."
            msg_show.testo.Text = "Documento non protetto."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
            Exit Sub
        End If
        ' Disposing a default form instance makes the next access build a new one, so proteggipdf
        ' opens fresh. Its flag and page fields are set before showing, so the dialog removes the
        ' password instead of setting one.
        visualizza.Dispose()
        proteggipdf.Dispose()
        proteggipdf.flag = "eliminapsw"
        proteggipdf.page = "principale."

        Dim DBc As Connection = New Connection
        DBc.ConnectionString = loading.stringa_connect_db
        DBc.Open()
        ' Sub-item 1 holds the document name used as the lookup key in the doc table.
        Dim documento As String = ListView1.SelectedItems(0).SubItems(1).Text
        Dim cmd As ADODB.Command = New ADODB.Command
        cmd.ActiveConnection = DBc
        cmd.CommandText = "Select * From doc where documento=?"
        ' The parameter size is at least 1, so an empty name still gives a valid adVarWChar
        ' length. The value is bound rather than pasted into the SQL text.
        cmd.Parameters.Append(cmd.CreateParameter("documento", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(1, documento.Length), documento))
        Dim rec As Recordset = New Recordset
        rec.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        ' The stored protezione value is decrypted and placed in the dialog's password box. The
        ' dialog therefore already holds the current password when the user presses Sproteggi. The
        ' value is read from the first matching row.
        proteggipdf.txt_password.Text = loading.Decrypt(rec.Fields("protezione").Value)
        rec.Close()
        DBc.Close()

        proteggipdf.pulsante.Text = "&Sproteggi"
        proteggipdf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs when the start-date calendar closes. Maps the order combo (0 descrizione, 1 data, 2
    ''' datascadenza) and the direction combo (0 Asc, 1 Desc) to ordinaper and ordinaper1, then
    ''' reloads the list. For example, indexes 2 and 1 give "datascadenza" and "Desc". An index
    ''' outside these ranges, such as -1, leaves the earlier value in place.
    ''' </summary>
    Private Sub ordina_data_da_CloseUpMonthCalendarChanged(sender As Object, e As EventArgs) Handles ordina_data_da.CloseUpMonthCalendarChanged
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If
        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()
    End Sub

    ''' <summary>
    ''' Same mapping as the start-date handler, triggered by closing the end-date calendar.
    ''' </summary>
    Private Sub ordina_data_a_CloseUpMonthCalendarChanged(sender As Object, e As EventArgs) Handles ordina_data_a.CloseUpMonthCalendarChanged
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If
        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()
    End Sub

    ''' <summary>
    ''' Forces the order combo back to index 0, so the mapping always yields "descrizione". The
    ''' direction is kept from ordinamento1.
    ''' </summary>
    Private Sub reflectionImage1_Click(sender As Object, e As EventArgs) Handles reflectionImage1.Click
        ordinamento.SelectedIndex = 0
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If
        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()
    End Sub

    ''' <summary>
    ''' Forces the direction combo to index 0, so ordinaper1 becomes "Asc" while the sort column
    ''' follows ordinamento.
    ''' </summary>
    Private Sub ReflectionImage2_Click(sender As Object, e As EventArgs) Handles ReflectionImage2.Click
        ordinamento1.SelectedIndex = 0
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If
        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()
    End Sub

    ''' <summary>
    ''' The list is disabled while eliminadocumento runs, so the selection cannot change under it.
    ''' Sub-items 3 and 5 of the selected row are its arguments. The row is removed only if
    ''' flagdocumentoeliminato is True afterwards. The flag is then reset so the next deletion
    ''' starts from False.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ListView1.Enabled = False
        eliminadocumento(ListView1.SelectedItems(0).SubItems(3).Text, ListView1.SelectedItems(0).SubItems(5).Text)
        If flagdocumentoeliminato = True Then
            ListView1.SelectedItems(0).Remove()
            flagdocumentoeliminato = False
        End If
        ListView1.Enabled = True
    End Sub


    ''' <summary>
    ''' Opens a fresh advanced-search dialog. No Handles clause is attached here.
    ''' </summary>
    Private Sub KryptonLabel5_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs)
        cercadoc.Dispose()
        cercadoc.ShowDialog()
    End Sub

    Private Sub KryptonPanel2_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        cercadoc.Dispose()
        cercadoc.ShowDialog()
    End Sub


    ''' <summary>
    ''' Logs the user and starts pulizie.exe without waiting for it to finish.
    ''' </summary>
    Private Sub cancella_cache_Click(sender As Object, e As EventArgs) Handles bt_cancella_cache.Click

        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Pulizia documenti temporanei avviata ", True)
        Process.Start(IO.Path.Combine(Application.StartupPath, "pulizie.exe"))
    End Sub


    ''' <summary>
    ''' Function keys on the list: F1 opens settings with the main table in front, F2 starts
    ''' aggiorna.exe, F3 opens list printing, F4 opens the paths dialog with flagchiusura "no", and
    ''' F10 opens user management. Each dialog is disposed first so it opens fresh.
    ''' </summary>
    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        ' Each of these keys is marked handled so the list does not process it as well.
        If e.KeyValue = Keys.F1 Then
            e.Handled = True
            impostazioni.Dispose()
            impostazioni.tabella_principale.BringToFront()
            impostazioni.ShowDialog()
        End If
        If e.KeyValue = Keys.F2 Then
            e.Handled = True
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  App aggiornamento avviato ", True)
            Process.Start(IO.Path.Combine(Application.StartupPath, "aggiorna.exe"))
        End If
        If e.KeyValue = Keys.F3 Then
            e.Handled = True
            stampalista.Dispose()
            stampalista.ShowDialog()
        End If
        If e.KeyValue = Keys.F4 Then
            e.Handled = True
            percorsi_software.Dispose()
            percorsi_software.flagchiusura = "no"
            percorsi_software.ShowDialog()
        End If
        If e.KeyValue = Keys.F10 Then
            e.Handled = True
            gestione_utenti.Dispose()
            gestione_utenti.ShowDialog()
        End If

    End Sub


    ''' <summary>
    ''' Opens a fresh instance of the FTP backup dialog.
    ''' </summary>
    Private Sub back_ftp_Click(sender As Object, e As EventArgs) Handles bt_bk_ftp.Click
        back_ftp.Dispose()
        back_ftp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resets the start date to 1 January 2000, then rebuilds the order fields and reloads. Day and
    ''' month are both 01, so the parsed date is the same whichever order the culture uses.
    ''' </summary>
    Private Sub KryptonLabel6_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles KryptonLabel6.MouseClick
        ordina_data_da.Value = Format(CDate("01/01/2000"), "dd/MM/yyyy")
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If
        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()
    End Sub

    Private Sub KryptonLabel7_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles KryptonLabel7.MouseClick
        ' Taking the Date part of Now drops the time, so the upper bound becomes today at midnight.
        ordina_data_a.Value = Now.Date

        ' Same column and direction mapping as the calendar handlers, applied after the end date
        ' is reset.
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If
        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()
    End Sub


    ''' <summary>
    ''' Opens a fresh dialog for moving the selection to another folder.
    ''' </summary>
    Private Sub SpostaInUnaltraCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaInUnaltraCarpettaToolStripMenuItem.Click
        sposta_sotto_carpetta.Dispose()
        sposta_sotto_carpetta.ShowDialog()
    End Sub


    ''' <summary>
    ''' Opens list printing. No Handles clause is attached.
    ''' </summary>
    Private Sub bt_stampa_Click(sender As Object, e As EventArgs)
        stampalista.Dispose()
        stampalista.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the missing-documents check dialog.
    ''' </summary>
    Private Sub ButtonItem6_Click_5(sender As Object, e As EventArgs) Handles ButtonItem6.Click
        verifica_mancanza_documenti.Dispose()
        verifica_mancanza_documenti.ShowDialog()
    End Sub


    ''' <summary>
    ''' The groups dialog is opened in "contenitori" mode, with appoggionomegruppo as its category.
    ''' Both are set before ShowDialog so the new instance reads them.
    ''' </summary>
    Private Sub ButtonItem58_Click_1(sender As Object, e As EventArgs) Handles bt_gruppi.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = appoggionomegruppo
        gestione_gruppi.ShowDialog()
    End Sub

    ''' <summary>
    ''' The four cloud handlers differ only in the target folder taken from loading. Each passes the
    ''' selected row's name and "sottocarpette" to condividicarpettesucloud.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles bt_drop_cloud.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "sottocarpette", loading.percorsodropbox.Text)
    End Sub

    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles bt_onedrive_cloud.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "sottocarpette", loading.percorso_onedrive.Text)
    End Sub

    Private Sub Bt_googledrive_cloud_Click(sender As Object, e As EventArgs) Handles bt_googledrive_cloud.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "sottocarpette", loading.percorso_googledrive.Text)

    End Sub

    Private Sub Bt_personalizzato_cloud_Click(sender As Object, e As EventArgs) Handles bt_personalizzato_cloud.Click
        condividicarpettesucloud(ListView1.SelectedItems(0).SubItems(1).Text, "sottocarpette", loading.percorso_personalizzato.Text)

    End Sub

    ''' <summary>
    ''' Opens settings with the cloud checkbox already ticked.
    ''' </summary>
    Private Sub ToolStripMenuItem14_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem14.Click
        impostazioni.Dispose()
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()
    End Sub
    ''' <summary>
    ''' Returns the documento_criptato field of the doc row with the given id. Having no declared
    ''' return type, it returns Object. If anything throws, the exception is swallowed and the
    ''' result stays Nothing. The id is an Integer, so the concatenated SQL contains only its
    ''' digits.
    ''' </summary>
    Public Function verificafileprotetto(id As Integer)
        Try
            Dim DB As Recordset = New Recordset
            Dim DBc As Connection = New Connection
            DBc.ConnectionString = loading.stringa_connect_db
            DBc.Open()
            DB.Open("Select * From doc where id=" & id, DBc, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            verificafileprotetto = DB.Fields("documento_criptato").Value
            DB.MoveNext()
            DB.Close()
            DBc.Close()
        Catch ex As Exception
        End Try
    End Function




    ''' <summary>
    ''' The menu text picks the list view. Each choice stores a code in loading.visualizza and in
    ''' the "visualizzalist" key of the [generale] section of impostazioni.ini. The codes are 0 for
    ''' large icons, 1 for small icons and 3 for details. Any other text changes nothing.
    ''' </summary>
    Private Sub Visuale_list_Click(sender As Object, e As EventArgs) Handles visuale_list.Click
        If visuale_list.Text = "Visualizza icone grandi" Then
            loading.visualizza.Text = 0
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzalist", 0)
            ListView1.View = System.Windows.Forms.View.LargeIcon
        ElseIf visuale_list.Text = "Visualizza icone piccole" Then
            loading.visualizza.Text = 1
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzalist", 1)
            ListView1.View = System.Windows.Forms.View.SmallIcon
        ElseIf visuale_list.Text = "Visualizza icone a elenco" Then
            loading.visualizza.Text = 3
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "visualizzalist", 3)
            ListView1.View = System.Windows.Forms.View.Details
        End If
    End Sub


    ''' <summary>
    ''' Each of the following menu handlers disposes its dialog's default instance and shows a new
    ''' one. No state is passed in.
    ''' </summary>
    Private Sub CreaCarpettaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreaCarpettaToolStripMenuItem1.Click

        crea_carpette.Dispose()
        crea_carpette.ShowDialog()
    End Sub

    Private Sub CreaFascicoloToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreaFascicoloToolStripMenuItem1.Click

        crea_fascicolo.Dispose()
        crea_fascicolo.ShowDialog()
    End Sub

    Private Sub CreaSottocarpettaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CreaSottocarpettaToolStripMenuItem1.Click
        crea_sottocarpetta.Dispose()
        crea_sottocarpetta.ShowDialog()
    End Sub

    Private Sub CreaSottofascicoloToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreaSottofascicoloToolStripMenuItem.Click
        crea_sottofascicolo.Dispose()
        crea_sottofascicolo.ShowDialog()
    End Sub



    ''' <summary>
    ''' Opens a new-document entry dialog.
    ''' </summary>
    Private Sub NuovoDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuovoDocumentoToolStripMenuItem.Click
        inseriscidocumenti.Dispose()
        inseriscidocumenti.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a new-reminder entry dialog.
    ''' </summary>
    Private Sub NuovoPromemoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuovoPromemoriaToolStripMenuItem.Click
        inserisci_promemoria.Dispose()
        inserisci_promemoria.ShowDialog()

    End Sub

    ''' <summary>
    ''' Both user buttons open the same user-management dialog.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles bt_add_user.Click
        gestione_utenti.Dispose()
        gestione_utenti.ShowDialog()
    End Sub

    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles bt_user_edit.Click
        gestione_utenti.Dispose()
        gestione_utenti.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a connection and pauses, then reads the impostazioni row with id 1. If loginattiva
    ''' equals SHA1 of MD5 of "disabledlogin", the login module is off. In that case only the login
    ''' id "Programmatore" may continue, and everyone else gets an error and stops.
    ''' </summary>
    Private Sub PictureBox5_Click(sender As Object, e As EventArgs) Handles bt_logout.Click
        Dim DBc As Connection = New Connection
        DBc.ConnectionString = loading.stringa_connect_db
        DBc.Open()
        loading.Pausa(9000)

        Dim rec As Recordset = New Recordset
        rec.Open("impostazioni WHERE id=1", DBc, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        If rec.Fields("loginattiva").Value = loading.SHA1(loading.MD5("disabledlogin")) Then
            ' The recordset and connection are closed on both branches before any dialog appears.
            ' No database handle stays open while the user decides.
            rec.Close()
            DBc.Close()
            If login.txt_idutente.Text <> "Programmatore" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Per usare questa funzione devi abilitare il modulo <b>Login</b> all'avvio, e loggarti con un utente che abbia i privilegi."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub

            End If
        Else
            rec.Close()
            DBc.Close()
        End If


        ' An "Autologin" user has no one to log out, so the handler ends silently.
        If label_txt_user.Text <> "Autologin" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Utente di login."
            msg_show.testo.Text = "Sicuro di voler cambiare utente e riavviare il programma e tutte le schermate aperte ?!?" & vbCrLf & "Disconnettere l'utente <b>" & label_txt_user.Text & "</b> ?!?"
            msg_show.icona = "esclamativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' No and Cancel both abort. Only Yes goes on to restart.
            If msg_show.no = 1 Or msg_show.annulla = 1 Then
                Exit Sub
            End If
            If msg_show.si = 1 Then
                ' These two fields are set before Application.Restart. The closing logic can then
                ' tell a forced restart apart from a normal exit.
                controllochiusura = "saltacontrollo"
                forzariavvioarkiv = "si"
                loading.Pausa(90)
                'aggiungo un ritardo per essere sicuro ad andare avanti nel tempo
                Application.Restart()
            End If
        Else
            Exit Sub
        End If

    End Sub

    Private Sub label_txt_user_TextChanged(sender As Object, e As EventArgs) Handles label_txt_user.TextChanged
    End Sub


    ''' <summary>
    ''' Logs the user and starts chat.exe. No Handles clause is attached.
    ''' </summary>
    Private Sub Label1_Click_1(sender As Object, e As EventArgs)
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Apertura Chat ", True)
        Process.Start(IO.Path.Combine(Application.StartupPath, "chat.exe"))
    End Sub

    Private Sub button4_Click(sender As Object, e As EventArgs) Handles bt_contatta_programmatore.Click

        contatta_programmatore.Dispose()
        contatta_programmatore.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the donation address. Any failure is swallowed, so a bad address does nothing visible.
    ''' </summary>
    Private Sub bt_aiutaci_a_crescere_Click(sender As Object, e As EventArgs) Handles bt_aiutaci_a_crescere.Click
        Try
            ApriIndirizzo(urldonazione)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Logs the user and starts chat.exe from the program folder.
    ''' </summary>
    Private Sub bt_assistenza_chat_Click(sender As Object, e As EventArgs) Handles bt_assistenza_chat.Click
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Apertura Chat ", True)
        Process.Start(IO.Path.Combine(Application.StartupPath, "chat.exe"))
    End Sub

    ''' <summary>
    ''' A partner site configured in loading replaces the product site when attivapartner is True.
    ''' </summary>
    Private Sub bt_sito_web_Click(sender As Object, e As EventArgs) Handles bt_sito_web.Click
        If loading.attivapartner Then
            ApriIndirizzo(loading.partner_sitoweb)
        Else
            ApriIndirizzo("https://www.sito-prodotto.example")
        End If
    End Sub

    Private Sub KryptonPanel10_Paint(sender As Object, e As PaintEventArgs) Handles KryptonPanel10.Paint

    End Sub

    ''' <summary>
    ''' Opens a new-memo entry dialog.
    ''' </summary>
    Private Sub NuovaMemoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuovaMemoToolStripMenuItem.Click
        inseriscimemo.Dispose()
        inseriscimemo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the dialog that adds incoming mail.
    ''' </summary>
    Private Sub NuovaEmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NuovaEmailToolStripMenuItem.Click
        aggiungi_email_entrata_outlook.Dispose()
        aggiungi_email_entrata_outlook.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens a fresh advanced-search dialog.
    ''' </summary>
    Private Sub PictureBox6_Click(sender As Object, e As EventArgs) Handles bt_ricerca_avanzata.Click
        cercadoc.Dispose()
        cercadoc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens list printing from the menu.
    ''' </summary>
    Private Sub StampaListaDocumentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StampaListaDocumentiToolStripMenuItem.Click
        stampalista.Dispose()
        stampalista.ShowDialog()
    End Sub


    Private Sub KryptonPanel7_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles KryptonPanel7.Paint
    End Sub

    ''' <summary>
    ''' Opens the log viewer.
    ''' </summary>
    Private Sub VisualizzaLogToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VisualizzaLogToolStripMenuItem1.Click
        gestione_log.Dispose()
        gestione_log.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same as the cache button: logs, then starts pulizie.exe.
    ''' </summary>
    Private Sub VerificaECancellaTemporaneiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerificaECancellaTemporaneiToolStripMenuItem.Click
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Pulizia documenti temporanei avviata ", True)
        Process.Start(IO.Path.Combine(Application.StartupPath, "pulizie.exe"))
    End Sub


    ''' <summary>
    ''' A parametro of 0 resets everything. Both combos return to index 0 and the range becomes 1
    ''' January 2000 to today, so ordinaper ends as "descrizione" and ordinaper1 as "Asc". The
    ''' rilievo box is cleared. Any value clears the search boxes and sets cercaper to index 0. The
    ''' flag field then decides the reload: non-zero reloads the documents, zero reloads the
    ''' categories.
    ''' </summary>
    Private Sub azzerapara(ByVal parametro As Integer)
        If parametro = 0 Then
            ordinamento.SelectedIndex = 0
            ordinamento1.SelectedIndex = 0

            ordina_data_da.Value = Format(CDate("01/01/2000"), "dd/MM/yyyy")
            If ordinamento.SelectedIndex = 0 Then
                ordinaper = "descrizione"
            End If
            If ordinamento.SelectedIndex = 1 Then
                ordinaper = "data"
            End If
            If ordinamento.SelectedIndex = 2 Then
                ordinaper = "datascadenza"
            End If
            If ordinamento1.SelectedIndex = 0 Then
                ordinaper1 = "Asc"
            End If
            If ordinamento1.SelectedIndex = 1 Then
                ordinaper1 = "Desc"
            End If

            ordina_data_a.Value = Now.Date
            If ordinamento.SelectedIndex = 0 Then
                ordinaper = "descrizione"
            End If
            If ordinamento.SelectedIndex = 1 Then
                ordinaper = "data"
            End If
            If ordinamento.SelectedIndex = 2 Then
                ordinaper = "datascadenza"
            End If
            If ordinamento1.SelectedIndex = 0 Then
                ordinaper1 = "Asc"
            End If
            If ordinamento1.SelectedIndex = 1 Then
                ordinaper1 = "Desc"
            End If
            ck_rilievo.Checked = False
        End If
        BunifuTextBox1.Text = "" 'azzero cerca generale
        text_cerca.Text = ""
        BunifuTextBox1.Text = "" 'origine con filtro
        cercaper.SelectedIndex = 0

        If Not flag = 0 Then
            visualizzadocumenti()
        Else
            caricacat()
        End If
    End Sub

    ''' <summary>
    ''' Full reset of filters and order, then the matching reload.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        azzerapara(0)


    End Sub

    ''' <summary>
    ''' Opens the missing-documents check dialog from the menu.
    ''' </summary>
    Private Sub VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerificaSeTuttiIDocumentiSianoPresentiToolStripMenuItem.Click
        verifica_mancanza_documenti.Dispose()
        verifica_mancanza_documenti.ShowDialog()
    End Sub

End Class
