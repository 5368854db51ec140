Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' L'avvio (loading), la sessione e la finestra principale, le impostazioni e gli utenti, la
''' licenza, l'assistenza e i collegamenti esterni, fatti con i form e i gestori del programma su
''' una copia fresca del database spedito.
''' </summary>
<Collection("database")>
Public Class AvvioTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the test class for every test, so each test gets its own
    ''' fresh copy of the database, its own documents folder and the Italian culture, and Dispose
    ''' tears them down again.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' The settings file in the program folder: avvia overwrites it from the model and rewrites its
    ''' paths, and leggi reads it back with the program's own reader.
    ''' </summary>
    Private ReadOnly file_ini As String = Path.Combine(Application.StartupPath, "impostazioni.ini")
    ' File della cartella del programma che un test riscrive o crea, con il contenuto di prima (Nothing = non c'era)
    Private ReadOnly file_originali As New Dictionary(Of String, Byte())

    ''' <summary>
    ''' Program-folder files are put back before the archive is disposed: each file recorded by
    ''' conserva gets its old bytes back, and a file recorded as Nothing did not exist before the
    ''' test and is deleted. Disposing the archive then closes the default forms, restores the
    ''' culture and removes the temporary folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As KeyValuePair(Of String, Byte()) In file_originali
            If f.Value Is Nothing Then File.Delete(f.Key) Else File.WriteAllBytes(f.Key, f.Value)
        Next
        archivio.Dispose()
    End Sub

    ''' <summary>
    ''' A relative name is resolved against the program folder, so "impostazioni.ini" and its full
    ''' path share one dictionary key. Only the first call for a path takes a snapshot. If
    ''' conserva("impostazioni.ini") runs again after the copy, the bytes from before the test are
    ''' kept, not the copied ones.
    ''' </summary>
    Private Sub conserva(ByVal percorso As String)
        If Not Path.IsPathRooted(percorso) Then percorso = Path.Combine(Application.StartupPath, percorso)
        If Not file_originali.ContainsKey(percorso) Then file_originali.Add(percorso, If(File.Exists(percorso), File.ReadAllBytes(percorso), Nothing))
    End Sub

    ''' <summary>
    ''' The value is read through loading.leggi_ini, so the assertions see the settings the way the
    ''' program itself reads them.
    ''' </summary>
    Private Function leggi(ByVal sezione As String, ByVal chiave As String) As String
        Return CStr(ArchivioDiProva.Caricamento.leggi_ini(file_ini, sezione, chiave))
    End Function

    ''' <summary>
    ''' With no log file it returns an empty array. A test can take the count before it acts and
    ''' Skip that many lines afterwards to look only at the lines it added.
    ''' </summary>
    Private Shared Function righe_log() As String()
        Dim log As String = Path.Combine(Application.StartupPath, "error.log")
        If Not File.Exists(log) Then Return New String() {}
        Return File.ReadAllLines(log)
    End Function

    ''' <summary>Un controllo privato del form (Private WithEvents del Designer).</summary>
    Private Shared Function controllo(ByVal form As Object, ByVal nome As String) As Object
        ' Designer WithEvents controls are reached as properties here, and private ones are
        ' included. A misspelt name gives a null PropertyInfo, and the call then fails with a
        ' NullReferenceException.
        Return form.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form, Nothing)
    End Function

    ''' <summary>
    ''' Il passo di ArchivioDiProva.ConDialoghiChiusi per la finestra modale con il nome dato: la
    ''' risposta indicata (una casella riempita, un pulsante premuto) invece di Invio.
    ''' </summary>
    Private Shared Function risposta(ByVal nome As String, ByVal azione As Action(Of Form)) As ArchivioDiProva.Passo
        ' The window is recognised by its Name, not its type. Fai returns True as soon as azione
        ' returns, so the step counts as done. If azione throws, ConDialoghiChiusi keeps the
        ' exception and rethrows it after the work.
        Return New ArchivioDiProva.Passo With {.Riconosci = Function(f) f.Name = nome,
                                               .Fai = Function(f)
                                                          azione(f)
                                                          Return True
                                                      End Function}
    End Function

    ''' <summary>
    ''' L'avvio del programma (loading: il Load e i passi di Timer1) da una cartella del programma
    ''' nuova, con i percorsi dell'archivio di prova, fino al login. Restituisce le finestre modali
    ''' apparse (chiuse come Invio, o con le risposte date).
    ''' </summary>
    Private Function avvia(Optional ByVal risposta_attesa As ArchivioDiProva.Passo = Nothing, <Runtime.CompilerServices.CallerFilePath> Optional ByVal questo_file As String = "") As List(Of String)
        ' La cartella dei test come una cartella del programma nuova: i file delle impostazioni del modello
        ' (003_fennevia/src/programma), con i percorsi (non standard) dell'archivio di prova
        Dim modello As String = Path.Combine(Path.GetDirectoryName(questo_file), "..", "..", "003_fennevia", "src", "programma")
        ' Each file is snapshotted before it is overwritten, so Dispose can put back the program
        ' folder as it was. The copy replaces any existing file.
        For Each nome As String In {"impostazioni.ini", "update.dll"}
            conserva(nome)
            File.Copy(Path.Combine(modello, nome), Path.Combine(Application.StartupPath, nome), True)
        Next
        ' The backup folder sits inside the archive folder, so deleting that folder in
        ' ArchivioDiProva.Dispose removes the backups too.
        Dim cartella_backup As String = Path.Combine(archivio.cartella, "backup")
        Directory.CreateDirectory(cartella_backup)
        Dim ld As Global.fennevia.loading = ArchivioDiProva.Caricamento
        ' These four keys are written after the model file is copied. They replace its paths, so
        ' the startup opens the test archive, its documents and its backup folder.
        ld.scrivi_ini(file_ini, "Percorsi", "Percorso_Standard", 0)
        ld.scrivi_ini(file_ini, "Percorsi", "Percorso_Database", archivio.cartella)
        ld.scrivi_ini(file_ini, "Percorsi", "Percorso_Documenti", archivio.cartella_documenti)
        ld.scrivi_ini(file_ini, "Percorsi", "Percorso_Backup", cartella_backup)
        ' Le finestre di una sessione precedente: l'avvio crea le sue
        Global.fennevia.My.MyProject.Forms.principale = Nothing
        Global.fennevia.My.MyProject.Forms.login = Nothing
        ' The whole startup runs inside ConDialoghiChiusi, so any modal shown during Load or a
        ' tick is answered or closed. With no step given, an empty array is passed and no window
        ' may need a step.
        Return ArchivioDiProva.ConDialoghiChiusi(
            Sub()
                ' The Load handler is invoked directly, with loading as its sender, in place of
                ' showing the form.
                ArchivioDiProva.Esegui(ld, "login_Load", ld)
                ' After Load the main window exists. Its update timer is stopped so it cannot fire
                ' during the rest of the test.
                Global.fennevia.My.MyProject.Forms.principale.Timer_Aggiornamenti.Stop()
                ' The startup steps run by calling the Timer1 handler synchronously. The loop
                ' stops as soon as the login window is visible. If a startup never gets there, it
                ' ends after 40 ticks, and the caller's check on the login window fails with the
                ' dialogs and loading text in its message.
                For passo As Integer = 1 To 40
                    ArchivioDiProva.Esegui(ld, "Timer1_Tick", ld.Timer1)
                    If Global.fennevia.My.MyProject.Forms.login.Visible Then Exit For
                Next
                ' All three timers of loading are stopped once the ticks are done, so none of them
                ' fires later while the test is running.
                ld.Timer1.Stop()
                ld.prima_installazione.Stop()
                ld.inviastatistiche.Stop()
            End Sub, If(risposta_attesa Is Nothing, {}, {risposta_attesa}))
    End Function

    ''' <summary>L'avvio e l'accesso dell'Amministratore: la finestra principale aperta.</summary>
    Private Function principale_aperto() As Global.fennevia.principale
        ' The startup runs first, then the administrator's credentials are typed into the login
        ' form.
        avvia()
        Dim accesso As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
        accesso.txt_idutente.Text = "Amministratore"
        accesso.txt_psw.Text = "admin"
        ' The login click runs with no steps, so any message it shows is closed as with Enter.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(accesso, "bt_login_Click", accesso.bt_login))
        Return Global.fennevia.My.MyProject.Forms.principale
    End Function

    ''' <summary>System.invio.dll con le credenziali (cifrate come le legge il programma) del server di prova.</summary>
    Private Sub posta_locale(ByVal posta As PostaDiProva)
        ' The credentials file is snapshotted before it is written, so Dispose restores it or
        ' deletes it.
        conserva("System.invio.dll")
        Dim ld As Global.fennevia.loading = ArchivioDiProva.Caricamento
        Dim invio As String = Path.Combine(Application.StartupPath, "System.invio.dll")
        ' The host, user and password go through loading.Crypt because the program decrypts them
        ' when it reads them. The port and the two flags are stored as plain text. The port is the
        ' one the local test mail server listens on.
        ld.scrivi_ini(invio, "Credenziali", "smtp", ld.Crypt("127.0.0.1"))
        ld.scrivi_ini(invio, "Credenziali", "User", ld.Crypt("prova"))
        ld.scrivi_ini(invio, "Credenziali", "Psw", ld.Crypt("prova"))
        ld.scrivi_ini(invio, "Credenziali", "porta", posta.Porta)
        ld.scrivi_ini(invio, "Credenziali", "EnableSsl", "False")
        ld.scrivi_ini(invio, "Credenziali", "UseDefaultCredentials", "False")
    End Sub

    ''' <summary>Aspetta (con i messaggi di Windows in corso) che la condizione sia vera, al più qualche secondo.</summary>
    Private Shared Function aspetta(ByVal condizione As Func(Of Boolean)) As Boolean
        ' The condition is polled for up to 8 seconds. Between polls, DoEvents runs the message
        ' loop, so posted callbacks and form events can go on. The final call after the loop gives
        ' the result the caller asserts on.
        Dim limite As Date = Now.AddSeconds(8)
        Do Until condizione() OrElse Now > limite
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Return condizione()
    End Function

    ''' <summary>
    ''' Il browser predefinito per xdg-open (variabile BROWSER): uno script che annota l'indirizzo
    ''' ricevuto, al posto di un browser che andrebbe su Internet. Restituisce il file delle note.
    ''' </summary>
    Private Function browser_di_prova() As String
        ' Each call of the script appends its first argument as one line to the notes file, so one
        ' opened address gives one line.
        Dim note As String = Path.Combine(archivio.cartella, "indirizzi.txt")
        Dim script As String = Path.Combine(archivio.cartella, "browser.sh")
        ' The script must be executable, because it is started as a program.
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & note & """" & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        ' Environment variables set here are inherited by child processes started later, including
        ' the ones the program starts to open a link.
        Environment.SetEnvironmentVariable("BROWSER", script)
        ' With no desktop named, xdg-open does not pick a desktop-specific opener and falls back
        ' to the BROWSER variable.
        Environment.SetEnvironmentVariable("XDG_CURRENT_DESKTOP", Nothing)
        Return note
    End Function

    Private Function nuova_carpetta(ByVal nome As String) As Integer
        ' Opening the bare table name gives an updatable recordset on the whole table. AddNew and
        ' Update then insert the folder with icon "0".
        Dim rs As ADODB.Recordset = archivio.Apri("categorie")
        rs.AddNew()
        rs.Fields("categorie").Value = nome
        rs.Fields("icona").Value = "0"
        rs.Update()
        rs.Close()
        ' The new folder's id is taken as the highest id in the table, so the helper relies on the
        ' last insert having the largest id.
        rs = archivio.Apri("Select TOP 1 id From categorie ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    Private Function nuovo_documento(ByVal titolo As String, ByVal carpetta As String, ByVal id_carpetta As Integer) As Integer
        ' A one-paragraph PDF named after the title is written into the documents folder. The doc
        ' row then refers to it by file name, folder name and folder id, as the program's own
        ' lists expect.
        Dim pdf As New iTextSharp.text.Document()
        Using uscita As New FileStream(Path.Combine(archivio.cartella_documenti, titolo & ".pdf"), FileMode.Create)
            iTextSharp.text.pdf.PdfWriter.GetInstance(pdf, uscita)
            pdf.Open()
            pdf.Add(New iTextSharp.text.Paragraph(titolo))
            pdf.Close()
        End Using
        Dim rs As ADODB.Recordset = archivio.Apri("doc")
        rs.AddNew()
        rs.Fields("descrizione").Value = titolo
        rs.Fields("categorie").Value = carpetta
        rs.Fields("id_carpetta").Value = id_carpetta
        rs.Fields("documento").Value = titolo & ".pdf"
        ' The date is stored as dd/MM/yyyy HH:mm text, the format the program writes and reads.
        ' The protocol is number 1 of the current year.
        rs.Fields("data").Value = Format(Now, "dd/MM/yyyy HH:mm")
        rs.Fields("numeroprotocollo").Value = 1
        rs.Fields("annoprotocollo").Value = Year(Now)
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select TOP 1 id From doc ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ' --- avvio ---------------------------------------------------------------------------------

    <Fact>
    Public Sub L_avvio_da_una_cartella_nuova_arriva_al_login_con_l_archivio_aperto()
        ' The log's length is taken before startup, so the final check looks only at lines this
        ' test added.
        Dim log_prima As Integer = righe_log().Length
        ' L'ultima pulizia programmata di 100 giorni fa
        Dim pulizia As String = Path.Combine(Application.StartupPath, "pulizia.ini")
        ' pulizia.ini is snapshotted, then its last cleanup is set 100 days back. The startup then
        ' finds the scheduled cleanup due, and the test later checks that it was stamped with
        ' today.
        conserva(pulizia)
        ArchivioDiProva.Caricamento.scrivi_ini(pulizia, "Generale", "ultimapulizia", Format(Now.AddDays(-100), "dd/MM/yyyy HH:mm:ss"))
        Dim dialoghi As List(Of String) = avvia()
        Dim ld As Global.fennevia.loading = ArchivioDiProva.Caricamento
        Dim accesso As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
        Assert.True(accesso.Visible, String.Join(" | ", dialoghi) & " " & ld.loadingtxt.Text)
        Assert.True(accesso.txt_primoavvio.Visible)
        ' Solo il messaggio del primo avvio, nessuna finestra d'errore
        Assert.True(dialoghi.Count = 1, String.Join(" | ", dialoghi))
        Assert.Contains("Benvenuti", dialoghi(0))
        ' The connection string is built from the database path in the settings plus the file
        ' name, joined with a backslash.
        Assert.Contains(archivio.cartella & "\fennevia.dan", ld.stringa_connect_db)
        Assert.Equal(archivio.cartella_documenti, ld.percorsodoc.Text)

        ' Le chiavi che l'avvio scrive da sé
        Assert.Equal("62", leggi("ColoreForm", "coloreuno"))
        ' Some of these values depend on when the startup ran, so only their presence is checked.
        ' The others are fixed defaults.
        Assert.NotEqual("", leggi("Generale", "Verifica_Installazione"))
        Assert.Equal("1", leggi("Generale", "ricordopasswordstandard"))
        Assert.Equal("7", leggi("Backup", "giornodibackup"))
        Assert.Equal("120", leggi("Generale", "giornipromemoriacompattazione"))
        Assert.NotEqual("", leggi("Generale", "ultimacompattazioneautomatica"))
        ' La pulizia programmata (pulizie.exe auto) rifatta e annotata oggi
        Assert.Equal(Today, CDate(ld.leggi_ini(pulizia, "Generale", "ultimapulizia")).Date)
        ' e rilegge (il livello di compressione dei pdf serve già alla prima conversione di un'immagine)
        Assert.Equal("9", ld.livellocompressione.Text)
        ' L'esito del controllo della licenza e l'installazione registrati nell'archivio
        Assert.Equal(1, archivio.Conta("Select * From attivazione_esito"))
        Assert.Equal(1, archivio.Conta("Select * From aggiornamento"))
        ' Senza licenza: versione con banner (il controllo della licenza resta com'è)
        Assert.Equal("no", CStr(Global.fennevia.My.MyProject.Forms.principale.verificaattivazione))
        ' Nessun errore nel log
        Assert.DoesNotContain(righe_log().Skip(log_prima), Function(r) r.Contains("Errore"))
    End Sub

    ' --- doppia apertura -----------------------------------------------------------------------

    <Fact>
    Public Sub Con_il_programma_gia_aperto_l_avvio_lo_dice_e_Chiudi_il_programma_ne_termina_le_istanze()
        ' Due programmi fennevia dello stesso utente (il test non è uno di loro: sul computer
        ' dell'utente l'avvio conta anche sé stesso)
        Dim programma As String = Path.Combine(archivio.cartella, "fennevia")
        ' A copy of /bin/sleep named like the program stands in for two running copies. With the
        ' argument 60, each stays alive long enough for the check, and the startup counts them as
        ' instances of the program.
        File.Copy("/bin/sleep", programma)
        ' This handler is reached through reflection, with no sender. Closing the dialog
        ' afterwards ends its ShowDialog, so the startup can go on.
        Dim istanze() As Process = {Process.Start(programma, "60"), Process.Start(programma, "60")}
        Try
            ' Only the duplicate-start window gets a step. Any other modal the startup shows is
            ' closed as with Enter.
            Dim dialoghi As List(Of String) = avvia(risposta("verifica_doppia_apertura_software", Sub(d)
                                                                                                       ArchivioDiProva.Esegui(d, "riavvia_Click", Nothing)
                                                                                                       d.Close()
                                                                                                   End Sub))
            Assert.Contains(dialoghi, Function(d) d.Contains("Software già avviato sul tuo computer"))
            ' The button's handler must have ended both processes: each has to exit within 5
            ' seconds.
            Assert.All(istanze, Sub(p) Assert.True(p.WaitForExit(5000)))
        Finally
            ' Any process still alive is killed, so a failing test does not leave sleeps running
            ' for a minute.
            For Each p As Process In istanze.Where(Function(i) Not i.HasExited)
                p.Kill()
            Next
        End Try
    End Sub

    ' --- accesso e cambio utente ----------------------------------------------------------------

    <Fact>
    Public Sub L_accesso_apre_la_principale_con_l_utente_e_la_barra_di_attivazione()
        ' The login must have hidden its own window, shown the main window and recorded the user
        ' both on screen and as the last logged-in user.
        Dim p As Global.fennevia.principale = principale_aperto()
        Assert.True(p.Visible)
        Assert.False(Global.fennevia.My.MyProject.Forms.login.Visible)
        Assert.Equal("Amministratore", p.label_txt_user.Text)
        ' amministratore holds the user's name and serves as the role.
        Assert.Equal("Amministratore", leggi("Generale", "ultimoutenteloggato"))
        ' Il ruolo che attiva_admin legge è il nome dell'utente entrato
        Assert.Equal("Amministratore", p.amministratore)
        ' Senza licenza la barra di attivazione resta in vista
        Assert.True(CType(controllo(p, "barra_attivazione"), Control).Visible)

        ' Cambio utente: "No" lascia la sessione com'è
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "PictureBox5_Click", Nothing),
                                                                            risposta("msg_show", Sub(d) CType(d, Global.fennevia.msg_show).bt_no.PerformClick()))
        ' A single dialog means the change-of-user question was the only window. Because "No" was
        ' chosen, the main window stays visible.
        Assert.Single(dialoghi)
        Assert.Contains("cambiare utente", dialoghi(0))
        Assert.True(p.Visible)
    End Sub

    <Fact>
    Public Sub Ogni_barra_delle_schede_della_principale_si_raggiunge_scorrendo()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' Each ribbon tab is selected and scrolled to the far right. Assigning the full display
        ' width is clamped to the largest scroll offset, and DoEvents lets the layout apply before
        ' each bar's right edge is checked against the visible width.
        For Each scheda As DevComponents.DotNetBar.RibbonTabItem In p.ribbonControl1.Items.OfType(Of DevComponents.DotNetBar.RibbonTabItem)()
            scheda.Select()
            ' Scorsa fino in fondo, la scheda mostra intera anche l'ultima barra
            Dim pannello As DevComponents.DotNetBar.RibbonPanel = scheda.Panel
            pannello.AutoScrollPosition = New Drawing.Point(pannello.DisplayRectangle.Width, 0)
            Application.DoEvents()
            For Each barra As Control In pannello.Controls
                Assert.True(barra.Right <= pannello.ClientSize.Width, scheda.Text & " › " & barra.Name)
            Next
        Next
    End Sub

    ' --- immagine del profilo -------------------------------------------------------------------

    <Fact>
    Public Sub La_nuova_immagine_del_profilo_e_salvata_e_registrata_per_l_utente()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' The file list taken before the click lets the new icon be found as the one file that was
        ' not there.
        Dim cartella_icone As String = Path.Combine(Application.StartupPath, "icon", "user_icone")
        Dim prima As String() = Directory.GetFiles(cartella_icone)
        Dim immagine As String = Path.Combine(archivio.cartella, "io.png")
        ' The source image is 400×200, so the check below shows that the saved profile picture is
        ' rescaled to a width of 100.
        Using b As New System.Drawing.Bitmap(400, 200)
            b.Save(immagine, System.Drawing.Imaging.ImageFormat.Png)
        End Using
        ' The file name is preset on the program's own open dialog, so pressing Enter in the file
        ' window accepts this file.
        CType(controllo(p, "dlgapri"), OpenFileDialog).FileName = immagine
        Try
            ' "Si" al messaggio, poi la scelta del file (Invio nella finestra dei file)
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "user_logo_MouseClick", p.user_logo, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
            ' Exactly one new file must appear, named after the user, and its name must be stored
            ' in that user's icona column.
            Dim nuove As String() = Directory.GetFiles(cartella_icone).Except(prima).ToArray()
            Assert.Single(nuove)
            Dim nome As String = Path.GetFileName(nuove(0))
            Assert.StartsWith("Amministratore_", nome)
            Using salvata As System.Drawing.Image = System.Drawing.Image.FromFile(nuove(0))
                Assert.Equal(100, salvata.Width)
            End Using
            Dim rs As ADODB.Recordset = archivio.Apri("Select * From utenti Where nomeutente='Amministratore'")
            Assert.Equal(nome, rs.Fields("icona").Value.ToString)
            rs.Close()
        Finally
            ' New icons are recorded as Nothing, so Dispose deletes them. conserva would not do
            ' here: called now, it would snapshot the new file's bytes and restore the file
            ' instead of deleting it.
            For Each f As String In Directory.GetFiles(cartella_icone).Except(prima)
                file_originali(f) = Nothing
            Next
        End Try
    End Sub

    ' --- esplorare l'archivio e filtrare --------------------------------------------------------

    <Fact>
    Public Sub Un_clic_sulla_carpetta_ne_mostra_i_documenti_e_lista_carpette_torna_indietro()
        Dim id_carpetta As Integer = nuova_carpetta("Contratti")
        nuovo_documento("Contratto di affitto", "Contratti", id_carpetta)
        ' Una sottocarpetta con password e un'icona sua (un file di icon\categorie) non ferma l'elenco
        Dim rs As ADODB.Recordset = archivio.Apri("carpette")
        rs.AddNew()
        rs.Fields("nomecarpetta").Value = "Riservati"
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields("id_categoria").Value = id_carpetta
        rs.Fields("icona").Value = "fatture.png"
        rs.Fields("psw").Value = ArchivioDiProva.Caricamento.Crypt("segreta")
        rs.Update()
        rs.Close()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' Voci compares only the first line of each item, so a document's protocol line below its
        ' title does not matter.
        Assert.Contains("Contratti", ArchivioDiProva.Voci(p.ListView1))
        Assert.DoesNotContain("Memo", ArchivioDiProva.Voci(p.ListView1))

        Dim clic As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        ' The item is selected first, as a real click would do, and then the public mouse handler
        ' is called directly.
        p.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "Contratti").Selected = True
        ArchivioDiProva.ConDialoghiChiusi(Sub() p.ListView1a_MouseClick(p.ListView1, clic))
        Assert.Equal("Contratti", p.appoggiocategoria)
        Assert.Contains("Riservati", ArchivioDiProva.Voci(p.ListView1))
        Assert.Contains("Contratto di affitto", ArchivioDiProva.Voci(p.ListView1))

        ' The "LISTA CARPETTE" entry leads back to the folder list and clears the current folder
        ' to an empty string.
        p.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "LISTA CARPETTE").Selected = True
        ArchivioDiProva.ConDialoghiChiusi(Sub() p.ListView1a_MouseClick(p.ListView1, clic))
        Assert.Equal("", p.appoggiocategoria)
        Assert.Contains("Contratti", ArchivioDiProva.Voci(p.ListView1))
    End Sub

    <Fact>
    Public Sub Il_filtro_rapido_lascia_solo_le_carpette_che_contengono_il_testo()
        nuova_carpetta("Contratti")
        nuova_carpetta("Fatture")
        Dim p As Global.fennevia.principale = principale_aperto()
        ' The Enter key (Cr) starts the filter. "FATT" keeps "Fatture" even though the case
        ' differs, while "Contratti" is filtered out.
        p.BunifuTextBox1.Text = "FATT"
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "BunifuTextBox1_KeyPress", p.BunifuTextBox1, New KeyPressEventArgs(ControlChars.Cr)))
        Assert.Contains("Fatture", ArchivioDiProva.Voci(p.ListView1))
        Assert.DoesNotContain("Contratti", ArchivioDiProva.Voci(p.ListView1))
    End Sub

    ' --- aspetto della lista ---------------------------------------------------------------------

    <Fact>
    Public Sub La_visuale_scelta_per_la_lista_resta_nelle_impostazioni()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' Index 2 of the view list gives the Details view and is stored as "3", one more than the
        ' index.
        p.visuale_list.SelectedIndex = 2
        ArchivioDiProva.Esegui(p, "Visuale_list_Click", p.visuale_list)
        Assert.Equal(View.Details, p.ListView1.View)
        Assert.Equal("3", leggi("generale", "visualizzalist"))

        ' The folder-display choice at index 1 is stored as "1", so this setting keeps the index
        ' as it is.
        p.combo_visu_categorie_carpette.SelectedIndex = 1
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "Combo_visu_categorie_carpette_Click", p.combo_visu_categorie_carpette))
        Assert.Equal("1", leggi("generale", "visualizzacat_carpette"))

        ' Choosing title option 3 stores "3" and unchecks option 7, so the title options exclude
        ' each other.
        ArchivioDiProva.Esegui(p, "ck_titolo3_Click", p.ck_titolo3)
        Assert.Equal("3", leggi("generale", "visulizzatitolodeidocumenti"))
        Assert.False(p.ck_titolo7.Checked)
    End Sub

    ' --- documenti recenti ----------------------------------------------------------------------

    <Fact>
    Public Sub I_documenti_recenti_sono_nel_menu_con_cio_che_serve_ad_aprirli()
        ' The menu of recent documents is filled in the main window's Load. The document must
        ' exist before login, or the menu will not list it.
        Dim id_carpetta As Integer = nuova_carpetta("Contratti")
        Dim id As Integer = nuovo_documento("Contratto di affitto", "Contratti", id_carpetta)
        Dim p As Global.fennevia.principale = principale_aperto()
        ' recenti() gira in principale_Load: [Generale] menurecente non c'è in una cartella nuova
        Dim voce As DevComponents.DotNetBar.BaseItem = p.recente_contenitore.SubItems.Cast(Of DevComponents.DotNetBar.BaseItem)().FirstOrDefault(Function(i) i.Text.StartsWith("Contratto di affitto"))
        Assert.NotNull(voce)
        ' Il clic (buttonrecenti_Click) apre visualizza con il documento indicato da questa etichetta
        Assert.Equal(id & "|Contratti|" & id_carpetta & "|Contratto di affitto.pdf", CStr(voce.Tag))
    End Sub

    ' --- scorciatoia sul desktop ----------------------------------------------------------------

    <Fact>
    Public Sub La_scorciatoia_di_una_carpetta_apre_la_carpetta_all_avvio()
        Dim id_carpetta As Integer = nuova_carpetta("Contratti")
        nuovo_documento("Contratto di affitto", "Contratti", id_carpetta)
        Dim p As Global.fennevia.principale = principale_aperto()
        ' L'argomento scritto da "Crea scorciatoia sul desktop", letto al passo 1 dell'avvio
        ArchivioDiProva.Caricamento.argomentostring = "-scorciatoia:|" & id_carpetta & "|0|0|0|"
        ' The Finally clears the argument, so a later startup in this test process does not open
        ' the shortcut again.
        Try
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "Timer1_Tick_1", p.apri_scorciatoia))
            Assert.Equal("Contratti", p.appoggiocategoria)
            Assert.Contains("Contratto di affitto", ArchivioDiProva.Voci(p.ListView1))

            ' La scorciatoia di un memo poi cancellato: un messaggio d'errore, il programma resta aperto
            ArchivioDiProva.Caricamento.argomentostring = "-scorciatoia_documento_memo:|99999"
            ' Memo id 99999 matches no row, so the shortcut must raise at least one message, and
            ' the handler must return without ending the program.
            Assert.NotEmpty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "Timer1_Tick_1", p.apri_scorciatoia)))
        Finally
            ArchivioDiProva.Caricamento.argomentostring = ""
        End Try
    End Sub

    ' --- uscita --------------------------------------------------------------------------------

    <Fact>
    Public Sub Alla_chiusura_No_lascia_il_programma_aperto()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' Cancel starts as False. Answering "No" must set it to True, which keeps the form from
        ' closing.
        Dim chiusura As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "principale_FormClosing", p, chiusura),
                                                                            risposta("msg_show", Sub(d) CType(d, Global.fennevia.msg_show).bt_no.PerformClick()))
        ' The one closing question also names the "Backup e Chiudi" choice.
        Assert.True(chiusura.Cancel)
        Assert.Single(dialoghi)
        Assert.Contains("chiudere il programma", dialoghi(0))
        Assert.Contains("Backup e Chiudi", dialoghi(0))
    End Sub

    ' --- impostazioni e utenti ------------------------------------------------------------------

    <Fact>
    Public Sub Le_impostazioni_si_aprono_dalla_principale_con_F1()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' F1 on the main window must open only the settings window. That window is closed as with
        ' Enter, and its title begins the description.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "principale_KeyDown", p, New KeyEventArgs(Keys.F1)))
        Assert.True(dialoghi.Count = 1, String.Join(" | ", dialoghi))
        Assert.StartsWith("Impostazioni:", dialoghi(0))
    End Sub

    <Fact>
    Public Sub Un_utente_aggiunto_da_gestione_utenti_aperta_con_F10_e_nell_archivio()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' F10 on the list opens user management. The step fills in a user with a matching repeated
        ' password and only the insert right, saves, and closes the window.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(
            Sub() ArchivioDiProva.Esegui(p, "ListView1_KeyDown", p.ListView1, New KeyEventArgs(Keys.F10)),
            risposta("gestione_utenti", Sub(d)
                                            Dim g As Global.fennevia.gestione_utenti = CType(d, Global.fennevia.gestione_utenti)
                                            g.txt_nomeutente.Text = "anna.bianchi"
                                            g.txt_password.Text = "segreta1"
                                            g.txt_ripeti_password.Text = "segreta1"
                                            g.ck_documenti_inserisci.Checked = True
                                            ArchivioDiProva.Esegui(g, "bt_salva_Click", g.bt_salva)
                                            g.Close()
                                        End Sub))
        ' A single window means saving showed no message. The stored user has the one right that
        ' was checked and not the delete right.
        Assert.True(dialoghi.Count = 1, String.Join(" | ", dialoghi))
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From utenti Where nomeutente='anna.bianchi'")
        Assert.False(rs.EOF)
        Assert.Equal("True", rs.Fields("documenti_inserisci").Value.ToString)
        Assert.Equal("False", rs.Fields("documenti_elimina").Value.ToString)
        rs.Close()
    End Sub

    ' --- licenza e informazioni -----------------------------------------------------------------

    <Fact>
    Public Sub Un_codice_di_attivazione_sbagliato_e_rifiutato_senza_registrare_la_licenza()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' The number of licence rows is taken first, and the installation id shown in the
        ' activation window is captured, so both can be compared afterwards.
        Dim righe As Integer = archivio.Conta("Select * From attivazione")
        Dim id_mostrato As String = ""
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(
            Sub() ArchivioDiProva.Esegui(p, "ButtonItem4_Click", Nothing),
            risposta("attiva", Sub(d)
                                   Dim a As Global.fennevia.attiva = CType(d, Global.fennevia.attiva)
                                   id_mostrato = a.id_inst.Text
                                   a.licenza_vita.Checked = True
                                   a.codice_attivazione.Text = "codice-inventato"
                                   ' Handlers called through reflection wrap their exceptions in a
                                   ' TargetInvocationException. Catching it lets the step go on
                                   ' and close the window.
                                   Try
                                       ArchivioDiProva.Esegui(a, "bt_attiva_Click", a.bt_attiva)
                                   Catch ex As TargetInvocationException
                                       ' Il riavvio finale passa da chiusura_programma.exe, che qui non c'è
                                   End Try
                                   a.Close()
                               End Sub))
        ' The window must show the same installation id the main window holds, and that id must
        ' not be empty.
        Assert.Equal(p.id_installazione, id_mostrato)
        Assert.NotEqual("", id_mostrato)
        Assert.Contains(dialoghi, Function(d) d.Contains("non è valido"))
        Assert.Equal(righe, archivio.Conta("Select * From attivazione"))
    End Sub

    <Fact>
    Public Sub La_lista_delle_licenze_dalle_impostazioni_elimina_la_licenza_scelta()
        ' "Lista Licenze" è nel pannello Partner delle impostazioni (in vista solo a Partner e Programmatore)
        Dim rs As ADODB.Recordset = archivio.Apri("attivazione")
        ' An extra licence row is inserted with only its code set, so the licence list has a known
        ' entry to delete.
        rs.AddNew()
        rs.Fields("codiceattivazione").Value = "licenza-da-eliminare"
        rs.Update()
        rs.Close()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' Il ruolo come lo imposta il login per l'utente "Partner"
        p.amministratore = "Partner"
        ' The step's results are copied into these locals so the assertions can run after
        ' ConDialoghiChiusi returns.
        Dim schede As String = ""
        Dim elencate As New List(Of String)
        ' The licence list opens from inside the settings step. The settings form is marked as
        ' being worked on during its step, so the nested list is the window that gets the second
        ' step, in order.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "bt_impost_Click", Nothing),
                                          risposta("impostazioni", Sub(d)
                                                                       Dim i As Global.fennevia.impostazioni = CType(d, Global.fennevia.impostazioni)
                                                                       ' Visibility of the Partner and Admin buttons is
                                                                       ' captured as "True False" text for the single
                                                                       ' comparison below.
                                                                       schede = i.bt_partner.Visible & " " & i.Bt_admin.Visible
                                                                       ArchivioDiProva.Esegui(d, "Button19_Click", Nothing)
                                                                       d.Close()
                                                                   End Sub),
                                          risposta("lista_licenze", Sub(d)
                                                                        Dim l As Global.fennevia.lista_licenze = CType(d, Global.fennevia.lista_licenze)
                                                                        elencate.AddRange(ArchivioDiProva.Voci(l.ListView1))
                                                                        l.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "licenza-da-eliminare").Selected = True
                                                                        ArchivioDiProva.Esegui(l, "EliminaCarpettaToolStripMenuItem_Click", Nothing)
                                                                        l.Close()
                                                                    End Sub))
        ' Scheda Partner in vista, scheda Admin no
        Assert.Equal("True False", schede)
        Assert.Contains("licenza-da-eliminare", elencate)
        Assert.Equal(0, archivio.Conta("Select * From attivazione where codiceattivazione='licenza-da-eliminare'"))
    End Sub

    <Fact>
    Public Sub Gli_strumenti_della_scheda_Admin_si_aprono_e_la_multilicenza_rifiuta_un_codice_inventato()
        Dim p As Global.fennevia.principale = principale_aperto()
        ' Il ruolo come lo imposta il login per l'utente "Programmatore"
        p.amministratore = "Programmatore"
        ' The licence count is compared at the end: the made-up multi-licence code must not add a
        ' row.
        Dim righe As Integer = archivio.Conta("Select * From attivazione")
        Dim admin_in_vista As Boolean
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "bt_impost_Click", Nothing),
                         risposta("impostazioni", Sub(d)
                                                      ' The Try/Finally closes the settings window even
                                                      ' when a button throws. The exception still reaches
                                                      ' ConDialoghiChiusi, which keeps it and fails the
                                                      ' test with it.
                                                      Try
                                                          admin_in_vista = CType(d, Global.fennevia.impostazioni).Bt_admin.Visible
                                                          For Each pulsante As String In {"Button7_Click", "Button8_Click", "Button9_Click"}
                                                              ArchivioDiProva.Esegui(d, pulsante, Nothing)
                                                          Next
                                                      Finally
                                                          d.Close()
                                                      End Try
                                                  End Sub),
                         risposta("multilicenza", Sub(d)
                                                      Try
                                                          Dim m As Global.fennevia.multilicenza = CType(d, Global.fennevia.multilicenza)
                                                          m.id_inst.Text = "postazione-inventata"
                                                          m.codice_attivazione.Text = "codice-inventato"
                                                          ArchivioDiProva.Esegui(m, "bt_ok_Click", m.bt_ok)
                                                      Finally
                                                          d.Close()
                                                      End Try
                                                  End Sub))
        ' The three Admin buttons must open the maintenance window, the temporary-password window
        ' and the multi-licence window, which rejects the made-up code.
        Assert.True(admin_in_vista)
        Assert.Contains(dialoghi, Function(d) d.StartsWith("Menù Manutenzione"))
        Assert.Contains(dialoghi, Function(d) d.StartsWith("Genera Password Provvisoria:"))
        Assert.Contains(dialoghi, Function(d) d.Contains("non è valido"))
        Assert.Equal(righe, archivio.Conta("Select * From attivazione"))
    End Sub

    <Fact>
    Public Sub Un_installazione_partner_apre_la_licenza_partner()
        ' Partner attivo nella tabella partner, che l'avvio legge al passo 30
        Dim rs As ADODB.Recordset = archivio.Apri("partner where id=1")
        ' Partner row 1 is activated before login, so the startup reads it as active.
        rs.Fields("attiva").Value = True
        rs.Update()
        rs.Close()
        Dim p As Global.fennevia.principale = principale_aperto()
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "bt_attivazione_Click", Nothing))
        Assert.True(dialoghi.Count = 1, String.Join(" | ", dialoghi))
        Assert.StartsWith("Licenza Partner:", dialoghi(0))
    End Sub

    <Fact>
    Public Sub Info_mostra_versione_e_id_di_installazione()
        Dim p As Global.fennevia.principale = principale_aperto()
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "ButtonItem69_Click", Nothing))
        Assert.Single(dialoghi)
        ' The version text must match the FileVersion of the running executable, and the
        ' installation id must also appear.
        Assert.Contains("Versione " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, dialoghi(0))
        Assert.Contains(CStr(ArchivioDiProva.Caricamento.id_installazione), dialoghi(0))
    End Sub

    ' --- donazione e sito web -------------------------------------------------------------------

    <Fact>
    Public Sub Il_sito_web_e_facebook_si_aprono_nel_browser()
        Dim note As String = browser_di_prova()
        Dim p As Global.fennevia.principale = principale_aperto()
        ArchivioDiProva.Esegui(p, "ButtonItem58_Click", Nothing)
        ArchivioDiProva.Esegui(p, "bt_sito_web_Click", Nothing)
        ArchivioDiProva.Esegui(p, "ButtonItem1_Click", Nothing)
        ' Each link is opened by its own process, and the lines may arrive in any order. The check
        ' waits for three lines and compares them sorted.
        Assert.True(aspetta(Function() File.Exists(note) AndAlso File.ReadAllLines(note).Length = 3))
        Assert.Equal({"https://social.example/pagina-ufficiale/", "https://www.sito-prodotto.example", "https://www.software-documenti.example"},
                     File.ReadAllLines(note).OrderBy(Function(r) r).ToArray())
    End Sub

    <Fact>
    Public Sub La_donazione_apre_paypal_con_l_id_di_installazione_e_avvisa_per_email()
        Dim note As String = browser_di_prova()
        Using posta As New PostaDiProva()
            posta_locale(posta)
            Dim p As Global.fennevia.principale = principale_aperto()
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "bt_attiva1_Click", Nothing),
                                              risposta("attiva", Sub(d)
                                                                     Dim a As Global.fennevia.attiva = CType(d, Global.fennevia.attiva)
                                                                     ' Index 5 of the donation choices must give
                                                                     ' amount=79.50 in the address.
                                                                     a.donazione.SelectedIndex = 5
                                                                     ArchivioDiProva.Esegui(a, "PictureBox1_Click", a.bt_donazione)
                                                                     ' The step waits for the notice mail before it
                                                                     ' closes the window, so the send is not cut short.
                                                                     aspetta(Function() posta.Messaggi().Count > 0)
                                                                     a.Close()
                                                                 End Sub))
            Assert.True(aspetta(Function() File.Exists(note)))
            Dim indirizzo As String = File.ReadAllText(note)
            Assert.StartsWith("https://www.paypal.com/cgi-bin/webscr?cmd=_donations", indirizzo)
            Assert.Contains("item_number=" & CStr(ArchivioDiProva.Caricamento.id_installazione), indirizzo)
            ' The installation id must go in as the donation's item number.
            Assert.Contains("amount=79.50", indirizzo)
            Assert.Single(posta.Messaggi())
            Assert.Contains("contattami@archivio.example", posta.Messaggi()(0))
        End Using
    End Sub

    ' --- assistenza, segnalazione d'errore, recupero password -----------------------------------

    <Fact>
    Public Sub Il_modulo_per_l_assistenza_arriva_al_server_di_posta()
        ' The credentials file points the program at the local mail server before login.
        Using posta As New PostaDiProva()
            posta_locale(posta)
            Dim p As Global.fennevia.principale = principale_aperto()
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(
                Sub() ArchivioDiProva.Esegui(p, "button4_Click", Nothing),
                risposta("contatta_programmatore", Sub(d)
                                                       Dim c As Global.fennevia.contatta_programmatore = CType(d, Global.fennevia.contatta_programmatore)
                                                       c.nome_cognome.Text = "Mario Rossi"
                                                       c.mittente.Text = "mario.rossi@esempio.it"
                                                       c.testo.Text = "Non trovo il pulsante per stampare."
                                                       ArchivioDiProva.Esegui(c, "bt_invio_Click", c.bt_invio)
                                                   End Sub))
            ' The success message and exactly one received mail are both needed. The mail must
            ' carry the support recipient and the sender typed into the form.
            Assert.Contains(dialoghi, Function(d) d.Contains("Invio effettuato correttamente"))
            Assert.Single(posta.Messaggi())
            Dim mail As String = posta.Messaggi()(0)
            Assert.Contains("supporto@helpdesk.example", mail)
            Assert.Contains("mario.rossi@esempio.it", mail)
        End Using
    End Sub

    <Fact>
    Public Sub La_segnalazione_di_un_errore_arriva_al_server_di_posta()
        Using posta As New PostaDiProva()
            posta_locale(posta)
            principale_aperto()
            ' Each call clears the default error form and shows a new one modally, with fresh text
            ' and a step that fills it in and sends it.
            Dim segnala As Func(Of List(Of String)) = Function() ArchivioDiProva.ConDialoghiChiusi(
                Sub()
                    ' Come la mostrano i blocchi Catch del programma
                    Global.fennevia.My.MyProject.Forms.gestione_errore = Nothing
                    Dim g As Global.fennevia.gestione_errore = Global.fennevia.My.MyProject.Forms.gestione_errore
                    g.testo.Text = "Errore di prova"
                    g.testo1.Text = "in principale.vb"
                    g.ShowDialog()
                End Sub,
                risposta("gestione_errore", Sub(d)
                                                Dim g As Global.fennevia.gestione_errore = CType(d, Global.fennevia.gestione_errore)
                                                g.mittente.Text = "mario.rossi@esempio.it"
                                                g.erroresi.Checked = True
                                                g.testo_utente.Text = "Stavo salvando un documento."
                                                ArchivioDiProva.Esegui(g, "KryptonButton1_Click", g.KryptonButton1)
                                            End Sub))
            ' Con il server di posta spento la segnalazione non risulta inviata.
            Dim spento As New PostaDiProva()
            ' A mail server is created only to get a port and then disposed, so that port has no
            ' listener. Sending to it must not report success.
            ArchivioDiProva.Caricamento.smtp_porta.Text = spento.Porta.ToString
            spento.Dispose()
            ' With the port set back to the running server, the same report must then succeed with
            ' exactly one mail.
            Assert.DoesNotContain(segnala(), Function(d) d.Contains("Invio errore effettuato correttamente"))
            ArchivioDiProva.Caricamento.smtp_porta.Text = posta.Porta.ToString
            Dim dialoghi As List(Of String) = segnala()
            Assert.Contains(dialoghi, Function(d) d.Contains("Invio errore effettuato correttamente"))
            Assert.Single(posta.Messaggi())
            Assert.Contains("supporto@helpdesk.example", posta.Messaggi()(0))
        End Using
    End Sub

    <Fact>
    Public Sub Il_recupero_password_manda_la_password_di_servizio_all_email_dell_utente()
        ' The administrator is given an e-mail address, so the recovery has somewhere to send the
        ' password.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From utenti Where nomeutente='Amministratore'")
        rs.Fields("email_untente").Value = "amministratore@esempio.it"
        rs.Update()
        rs.Close()
        Using posta As New PostaDiProva()
            posta_locale(posta)
            avvia()
            Dim accesso As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
            accesso.txt_idutente.Text = "Amministratore"
            Dim conferma As String = ""
            ' Both steps are needed: the recovery window, then the confirmation MsgBox shown
            ' inside that window's step, which is allowed because the recovery form is excluded
            ' while its step runs. The final notice has no step and is closed with Enter, which
            ' gives the three windows counted.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(
                Sub() ArchivioDiProva.Esegui(accesso, "bt_recupero_LinkClicked", accesso.bt_recupero, New LinkLabelLinkClickedEventArgs(Nothing)),
                risposta("recuperopassword", Sub(d)
                                                 ArchivioDiProva.Esegui(d, "ButtonX1_Click", Nothing)
                                                 ' The button's handler may close the form itself, so
                                                 ' it is closed only if it is still open.
                                                 If Not d.IsDisposed Then d.Close()
                                             End Sub),
                New ArchivioDiProva.Passo With {.Riconosci = Function(f) f.GetType().Name = "MessageBoxForm",
                                                .Fai = Function(f)
                                                           ' Il testo della MsgBox di Mono, che la disegna senza controlli
                                                           conferma = CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f))
                                                           ' The default button of the confirmation is the one
                                                           ' that accepts sending.
                                                           f.AcceptButton.PerformClick()
                                                           Return True
                                                       End Function})
            ' La conferma dell'invio (Sì) e l'avviso finale (OK) sono MsgBox
            Assert.Equal(3, dialoghi.Count)
            ' One mail must go to the user's address. The confirmation text must hide the password
            ' behind at least one asterisk between blank lines.
            Assert.Single(posta.Messaggi())
            Assert.Contains("amministratore@esempio.it", posta.Messaggi()(0))
            ' La password di servizio va solo per e-mail: sulla conferma al suo posto solo asterischi
            Assert.Matches("CONFERMI L'INVIO DELLA PASSWORD PROVVISORIA \n\n\*+\n\n", conferma)
        End Using
    End Sub
End Class
