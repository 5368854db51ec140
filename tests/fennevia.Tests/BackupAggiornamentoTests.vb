Imports System.IO
Imports Xunit

''' <summary>
''' Backup e manutenzione: il programma di backup (autobackup, Form1) e l'aggiornamento (aggiorna,
''' aggiornamento) fatti girare nelle loro finestre, e i lavori di backup/manutenzione del programma
''' principale (gestione_backup, Cancella Vecchi Backup, back_ftp, gestione_log, manutenzione,
''' percorsi_software). Le chiavi dell'ini toccate tornano come prima.
''' </summary>
<Collection("database")>
Public Class BackupAggiornamentoTests
    Implements IDisposable

    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' The settings file sits next to the test binaries and is shared with the program under test.
    ''' Every test therefore changes it only through imposta, so Dispose can put each key back.
    ''' </summary>
    Private ReadOnly file_ini As String = Application.StartupPath & "\impostazioni.ini"
    ' Chiavi dell'ini toccate dai test, con il valore di prima ("" = chiave assente)
    Private ReadOnly chiavi_originali As New List(Of String())

    ''' <summary>
    ''' Restores every ini key the test changed, then disposes the archive copy. The ini goes first
    ''' so that no later step can read the test's paths.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The saved entries are written back newest first. If a key was set twice (original O,
        ' then A, then B), the list holds {O} then {A}. Reversed, it writes A and then O, so the
        ' key ends at its value from before the test.
        chiavi_originali.Reverse()
        For Each c As String() In chiavi_originali
            ' The third element is the value read before the change. An empty value is passed as
            ' Nothing instead of "", matching the convention that "" records an absent key.
            ArchivioDiProva.Caricamento.scrivi_ini(file_ini, c(0), c(1), If(c(2) = "", Nothing, c(2)))
        Next
        archivio.Dispose()
    End Sub

    Private Function leggi(ByVal sezione As String, ByVal chiave As String) As String
        Return CStr(ArchivioDiProva.Caricamento.leggi_ini(file_ini, sezione, chiave))
    End Function

    ''' <summary>Ricorda il valore di prima e scrive quello del test.</summary>
    Private Sub imposta(ByVal sezione As String, ByVal chiave As String, ByVal valore As String)
        ' The old value must be read before scrivi_ini runs. Swapping the two lines would save the
        ' test's own value, and Dispose would then restore nothing.
        chiavi_originali.Add(New String() {sezione, chiave, leggi(sezione, chiave)})
        ArchivioDiProva.Caricamento.scrivi_ini(file_ini, sezione, chiave, valore)
    End Sub

    ''' <summary>I colori che l'avvio del programma principale scrive e che le altre finestre rileggono.</summary>
    Private Sub imposta_colori()
        imposta("ColoreForm", "coloreuno", "62")
        imposta("ColoreForm", "coloredue", "133")
        imposta("ColoreForm", "coloretre", "143")
    End Sub

    ''' <summary>Fa girare i messaggi finché la condizione vale, al massimo 60 secondi.</summary>
    Private Shared Sub Attendi(ByVal finche As Func(Of Boolean))
        ' The loop ends when the condition turns false or after 60 seconds, whichever comes first.
        ' A timeout does not throw: the caller's next Assert reports it, so a stuck form fails the
        ' test instead of hanging the run.
        Dim orologio = Stopwatch.StartNew()
        Do While finche() AndAlso orologio.Elapsed.TotalSeconds < 60
            ' DoEvents pumps the message queue of the test thread. This lets the WinForms timers
            ' and UI callbacks of the shown forms fire while the test is waiting.
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>Le cartelle dell'archivio di prova in [Percorsi] (non standard), come le scrive percorsi_software. Restituisce quella dei backup.</summary>
    Private Function cartelle_di_prova() As String
        Dim cartella_backup As String = Path.Combine(archivio.cartella, "backup")
        ' The backup folder is created here because the backup programs write into it and the
        ' tests list it afterwards.
        Directory.CreateDirectory(cartella_backup)
        ' Percorso_Standard is set to "0" alongside the three explicit paths. This points the
        ' database, documents and backups at the test archive instead of the installation folders.
        imposta("Percorsi", "Percorso_Standard", "0")
        imposta("Percorsi", "Percorso_Database", archivio.cartella)
        imposta("Percorsi", "Percorso_Documenti", archivio.cartella_documenti)
        imposta("Percorsi", "Percorso_Backup", cartella_backup)
        Return cartella_backup
    End Function

    <Fact>
    Public Sub Il_backup_copia_archivio_e_documenti_registra_la_riga_e_toglie_i_vecchi_oltre_il_limite()
        Dim cartella_backup As String = cartelle_di_prova()
        ' This file gives the documents archive a known entry, and the test later looks for it
        ' inside the .bk zip.
        File.WriteAllText(Path.Combine(archivio.cartella_documenti, "contratto.txt"), "documento da salvare")
        imposta("Backup", "backupdb", "0")
        imposta("Backup", "backupdocumenti", "0")
        ' With a limit of 2, the three seeded backups plus the new one make four rows. Only the
        ' new row and the newest old one may remain, which is what the final counts check.
        imposta("Backup", "backup_da_salvare", "2")
        imposta("Backup", "backFTP", "0")
        imposta("Upload_File", "traferimento_file_windows", "0")
        imposta_colori()

        ' Tre backup di giorni passati, il più vecchio per primo
        Dim vecchi As New List(Of String)
        ' The old backups are added as rows of the backup table, each pointing at real .bak and
        ' .bk files. The program can then delete both the rows and their files.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From backup")
        For i As Integer = 1 To 3
            ' The names use days 01, 02 and 03 of the same month, so vecchi(0) is the oldest and
            ' vecchi(2) the newest. The final checks expect vecchi(2) to survive.
            Dim nome As String = Path.Combine(cartella_backup, "0" & i & "-01-2020-10-00-00-Backup-database-automatico")
            File.WriteAllText(nome & ".bak", "vecchio")
            File.WriteAllText(nome & ".bk", "vecchio")
            vecchi.Add(nome)
            rs.AddNew()
            rs.Fields("db").Value = nome & ".bak"
            rs.Fields("doc").Value = nome & ".bk"
            rs.Fields("data").Value = "0" & i & "/01/2020 10:00:00"
            rs.Update()
        Next
        rs.Close()

        ' I passi del timer fino a 85 (FTP); al 100 il programma riavvierebbe fennevia.exe.
        Dim f As New Global.autobackup.Form1()
        Try
            f.Show()
            ' The test waits until the bar passes 85, the FTP step, and then stops the timer by
            ' hand. This keeps the form from reaching the step that relaunches the main program.
            Attendi(Function() f.ProgressBar1.Value < 86)
            f.Timer1.Stop()
            ' Progress from 86 to 99 proves two things: the run got past the FTP step, and the
            ' timer was stopped before the last step.
            Assert.InRange(f.ProgressBar1.Value, 86, 99)
        Finally
            ' Close and Dispose run in Finally so that a failed wait does not leave the form and
            ' its timer alive for the next test.
            f.Close()
            f.Dispose()
        End Try

        ' The new files are found by today's date in dd-MM-yyyy form plus a wildcard for the time.
        ' This matches the naming used for the seeded "01-01-2020-…" files.
        Dim bak As String() = Directory.GetFiles(cartella_backup, Now.ToString("dd-MM-yyyy") & "-*-Backup-database-automatico.bak")
        Dim bk As String() = Directory.GetFiles(cartella_backup, Now.ToString("dd-MM-yyyy") & "-*-Backup-documenti-automatico.bk")
        Assert.Single(bak)
        Assert.Single(bk)
        ' The .bak is expected to be a byte-for-byte size match of fennevia.dan, i.e. a plain copy
        ' of the archive file.
        Assert.Equal(New FileInfo(Path.Combine(archivio.cartella, "fennevia.dan")).Length, New FileInfo(bak(0)).Length)
        ' The .bk is opened with Ionic.Zip. It must contain contratto.txt, written at the start of
        ' the test.
        Using zip As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(bk(0))
            Assert.Contains("contratto.txt", zip.EntryFileNames)
        End Using

        ' Restano la riga nuova e la più recente delle vecchie; le altre due se ne vanno con i file.
        Assert.Equal(1, archivio.Conta("Select * From backup WHERE db LIKE '%" & Path.GetFileName(bak(0)) & "' AND doc LIKE '%" & Path.GetFileName(bk(0)) & "'"))
        ' Two rows remain, equal to backup_da_salvare: the new backup and the 03 entry.
        Assert.Equal(2, archivio.Conta("Select * From backup"))
        ' The newest old backup keeps both of its files.
        Assert.True(File.Exists(vecchi(2) & ".bak") And File.Exists(vecchi(2) & ".bk"))
        ' Indices 0 and 1 are the two oldest seeded backups, and both their .bak and .bk files
        ' must be gone.
        For i As Integer = 0 To 1
            Assert.False(File.Exists(vecchi(i) & ".bak") Or File.Exists(vecchi(i) & ".bk"))
        Next
    End Sub

    <Fact>
    Public Sub Il_backup_si_apre_anche_su_un_computer_con_le_date_mese_giorno()
        ' Con la cultura americana "17-12-2026" non è una data mese-giorno: dal 13 del mese il backup non partiva.
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        ' The culture is switched before the constructor runs, because the failure the test guards
        ' against happens while Form1 is being built.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' Building the form is the whole test: any exception from the constructor fails it.
            Dim f As New Global.autobackup.Form1()
            f.Dispose()
        Finally
            ' The original culture is restored in Finally so that the other tests keep their date
            ' parsing.
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
    End Sub

    <Fact>
    Public Sub La_pulizia_cancella_i_file_temporanei_e_mai_un_documento()
        cartelle_di_prova()
        ' A per-user subfolder under temp is created so that nested temporary files are covered
        ' too.
        Directory.CreateDirectory(Path.Combine(archivio.cartella_documenti, "temp", Environment.UserName))
        ' Three temporary files are created: one in temp, one in the user's temp subfolder, and
        ' stampa.pdf at the documents root.
        Dim temporanei As String() = {Path.Combine(archivio.cartella_documenti, "temp", "memo.pdf"),
                                      Path.Combine(archivio.cartella_documenti, "temp", Environment.UserName, "allegato.txt"),
                                      Path.Combine(archivio.cartella_documenti, "stampa.pdf")}
        ' This file is also a .pdf at the documents root, like stampa.pdf. Its survival shows the
        ' cleanup does not pick files by extension alone.
        Dim documento As String = Path.Combine(archivio.cartella_documenti, "contratto.pdf")
        For Each file_prova As String In temporanei.Concat({documento})
            File.WriteAllText(file_prova, "x")
        Next
        ' The handler is invoked by name on the shared principale instance, with no sender.
        ArchivioDiProva.Esegui(Global.fennevia.My.MyProject.Forms.principale, "cancella_cache_Click", Nothing)
        ' The deletion may finish after the handler returns, so the test waits until no temporary
        ' file is left.
        Attendi(Function() temporanei.Any(Function(t) File.Exists(t)))
        Assert.False(temporanei.Any(Function(t) File.Exists(t)))
        Assert.True(File.Exists(documento))
    End Sub

    <Fact>
    Public Sub L_aggiornamento_vede_la_versione_nuova_elenca_le_novita_e_scarica_update_exe()
        ' Il server degli aggiornamenti: una cartella servita su 127.0.0.1
        Dim cartella_server As String = Path.Combine(archivio.cartella, "server")
        Directory.CreateDirectory(cartella_server)
        File.WriteAllText(Path.Combine(cartella_server, "versione.txt"), "9.9.9.9")
        File.WriteAllText(Path.Combine(cartella_server, "aggiorna.txt"), "si")
        ' report.txt holds one release whose parts are separated by "*". The test expects one row,
        ' with the text before the first "*" as its header and the rest as its description.
        File.WriteAllText(Path.Combine(cartella_server, "report.txt"), "9.9.9.9 del 15/12/2026*- Backup automatico corretto - Nuovo elenco delle novita'*")
        ' Un piccolo eseguibile .NET che, avviato senza argomenti, stampa l'uso ed esce
        File.Copy(Path.Combine(Application.StartupPath, "xunit.console.exe"), Path.Combine(cartella_server, "update.exe"))
        Dim porta As Integer
        ' Port 0 lets the operating system pick a free loopback port. The listener is stopped so
        ' that ServerAggiornamenti can bind that same port.
        Dim libera As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        libera.Start()
        porta = CType(libera.LocalEndpoint, Net.IPEndPoint).Port
        libera.Stop()
        Dim server As New Global.ServerAggiornamenti(cartella_server, porta)
        server.Avvia()

        Dim file_update As String = Path.Combine(Application.StartupPath, "update.dll")
        ' update.dll is overwritten below, so its bytes are kept and written back in Finally.
        Dim update_originale As Byte() = File.ReadAllBytes(file_update)
        ' The downloaded update.exe lands beside the test binaries and is deleted in Finally.
        Dim scaricato As String = Path.Combine(Application.StartupPath, "update.exe")
        imposta("Generale", "Verifica_Installazione", "1.0.0.0")
        imposta_colori()
        ' The form is created before update.dll is written because its Crypt method encrypts the
        ' four URLs.
        Dim f As New Global.FenneviaAgg.aggiornamento()
        Try
            ' update.dll come lo scrive il programma principale (Blocco=True: l'avvio non lo riscrive)
            Dim url As String = "http://127.0.0.1:" & porta & "/"
            File.WriteAllText(file_update, "[Percorsi]" & vbCrLf & "Blocco=True" & vbCrLf &
                              "Percorso_Update=" & f.Crypt(url & "update.exe") & vbCrLf &
                              "Percorso_Verifica=" & f.Crypt(url & "versione.txt") & vbCrLf &
                              "Percorso_Updateok=" & f.Crypt(url & "aggiorna.txt") & vbCrLf &
                              "Percorso_Report=" & f.Crypt(url & "report.txt") & vbCrLf)
            f.Show()
            ' The current version shown must equal the FileVersion of fennevia.exe. veragg must
            ' show the version read from the server.
            Assert.Equal(FileVersionInfo.GetVersionInfo(Path.Combine(Application.StartupPath, "fennevia.exe")).FileVersion, f.ver.Text)
            Assert.Equal("9.9.9.9", f.veragg.Text)
            Assert.True(f.aggiorna.Enabled)
            ' Each release in the report becomes one UserControl1 inside pn_list.
            Dim righe = f.pn_list.Controls.OfType(Of Global.FenneviaAgg.UserControl1)().ToList()
            Assert.Single(righe)
            Assert.Equal("9.9.9.9 del 15/12/2026", righe(0).lb_versione.Text)
            Assert.Contains("Backup automatico corretto", righe(0).lb_descrizione.Text)
            ' La descrizione ha l'altezza delle sue righe (una più bassa non si disegna).
            Assert.True(righe(0).lb_descrizione.Height >= 2 * righe(0).lb_descrizione.Font.Height)

            ' "Scarica aggiornamento": update.exe arriva intero, poi viene avviato e l'aggiornamento si chiude
            ArchivioDiProva.Esegui(f, "aggiorna_Click", f.aggiorna)
            ' Attendi continues while its condition holds, so this waits until chiudiapp becomes
            ' enabled, which happens after the download. It is stopped at once so the form does
            ' not close while the test is still checking.
            Attendi(Function() Not f.chiudiapp.Enabled)
            f.chiudiapp.Stop()
            ' The downloaded file must match the served file's size, and dimensionfile must agree
            ' with it. This shows the download arrived whole.
            Assert.Equal(New FileInfo(Path.Combine(cartella_server, "update.exe")).Length, New FileInfo(scaricato).Length)
            Assert.Equal(CLng(f.dimensionfile), New FileInfo(scaricato).Length)
        Finally
            ' The close timer is stopped again here in case the test failed before reaching the
            ' stop above.
            f.chiudiapp.Stop()
            f.Dispose()
            server.Ferma()
            File.WriteAllBytes(file_update, update_originale)
            If File.Exists(scaricato) Then File.Delete(scaricato)
        End Try
    End Sub

    <Fact>
    Public Sub La_gestione_backup_salva_le_scelte_dove_avvio_e_autobackup_le_rileggono()
        ' Autobackup, backupdb and backupdocumenti start at "0". The asserts after Close show how
        ' the form writes them back.
        imposta("Backup", "autobackup", "1")
        imposta("Backup", "backupdb", "0")
        imposta("Backup", "backupdocumenti", "0")
        imposta("Backup", "backup_da_salvare", "4")
        imposta("Backup", "giornodibackup", "7")
        imposta("Backup", "ck_back_avvio_windows", "1")
        Dim f As New Global.fennevia.gestione_backup()
        Try
            ' ConDialoghiChiusi collects the texts of dialogs that opened during Show. An empty
            ' list means the form loaded without any message.
            Dim errori = ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show())
            Assert.Empty(errori)
            ' Both combos must show the values read from the ini: 4 backups to keep and every 7
            ' days.
            Assert.Equal("4", f.giornodasalvare.Text)
            Assert.Equal("7", f.giorni.Text)
            ' Checking attivabackup stores "0" and unchecking backdocumenti stores "1": the ini
            ' value is the inverse of the checkbox.
            f.attivabackup.Checked = True
            f.backdocumenti.Checked = False
            f.giornodasalvare.SelectedItem = "6"
            f.giorni.SelectedItem = "15"
        Finally
            ' The asserts follow Close, so they hold whether the form writes each change at once
            ' or when it closes.
            f.Close()
        End Try
        Assert.Equal("0", leggi("Backup", "autobackup"))
        Assert.Equal("1", leggi("Backup", "backupdocumenti"))
        Assert.Equal("0", leggi("Backup", "backupdb"))
        Assert.Equal("6", leggi("Backup", "backup_da_salvare"))
        Assert.Equal("15", leggi("Backup", "giornodibackup"))
    End Sub

    <Fact>
    Public Sub Cancella_vecchi_backup_svuota_la_cartella_dei_backup()
        Dim cartella_backup As String = Path.Combine(archivio.cartella, "backup")
        Directory.CreateDirectory(cartella_backup)
        File.WriteAllText(Path.Combine(cartella_backup, "01-01-2020-10-00-00-Backup-database-manuale.bak"), "x")
        File.WriteAllText(Path.Combine(cartella_backup, "01-01-2020-10-00-00-Backup-documenti-manuale.bk"), "x")
        ' percorsoback on Caricamento is a shared control. It is redirected to the test folder and
        ' restored in Finally.
        Dim precedente As String = ArchivioDiProva.Caricamento.percorsoback.Text
        ArchivioDiProva.Caricamento.percorsoback.Text = cartella_backup
        Try
            Dim p As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
            ' The confirmation dialog is closed for the test, and its text is captured to prove
            ' that confirmation was asked.
            Dim chiusi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "Del_all_back_Click", Nothing))
            Assert.Contains(chiusi, Function(c) c.Contains("Sicuro di voler eliminare tutti i backup"))
            ' Both the .bak and the .bk file must be gone.
            Assert.Empty(Directory.GetFiles(cartella_backup))
        Finally
            ArchivioDiProva.Caricamento.percorsoback.Text = precedente
        End Try
    End Sub

    <Fact>
    Public Sub Il_backup_ftp_si_apre_con_la_sua_guida_che_si_puo_non_rivedere()
        ' Fin qui senza il server FTP: "Verifica Servizio" e il trasferimento vanno a ftp.backup-service.example.
        imposta("generale", "guida_backup_ftp", "0")
        ' With guida_backup_ftp at "0", opening back_ftp also opens its guide.
        Dim f As New Global.fennevia.back_ftp()
        Try
            f.Show()
            ' The transfer button is disabled when the form opens.
            Assert.False(f.trasferimento.Enabled)
            Dim guida As Global.fennevia.guida_bk_ftp = Global.fennevia.My.MyProject.Forms.guida_bk_ftp
            Assert.True(guida.Visible)
            ' Ticking visualizza writes "1" immediately, because the ini is checked before the
            ' guide closes.
            guida.visualizza.Checked = True
            Assert.Equal("1", leggi("generale", "guida_backup_ftp"))
        Finally
            f.Close()
            ' The guide is the shared default instance, so it is closed explicitly so that later
            ' tests do not find it open.
            Global.fennevia.My.MyProject.Forms.guida_bk_ftp.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Il_log_delle_operazioni_mostra_error_log_dalla_riga_piu_recente_e_cancella_log_lo_svuota()
        Dim accesso As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
        ' visualizza_log on the shared login form grants access to the log. Its old value is put
        ' back in Finally.
        Dim permesso_precedente = accesso.visualizza_log
        accesso.visualizza_log = True
        ArchivioDiProva.Caricamento.ScriviLogErroreData("  - Prova del log di backup", True)
        ArchivioDiProva.Caricamento.ScriviLogErroreData("  - Riga scritta dopo", True)
        Dim log As String = Path.Combine(Application.StartupPath, "error.log")
        Dim f As New Global.fennevia.gestione_log()
        Try
            f.Show()
            ' InRange(0, index of older line) requires the newer line to be present and to come
            ' first. If it is missing, its index of -1 falls outside the range.
            Assert.InRange(f.testo.Text.IndexOf("Riga scritta dopo"), 0, f.testo.Text.IndexOf("Prova del log di backup"))
            ' "Cancella log": del_log.exe svuota error.log
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton2_Click", f.bt_cancella))
            ' error.log is emptied by an external program, so the test waits until its length
            ' drops to zero.
            Attendi(Function() New FileInfo(log).Length > 0)
            Assert.Equal(0L, New FileInfo(log).Length)
        Finally
            f.Close()
            accesso.visualizza_log = permesso_precedente
        End Try
    End Sub

    <Fact>
    Public Sub La_manutenzione_cancella_e_ricrea_le_tabelle_di_log()
        ' One row with id_doc 1 is put in each log table, so that an empty result afterwards
        ' proves the maintenance removed rows.
        For Each tabella As String In {"doc_logmodifiche", "allegati_logmodifiche"}
            Dim rs As ADODB.Recordset = archivio.Apri("Select * From " & tabella)
            rs.AddNew()
            rs.Fields("id_doc").Value = 1
            rs.Update()
            rs.Close()
        Next
        Dim f As New Global.fennevia.manutenzione()
        Try
            f.Show()
            ' The handler is called directly with ButtonX1 as the sender, as a click would do.
            ArchivioDiProva.Esegui(f, "ButtonX1_Click", f.ButtonX1)
        Finally
            f.Close()
        End Try
        ' Le ricreava vuote manipoladb.exe (non in questo checkout): il sostituto ADODB ne toglie le righe.
        Assert.Equal(0, archivio.Conta("Select * From doc_logmodifiche"))
        Assert.Equal(0, archivio.Conta("Select * From allegati_logmodifiche"))
    End Sub

    <Fact>
    Public Sub La_compattazione_verifica_e_compatta_l_archivio_poi_riavvia_il_programma()
        ' The database path points at the test copy, so the compaction works on that file.
        imposta("Percorsi", "Percorso_Standard", "0")
        imposta("Percorsi", "Percorso_Database", archivio.cartella)
        Dim db As String = Path.Combine(archivio.cartella, "fennevia.dan")
        ' Spazio lasciato libero nell'archivio da una riga grande scritta e tolta
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc_logmodifiche")
        rs.AddNew()
        rs.Fields("descrizione").Value = New String("x"c, 1000000)
        rs.Update()
        rs.Delete()
        rs.Close()
        Dim prima As Long = New FileInfo(db).Length
        Dim log As String = Path.Combine(Application.StartupPath, "error.log")
        ' The existing log lines are counted so that only lines added by this compaction are
        ' searched below.
        Dim righe_log As Integer = If(File.Exists(log), File.ReadAllLines(log).Length, 0)

        ' La compattazione dalla scheda Manutenzione. Qui il programma principale non gira (e chiusura_programma.exe non è
        ' accanto ai test): compatta.exe compatta subito e riavvia fennevia.exe, che il test chiude.
        Dim p As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
        Dim riavviato As Boolean = False
        Try
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "ButtonItem6_Click", Nothing))
            ' The test waits until a process named fennevia appears, i.e. until the program has
            ' been relaunched after compacting.
            Attendi(Function() ProcessiPerNome("fennevia").Length = 0)
            riavviato = ProcessiPerNome("fennevia").Length > 0
        Finally
            ' Every fennevia and compatta process is killed whatever the outcome.
            ' InvalidOperationException is ignored for processes that exit in the meantime.
            For Each programma As Process In ProcessiPerNome("fennevia").Concat(ProcessiPerNome("compatta"))
                Try
                    programma.Kill()
                Catch ex As InvalidOperationException
                End Try
            Next
        End Try
        Assert.True(riavviato)
        ' The file must shrink by at least 900,000 bytes, most of the freed 1,000,000-character
        ' row.
        Assert.InRange(New FileInfo(db).Length, 0, prima - 900000)
        ' Skip(righe_log) limits the search to lines appended during this test.
        Assert.Contains(File.ReadAllLines(log).Skip(righe_log), Function(r) r.EndsWith("Database compattato, verifica integrità: ok"))
    End Sub

    <Fact>
    Public Sub Modifica_percorsi_salva_solo_cartelle_che_esistono()
        Dim cartella_backup As String = Path.Combine(archivio.cartella, "backup")
        Directory.CreateDirectory(cartella_backup)
        ' Every path starts as "prima", so any path that gets saved shows up as a change.
        imposta("Percorsi", "Percorso_Database", "prima")
        imposta("Percorsi", "Percorso_Documenti", "prima")
        imposta("Percorsi", "Percorso_Backup", "prima")
        imposta_colori()
        Dim f As New Global.fennevia.percorsi_software()
        Try
            f.Show()
            f.stringadb.Text = archivio.cartella
            f.documenti.Text = archivio.cartella_documenti
            ' The backup path points at a folder that does not exist, so the first save must be
            ' refused.
            f.backup.Text = Path.Combine(archivio.cartella, "non_esiste")
            Dim chiusi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "ButtonX1_Click", f.ButtonX1))
            Assert.Contains(chiusi, Function(c) c.Contains("La directory dei backup non e' stata trovata"))
            ' After the refusal the ini still holds "prima".
            Assert.Equal("prima", leggi("Percorsi", "Percorso_Backup"))

            f.backup.Text = cartella_backup
            ' The second save, with an existing backup folder, is accepted.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "ButtonX1_Click", f.ButtonX1))
        Finally
            f.Close()
        End Try
        ' All three paths are checked after Close and must hold the folders that exist.
        Assert.Equal(archivio.cartella, leggi("Percorsi", "Percorso_Database"))
        Assert.Equal(archivio.cartella_documenti, leggi("Percorsi", "Percorso_Documenti"))
        Assert.Equal(cartella_backup, leggi("Percorsi", "Percorso_Backup"))
    End Sub
End Class
