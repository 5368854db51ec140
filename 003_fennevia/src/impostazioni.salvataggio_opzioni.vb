Imports ADODB
Imports System.Reflection

''' <summary>
''' Gestori degli eventi della finestra Impostazioni che nessun altro pezzo della classe gestisce.
''' Ogni scelta si salva dove l'avvio (loading.passi_avvio.vb) e gli altri form la rileggono: impostazioni.ini,
''' System.invio.dll, update.dll e le tabelle impostazioni, attivazione e partner; quando il programma
''' ne tiene una copia in memoria (loading, principale) la copia viene aggiornata subito, come fanno
''' già i pulsanti Sfoglia della scheda cloud.
''' </summary>
Partial Public Class impostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Full path of impostazioni.ini in the program folder. Every ini write in this file uses it,
    ''' except the SMTP values (System.invio.dll) and the update paths (update.dll), which build
    ''' their own paths in their handlers.
    ''' </summary>
    Private ReadOnly Property file_impostazioni As String
        Get
            Return Application.StartupPath & "\impostazioni.ini"
        End Get
    End Property


    ''' <summary>
    ''' La password del programma sta nella riga id=2 di attivazione, la tabella che
    ''' loading.controlloattivazionesoftware scorre riga per riga confrontando ogni codice con
    ''' SHA1(MD5(identificativo)) della postazione: una password uguale a un identificativo varrebbe
    ''' come licenza, quindi non è ammessa.
    ''' </summary>
    Private Function password_ammessa(ByVal password As String) As Boolean
        ' The list may hold Nothing or empty identifiers, for example when the current identifier
        ' is the only one set. The loop skips those, so an empty entry never rejects a password.
        Dim identificativi As New List(Of String) From {principale.id_installazione, principale.id_installazione_vecchio, principale.id_installazione_penultimo, principale.id_installazione_unita}
        ' Reads the field by reflection, with both access flags, so it is found whether or not it
        ' is public. If loading has no field by that name, GetField returns Nothing and the
        ' generated identifier is just not checked.
        Dim generato As FieldInfo = GetType(loading).GetField("nuovoidgenerato", BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        ' GetValue reads the field from the default loading instance, the same instance the rest
        ' of this file uses for its in-memory copies.
        If generato IsNot Nothing Then identificativi.Add(CStr(generato.GetValue(loading)))
        For Each identificativo As String In identificativi
            ' The match must be exact and whole. For example, a password equal to
            ' principale.id_installazione returns False at once. A password that only contains
            ' that identifier is still allowed.
            If Not String.IsNullOrEmpty(identificativo) AndAlso identificativo = password Then
                Return False
            End If
        Next
        Return True
    End Function

    Private Sub messaggio(ByVal titolo As String, ByVal testo As String, ByVal icona As String)
        ' Disposing the default form instance first makes the next reference create a new
        ' msg_show, so no title, text or icon from an earlier message carries over. The same
        ' Dispose-then-show pattern is used for every form opened below.
        msg_show.Dispose()
        msg_show.titolo.Text = titolo
        msg_show.testo.Text = testo
        msg_show.icona = icona
        msg_show.ShowDialog()
    End Sub

#Region "Schede (pulsanti a sinistra)"

    ' Le quattro tabelle stanno nello stesso punto del form: la scheda scelta viene portata davanti.
    ' principale apre il form con ck_cloud.Checked = True per mostrare subito la scheda cloud.
    Private Sub ck_principale_CheckedChanged(sender As Object, e As EventArgs) Handles ck_principale.CheckedChanged
        ' Only the check that turns on moves a table, so the CheckedChanged fired by the option
        ' being turned off does nothing.
        If ck_principale.Checked = True Then
            tabella_principale.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Clicking an option that is already checked raises no CheckedChanged. This Click keeps that
    ''' click working, so it still brings the main table back to the front.
    ''' </summary>
    Private Sub ck_principale_Click(sender As Object, e As EventArgs) Handles ck_principale.Click
        tabella_principale.BringToFront()
    End Sub

    Private Sub ck_cloud_CheckedChanged(sender As Object, e As EventArgs) Handles ck_cloud.CheckedChanged
        If ck_cloud.Checked = True Then
            tabella_gestione_cloud.BringToFront()
        End If
    End Sub

    ' Bt_admin e bt_partner sono visibili solo per gli utenti che principale.attiva_admin abilita.
    Private Sub Bt_admin_CheckedChanged(sender As Object, e As EventArgs) Handles Bt_admin.CheckedChanged
        ' The same bring-to-front rule as the other tabs. The Admin table only moves when Bt_admin
        ' becomes checked.
        If Bt_admin.Checked = True Then
            tabella_gestione_admin.BringToFront()
        End If
    End Sub

    Private Sub bt_partner_CheckedChanged(sender As Object, e As EventArgs) Handles bt_partner.CheckedChanged
        If bt_partner.Checked = True Then
            Panel_partner.BringToFront()
        End If
    End Sub

    Private Sub tabella_principale_Paint(sender As Object, e As PaintEventArgs) Handles tabella_principale.Paint

    End Sub

#End Region

#Region "Pulsanti che aprono gli altri form"

    Private Sub bt_backup_Click(sender As Object, e As EventArgs) Handles bt_backup.Click
        ' ShowDialog is modal, so this handler, and the Impostazioni window, wait until
        ' gestione_backup is closed.
        gestione_backup.Dispose()
        gestione_backup.ShowDialog()
    End Sub

    Private Sub bt_percorsi_Click(sender As Object, e As EventArgs) Handles bt_percorsi.Click
        percorsi_software.Dispose()
        ' The flag is set after Dispose, on the new instance that ShowDialog will show. Set before
        ' Dispose, it would be lost with the disposed form.
        percorsi_software.flagchiusura = "no"
        percorsi_software.ShowDialog()
    End Sub

    ' Istanza predefinita: posta_in_uscita_anteprimafirma legge posta_in_uscita.txt_superiore.
    Private Sub bt_posta_uscita_Click(sender As Object, e As EventArgs) Handles bt_posta_uscita.Click
        posta_in_uscita.Dispose()
        posta_in_uscita.ShowDialog()
    End Sub

    Private Sub bt_gestione_utenti_Click(sender As Object, e As EventArgs) Handles bt_gestione_utenti.Click
        gestione_utenti.Dispose()
        gestione_utenti.ShowDialog()
    End Sub

    ' L'icona (tooltip "Impostazioni avanzate Timbro") e la sua etichetta "Impostazioni".
    Private Sub bt_imp_avan_Click(sender As Object, e As EventArgs) Handles bt_imp_avan.Click, Label54.Click
        impostazioni_avanzate_timbro.Dispose()
        impostazioni_avanzate_timbro.ShowDialog()
    End Sub

    ' "Lista Licenze"
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        lista_licenze.Dispose()
        lista_licenze.ShowDialog()
    End Sub

    ' Strumenti della scheda Admin (solo per "Programmatore"): i form che nessun altro pulsante apre.
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        manutenzione.Dispose()
        manutenzione.ShowDialog()
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        multilicenza.Dispose()
        multilicenza.ShowDialog()
    End Sub

    ' Calcola la password di servizio dall'"ID Reset Password" che manutenzione manda al programmatore.
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        genera_password_provvisoria.Dispose()
        genera_password_provvisoria.ShowDialog()
    End Sub

    ' "Modulo Reset Password": aperto come lo apre manutenzione (ButtonX3).
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click
        psw_provvisoria.Dispose()
        ' This is the only form in this file opened with Show instead of ShowDialog. The handler
        ' returns at once and both windows stay usable.
        psw_provvisoria.Show()
    End Sub

    ' "Password dimenticata ?!?": recuperopassword prende l'email da loading.txt_email quando
    ' impostazioni = "si".
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        recuperopassword.Dispose()
        ' As with percorsi_software, the flag must be set on the fresh instance, after Dispose and
        ' before ShowDialog.
        recuperopassword.impostazioni = "si"
        recuperopassword.ShowDialog()
    End Sub

    Private Sub ButtonX1_MouseHover(sender As Object, e As EventArgs) Handles ButtonX1.MouseHover
        ' The side marker takes the button's height and sits 8 pixels to the left of its left
        ' edge. MouseLeave hides it again.
        SidePanel_button.Height = ButtonX1.Height
        SidePanel_button.Left = ButtonX1.Left - 8
        SidePanel_button.Visible = True
    End Sub

    Private Sub ButtonX1_MouseLeave(sender As Object, e As EventArgs) Handles ButtonX1.MouseLeave
        SidePanel_button.Visible = False
    End Sub

#End Region

#Region "Impostazioni principali"

    ''' <summary>
    ''' "Modifica password d'accesso": la password del programma tenuta in attivazione id=2, la
    ''' stessa che cambiapasswordutente cambia e convalidapassword chiede.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        ' Or evaluates both lengths, and either field under 3 characters stops here. For example,
        ' vecchia "abc" and nuova "ab" fails, even though neither field is really empty.
        If Len(vecchia.Text) < 3 Or Len(nuova.Text) < 3 Then
            messaggio("Errore.", "Uno o piu' campi risultano vuoti", "errore")
            Exit Sub
        End If
        ' Only the confirmation is cleared on a mismatch, so the user retypes just that field.
        If nuova.Text <> conferma.Text Then
            messaggio("Errore.", "La nuova password e la conferma non coincidono.", "errore")
            conferma.Text = ""
            Exit Sub
        End If
        ' This is checked before any database access, so a refused password never opens a
        ' connection.
        If Not password_ammessa(nuova.Text) Then
            messaggio("Errore.", "Questa password non può essere usata, sceglierne un'altra.", "errore")
            nuova.Text = ""
            conferma.Text = ""
            Exit Sub
        End If
        Try
            Dim conn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            ' Keyset cursor with optimistic lock, so the single row can be edited and written back
            ' with Update. If row id=2 is missing, reading the field below raises an error, which
            ' the Catch reports.
            rs.Open("Select * From attivazione WHERE id=2", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' The old password is checked by comparing hashes, never plain text. The stored value
            ' must equal SHA1(MD5(old)). Only then is it replaced with SHA1(MD5(new)), so someone
            ' who does not know the current password cannot change it here.
            If rs.Fields("codiceattivazione").Value.ToString = SHA1(MD5(vecchia.Text)) Then
                rs.Fields("codiceattivazione").Value = SHA1(MD5(nuova.Text))
                rs.Update()
                rs.Close()
                conn.Close()
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Cambio password : tentativo di cambio password avvenuto ", True)
                vecchia.Text = ""
                nuova.Text = ""
                conferma.Text = ""
                ' The log entry is written before the fields are cleared. The success notice comes
                ' last, the same way the other saves in this file end.
                principale.operazioneconclusa()
            Else
                ' A wrong old password closes the recordset and connection before the log and the
                ' message. Nothing is written, and the three fields keep their text.
                rs.Close()
                conn.Close()
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Password errata : tentativo di cambio password non permesso ", True)
                messaggio("Errore.", "La password e' errata", "errore")
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub nuova_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nuova.KeyPress
        ' Every key typed in the new password and its confirmation goes through
        ' loading.controllo_inserimento with the event args, so that routine decides whether the
        ' key is accepted. The old password field has no such filter here.
        loading.controllo_inserimento(e)
    End Sub

    Private Sub conferma_KeyPress(sender As Object, e As KeyPressEventArgs) Handles conferma.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    ' "Memorizza la tua Email": l'avvio la legge in loading.txt_email da [Gestione email].
    Private Sub bt_email_Click(sender As Object, e As EventArgs) Handles bt_email.Click
        Try
            loading.scrivi_ini(file_impostazioni, "Gestione email", "emailpersonale", txt_email.Text)
            ' The in-memory copy on loading is updated with the ini, so the running session uses
            ' the new address without a restart.
            loading.txt_email.Text = txt_email.Text
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Modificata l'email personale ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' Lo stato del login si cambia con il clic (controllologin_Click chiede convalidapassword e
    ' rilegge il database); qui si aggiorna solo la scritta.
    Private Sub controllologin_CheckedChanged(sender As Object, e As EventArgs) Handles controllologin.CheckedChanged
        ' This handler also runs when imposta_login_avvio sets Checked in code, so the caption
        ' follows both the user's click and the database write.
        If controllologin.Checked = True Then
            controllologin.Text = "Attivo"
        Else
            controllologin.Text = "Non attivo"
        End If
    End Sub

    ' In [Generale] maximizzato 0 vuol dire attivo (principale_Load massimizza con 0).
    Private Sub ck_maximizzata_Click(sender As Object, e As EventArgs) Handles ck_maximizzata.Click
        Try
            ' In a Click handler the check box has already toggled, so Checked is the new state
            ' the user chose. Click, unlike CheckedChanged, does not fire when the form sets the
            ' value while loading.
            If ck_maximizzata.Checked = True Then
                loading.scrivi_ini(file_impostazioni, "Generale", "maximizzato", 0)
                ck_maximizzata.Text = "Attivo"
            Else
                loading.scrivi_ini(file_impostazioni, "Generale", "maximizzato", 1)
                ck_maximizzata.Text = "Non attivo"
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' "Servizio Promemoria all'avvio di windows": la stessa domanda e le stesse azioni di
    ' inseriscidocumenti.attivaevento ([Generale] avvioagenda, collegamento, chiave Run); poi
    ' l'interruttore torna al valore salvato (Annulla non cambia niente).
    Private Sub avvio_evento_MouseClick(sender As Object, e As MouseEventArgs) Handles avvio_evento.MouseClick
        ' The ini is read again after attivaevento, so the switch shows whatever was actually
        ' saved. If avvioagenda is missing or not a number, CInt throws and the Catch reports it,
        ' leaving the switch as it was.
        Try
            inseriscidocumenti.attivaevento()
            ' Inverted encoding: 0 means on. For example, avvioagenda=0 sets the switch to True,
            ' and 1 sets it to False.
            If CInt(loading.leggi_ini(file_impostazioni, "Generale", "avvioagenda")) = 0 Then
                avvio_evento.Value = True
            Else
                avvio_evento.Value = False
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' Riga id=2 di impostazioni: disablededitevento = modifica dall'applicativo eventi spenta,
    ' qualunque altro valore = accesa (come la legge impostazioni_Load).
    Private Sub avvio_evento_edit_Click(sender As Object, e As EventArgs) Handles avvio_evento_edit.Click
        Try
            Dim conn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            rs.Open("impostazioni where id=2", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' When there is no row id=2, AddNew appends a record so the field assignment and
            ' Update below have something to write to.
            If rs.EOF = True Then
                rs.AddNew()
            End If
            ' Row id=1 uses the same loginattiva column for the login-at-startup flag (see
            ' imposta_login_avvio). Row id=2 reuses it for this edit-events flag. Both store the
            ' hash of a fixed marker word, not a 0/1 value.
            If avvio_evento_edit.Checked = True Then
                rs.Fields("loginattiva").Value = SHA1(MD5("Abilitaeditevento"))
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Modifica eventi dall'applicativo esterno attivata ", True)
            Else
                rs.Fields("loginattiva").Value = SHA1(MD5("disablededitevento"))
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Modifica eventi dall'applicativo esterno disattivata ", True)
            End If
            rs.Update()
            rs.Close()
            conn.Close()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' Il salvataggio è nel Click: qui niente, così il caricamento del form non scrive nel database.
    Private Sub avvio_evento_edit_CheckedChanged(sender As Object, e As EventArgs) Handles avvio_evento_edit.CheckedChanged

    End Sub

    ' [Upload_File] traferimento_file_windows: 1 = attivo (letto all'avvio in principale e da autobackup).
    Private Sub traferimento_file_windows_Click(sender As Object, e As EventArgs) Handles traferimento_file_windows.Click
        Try
            ' Unlike maximizzato, this key uses 1 for on and 0 for off. The principale field is
            ' set as well, so the current session changes at once.
            If traferimento_file_windows.Checked = True Then
                loading.scrivi_ini(file_impostazioni, "Upload_File", "traferimento_file_windows", 1)
                principale.trasfermento_file_windows = 1
            Else
                loading.scrivi_ini(file_impostazioni, "Upload_File", "traferimento_file_windows", 0)
                principale.trasfermento_file_windows = 0
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub traferimento_file_windows_CheckedChanged(sender As Object, e As EventArgs) Handles traferimento_file_windows.CheckedChanged
        If traferimento_file_windows.Checked = True Then
            traferimento_file_windows.Text = "Attivo"
        Else
            traferimento_file_windows.Text = "Non attivo"
        End If
    End Sub

    ' [pdf] numero_protocollo: 1 = timbro del protocollo ad ogni inserimento.
    Private Sub ck_numero_protocollo_Click(sender As Object, e As EventArgs) Handles ck_numero_protocollo.Click
        Try
            ' Saved as 1 for on and 0 for off, both in the ini and in
            ' principale.numero_protocollo, so the next insert already uses the new choice.
            If ck_numero_protocollo.Checked = True Then
                loading.scrivi_ini(file_impostazioni, "pdf", "numero_protocollo", 1)
                principale.numero_protocollo = 1
            Else
                loading.scrivi_ini(file_impostazioni, "pdf", "numero_protocollo", 0)
                principale.numero_protocollo = 0
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' [Generale] pausa: 1 = pausa durante i caricamenti lunghi (principale.pausa).
    Private Sub ck_pausa_Click(sender As Object, e As EventArgs) Handles ck_pausa.Click
        Try
            ' Same 1/0 encoding. principale.pausa is updated so the change applies to the next
            ' long load without a restart.
            If ck_pausa.Checked = True Then
                loading.scrivi_ini(file_impostazioni, "Generale", "pausa", 1)
                principale.pausa = 1
            Else
                loading.scrivi_ini(file_impostazioni, "Generale", "pausa", 0)
                principale.pausa = 0
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The caption follows every change of Checked, including those made while the form loads.
    ''' Saving happens only in ck_pausa_Click.
    ''' </summary>
    Private Sub ck_pausa_CheckedChanged(sender As Object, e As EventArgs) Handles ck_pausa.CheckedChanged
        If ck_pausa.Checked = True Then
            ck_pausa.Text = "Attivo"
        Else
            ck_pausa.Text = "Non attivo"
        End If
    End Sub

    ' Le tendine salvano alla scelta; senza una voce selezionata (testo non in elenco) non si scrive.
    ' [Generale] pausaelementi nel formato "N Elementi" delle voci e del valore predefinito.
    Private Sub combo_pausa_loading_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_pausa_loading.SelectedIndexChanged
        ' SelectedIndex is -1 when the text matches no list item, for example after code sets Text
        ' to a value that is not in the list. In that case nothing is written.
        If combo_pausa_loading.SelectedIndex < 0 Then Exit Sub
        Try
            loading.scrivi_ini(file_impostazioni, "Generale", "pausaelementi", combo_pausa_loading.Text)
            principale.pausaelementi = combo_pausa_loading.Text
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' [pdf] dimensione_importa_file: conversione_pdf legge loading.dimensione_importa_file.
    Private Sub combo_dim_file_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_dim_file.SelectedIndexChanged
        If combo_dim_file.SelectedIndex < 0 Then Exit Sub
        Try
            loading.scrivi_ini(file_impostazioni, "pdf", "dimensione_importa_file", combo_dim_file.Text)
            ' The loading text box is what conversione_pdf reads, so it is updated along with the
            ' ini for the next import.
            loading.dimensione_importa_file.Text = combo_dim_file.Text
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' [pdf] dimensione_importa_scanner: conversione_pdf legge loading.dimensione_importa_scanner.
    Private Sub combo_dim_scanner_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_dim_scanner.SelectedIndexChanged
        If combo_dim_scanner.SelectedIndex < 0 Then Exit Sub
        Try
            loading.scrivi_ini(file_impostazioni, "pdf", "dimensione_importa_scanner", combo_dim_scanner.Text)
            ' This mirrors combo_dim_file for scanned files: the ini key plus the loading copy,
            ' only when a list item is selected.
            loading.dimensione_importa_scanner.Text = combo_dim_scanner.Text
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' Le icone accanto alle due tendine riportano i valori predefiniti che l'avvio scrive.
    Private Sub bt_reset_file_importato_Click(sender As Object, e As EventArgs) Handles bt_reset_file_importato.Click
        Try
            ' The ini is written first. If it throws, neither the loading copy nor the combo
            ' changes. Setting combo_dim_file.Text can fire SelectedIndexChanged: if the text
            ' matches an item, the same value is written again; if it does not, SelectedIndex is
            ' -1 and the guard skips the write.
            loading.scrivi_ini(file_impostazioni, "pdf", "dimensione_importa_file", "600.0F, 570.0F")
            loading.dimensione_importa_file.Text = "600.0F, 570.0F"
            combo_dim_file.Text = "600.0F, 570.0F"
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub bt_reset_file_acquisito_Click(sender As Object, e As EventArgs) Handles bt_reset_file_acquisito.Click
        Try
            ' This is the scanner counterpart of the reset above, with its own default text. It
            ' follows the same order and the same SelectedIndexChanged effect on
            ' combo_dim_scanner.
            loading.scrivi_ini(file_impostazioni, "pdf", "dimensione_importa_scanner", "850.0F, 830.0F")
            loading.dimensione_importa_scanner.Text = "850.0F, 830.0F"
            combo_dim_scanner.Text = "850.0F, 830.0F"
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' [Generale] numerorecentidacaricare: principale.recenti la rilegge ad ogni aggiornamento.
    Private Sub combo_recenti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_recenti.SelectedIndexChanged
        If combo_recenti.SelectedIndex < 0 Then Exit Sub
        Try
            ' Only the ini is written. No in-memory copy is changed here.
            loading.scrivi_ini(file_impostazioni, "Generale", "numerorecentidacaricare", combo_recenti.Text)
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' [Generale] giornipromemoriacompattazione: "Disattiva" si salva come 0 (così la legge
    ' impostazioni_Load e così l'avvio salta la compattazione automatica).
    Private Sub ck_compattazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ck_compattazione.SelectedIndexChanged
        If ck_compattazione.SelectedIndex < 0 Then Exit Sub
        Try
            ' For example, choosing "Disattiva" stores 0 in the ini and "0" in loading. Any other
            ' item is stored exactly as its text.
            If ck_compattazione.Text = "Disattiva" Then
                loading.scrivi_ini(file_impostazioni, "Generale", "giornipromemoriacompattazione", 0)
                ' loading.giornipromemoriacompattazione holds text, so the number is assigned as
                ' the string "0" to match what a later read of the ini returns.
                loading.giornipromemoriacompattazione = "0"
            Else
                loading.scrivi_ini(file_impostazioni, "Generale", "giornipromemoriacompattazione", ck_compattazione.Text)
                loading.giornipromemoriacompattazione = ck_compattazione.Text
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' [ColoreForm] coloreform: il tema si applica al prossimo avvio (loading.login_Load).
    Private Sub selezionacolore_SelectedIndexChanged(sender As Object, e As EventArgs) Handles selezionacolore.SelectedIndexChanged
        If selezionacolore.SelectedIndex < 0 Then Exit Sub
        Try
            ' Only the ini is written. The running forms keep their current colours.
            loading.scrivi_ini(file_impostazioni, "ColoreForm", "coloreform", selezionacolore.Text)
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

#End Region

#Region "Gestione Cloud"

    ''' <summary>
    ''' "Salva modifiche": i quattro percorsi in [Addon] e i quattro interruttori in [Autosave]
    ''' (0 = salvataggio automatico attivo), poi le copie in loading e i menu cloud di principale.
    ''' </summary>
    Private Sub bt_salva_cloud_Click(sender As Object, e As EventArgs) Handles bt_salva_cloud.Click
        Try
            ' The ini writes come first, the in-memory copies second, the captions third, and the
            ' menu refresh last. If one write throws, the keys already written stay saved, while
            ' the later keys and all the copies keep their old values.
            loading.scrivi_ini(file_impostazioni, "Addon", "percorsodropbox", percorsodropbox.Text)
            loading.scrivi_ini(file_impostazioni, "Addon", "percorso_onedrive", percorso_onedrive.Text)
            loading.scrivi_ini(file_impostazioni, "Addon", "percorso_googledrive", percorso_googledrive.Text)
            loading.scrivi_ini(file_impostazioni, "Addon", "percorso_personalizzato", percorso_personalizzato.Text)
            ' Inverted encoding: a switch that is on is written as 0 and one that is off as 1. For
            ' example, autosavedropbox on and autosaveonedrive off give autosavedropbox=0 and
            ' autosaveonedrive=1.
            loading.scrivi_ini(file_impostazioni, "Autosave", "autosavedropbox", If(autosavedropbox.Value, 0, 1))
            loading.scrivi_ini(file_impostazioni, "Autosave", "autosaveonedrive", If(autosaveonedrive.Value, 0, 1))
            loading.scrivi_ini(file_impostazioni, "Autosave", "autosavegoogledrive", If(autosavegoogledrive.Value, 0, 1))
            loading.scrivi_ini(file_impostazioni, "Autosave", "autosavepersonalizzato", If(autosavepersonalizzato.Value, 0, 1))

            ' The loading copies hold plain values: the text for paths and Checked True for on.
            ' Only the ini uses the inverted 0/1 encoding.
            loading.percorsodropbox.Text = percorsodropbox.Text
            loading.percorso_onedrive.Text = percorso_onedrive.Text
            loading.percorso_googledrive.Text = percorso_googledrive.Text
            loading.percorso_personalizzato.Text = percorso_personalizzato.Text
            loading.autosavedropbox.Checked = autosavedropbox.Value
            loading.autosaveonedrive.Checked = autosaveonedrive.Value
            loading.autosavegoogledrive.Checked = autosavegoogledrive.Value
            loading.autosavepersonalizzato.Checked = autosavepersonalizzato.Value

            ' The captions are set here from the saved values, so they show what was just stored.
            autosavedropbox.Text = If(autosavedropbox.Value, "Attivo", "Non attivo")
            autosaveonedrive.Text = If(autosaveonedrive.Value, "Attivo", "Non attivo")
            autosavegoogledrive.Text = If(autosavegoogledrive.Value, "Attivo", "Non attivo")
            autosavepersonalizzato.Text = If(autosavepersonalizzato.Value, "Attivo", "Non attivo")

            ' verificacloud runs only after all the loading copies are updated, so it works on the
            ' new paths and switches.
            principale.verificacloud()
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Salvate le impostazioni dei servizi cloud ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sfoglia del cloud personalizzato: stesso ordine dei pulsanti DropBox, OneDrive e Google Drive.
    ''' </summary>
    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles KryptonButton2.Click
        Try
            Dim scegli_cartella As New Windows.Forms.FolderBrowserDialog
            ' If the dialog is cancelled, nothing changes: no text, no ini write and no refresh.
            If scegli_cartella.ShowDialog() = Windows.Forms.DialogResult.OK Then
                percorso_personalizzato.Text = scegli_cartella.SelectedPath
                ' Only the path is saved here. The autosave switch for the personal cloud keeps
                ' its value until Salva modifiche or Disattiva.
                loading.scrivi_ini(file_impostazioni, "Addon", "percorso_personalizzato", percorso_personalizzato.Text)
                loading.percorso_personalizzato.Text = percorso_personalizzato.Text
                principale.verificacloud()
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' "Disattiva" del cloud personalizzato: percorso vuoto (verificacloud spegne i suoi menu) e
    ''' salvataggio automatico spento.
    ''' </summary>
    Private Sub KryptonButton3_Click(sender As Object, e As EventArgs) Handles KryptonButton3.Click
        Try
            ' The path is cleared in the text box, the ini and loading. The autosave is then
            ' written as 1, which means off in the inverted Autosave encoding, before
            ' verificacloud refreshes the menus.
            percorso_personalizzato.Text = ""
            loading.scrivi_ini(file_impostazioni, "Addon", "percorso_personalizzato", "")
            loading.percorso_personalizzato.Text = ""
            autosavepersonalizzato.Value = False
            autosavepersonalizzato.Text = "Non attivo"
            loading.scrivi_ini(file_impostazioni, "Autosave", "autosavepersonalizzato", 1)
            loading.autosavepersonalizzato.Checked = False
            principale.verificacloud()
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Cloud personalizzato disattivato ", True)
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

#End Region

#Region "Admin: Database SQL, posta in uscita, aggiornamenti, login"

    ' "Salva" di Database SQL: le chiavi che l'avvio legge per la stringa di connessione; la
    ' password è cifrata con loading.Crypt come la decifra l'avvio. Vale dal prossimo avvio.
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Try
            ' db_sql uses 1 for on and 0 for off, not the inverted encoding of the Autosave keys.
            ' Only the password is encrypted; the instance, database and user name are stored as
            ' plain text.
            loading.scrivi_ini(file_impostazioni, "Percorsi", "db_sql", If(ck_db_sql.Checked, 1, 0))
            loading.scrivi_ini(file_impostazioni, "DatabaseSql", "NomeIstanza", txt_nomeistanza.Text)
            loading.scrivi_ini(file_impostazioni, "DatabaseSql", "NomeDb", txt_nomedb.Text)
            loading.scrivi_ini(file_impostazioni, "DatabaseSql", "username", txt_userid.Text)
            loading.scrivi_ini(file_impostazioni, "DatabaseSql", "password", loading.Crypt(txt_passw.Text))
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Salvate le impostazioni del database SQL ", True)
            messaggio("Database SQL.", "Impostazioni del database salvate." & vbCrLf & "Le modifiche saranno attive al prossimo avvio del programma.", "info")
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' "Test": apre una connessione con i dati inseriti, nella forma che usa l'avvio.
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        Dim conn As New ADODB.Connection
        Try
            ' The test uses the password exactly as typed, not the encrypted value that Button14
            ' saves. Nothing is written, so a test can be run before saving.
            conn.ConnectionString = "Provider=sqloledb; Data Source=" & txt_nomeistanza.Text & "; Initial Catalog=" & txt_nomedb.Text & "; User Id=" & txt_userid.Text & "; Password=" & txt_passw.Text & ";"
            conn.Open()
            conn.Close()
            messaggio("Database SQL.", "Connessione al database riuscita.", "info")
        Catch ex As Exception
            ' A failed test is logged and shown with the provider's message, rather than passed to
            ' segnala_errore, so a wrong setting reads as a normal outcome, not a program error.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Test database SQL non riuscito : " & ex.Message, True)
            messaggio("Errore.", "Connessione non stabilita" & vbCrLf & ex.Message, "errore")
        End Try
    End Sub

    Private Sub txt_passw_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles txt_passw.MouseDoubleClick
        ' A double click switches the field between masked and visible text. The next double click
        ' masks it again.
        txt_passw.UseSystemPasswordChar = Not txt_passw.UseSystemPasswordChar
    End Sub

    Private Sub smtp_psw_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles smtp_psw.MouseDoubleClick
        smtp_psw.UseSystemPasswordChar = Not smtp_psw.UseSystemPasswordChar
    End Sub

    ' "Salva" di Posta in uscita (SMTP): System.invio.dll [Credenziali], cifrati con loading.Crypt
    ' i valori che loading.caricaparametridipostadafile decifra.
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        ' The port is checked before the Try, so non-numeric text writes no key at all. IsNumeric
        ' accepts any numeric text, for example "587".
        If Not IsNumeric(smtp_porta.Text) Then
            messaggio("Errore.", "La porta del server SMTP deve essere un numero.", "errore")
            Exit Sub
        End If
        Try
            Dim file_invio As String = Application.StartupPath & "\System.invio.dll"
            ' Server, user and password go through loading.Crypt. Port and EnableSsl are stored as
            ' plain text. The loading copies below get the plain values, so sending mail uses the
            ' new settings at once.
            loading.scrivi_ini(file_invio, "Credenziali", "smtp", loading.Crypt(smtp.Text))
            loading.scrivi_ini(file_invio, "Credenziali", "User", loading.Crypt(smtp_user.Text))
            loading.scrivi_ini(file_invio, "Credenziali", "Psw", loading.Crypt(smtp_psw.Text))
            loading.scrivi_ini(file_invio, "Credenziali", "porta", smtp_porta.Text)
            loading.scrivi_ini(file_invio, "Credenziali", "EnableSsl", smtp_enabledssl.Text)
            loading.smtp.Text = smtp.Text
            loading.smtp_user.Text = smtp_user.Text
            loading.smtp_psw.Text = smtp_psw.Text
            loading.smtp_porta.Text = smtp_porta.Text
            loading.smtp_EnableSsl.Text = smtp_enabledssl.Text
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Salvati i parametri di posta in uscita ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' "Salva" di Aggiornamenti: update.dll [Percorsi], cifrati con loading.Crypt come li scrive
    ' l'avvio. Senza Blocco l'avvio riscrive i percorsi predefiniti.
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        Try
            Dim file_update As String = Application.StartupPath & "\update.dll"
            loading.scrivi_ini(file_update, "Percorsi", "Percorso_Update", loading.Crypt(percorsoupdate.Text))
            loading.scrivi_ini(file_update, "Percorsi", "Percorso_Verifica", loading.Crypt(percorsoversione.Text))
            loading.scrivi_ini(file_update, "Percorsi", "Percorso_Updateok", loading.Crypt(controlloaggok.Text))
            loading.scrivi_ini(file_update, "Percorsi", "Percorso_Report", loading.Crypt(reportupdate.Text))
            ' Blocco is stored as Boolean.ToString, that is "True" or "False", not 0/1 like the
            ' other switches in this file.
            loading.scrivi_ini(file_update, "Percorsi", "Blocco", bloccaupdate.Checked.ToString)
            loading.percorsoupdate.Text = percorsoupdate.Text
            loading.percorsoversione.Text = percorsoversione.Text
            loading.controlloaggok.Text = controlloaggok.Text
            loading.reportupdate.Text = reportupdate.Text
            ' Besides the four text boxes, the download and version-check links used by loading
            ' are updated from the same two paths.
            loading.linkdownload = percorsoupdate.Text
            loading.controlloagglink = percorsoversione.Text
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Salvati i percorsi degli aggiornamenti ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Login all'avvio acceso o spento (impostazioni id=1, loginattiva), con gli stessi valori di
    ''' convalidapassword; i pannelli Admin e Partner che lo usano sono già riservati.
    ''' </summary>
    Private Sub imposta_login_avvio(ByVal attivo As Boolean)
        Try
            Dim conn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            ' Unlike avvio_evento_edit, there is no EOF check. If row id=1 is missing, assigning
            ' the field throws and the Catch reports it.
            rs.Open("impostazioni where id=1", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If attivo = True Then
                rs.Fields("loginattiva").Value = SHA1(MD5("Abilitalogin"))
            Else
                rs.Fields("loginattiva").Value = SHA1(MD5("disabledlogin"))
            End If
            rs.Update()
            rs.Close()
            conn.Close()
            ' The check box is set only after Update succeeds. Its CheckedChanged then sets the
            ' caption to Attivo or Non attivo.
            controllologin.Checked = attivo
            If attivo = True Then
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Login all'avvio attivato ", True)
            Else
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Login all'avvio disattivato ", True)
            End If
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Password del programma (attivazione id=2), come la riportano ad admin psw_provvisoria e la
    ''' cambia cambiapasswordutente.
    ''' </summary>
    Private Sub imposta_password_amministratore(ByVal password As String)
        ' The identifier check runs before the Try. Unlike ButtonX2, the old password is not asked
        ' for, so every caller of this method can overwrite the password directly.
        If Not password_ammessa(password) Then
            messaggio("Errore.", "Questa password non può essere usata, sceglierne un'altra.", "errore")
            Exit Sub
        End If
        Try
            Dim conn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            rs.Open("Select * From attivazione WHERE id=2", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' Stored as SHA1(MD5(password)), the same form that ButtonX2 compares against. A
            ' password set here can therefore be changed later through Modifica password.
            rs.Fields("codiceattivazione").Value = SHA1(MD5(password))
            rs.Update()
            rs.Close()
            conn.Close()
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Password amministrativa reimpostata ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ' Gestione Login (pannello Partner): "Reset" (password 'Amministratore' in admin), "Attiva",
    ' "Disabilita".
    Private Sub Button28_Click(sender As Object, e As EventArgs) Handles Button28.Click
        ' The reset passes the fixed text "admin" through the same identifier check and hash as a
        ' typed password.
        imposta_password_amministratore("admin")
    End Sub

    Private Sub Button27_Click(sender As Object, e As EventArgs) Handles Button27.Click
        imposta_login_avvio(True)
    End Sub

    Private Sub Button25_Click(sender As Object, e As EventArgs) Handles Button25.Click
        imposta_login_avvio(False)
    End Sub

    ' Gestione Login (Admin): nuova password (nuovapsw), reset, attiva, disattiva.
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' A new password shorter than 3 characters is refused with the same message as ButtonX2,
        ' before any database work.
        If Len(nuovapsw.Text) < 3 Then
            messaggio("Errore.", "Uno o piu' campi risultano vuoti", "errore")
            Exit Sub
        End If
        imposta_password_amministratore(nuovapsw.Text)
        ' The field is cleared in every case once the length check passes, including when
        ' imposta_password_amministratore refuses the password or fails.
        nuovapsw.Text = ""
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        imposta_password_amministratore("admin")
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        imposta_login_avvio(True)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        imposta_login_avvio(False)
    End Sub

#End Region

#Region "Partner"

    ''' <summary>
    ''' "Salva" dei dati partner: riga id=1 di partner, ogni testo cifrato con loading.Crypt come
    ''' loadpartner e l'avvio lo decifrano; con "Partner attivo" le copie in loading cambiano subito.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Try
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            ' Row id=1 must exist. With no EOF check, a missing row makes the first assignment
            ' throw, and nothing is written.
            rs.Open("partner where id=1", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            rs.Fields("intestazione").Value = loading.Crypt(txt_intestazione_partner.Text)
            rs.Fields("emailpartner").Value = loading.Crypt(txt_email_partner.Text)
            rs.Fields("emailassistenza").Value = loading.Crypt(txt_email_partnerassistenza.Text)
            rs.Fields("numtel").Value = loading.Crypt(txt_num_tel_partner.Text)
            rs.Fields("numcel").Value = loading.Crypt(txt_num_cel_partner.Text)
            rs.Fields("piva").Value = loading.Crypt(txt_piva_partner.Text)
            rs.Fields("cap").Value = loading.Crypt(txt_pcap_partner.Text)
            rs.Fields("via").Value = loading.Crypt(txt_via_partner.Text)
            rs.Fields("citta").Value = loading.Crypt(txt_citta_partner.Text)
            rs.Fields("prov").Value = loading.Crypt(txt_prov_partner.Text)
            rs.Fields("pivacliente").Value = loading.Crypt(txt_partner_pivacliente.Text)
            rs.Fields("sitoweb").Value = loading.Crypt(txt_partner_sitoweb.Text)
            ' attiva is stored as the check box's Boolean without encryption, while every text
            ' field above goes through loading.Crypt.
            rs.Fields("attiva").Value = ck_partner.Checked
            rs.Update()
            rs.Close()
            cn.Close()

            ' attivapartner is always updated. The text copies below change only when the partner
            ' is active, so turning the partner off leaves the last values in loading until the
            ' next start.
            loading.attivapartner = ck_partner.Checked
            If ck_partner.Checked = True Then
                loading.partner_intestazione = txt_intestazione_partner.Text
                loading.partner_emailpartner = txt_email_partner.Text
                loading.partner_emailassistenza = txt_email_partnerassistenza.Text
                loading.partner_numtel = txt_num_tel_partner.Text
                loading.partner_numcel = txt_num_cel_partner.Text
                loading.partner_piva = txt_piva_partner.Text
                loading.partner_cap = txt_pcap_partner.Text
                loading.partner_via = txt_via_partner.Text
                loading.partner_citta = txt_citta_partner.Text
                loading.partner_prov = txt_prov_partner.Text
                loading.partner_pivacliente = txt_partner_pivacliente.Text
                loading.partner_sitoweb = txt_partner_sitoweb.Text
                ' The support email is also copied into emailperricevereassistenza, so support
                ' requests use the partner's address while the partner is active.
                loading.emailperricevereassistenza = txt_email_partnerassistenza.Text
            End If
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Salvati i dati del partner ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub txt_citta_partner_TextChanged(sender As Object, e As EventArgs) Handles txt_citta_partner.TextChanged

    End Sub

    Private Sub txt_num_tel_partner_TextChanged(sender As Object, e As EventArgs) Handles txt_num_tel_partner.TextChanged

    End Sub

#End Region

End Class
