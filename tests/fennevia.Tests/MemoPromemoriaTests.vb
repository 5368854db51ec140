Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Memo e promemoria con i form del programma (inseriscimemo, visualizzamemo, ricercatestomemo,
''' lista_promemoria con le righe UserControl1, visualizzaunevento) su una copia fresca del
''' database spedito e una cartella documenti temporanea.
''' </summary>
<Collection("database")>
Public Class MemoPromemoriaTests
    Implements IDisposable

    ''' <summary>
    ''' A new database copy is made for every test instance and released in Dispose.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' Holds the loading values that the constructor overwrites: the database path, vis_categorie,
    ''' vis_categorie_carpette and the title setting. Dispose restores them by the same indexes.
    ''' </summary>
    Private ReadOnly valori_di_loading As String()

    ''' <summary>
    ''' Come dopo l'avvio: loading tiene il percorso dell'archivio (le righe della lista promemoria
    ''' lo usano) e le viste lette da impostazioni.ini (principale le usa per ricaricare le liste,
    ''' coi titoli delle tessere come li legge loading.passi_avvio.vb: 7 se impostazioni.ini non li dice).
    ''' </summary>
    Public Sub New()
        ' Caricamento is shared by every test, so anything changed on it here would carry over to
        ' later tests unless Dispose puts it back.
        Dim l As Global.fennevia.loading = ArchivioDiProva.Caricamento
        valori_di_loading = {l.percorsodatabase.Text, l.vis_categorie.Text, l.vis_categorie_carpette.Text, l.visulizzatitolodeidocumenti}
        ' The list rows use this path to find fennevia.dan inside the temporary test folder.
        l.percorsodatabase.Text = Path.Combine(archivio.cartella, "fennevia.dan")
        l.vis_categorie.Text = "0"
        l.vis_categorie_carpette.Text = "1"
        l.visulizzatitolodeidocumenti = "7"
    End Sub

    ''' <summary>
    ''' The loading values are restored before the database copy is released, so the shared form
    ''' never points at files that no longer exist.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim l As Global.fennevia.loading = ArchivioDiProva.Caricamento
        l.percorsodatabase.Text = valori_di_loading(0)
        l.vis_categorie.Text = valori_di_loading(1)
        l.vis_categorie_carpette.Text = valori_di_loading(2)
        l.visulizzatitolodeidocumenti = valori_di_loading(3)
        archivio.Dispose()
    End Sub

    ''' <summary>
    ''' This is a shortcut to the default form instances. They persist between tests, which is why
    ''' the list tests dispose lista_promemoria before reading it again.
    ''' </summary>
    Private Shared ReadOnly Property Forms As Global.fennevia.My.MyProject.MyForms
        Get
            Return Global.fennevia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Accede come Amministratore con il login del programma, che fissa i diritti.</summary>
    Private Shared Sub accedi()
        ' The assert stops the test at once if the shipped admin credentials no longer work,
        ' before any other form runs.
        Assert.True(Forms.login.verifica_credenziali("Amministratore", "admin"))
    End Sub

    ''' <summary>
    ''' Each call adds a new category row with icon "0" and returns its id through ultimo_id.
    ''' Calling it twice with the same name therefore creates two folders with that name.
    ''' </summary>
    Private Function aggiungi_carpetta(ByVal nome As String) As Integer
        Dim rs As ADODB.Recordset = archivio.Apri("categorie")
        rs.AddNew()
        rs.Fields("categorie").Value = nome
        rs.Fields("icona").Value = "0"
        rs.Update()
        rs.Close()
        Return ultimo_id("categorie")
    End Function

    ''' <summary>
    ''' Treats the highest id as the row just added, so it relies on ids growing with every insert.
    ''' </summary>
    Private Function ultimo_id(ByVal tabella As String) As Integer
        Dim rs As ADODB.Recordset = archivio.Apri("Select TOP 1 id From " & tabella & " ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ''' <summary>Una riga di memo come la scrive inseriscimemo.</summary>
    Private Function aggiungi_memo(ByVal titolo As String, ByVal note As String, ByVal testo As String) As Integer
        ' Every memo gets its own new Contratti folder, which it points to by name in legame_memo
        ' and by id in id_legame_memo.
        Dim id_contratti As Integer = aggiungi_carpetta("Contratti")
        ' The memo itself is filed under the Memo category already present in the shipped
        ' database; that category's id goes into id_carpetta.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From categorie where categorie='Memo'")
        Dim id_memo As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        rs = archivio.Apri("doc")
        rs.AddNew()
        rs.Fields("descrizione").Value = titolo
        rs.Fields("categorie").Value = "Memo"
        rs.Fields("legame_memo").Value = "Contratti"
        rs.Fields("id_legame_memo").Value = id_contratti
        rs.Fields("id_carpetta").Value = id_memo
        ' Dates are written as text in the dd/MM/yyyy HH:mm pattern. The fixed due date
        ' "01/05/2030 09:30" is later read back as 2030-05-01 09:30.
        rs.Fields("data").Value = Format(Now, "dd/MM/yyyy HH:mm")
        rs.Fields("data_inserimento").Value = Format(Now, "dd/MM/yyyy HH:mm")
        rs.Fields("datascadenza").Value = "01/05/2030 09:30"
        rs.Fields("testo").Value = testo
        ' ricorda is on only when the text is not empty: "Ricordati" gives True and "" gives
        ' False.
        rs.Fields("ricorda").Value = Len(testo) >= 1
        rs.Fields("nota_file").Value = note
        rs.Fields("documento").Value = "Vuota.pdf"
        rs.Fields("giorni_promemoria").Value = 4
        ' Protocol number 7 with the current year is what the PDF heading shows as
        ' "prot.7/<year>".
        rs.Fields("numeroprotocollo").Value = 7
        rs.Fields("annoprotocollo").Value = Year(Now)
        rs.Update()
        rs.Close()
        Return ultimo_id("doc")
    End Function

    Private Shared Function apri_memo(ByVal id As Integer) As Global.fennevia.visualizzamemo
        ' The page "recenti" and id_item tell visualizzamemo which memo to load. DoEvents lets the
        ' form's loading run before the form is returned, and the caller must dispose it.
        Dim v As New Global.fennevia.visualizzamemo With {.page = "recenti", .id_item = id}
        v.Show()
        Application.DoEvents()
        Return v
    End Function

    Private Shared Function promemoria(ByVal titolo As String, ByVal scadenza As Date, ByVal giorni As Integer) As Integer
        ' Returns the id of the new event. Its text is always "Testo di " followed by the title,
        ' which later asserts rely on.
        Return New Global.fennevia.inserisci_promemoria().salvapromemoria(titolo, "Testo di " & titolo, scadenza, giorni)
    End Function

    ''' <summary>Gli id delle righe mostrate; la lista per la stampa deve dare gli stessi.</summary>
    Private Shared Function ids_in_lista(ByVal l As Global.fennevia.lista_promemoria) As Integer()
        ' Screen rows carry their id in the Tag of bt_disattiva, and the print list carries it in
        ' SubItems(3). Both lists are sorted, so only the set of ids has to match, and expected
        ' arrays must be given in ascending id order, which is creation order.
        Dim mostrati As Integer() = l.pn_list.Controls.OfType(Of Global.fennevia.UserControl1)().Select(Function(c) CInt(c.bt_disattiva.Tag)).OrderBy(Function(i) i).ToArray()
        Assert.Equal(mostrati, l.lista_per_la_stampa.Items.Cast(Of ListViewItem)().Select(Function(i) CInt(i.SubItems(3).Text)).OrderBy(Function(i) i).ToArray())
        Return mostrati
    End Function

    Private Shared Function riga(ByVal l As Global.fennevia.lista_promemoria, ByVal id As Integer) As Global.fennevia.UserControl1
        ' First throws if no row carries that id, which fails the test.
        Return l.pn_list.Controls.OfType(Of Global.fennevia.UserControl1)().First(Function(c) CInt(c.bt_disattiva.Tag) = id)
    End Function

    ' --- lavori ------------------------------------------------------------------------------

    <Fact>
    Public Sub Nuova_memo_salvata_si_ritrova_e_si_cerca_nel_testo()
        accedi()
        Dim id_contratti As Integer = aggiungi_carpetta("Contratti")
        Dim f As New Global.fennevia.inseriscimemo()
        f.Show()
        Application.DoEvents()
        ' The combo lists "Archivio E-mail" followed by the folder just added, so index 1 selects
        ' Contratti.
        Assert.Equal({"Archivio E-mail", "Contratti"}, f.combo_carpetta.Items.Cast(Of Object)().Select(Function(c) c.ToString()))
        f.combo_carpetta.SelectedIndex = 1
        f.titolo.Text = "Rinnovo contratto"
        f.note_file.Text = "Chiamare il fornitore per la chiave e la chiave di riserva"
        f.testo.Text = "Rinnovare"
        ' An empty list means the save raised no message at all.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton1_Click", Nothing))
        Assert.Empty(dialoghi)

        ' The saved memo is the row with the highest id.
        Dim id As Integer = ultimo_id("doc")
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where id = " & id)
        Assert.Equal("Rinnovo contratto", rs.Fields("descrizione").Value.ToString)
        Assert.Equal("Memo", rs.Fields("categorie").Value.ToString)
        Assert.Equal("Contratti", rs.Fields("legame_memo").Value.ToString)
        Assert.Equal(id_contratti, CInt(rs.Fields("id_legame_memo").Value))
        ' ricorda is True because testo was filled in.
        Assert.True(CBool(rs.Fields("ricorda").Value))
        rs.Close()

        ' Si riapre come da principale (visualizzamemo) e si cerca una parola nel testo.
        Dim v As Global.fennevia.visualizzamemo = apri_memo(id)
        Try
            Assert.Equal("Rinnovo contratto", v.titolo.Text)
            Assert.Equal("Contratti", v.combo_carpetta.Text)
            Assert.StartsWith("Chiamare il fornitore", v.note_file.Text)
            ' ShowSearchDialog reads the search word from the default ricercatestomemo instance.
            ' "chiave" occurs twice in the notes, which gives "Trovati (2)".
            Forms.ricercatestomemo.testo.Text = "chiave"
            v.ShowSearchDialog()
            Assert.Equal("Trovati (2)", v.txt_tot_cerca.Text)
        Finally
            v.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Memo_modificata_dal_visualizzatore_spegne_il_promemoria_e_resta_nella_cronologia()
        accedi()
        Dim id As Integer = aggiungi_memo("Memo vecchia", "Note della memo", "Ricordati")
        ' Aperta dall'organigramma, che passa l'id del file.
        Forms.organigramma.idfile = id
        Dim v As New Global.fennevia.visualizzamemo With {.page = "organigramma"}
        v.Show()
        Application.DoEvents()
        v.titolo.Text = "Memo nuova"
        ' Emptying the text turns ricorda off, and giorni is saved as giorni_promemoria 9. Fields
        ' left untouched, such as the folder link and due date, must keep their values.
        v.testo.Text = ""
        v.giorni.Text = "9"
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "Button1_Click", Nothing))
        Assert.Empty(dialoghi)

        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where id = " & id)
        Assert.Equal("Memo nuova", rs.Fields("descrizione").Value.ToString)
        Assert.False(CBool(rs.Fields("ricorda").Value))
        Assert.Equal(9, CInt(rs.Fields("giorni_promemoria").Value))
        Assert.Equal("Contratti", rs.Fields("legame_memo").Value.ToString)
        Assert.Equal(New Date(2030, 5, 1, 9, 30, 0), CDate(rs.Fields("datascadenza").Value))
        rs.Close()
        ' Before the row is overwritten, the old version is kept in doc_logmodifiche under the
        ' same id, still carrying the old title.
        rs = archivio.Apri("Select * From doc_logmodifiche where id = " & id)
        Assert.Equal("Memo vecchia", rs.Fields("descrizione").Value.ToString)
        rs.Close()
    End Sub

    <Fact>
    Public Sub Memo_esportata_dal_tasto_destro_si_salva_in_pdf_dove_l_utente_sceglie()
        ' The empty text leaves ricorda off. No login is needed for this path.
        Dim id As Integer = aggiungi_memo("Memo da stampare", "Riga della memo", "")
        ' La carpetta della memo aperta in principale (ordine e date dei filtri come dopo l'avvio),
        ' la tessera della memo selezionata (la lista, come sullo schermo, ha la sua finestra).
        Dim p As Global.fennevia.principale = Forms.principale
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From categorie where categorie='Contratti'")
        ' Sets the sort order and date range that visualizzadocumenti reads. The range from 2000
        ' to 2030 covers today's insertion date.
        p.ordinaper = "descrizione"
        p.ordinaper1 = "Asc"
        p.ordina_data_da.Value = New Date(2000, 1, 1)
        p.ordina_data_a.Value = New Date(2030, 12, 31)
        p.flag = 1
        p.appoggiocategoria = "Contratti"
        p.appoggio_idcarpetta = CInt(rs.Fields("id").Value)
        rs.Close()
        ' visualizzadocumenti fills ListView1 with the contents of the Contratti folder, and it
        ' must raise no dialog while doing so.
        Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() p.visualizzadocumenti()))
        Dim finestra As IntPtr = p.ListView1.Handle
        ' Each list item's text begins with the memo title, so this selects the memo just added.
        p.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.StartsWith("Memo da stampare")).Selected = True

        ' "Esporta il Documento": la memo si apre per l'esportazione; nella finestra di salvataggio
        ' si sceglie il file e si preme Salva.
        Dim scelto As String = Path.Combine(archivio.cartella, "memo.pdf")
        Try
            ' SceltaFile answers the save dialog with the chosen path. flag and appoggiocategoria
            ' are reset in Finally because principale is a shared default instance.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "ToolStripMenuItem11_Click", Nothing), ArchivioDiProva.SceltaFile(scelto))
        Finally
            p.flag = 0
            p.appoggiocategoria = ""
        End Try

        ' The visualizzamemo opened for the export must be closed once the file has been saved.
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(x) TypeOf x Is Global.fennevia.visualizzamemo)
        ' The saved file is read back with iTextSharp, and the text of its first page is
        ' extracted.
        Dim lettore As New iTextSharp.text.pdf.PdfReader(scelto)
        Dim testo As String = iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(lettore, 1)
        lettore.Close()
        Assert.Contains("Memo con ID " & id & " prot.7/" & Year(Now), testo)
        Assert.Contains("Memo da stampare", testo)
        Assert.Contains("Riga della memo", testo)
    End Sub

    <Fact>
    Public Sub Lista_promemoria_mostra_visualizza_e_disattiva()
        accedi()
        ' With 3 days of notice, an event 2 days away falls inside the notice window, while one 30
        ' days away does not.
        Dim vicino As Integer = promemoria("Bollo auto", Today.AddDays(2).AddHours(9), 3)
        Dim lontano As Integer = promemoria("Revisione caldaia", Today.AddDays(30).AddHours(9), 3)
        ' Disposing the default instance makes My.Forms build a new one on the next access, so the
        ' list loads the events just added.
        Forms.lista_promemoria.Dispose()
        Dim l As Global.fennevia.lista_promemoria = Forms.lista_promemoria
        Try
            l.page = "attivi"
            l.Show()
            Application.DoEvents()
            ' All'apertura: quelli in scadenza.
            Assert.Equal({vicino}, ids_in_lista(l))
            ' According to these asserts, index 2 shows every event and index 4 shows only the
            ' deactivated ones.
            l.combo_selezione.SelectedIndex = 2
            Assert.Equal({vicino, lontano}, ids_in_lista(l))

            ' VISUALIZZA apre l'evento; Elimina, confermato con Si, lo toglie senza errori.
            Dim aperti As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(riga(l, lontano), "bt_edit_Click", Nothing),
                                                                              ArchivioDiProva.Risposta(Of Global.fennevia.visualizzaunevento)(
                                                                                  Function(v)
                                                                                      v.bt_elimina.PerformClick()
                                                                                      Return True
                                                                                  End Function))
            Assert.Contains(aperti, Function(t) t.Contains("Revisione caldaia"))
            Assert.DoesNotContain(aperti, Function(t) t.StartsWith("Errore riscontrato"))
            ' Conta counts the rows matched by the query; 0 means the event was deleted.
            Assert.Equal(0, archivio.Conta("Select * From doc where id = " & lontano))

            ' DISATTIVA spegne il promemoria, che passa tra i non attivi.
            Dim avvisi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(riga(l, vicino), "bt_disattiva_Click", Nothing))
            Assert.Single(avvisi)
            Assert.Equal(1, archivio.Conta("Select * From doc where id = " & vicino & " and ricorda = False"))
            Assert.Empty(ids_in_lista(l))
            l.combo_selezione.SelectedIndex = 4
            Assert.Equal({vicino}, ids_in_lista(l))
        Finally
            l.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Evento_lanciato_con_l_id_si_modifica_e_si_elimina()
        accedi()
        Dim id As Integer = promemoria("Bollo auto", New Date(2030, 5, 1, 9, 30, 0), 4)
        ' Come l'argomento di avvio -lanciavisualizzapromemoria <id>.
        ArchivioDiProva.Caricamento.idargomentostringpromemoria = id
        Dim v As New Global.fennevia.visualizzaunevento With {.page = "lanciatodaevento"}
        Try
            v.Show()
            Application.DoEvents()
            Assert.Equal("Bollo auto", v.titolo.Text)
            Assert.Equal("Testo di Bollo auto", v.testo.Text)
            Assert.Equal("4", v.giorni.Text)

            v.titolo.Text = "Bollo moto"
            v.giorni.Text = "10"
            v.datascadenza.Value = New Date(2031, 6, 2, 15, 0, 0)
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "Button1_Click", Nothing)))
            Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where id = " & id)
            Assert.Equal("Bollo moto", rs.Fields("descrizione").Value.ToString)
            Assert.Equal(10, CInt(rs.Fields("giorni_promemoria").Value))
            ' La data della ricorrenza si salva senza l'ora.
            Assert.Equal(New Date(2031, 6, 2), CDate(rs.Fields("datascadenza").Value))
            rs.Close()

            ' Elimina / Disattiva, confermato con Si.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "ButtonX3_Click", Nothing))
            Assert.Contains(dialoghi, Function(t) t.Contains("Sei sicuro di voler eliminare"))
            Assert.Equal(0, archivio.Conta("Select * From doc where id = " & id))
        Finally
            v.Dispose()
        End Try
    End Sub

    ' --- regole ------------------------------------------------------------------------------

    <Fact>
    Public Sub In_scadenza_secondo_i_giorni_di_preavviso_e_l_ora()
        ' Con 3 giorni di preavviso la scadenza fra 3 giorni è già in scadenza, quella fra 4 no.
        Dim dentro As Integer = promemoria("Fra tre giorni", Today.AddDays(3).AddHours(9), 3)
        Dim fuori As Integer = promemoria("Fra quattro giorni", Today.AddDays(4).AddHours(9), 3)
        ' An event from yesterday with 0 days of notice is already due.
        Dim passato As Integer = promemoria("Ieri", Today.AddDays(-1).AddHours(9), 0)
        ' Oggi conta anche l'ora: un'ora fa è in scadenza, le 23:59 di stasera non ancora.
        Dim ora_passata As Integer = promemoria("Un'ora fa", Now.AddHours(-1), 1)
        Dim ora_futura As Integer = promemoria("Stasera", Today.AddHours(23).AddMinutes(59), 1)
        ' Senza preavviso conta il giorno stesso della scadenza, con l'ora; domani non ancora.
        Dim oggi_senza As Integer = promemoria("Oggi senza preavviso", Now.AddHours(-1), 0)
        ' Now plus one day minus one hour lands tomorrow, so with no notice it is not yet due.
        Dim domani_senza As Integer = promemoria("Domani senza preavviso", Now.AddDays(1).AddHours(-1), 0)
        Forms.lista_promemoria.Dispose()
        Dim l As Global.fennevia.lista_promemoria = Forms.lista_promemoria
        Try
            l.page = "attivi"
            l.Show()
            Application.DoEvents()
            ' The active list holds only the due events, in creation order because ids_in_lista
            ' sorts by id. Index 2 adds the three future ones.
            Assert.Equal({dentro, passato, ora_passata, oggi_senza}, ids_in_lista(l))
            l.combo_selezione.SelectedIndex = 2
            Assert.Equal({dentro, fuori, passato, ora_passata, ora_futura, oggi_senza, domani_senza}, ids_in_lista(l))
        Finally
            l.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Memo_o_evento_incompleti_non_si_salvano()
        accedi()
        aggiungi_carpetta("Contratti")
        ' This baseline is raised by one when the event is added below. The final count then shows
        ' that none of the refused saves added a row.
        Dim righe As Integer = archivio.Conta("Select * From doc")
        Dim f As New Global.fennevia.inseriscimemo()
        Try
            f.Show()
            Application.DoEvents()
            ' Titolo di un solo carattere, poi note lasciate al testo d'aiuto.
            f.titolo.Text = "X"
            f.note_file.Text = "Note"
            Assert.Contains(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton1_Click", Nothing)), Function(t) t.Contains("Il campo titolo risulta vuoto"))
            f.titolo.Text = "Titolo"
            ' The placeholder help text counts as no description.
            f.note_file.Text = "Inserisci del testo qui..."
            Assert.Contains(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton1_Click", Nothing)), Function(t) t.Contains("Nessuna descrizione inserita"))
        Finally
            f.Dispose()
        End Try

        ' Un evento senza descrizione.
        Dim id As Integer = promemoria("Evento", New Date(2030, 1, 1), 2)
        righe += 1
        ArchivioDiProva.Caricamento.idargomentostringpromemoria = id
        Dim v As New Global.fennevia.visualizzaunevento With {.page = "lanciatodaevento"}
        Try
            v.Show()
            Application.DoEvents()
            v.testo.Text = ""
            Assert.Contains(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "Button1_Click", Nothing)), Function(t) t.Contains("Verificare la corretta compilazione"))
        Finally
            v.Dispose()
        End Try
        Assert.Equal(righe, archivio.Conta("Select * From doc"))
        ' The refused save left the event's stored text unchanged.
        Assert.Equal(1, archivio.Conta("Select * From doc where id = " & id & " and testo = 'Testo di Evento'"))

        ' Una memo che non c'è più.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() apri_memo(id + 100).Dispose())
        Assert.Contains(dialoghi, Function(t) t.Contains("La memo che stai cercando non è stata trovata"))
    End Sub

    <Fact>
    Public Sub Memo_con_archivio_irraggiungibile_avvisa_una_volta_e_smette()
        Dim id As Integer = aggiungi_memo("Memo", "Note della memo", "")
        ' L'archivio non si apre (cartella di rete staccata): dopo i tentativi un solo avviso. Se i
        ' tentativi non smettono, l'archivio torna dopo 5 secondi e l'attesa finisce comunque.
        Dim l As Global.fennevia.loading = ArchivioDiProva.Caricamento
        ' Inserting "staccata\" points the connection at a folder that does not exist, so every
        ' attempt to open the database fails.
        l.stringa_connect_db = archivio.connessione.Replace("fennevia.dan", "staccata\fennevia.dan")
        ' A Windows Forms timer fires only while messages are being pumped, for example inside
        ' DoEvents or a modal dialog. It stops itself on the first tick, so it restores the
        ' connection only once.
        Dim ritorno As New Windows.Forms.Timer With {.Interval = 5000}
        AddHandler ritorno.Tick, Sub()
                                     ritorno.Stop()
                                     l.stringa_connect_db = archivio.connessione
                                 End Sub
        Dim dialoghi As List(Of String)
        Try
            ritorno.Start()
            dialoghi = ArchivioDiProva.ConDialoghiChiusi(Sub() apri_memo(id).Dispose())
        Finally
            ritorno.Dispose()
            ' The connection is restored here as well, in case the timer never fired.
            l.stringa_connect_db = archivio.connessione
        End Try
        ' Exactly one dialog may appear, however many attempts were made.
        Assert.Single(dialoghi)
    End Sub
End Class
