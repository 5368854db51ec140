' Loads the settings form. It locks controls according to the logged-in user, fills the combo
' boxes with fixed choices, and copies current values from the loading form, from the impostazioni
' table (read through ADODB) and from impostazioni.ini in the startup folder. Two database flags
' are compared with a marker built by chaining the MD5 and SHA1 helpers below, so a flag matches
' only if it was stored with the same chain. The folder buttons write the chosen path to the ini
' file, copy it onto the loading form and then call principale.verificacloud. Errors are logged
' through loading.ScriviLogErroreData and shown in a dialog.
Imports System.Text
Imports System.Security.Cryptography
Imports ADODB

Partial Public Class impostazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs in four stages: permission lockout, a guarded block for combos, paths, database flags
    ''' and ini toggles, then an unguarded tail for compaction, recent items, SQL fields, pause
    ''' settings and the header. The tail runs even when the guarded block fails, but its ini reads
    ''' and Color.FromArgb call can still throw out of the handler.
    ''' </summary>
    Private Sub impostazioni_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Locking applies only when login.modifica_impostazioni is False. In that case every user
        ' id except "Programmatore" and "Partner" loses these controls, so with the flag True
        ' nobody is restricted.
        If login.modifica_impostazioni = False Then
            If login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
                bt_backup.Enabled = False
                pannello_2.Enabled = False
                selezionacolore.Enabled = False
                pannello_1.Enabled = False
                controllologin.Enabled = False


                combo_dim_file.Enabled = False
                combo_dim_scanner.Enabled = False
                controllologin.Enabled = False
                ck_cloud.Enabled = False
                bt_percorsi.Enabled = False
                bt_posta_uscita.Enabled = False
                ' "Amministratore" still loses every control above but, as the only other id
                ' spared here, keeps user management. Any other id loses bt_gestione_utenti too.
                If login.txt_idutente.Text <> "Amministratore" Then
                    bt_gestione_utenti.Enabled = False
                End If
            End If
        End If

        ' Declared outside the Try so the Catch can close the recordset and connection if they are
        ' still open.
        Dim conn As New ConnectionClass, r As New RecordsetClass
        Try
            Me.Icon = principale.Icon
            ' Keeps the form in front while it loads; TopMost is reset at the end of the Try and
            ' again in the Catch.
            Me.TopMost = True
            principale.attiva_admin()
            loading.Pausa(900)
            colorepannelliform()

            ' Each entry is a text pair of float literals; the stored choice is put back by Text a
            ' few lines below.
            combo_dim_scanner.Items.Add("950.0F, 930.0F")
            combo_dim_scanner.Items.Add("900.0F, 880.0F")
            combo_dim_scanner.Items.Add("850.0F, 830.0F")
            combo_dim_scanner.Items.Add("750.0F, 730.0F")
            combo_dim_scanner.Items.Add("650.0F, 630.0F")
            combo_dim_scanner.Items.Add("550.0F, 530.0F")
            combo_dim_scanner.Items.Add("450.0F, 430.0F")

            combo_dim_file.Items.Add("850.0F, 820.0F")
            combo_dim_file.Items.Add("750.0F, 720.0F")
            combo_dim_file.Items.Add("700.0F, 670.0F")
            combo_dim_file.Items.Add("650.0F, 620.0F")
            combo_dim_file.Items.Add("600.0F, 570.0F")
            combo_dim_file.Items.Add("500.0F, 470.0F")
            combo_dim_file.Items.Add("400.0F, 370.0F")
            combo_dim_file.Items.Add("300.0F, 270.0F")
            loading.Pausa(900)
            ' These values come from controls on the loading form, so that form must already hold
            ' them when this form opens.
            combo_dim_file.Text = loading.dimensione_importa_file.Text
            combo_dim_scanner.Text = loading.dimensione_importa_scanner.Text

            txt_email.Text = loading.txt_email.Text

            Panel3.Width = txt_email.Width
            Panel2.Width = conferma.Width

            percorsodropbox.Text = loading.percorsodropbox.Text
            percorso_onedrive.Text = loading.percorso_onedrive.Text
            percorso_googledrive.Text = loading.percorso_googledrive.Text
            percorso_personalizzato.Text = loading.percorso_personalizzato.Text

            ' The wait form stays up during the database and ini reads and is closed on both the
            ' success and the error path.
            attendere.Show()

            loading.Pausa(1000)
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            ' Row id=1 holds the login-check flag.
            r.Open("impostazioni where id=1", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            ' The stored value counts as "disabled" only when it equals the hashed marker exactly;
            ' any other value, including null or a different hash, turns the login check on.
            If r.Fields("loginattiva").Value = SHA1(MD5("disabledlogin")) Then
                controllologin.Checked = False
            Else
                controllologin.Checked = True
            End If

            r.Close()

            ' Guarded separately so that a missing or unreadable row id=2 only leaves
            ' avvio_evento_edit unchecked instead of aborting the rest of the load.
            Try

                r.Open("impostazioni where id=2", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                ' Row id=2 reuses the loginattiva column with a different marker to hold the
                ' event-edit flag.
                If r.Fields("loginattiva").Value = SHA1(MD5("disablededitevento")) Then
                    avvio_evento_edit.Checked = False
                Else
                    avvio_evento_edit.Checked = True
                End If
                r.Close()
            Catch ex As Exception
                avvio_evento_edit.Checked = False
            End Try

            conn.Close()

            loading.Pausa(1)

            ' CInt throws on an empty or non-numeric key, which jumps to the Catch and skips every
            ' setting after it. For these keys 0 means on: for example autosavedropbox=0 sets
            ' Value True and later the caption "Attivo".
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "avvioagenda")) = 0 Then
                avvio_evento.Value = True
            Else
                avvio_evento.Value = False
            End If

            loading.Pausa(1)


            loading.Pausa(1)


            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavedropbox")) = 0 Then
                autosavedropbox.Value = True
            Else
                autosavedropbox.Value = False
            End If

            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosaveonedrive")) = 0 Then
                autosaveonedrive.Value = True
            Else
                autosaveonedrive.Value = False
            End If
            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavegoogledrive")) = 0 Then
                autosavegoogledrive.Value = True
            Else
                autosavegoogledrive.Value = False
            End If
            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Autosave", "autosavepersonalizzato")) = 0 Then
                autosavepersonalizzato.Value = True
            Else
                autosavepersonalizzato.Value = False
            End If

            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "maximizzato")) = 0 Then
                ck_maximizzata.Checked = True
            Else
                ck_maximizzata.Checked = False
            End If
            loading.Pausa(1)
            ' This key and numero_protocollo use the opposite convention: 0 means unchecked.
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Upload_File", "traferimento_file_windows")) = 0 Then
                traferimento_file_windows.Checked = False
            Else
                traferimento_file_windows.Checked = True
            End If
            loading.Pausa(1)
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "numero_protocollo")) = 0 Then
                ck_numero_protocollo.Checked = False
            Else
                ck_numero_protocollo.Checked = True
            End If
            loading.Pausa(1)

            ' Captions are set only after all values are loaded, so each caption matches the value
            ' just read.
            If autosavedropbox.Value = True Then
                autosavedropbox.Text = "Attivo"
            Else
                autosavedropbox.Text = "Non attivo"
            End If
            If autosaveonedrive.Value = True Then
                autosaveonedrive.Text = "Attivo"
            Else
                autosaveonedrive.Text = "Non attivo"
            End If
            If autosavegoogledrive.Value = True Then
                autosavegoogledrive.Text = "Attivo"
            Else
                autosavegoogledrive.Text = "Non attivo"
            End If
            If autosavepersonalizzato.Value = True Then
                autosavepersonalizzato.Text = "Attivo"
            Else
                autosavepersonalizzato.Text = "Non attivo"
            End If
            If controllologin.Checked = True Then
                controllologin.Text = "Attivo"
            Else
                controllologin.Text = "Non attivo"
            End If
            If ck_maximizzata.Checked = True Then
                ck_maximizzata.Text = "Attivo"
            Else
                ck_maximizzata.Text = "Non attivo"
            End If


            ' Order matters: index 0 is the fallback used below when the ini key is empty.
            selezionacolore.Items.Add("Default Fennevia")
            selezionacolore.Items.Add("Rosso")
            selezionacolore.Items.Add("Porpora")
            selezionacolore.Items.Add("Blu")
            selezionacolore.Items.Add("Verde")
            selezionacolore.Items.Add("Arancio")
            selezionacolore.Items.Add("Marrone")


            ' An empty coloreform key falls back to the first item, "Default Fennevia".
            selezionacolore.Text = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "ColoreForm", "coloreform")
            If selezionacolore.Text = "" Then
                selezionacolore.SelectedIndex = 0
            End If
            attendere.Close()
            Me.TopMost = False
        Catch ex As Exception
            ' Logs a separator, the message and the stack trace with its spaces removed, then
            ' closes whatever is still open before showing the error.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            Me.TopMost = False
            If r.State <> ObjectStateEnum.adStateClosed Then r.Close()
            If conn.State <> ObjectStateEnum.adStateClosed Then conn.Close()
            ' Disposing the default instance first means the next access creates a fresh form, so
            ' old title and text never carry over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Ci sono impostazioni nel software non validi, controllare la corretta impostazione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        End Try

        ' Runs whether or not the guarded block succeeded.
        txt_compattazione.Text = "Ultima compattazione " & loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimacompattazioneautomatica").ToString

        ck_compattazione.Items.Add("Disattiva")
        ' For i from 0 to 50, combo_recenti gets i*3 for i below 21, giving 0, 3 … 60 (21 items).
        ' ck_compattazione gets i*3 from i=2, giving 6, 9 … 150 (49 items) after "Disattiva".
        Dim i = 0
        Do Until i > 50
            If i < 21 Then
                combo_recenti.Items.Add(i * 3)
            End If
            If i > 1 Then
                ck_compattazione.Items.Add(i * 3)
            End If
            i += 1
        Loop
        loading.Pausa(10)

        combo_recenti.Text = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "numerorecentidacaricare").ToString
        ' Val returns 0 for an empty or non-numeric value, so a missing key shows "Disattiva"; any
        ' other value is shown as its raw ini text.
        If Val(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "giornipromemoriacompattazione").ToString) = 0 Then
            ck_compattazione.Text = "Disattiva"
        Else
            ck_compattazione.Text = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "giornipromemoriacompattazione").ToString
        End If

        ' Copies the SQL connection parts held by loading into the text boxes for display and
        ' editing.
        txt_nomeistanza.Text = loading.sqlnomeistanza
        txt_userid.Text = loading.sqluserid
        txt_passw.Text = loading.sqlpsw
        txt_nomedb.Text = loading.sqlnomedb

        combo_pausa_loading.Items.Add("100 Elementi")
        combo_pausa_loading.Items.Add("200 Elementi")
        combo_pausa_loading.Items.Add("300 Elementi")
        combo_pausa_loading.Items.Add("500 Elementi")
        combo_pausa_loading.Items.Add("700 Elementi")
        combo_pausa_loading.Items.Add("900 Elementi")
        combo_pausa_loading.Items.Add("1000 Elementi")
        combo_pausa_loading.Items.Add("2000 Elementi")


        ' Uses Val rather than CInt, so a bad or missing value simply means unchecked instead of
        ' throwing.
        If Val(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "pausa")) = 0 Then
            ck_pausa.Checked = False
        Else
            ck_pausa.Checked = True
        End If
        loading.Pausa(1)

        If ck_pausa.Checked = True Then
            ck_pausa.Text = "Attivo"
        Else
            ck_pausa.Text = "Non attivo"
        End If
        ' If setting the text throws, the first entry, "100 Elementi", is selected instead.
        Try
            combo_pausa_loading.Text = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "pausaelementi")
        Catch ex As Exception
            combo_pausa_loading.SelectedIndex = 0
        End Try

        ' Brightens the base colour from loading by 35 per channel. Each base channel must be at
        ' most 220 to stay within the 0–255 that Color.FromArgb accepts; for example 200 becomes
        ' 235.
        sopra.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title with integer division: a parent 400 wide and a title 120 wide give
        ' Left = 200 − 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub

    ''' <summary>
    ''' Hashes the ASCII bytes of Source, where non-ASCII characters become "?". It then appends
    ''' BitConverter text for overlapping 4-byte windows starting at indexes 0 to 5 of the 16-byte
    ''' digest. Each window is like "ab-cd-ef-01" after lowercasing, giving 6 × 11 = 66 characters.
    ''' </summary>
    Public Function MD5(ByVal Source) As String
        Dim enc = System.Text.Encoding.ASCII, data As Byte() = enc.GetBytes(Source), dat_MD5 = New MD5CryptoServiceProvider().ComputeHash(data)
        Dim sb = New StringBuilder(CInt(dat_MD5.Length * 8 + dat_MD5.Length / 35))
        For index = 0 To dat_MD5.Length - 11 : sb.Append(BitConverter.ToString(dat_MD5, index, 4)) : Next
        Return sb.ToString.TrimEnd(" ").ToLower
    End Function
    ''' <summary>
    ''' Same scheme over the 20-byte digest with 5-byte windows starting at indexes 0 to 12, giving
    ''' 13 × 14 = 182 characters. Stored flags are compared with SHA1(MD5(text)), so changing either
    ''' helper's output stops existing database values from matching.
    ''' </summary>
    Public Function SHA1(ByVal Source) As String
        Dim enc = System.Text.Encoding.ASCII, data As Byte() = enc.GetBytes(Source), dat_SHA1 = New SHA1CryptoServiceProvider().ComputeHash(data)
        Dim sb = New StringBuilder(CInt(dat_SHA1.Length * 2 + dat_SHA1.Length / 35))
        For index = 0 To dat_SHA1.Length - 8
            sb.Append(BitConverter.ToString(dat_SHA1, index, 5))
        Next
        Return sb.ToString.TrimEnd(" ").ToLower
    End Function
    ''' <summary>
    ''' Chooses the percorsodropbox folder. On cancel nothing is written. On OK the path goes to
    ''' section "Addon" of the ini file and onto the loading form, so other code reading loading
    ''' sees it before principale.verificacloud runs.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            Dim scegli_cartella As New Windows.Forms.FolderBrowserDialog
            If scegli_cartella.ShowDialog() = Windows.Forms.DialogResult.OK Then
                percorsodropbox.Text = scegli_cartella.SelectedPath
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorsodropbox", percorsodropbox.Text)
                loading.percorsodropbox.Text = percorsodropbox.Text
                principale.verificacloud()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing first gives a fresh error form, which is then filled with the message and
            ' the space-stripped trace.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as Button1 for percorso_onedrive, under the same "Addon" section.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim scegli_cartella As New Windows.Forms.FolderBrowserDialog
            If scegli_cartella.ShowDialog() = Windows.Forms.DialogResult.OK Then
                percorso_onedrive.Text = scegli_cartella.SelectedPath
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_onedrive", percorso_onedrive.Text)
                loading.percorso_onedrive.Text = percorso_onedrive.Text
                principale.verificacloud()
            End If
        Catch ex As Exception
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
    ''' Shows convalidapassword modally, then re-reads row id=1, so the checkbox shows what is
    ''' stored rather than the state the click toggled. Only the read is inside the Try: if it
    ''' fails, the box ends up unchecked and its caption is not changed.
    ''' </summary>
    Private Sub controllologin_Click(sender As Object, e As EventArgs) Handles controllologin.Click
        convalidapassword.Dispose()
        convalidapassword.ShowDialog()
        Dim conn As New ConnectionClass, r As New RecordsetClass
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Try

            r.Open("impostazioni where id=1", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If r.Fields("loginattiva").Value = SHA1(MD5("disabledlogin")) Then
                controllologin.Checked = False
                controllologin.Text = "Non attivo"
            Else
                controllologin.Checked = True
                controllologin.Text = "Attivo"
            End If
            r.Close()
        Catch ex As Exception
            controllologin.Checked = False
        End Try

        conn.Close()
    End Sub

    Private Sub autosaveonedrive_CheckedChanged(sender As Object, e As EventArgs) Handles autosaveonedrive.CheckedChanged

    End Sub

    ''' <summary>
    ''' Same folder-picking flow for percorso_googledrive: ini key in "Addon", copy onto loading,
    ''' then principale.verificacloud.
    ''' </summary>
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click
        Try
            Dim scegli_cartella As New Windows.Forms.FolderBrowserDialog
            If scegli_cartella.ShowDialog() = Windows.Forms.DialogResult.OK Then
                percorso_googledrive.Text = scegli_cartella.SelectedPath
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Addon", "percorso_googledrive", percorso_googledrive.Text)
                loading.percorso_googledrive.Text = percorso_googledrive.Text
                principale.verificacloud()
            End If
        Catch ex As Exception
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

    Private Sub txt_email_TextChanged(sender As Object, e As EventArgs) Handles txt_email.TextChanged

    End Sub

    Private Sub percorso_personalizzato_TextChanged(sender As Object, e As EventArgs) Handles percorso_personalizzato.TextChanged

    End Sub
End Class
