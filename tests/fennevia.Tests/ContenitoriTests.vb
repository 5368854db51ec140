Imports System.IO
Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Lavori sui contenitori: carpette, sottocarpette, fascicoli e sottofascicoli
''' creati, modificati, eliminati, convertiti, spostati, protetti e raggruppati con i form del
''' programma, le tessere di principale, le tre viste visualizza_sottocarpette /
''' visualizza_fascicoli / visualizza_sottofascicoli e l'organigramma, sulla copia fresca
''' dell'archivio spedito.
''' </summary>
<Collection("database")>
Public Class ContenitoriTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own archive copy, disposed
    ''' in Dispose.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' principale and login are the application's default My.Forms instances, shared by every test.
    ''' The constructor resets their state and Dispose cleans them up.
    ''' </summary>
    Private ReadOnly principale As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
    Private ReadOnly login As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
    ''' <summary>
    ''' This keeps Caricamento's title setting from before the test so that Dispose can restore it.
    ''' </summary>
    Private ReadOnly titoli_di_loading As String

    Private Shared ReadOnly Property Forms As Global.fennevia.My.MyProject.MyForms
        Get
            Return Global.fennevia.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Come dopo l'avvio con l'Amministratore: i titoli dei documenti come li legge loading.passi_avvio.vb
    ''' (7 se impostazioni.ini non li dice), l'ordinamento e i filtri di principale.
    ''' </summary>
    Public Sub New()
        ' The shared setting is saved before it is forced to "7", and Dispose puts it back.
        titoli_di_loading = ArchivioDiProva.Caricamento.visulizzatitolodeidocumenti
        ArchivioDiProva.Caricamento.visulizzatitolodeidocumenti = "7"
        ' The test logs in as the administrator account so that the permission flags on login
        ' allow creating and editing containers. If the login fails, the Assert stops the test at
        ' once.
        Assert.True(login.verifica_credenziali("Amministratore", "admin"))
        principale.label_txt_user.Text = "Amministratore"
        principale.ordinaper = "descrizione"
        principale.ordinaper1 = "Asc"
        principale.flag = 0
        principale.appoggiocategoria = ""
        principale.controllopassword = ""
        principale.controllocarpettabloccata = 0
        principale.BunifuTextBox1.Text = ""
        ' The date filter is wide enough to include the dates that documento writes, so no
        ' inserted document is filtered out.
        principale.ordina_data_da.Value = New Date(2000, 1, 1)
        principale.ordina_data_a.Value = New Date(2030, 12, 31)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied with ToList because closing a form changes the collection.
        ' principale and Caricamento stay open because all tests share them.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f IsNot principale AndAlso f IsNot ArchivioDiProva.Caricamento Then f.Close()
        Next
        ' The tiles and flag are cleared so the next test starts from the main screen with nothing
        ' open.
        principale.ListView1.Items.Clear()
        principale.flag = 0
        ArchivioDiProva.Caricamento.visulizzatitolodeidocumenti = titoli_di_loading
        archivio.Dispose()
    End Sub

    ' --- l'archivio come lo lasciano i form di creazione -------------------------------------

    Private Function ultimo_id(ByVal tabella As String) As Integer
        ' The newest row is taken as the highest id, so it is the row just added only if ids grow
        ' with each insert.
        Dim rs As ADODB.Recordset = archivio.Apri("Select TOP 1 id From " & tabella & " ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ''' <summary>
    ''' campi alternates field names and values. For example, riga("categorie", "categorie", "X",
    ''' "icona", "0") sets two fields of one new row and returns its id.
    ''' </summary>
    Private Function riga(ByVal tabella As String, ByVal ParamArray campi() As Object) As Integer
        ' Apri is given the bare table name instead of a query, which opens the whole table for
        ' AddNew.
        Dim rs As ADODB.Recordset = archivio.Apri(tabella)
        rs.AddNew()
        For i As Integer = 0 To campi.Length - 1 Step 2
            rs.Fields(CStr(campi(i))).Value = campi(i + 1)
        Next
        rs.Update()
        rs.Close()
        Return ultimo_id(tabella)
    End Function

    Private Function carpetta(ByVal nome As String) As Integer
        ' A new carpetta has an empty psw and id_gruppo 0, meaning no password and no group.
        Return riga("categorie", "categorie", nome, "icona", "0", "psw", "", "id_gruppo", 0)
    End Function

    Private Function sottocarpetta(ByVal nome As String, ByVal id_carpetta As Integer, ByVal nome_carpetta As String) As Integer
        ' A sottocarpetta stores both its parent's name in categorie and its parent's id, so a
        ' rename has to update both.
        Return riga("carpette", "nomecarpetta", nome, "categorie", nome_carpetta, "id_categoria", id_carpetta, "icona", "0", "psw", "", "id_gruppo", 0)
    End Function

    Private Function fascicolo(ByVal nome As String, ByVal id_sottocarpetta As Integer) As Integer
        ' A fascicolo points at its sottocarpetta through id_associato.
        Return riga("fascicolo", "nomefascicolo", nome, "id_associato", id_sottocarpetta, "icona", "0", "id_gruppo", 0)
    End Function

    Private Function sottofascicolo(ByVal nome As String, ByVal id_carpetta As Integer, ByVal id_sottocarpetta As Integer, ByVal id_fascicolo As Integer) As Integer
        ' A sottofascicolo stores the ids of all three levels above it.
        Return riga("sottofascicolo", "nomesottofascicolo", nome, "id_carpetta", id_carpetta, "id_sottocarpetta", id_sottocarpetta, "id_fascicolo", id_fascicolo, "icona", "0", "id_gruppo", 0)
    End Function

    ''' <summary>Una riga di doc e il suo file, come dopo l'inserimento in un contenitore.</summary>
    Private Function documento(ByVal titolo As String, ByVal nome_carpetta As String, ByVal id_carpetta As Integer, Optional ByVal id_sottocarpetta As Integer = 0, Optional ByVal id_fascicolo As Integer = 0, Optional ByVal id_sottofascicolo As Integer = 0) As Integer
        ' The file name comes from the title with spaces replaced by underscores: "Fattura marzo"
        ' becomes "Fattura_marzo.pdf", the name the tests delete or look for. An empty title gives
        ' ".pdf".
        Dim nomefile As String = titolo.Replace(" ", "_") & ".pdf"
        ' The file gets four bytes. The size test expects exactly this length.
        File.WriteAllBytes(Path.Combine(archivio.cartella_documenti, nomefile), New Byte() {37, 80, 68, 70})
        ' One row covers every level. A zero id means the document is not in that level, so a
        ' document in the carpetta alone has all lower ids at 0.
        Return riga("doc", "descrizione", titolo, "categorie", nome_carpetta, "documento", nomefile,
                    "data", New Date(2025, 3, 1, 10, 0, 0), "datascadenza", New Date(2026, 3, 1, 10, 0, 0), "data_inserimento", New Date(2025, 3, 1, 10, 0, 0),
                    "id_carpetta", id_carpetta, "id_associato", id_sottocarpetta, "id_fascicolo", id_fascicolo, "id_sottofascicolo", id_sottofascicolo,
                    "id_legame_memo", 0, "numeroprotocollo", 1, "annoprotocollo", 2025, "giorni_promemoria", 0, "nota_file", "", "testo", "")
    End Function

    Private Function valore(ByVal sql As String, ByVal campo As String) As String
        Dim rs As ADODB.Recordset = archivio.Apri(sql)
        ' Nothing is returned when no row matches, which is how a deletion is checked with
        ' Assert.Null.
        Dim v As String = If(rs.EOF, Nothing, rs.Fields(campo).Value.ToString)
        rs.Close()
        Return v
    End Function

    ' --- come li usa l'utente ----------------------------------------------------------------

    ''' <summary>Esegue il lavoro chiudendo con Invio i dialoghi che apre: nessuno può essere la finestra d'errore.</summary>
    Private Shared Function senza_errori(ByVal lavoro As Action) As List(Of String)
        Return nei_dialoghi(lavoro)
    End Function

    ''' <summary>
    ''' Come senza_errori, ma i dialoghi modali che il lavoro apre ricevono prima, in ordine, i passi
    ''' di ArchivioDiProva.ConDialoghiChiusi, che li riempiono e ne premono il pulsante; un dialogo
    ''' compilato e rimasto aperto (dati rifiutati) si chiude.
    ''' </summary>
    Private Shared Function nei_dialoghi(ByVal lavoro As Action, ParamArray passi() As ArchivioDiProva.Passo) As List(Of String)
        ' The steps are forwarded in order to the dialogs that the work opens.
        Dim chiusi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(lavoro, passi)
        ' The test fails if any dialog closed during the work was the error window, whose text
        ' starts with "Errore riscontrato".
        Assert.DoesNotContain(chiusi, Function(d) d.StartsWith("Errore riscontrato"))
        Return chiusi
    End Function

    Private Shared Sub seleziona(ByVal lista As ListView, ByVal testo As String)
        ' Senza handle la ListView di Mono non ha elementi selezionati.
        Dim maniglia As IntPtr = lista.Handle
        For Each i As ListViewItem In lista.Items
            ' Only the first line of a tile's caption is compared. A caption "Fattura\n…" matches
            ' "Fattura".
            i.Selected = (i.Text.Split(ControlChars.Lf)(0) = testo)
        Next
        ' Exactly one tile must be selected. The message lists every caption, so a missing tile is
        ' easy to see.
        Assert.True(lista.SelectedItems.Count = 1, testo & " in: " & String.Join("|", ArchivioDiProva.Voci(lista)))
    End Sub

    ''' <summary>Clic sinistro su una tessera di principale (ListView1a_MouseClick).</summary>
    Private Sub clic_tessera(ByVal testo As String)
        seleziona(principale.ListView1, testo)
        ' The handler is called directly with a left click at (10,10). It acts on the selection
        ' made just above.
        principale.ListView1a_MouseClick(principale.ListView1, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
    End Sub

    ''' <summary>Clic sinistro su una tessera di una vista (il suo gestore ListView1.MouseClick).</summary>
    Private Shared Sub clic_vista(ByVal vista As Form, ByVal lista As ListView, ByVal testo As String)
        seleziona(lista, testo)
        ' The handler is found by reflection with both public and non-public binding flags, so it
        ' is reached whatever its access level.
        vista.GetType().GetMethod("ListView1_MouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(vista, New Object() {lista, New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)})
    End Sub

    ''' <summary>Le tessere della schermata iniziale, come dopo l'avvio, e l'apertura di una carpetta.</summary>
    Private Sub apri_carpetta(ByVal nome As String)
        ' caricacat reloads the start screen's tiles, so rows inserted straight into the archive
        ' become visible before the click.
        principale.caricacat()
        clic_tessera(nome)
        ' The test treats flag 1 as "a carpetta is open". The password test uses the same check.
        Assert.Equal(1, CInt(principale.flag))
    End Sub

    Private Shared Sub scegli_icona(ByVal lista As ListView, ByVal chiave As String)
        For Each i As ListViewItem In lista.Items
            ' An icon is matched on its second column, and items without that column are never
            ' selected.
            i.Selected = (i.SubItems.Count > 1 AndAlso i.SubItems(1).Text = chiave)
        Next
    End Sub

    ' --- creazione dei contenitori e le loro viste -------------------------------------------

    <Fact>
    Public Sub Crea_carpetta_dalla_barra_diventa_una_tessera_di_principale()
        ' Come all'avvio: nessuna carpetta aperta.
        Using appena_avviato As New Global.fennevia.principale()
            ' A newly built principale supplies the start-up value of appoggio_idcarpetta. Copying
            ' it resets the shared instance as if no carpetta were open, and Using disposes the
            ' temporary form.
            principale.appoggio_idcarpetta = appena_avviato.appoggio_idcarpetta
        End Using
        ' The work reloads the tiles and clicks the toolbar item. The Risposta step then fills the
        ' crea_carpette dialog that opens and presses its create button.
        nei_dialoghi(
            Sub()
                principale.caricacat()
                ArchivioDiProva.Esegui(principale, "ButtonItem56_Click_2", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.crea_carpette)(
            Function(c)
                c.txt_nome.Text = "Contratti"
                scegli_icona(c.list_icone, "10")
                ArchivioDiProva.Esegui(c, "Button1_Click", c.bt_crea)
                Return True
            End Function))
        ' The id assigned by the archive is read back, and the tile's second column must carry
        ' that same id.
        Dim id As String = valore("Select * From categorie where categorie='Contratti'", "id")
        Assert.Equal("10", valore("Select * From categorie where id=" & id, "icona"))
        seleziona(principale.ListView1, "Contratti")
        Assert.Equal(id, principale.ListView1.SelectedItems(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub Crea_sottocarpetta_nella_carpetta_aperta_e_la_sua_vista_mostra_i_suoi_documenti()
        Dim id_carpetta As Integer = carpetta("Contratti")
        ' This document sits directly in the carpetta, so it must not appear in the
        ' sottocarpetta's view.
        documento("Fattura altrove", "Contratti", id_carpetta)
        nei_dialoghi(
            Sub()
                apri_carpetta("Contratti")
                ' The "CREA SOTTO CARPETTA" tile shown inside an open carpetta opens the creation
                ' dialog.
                clic_tessera("CREA SOTTO CARPETTA")
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.crea_sottocarpetta)(
            Function(c)
                c.titolo_sottocarpetta.Text = "Anno 2024"
                scegli_icona(c.list_icone, "0")
                ArchivioDiProva.Esegui(c, "salva_Click", c.salva)
                Return True
            End Function))
        Dim id As Integer = ultimo_id("carpette")
        ' The new sottocarpetta must be linked to its carpetta by both id and name.
        Assert.Equal(CStr(id_carpetta), valore("Select * From carpette where id=" & id, "id_categoria"))
        Assert.Equal("Contratti", valore("Select * From carpette where id=" & id, "categorie"))
        Assert.Contains("Anno 2024", ArchivioDiProva.Voci(principale.ListView1))

        ' The document is added after creation, so the view opened next has to load it from the
        ' archive.
        documento("Fattura gennaio", "Contratti", id_carpetta, id)
        senza_errori(Sub() clic_tessera("Anno 2024"))
        Dim v As Global.fennevia.visualizza_sottocarpette = Forms.visualizza_sottocarpette
        Assert.True(v.Visible)
        Assert.Contains("Fattura gennaio", ArchivioDiProva.Voci(v.ListView1))
        Assert.DoesNotContain("Fattura altrove", ArchivioDiProva.Voci(v.ListView1))
    End Sub

    <Fact>
    Public Sub Vista_della_sottocarpetta_mostra_la_dimensione_di_ogni_documento()
        Dim id_carpetta As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id_carpetta, "Contratti")
        documento("Fattura gennaio", "Contratti", id_carpetta, id_sotto)
        documento("Fattura marzo", "Contratti", id_carpetta, id_sotto)
        ' Il file del secondo documento manca: la sua didascalia non ha dimensione.
        File.Delete(Path.Combine(archivio.cartella_documenti, "Fattura_marzo.pdf"))
        ' With this setting the size is on the third line of each tile caption, which the
        ' dictionary below reads.
        ArchivioDiProva.Caricamento.visulizzatitolodeidocumenti = "1"
        senza_errori(
            Sub()
                apri_carpetta("Contratti")
                clic_tessera("Anno 2024")
            End Sub)
        ' Each caption is split on line feeds: its first line becomes the key and its third line
        ' the value.
        Dim dimensioni As Dictionary(Of String, String) = Forms.visualizza_sottocarpette.ListView1.Items.Cast(Of ListViewItem)().ToDictionary(Function(i) i.Text.Split(ControlChars.Lf)(0), Function(i) i.Text.Split(ControlChars.Lf)(2))
        ' The expected text comes from the program's own ritornadimensione for the 4 bytes written
        ' by documento, so the test does not depend on the size format.
        Assert.Equal(ArchivioDiProva.Caricamento.ritornadimensione(4, 1), dimensioni("Fattura gennaio"))
        ' A document whose file is missing gets an empty size line.
        Assert.Equal("", dimensioni("Fattura marzo"))
    End Sub

    <Fact>
    Public Sub Crea_fascicolo_dalla_vista_della_sottocarpetta_e_la_sua_vista_mostra_i_suoi_documenti()
        Dim id_carpetta As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id_carpetta, "Contratti")
        documento("Fattura gennaio", "Contratti", id_carpetta, id_sotto)
        ' v is filled inside the work so that the view can still be checked after the dialogs have
        ' closed.
        Dim v As Global.fennevia.visualizza_sottocarpette = Nothing
        nei_dialoghi(
            Sub()
                apri_carpetta("Contratti")
                clic_tessera("Anno 2024")
                v = Forms.visualizza_sottocarpette
                ArchivioDiProva.Esegui(v, "ButtonX1_Click", v.ButtonX1)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.crea_fascicolo)(
            Function(c)
                c.nomefascicolo.Text = "Fornitore Rossi"
                scegli_icona(c.list_icone, "0")
                ArchivioDiProva.Esegui(c, "bt_ok_Click", c.bt_crea)
                Return True
            End Function))
        Dim id As Integer = ultimo_id("fascicolo")
        ' The fascicolo must be linked to the sottocarpetta whose view created it.
        Assert.Equal(CStr(id_sotto), valore("Select * From fascicolo where id=" & id, "id_associato"))
        Assert.Contains("Fornitore Rossi", ArchivioDiProva.Voci(v.ListView1))

        documento("Preventivo", "Contratti", id_carpetta, id_sotto, id)
        senza_errori(
            Sub()
                ' caricadocumenti reloads the view, because the document was inserted straight
                ' into the archive after the view was first filled.
                v.caricadocumenti()
                clic_vista(v, v.ListView1, "Fornitore Rossi")
            End Sub)
        Dim vf As Global.fennevia.visualizza_fascicoli = Forms.visualizza_fascicoli
        Assert.True(vf.Visible)
        ' Empty captions are dropped before comparing, so only document and container titles
        ' count.
        Assert.Equal({"Preventivo"}, ArchivioDiProva.Voci(vf.ListView1).Where(Function(t) t <> "").ToArray())

        ' Un documento senza titolo (il primo in ordine di nome) va nel gruppo VARI e non ferma il caricamento.
        Dim id_senza_titolo As Integer = documento("", "Contratti", id_carpetta, id_sotto, id)
        senza_errori(Sub() vf.caricadocumenti())
        Assert.Equal({"Preventivo"}, ArchivioDiProva.Voci(vf.ListView1).Where(Function(t) t <> "").ToArray())
        ' The item is found by the document id in its sixth column, and its ListView group must be
        ' VARI.
        Assert.Equal("VARI", vf.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.SubItems.Count > 5 AndAlso i.SubItems(5).Text = CStr(id_senza_titolo)).Group.Header)
    End Sub

    <Fact>
    Public Sub Crea_sottofascicolo_dalla_vista_del_fascicolo_e_la_sua_vista_mostra_i_suoi_documenti()
        Dim id_carpetta As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id_carpetta, "Contratti")
        Dim id_fasc As Integer = fascicolo("Fornitore Rossi", id_sotto)
        documento("Preventivo", "Contratti", id_carpetta, id_sotto, id_fasc)
        Dim vf As Global.fennevia.visualizza_fascicoli = Nothing
        nei_dialoghi(
            Sub()
                apri_carpetta("Contratti")
                clic_tessera("Anno 2024")
                Dim v As Global.fennevia.visualizza_sottocarpette = Forms.visualizza_sottocarpette
                ' The test moves down one level per view: the carpetta's tile opens the
                ' sottocarpetta view, and the fascicolo tile there opens the fascicolo view.
                clic_vista(v, v.ListView1, "Fornitore Rossi")
                vf = Forms.visualizza_fascicoli
                ArchivioDiProva.Esegui(vf, "ButtonX1_Click", vf.ButtonX1)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.crea_sottofascicolo)(
            Function(c)
                c.nomesottofascicolo.Text = "Fatture 2024"
                scegli_icona(c.list_icone, "0")
                ArchivioDiProva.Esegui(c, "bt_ok_Click", c.bt_crea)
                Return True
            End Function))
        Dim id As Integer = ultimo_id("sottofascicolo")
        ' The sottofascicolo must hold the ids of the carpetta, the sottocarpetta and the
        ' fascicolo whose view created it.
        Assert.Equal({CStr(id_carpetta), CStr(id_sotto), CStr(id_fasc)},
                     {valore("Select * From sottofascicolo where id=" & id, "id_carpetta"), valore("Select * From sottofascicolo where id=" & id, "id_sottocarpetta"), valore("Select * From sottofascicolo where id=" & id, "id_fascicolo")})
        Assert.Contains("Fatture 2024", ArchivioDiProva.Voci(vf.ListView1))

        documento("Fattura marzo", "Contratti", id_carpetta, id_sotto, id_fasc, id)
        senza_errori(
            Sub()
                ' The fascicolo view is reloaded before the new sottofascicolo's tile is clicked,
                ' so that the document added just above is read.
                vf.caricadocumenti()
                clic_vista(vf, vf.ListView1, "Fatture 2024")
            End Sub)
        Dim vs As Global.fennevia.visualizza_sottofascicoli = Forms.visualizza_sottofascicoli
        Assert.True(vs.Visible)
        Assert.Equal({"Fattura marzo"}, ArchivioDiProva.Voci(vs.ListView1).Where(Function(t) t <> "").ToArray())
    End Sub

    ' --- modifica, eliminazione, conversione, spostamento ----------------------------------

    <Fact>
    Public Sub Modifica_carpetta_rinomina_la_tessera_le_sue_sottocarpette_e_i_suoi_documenti()
        Dim id As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id, "Contratti")
        ' The sottocarpetta and the document both store the carpetta's name as text, so the rename
        ' has to reach them too.
        Dim id_doc As Integer = documento("Fattura", "Contratti", id)
        nei_dialoghi(
            Sub()
                principale.caricacat()
                seleziona(principale.ListView1, "Contratti")
                ArchivioDiProva.Esegui(principale, "ModificaCategoriaToolStripMenuItem_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.Modifica_Carpetta)(
            Function(m)
                m.txt_nome.Text = "Contratti 2025"
                scegli_icona(m.list_icone, "27")
                ArchivioDiProva.Esegui(m, "ButtonX1_Click", m.bt_crea)
                Return True
            End Function))
        Assert.Equal("Contratti 2025", valore("Select * From categorie where id=" & id, "categorie"))
        Assert.Equal("27", valore("Select * From categorie where id=" & id, "icona"))
        Assert.Equal("Contratti 2025", valore("Select * From carpette where id=" & id_sotto, "categorie"))
        Assert.Equal("Contratti 2025", valore("Select * From doc where id=" & id_doc, "categorie"))
        Assert.Contains("Contratti 2025", ArchivioDiProva.Voci(principale.ListView1))
        ' Captions are compared whole, so "Contratti 2025" does not match the old name.
        Assert.DoesNotContain("Contratti", ArchivioDiProva.Voci(principale.ListView1))
    End Sub

    <Fact>
    Public Sub Elimina_carpetta_toglie_i_suoi_contenitori_e_documenti_e_nient_altro()
        Dim id As Integer = carpetta("Contratti")
        Dim id_altra As Integer = carpetta("Bollette")
        ' Una sottocarpetta di Bollette con lo stesso numero della carpetta Contratti, con un fascicolo.
        Dim id_sotto_altra As Integer
        ' Sottocarpette are created under Bollette until one gets an id at least equal to the
        ' Contratti carpetta's id. For example, if Contratti is 12 and carpette ids are at 5, the
        ' loop makes rows 5 to 12. A deletion that matched on the bare number would then also
        ' reach Bollette's fascicolo, which the checks at the end must find intact.
        Do
            id_sotto_altra = sottocarpetta("Luce", id_altra, "Bollette")
        Loop While id_sotto_altra < id
        Dim id_fasc_altro As Integer = fascicolo("Enel", id_sotto_altra)
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id, "Contratti")
        Dim id_fasc As Integer = fascicolo("Fornitore Rossi", id_sotto)
        Dim id_sottofasc As Integer = sottofascicolo("Fatture 2024", id, id_sotto, id_fasc)
        documento("Contratto", "Contratti", id)
        documento("Fattura marzo", "Contratti", id, id_sotto, id_fasc, id_sottofasc)
        documento("Bolletta luce", "Bollette", id_altra, id_sotto_altra, id_fasc_altro)

        Dim dialoghi As List(Of String) = senza_errori(
            Sub()
                principale.caricacat()
                seleziona(principale.ListView1, "Contratti")
                ArchivioDiProva.Esegui(principale, "EliminaCategoriaToolStripMenuItem_Click", Nothing)
            End Sub)
        ' At least one dialog, the confirmation, must have been shown and closed.
        Assert.NotEmpty(dialoghi)
        Assert.Equal(0, archivio.Conta("Select * From categorie where id=" & id))
        Assert.Equal(0, archivio.Conta("Select * From doc where id_carpetta=" & id))
        Assert.Equal(0, archivio.Conta("Select * From carpette where id_categoria=" & id))
        Assert.Equal(0, archivio.Conta("Select * From fascicolo where id=" & id_fasc))
        Assert.Equal(0, archivio.Conta("Select * From sottofascicolo where id=" & id_sottofasc))
        ' The document files go together with the rows.
        Assert.False(File.Exists(Path.Combine(archivio.cartella_documenti, "Contratto.pdf")))
        Assert.False(File.Exists(Path.Combine(archivio.cartella_documenti, "Fattura_marzo.pdf")))
        Assert.DoesNotContain("Contratti", ArchivioDiProva.Voci(principale.ListView1))
        ' Bollette resta com'era.
        Assert.Equal(1, archivio.Conta("Select * From fascicolo where id=" & id_fasc_altro))
        Assert.Equal(1, archivio.Conta("Select * From doc where id_carpetta=" & id_altra))
        Assert.True(File.Exists(Path.Combine(archivio.cartella_documenti, "Bolletta_luce.pdf")))
    End Sub

    <Fact>
    Public Sub Converti_carpetta_in_sottocarpetta_di_un_altra_carpetta_porta_con_se_i_documenti()
        Dim id As Integer = carpetta("Contratti")
        Dim id_dest As Integer = carpetta("Archivio")
        Dim id_doc As Integer = documento("Contratto", "Contratti", id)
        nei_dialoghi(
            Sub()
                principale.caricacat()
                seleziona(principale.ListView1, "Contratti")
                ArchivioDiProva.Esegui(principale, "ConvertiInSottocarpettaToolStripMenuItem_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.converti_carpetta_in_sottocarpetta)(
            Function(c)
                ' The destination carpetta is chosen by its caption.
                c.carpetta_destinazione.Text = "Archivio"
                ArchivioDiProva.Esegui(c, "bt_ok_Click", c.bt_ok)
                Return True
            End Function))
        Assert.Equal(0, archivio.Conta("Select * From categorie where id=" & id))
        Dim id_sotto As Integer = ultimo_id("carpette")
        ' The converted carpetta becomes a new sottocarpetta row that keeps its name.
        Assert.Equal("Contratti", valore("Select * From carpette where id=" & id_sotto, "nomecarpetta"))
        Assert.Equal(CStr(id_dest), valore("Select * From carpette where id=" & id_sotto, "id_categoria"))
        ' The document follows it: it gets the destination's name and id, and the new
        ' sottocarpetta as id_associato.
        Assert.Equal("Archivio", valore("Select * From doc where id=" & id_doc, "categorie"))
        Assert.Equal(CStr(id_dest), valore("Select * From doc where id=" & id_doc, "id_carpetta"))
        Assert.Equal(CStr(id_sotto), valore("Select * From doc where id=" & id_doc, "id_associato"))
        Assert.DoesNotContain("Contratti", ArchivioDiProva.Voci(principale.ListView1))
    End Sub

    <Fact>
    Public Sub Sposta_sottocarpetta_in_un_altra_carpetta_con_i_suoi_documenti()
        Dim id As Integer = carpetta("Contratti")
        Dim id_dest As Integer = carpetta("Archivio")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id, "Contratti")
        Dim id_doc As Integer = documento("Fattura", "Contratti", id, id_sotto)
        nei_dialoghi(
            Sub()
                apri_carpetta("Contratti")
                seleziona(principale.ListView1, "Anno 2024")
                ' The move runs on the sottocarpetta tile selected inside the open carpetta.
                ArchivioDiProva.Esegui(principale, "SpostaInUnaltraCarpettaToolStripMenuItem_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.sposta_sotto_carpetta)(
            Function(s)
                s.carpette.Text = "Archivio"
                ArchivioDiProva.Esegui(s, "ButtonX1_Click", s.ButtonX1)
                Return True
            End Function))
        ' The sottocarpetta and its document both move to the destination, by id and by name.
        Assert.Equal(CStr(id_dest), valore("Select * From carpette where id=" & id_sotto, "id_categoria"))
        Assert.Equal("Archivio", valore("Select * From carpette where id=" & id_sotto, "categorie"))
        Assert.Equal(CStr(id_dest), valore("Select * From doc where id=" & id_doc, "id_carpetta"))
        Assert.Equal("Archivio", valore("Select * From doc where id=" & id_doc, "categorie"))
        Assert.DoesNotContain("Anno 2024", ArchivioDiProva.Voci(principale.ListView1))
    End Sub

    ' --- password, gruppi, organigramma -----------------------------------------------------

    <Fact>
    Public Sub Carpetta_con_password_si_apre_solo_con_la_password_giusta()
        Dim id As Integer = carpetta("Riservata")
        nei_dialoghi(
            Sub()
                principale.caricacat()
                seleziona(principale.ListView1, "Riservata")
                ArchivioDiProva.Esegui(principale, "AggiungiPasswordToolStripMenuItem_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.password_carpetta)(
            Function(p)
                p.psw.Text = "segreta"
                ' The password is typed twice, as the dialog asks for a confirmation.
                p.ripetipsw.Text = "segreta"
                ArchivioDiProva.Esegui(p, "Button1_Click", p.Button1)
                Return True
            End Function))
        Dim cifrata As String = valore("Select * From categorie where id=" & id, "psw")
        ' The stored value must equal Caricamento.Crypt of the typed password, and it must differ
        ' from the plain text.
        Assert.Equal(ArchivioDiProva.Caricamento.Crypt("segreta"), cifrata)
        Assert.NotEqual("segreta", cifrata)

        ' The wrong password is tried first and the right one second, through the same
        ' password_carpetta dialog.
        For Each prova As String In {"sbagliata", "segreta"}
            Dim dialoghi As List(Of String) = nei_dialoghi(
                Sub()
                    principale.caricacat()
                    clic_tessera("Riservata")
                End Sub,
                ArchivioDiProva.Risposta(Of Global.fennevia.password_carpetta)(
                Function(p)
                    p.psw.Text = prova
                    ArchivioDiProva.Esegui(p, "Button1_Click", p.Button1)
                    Return True
                End Function))
            ' Only the right password opens the carpetta, which sets flag to 1.
            Assert.Equal(prova = "segreta", CInt(principale.flag) = 1)
            ' Only the wrong password produces the "non è corretta" message.
            Assert.Equal(prova <> "segreta", dialoghi.Any(Function(d) d.Contains("non è corretta")))
        Next
        Assert.Equal("Riservata", principale.appoggiocategoria)
    End Sub

    <Fact>
    Public Sub Gruppo_creato_raccoglie_le_tessere_delle_carpette_associate()
        Dim id As Integer = carpetta("Contratti")
        Dim gruppi_mostrati As New List(Of String)
        nei_dialoghi(
            Sub()
                principale.caricacat()
                ArchivioDiProva.Esegui(principale, "ButtonItem58_Click_1", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.gestione_gruppi)(
            Function(g)
                ' Pressing create on gestione_gruppi opens gestione_gruppi_add_edit, which takes
                ' the second step. The list is read after that nested dialog has closed, so it
                ' already shows the new group.
                ArchivioDiProva.Esegui(g, "Bt_crea_Click", g.bt_crea)
                gruppi_mostrati = ArchivioDiProva.Voci(g.ListView1)
                Return True
            End Function),
            ArchivioDiProva.Risposta(Of Global.fennevia.gestione_gruppi_add_edit)(
            Function(a)
                a.nomegruppo.Text = "Lavoro"
                ArchivioDiProva.Esegui(a, "Bt_crea_Click", a.bt_crea)
                Return True
            End Function))
        Assert.Equal({"Lavoro"}, gruppi_mostrati)
        Dim id_gruppo As String = valore("Select * From gruppo_contenitori where nomegruppo='Lavoro'", "id")
        ' A group created from the start screen is tied to "Schermata Iniziale".
        Assert.Equal("Schermata Iniziale", valore("Select * From gruppo_contenitori where id=" & id_gruppo, "legame_gruppo"))

        ' La carpetta si associa al gruppo da "Modifica Carpetta" e la sua tessera va sotto il gruppo.
        nei_dialoghi(
            Sub()
                seleziona(principale.ListView1, "Contratti")
                ArchivioDiProva.Esegui(principale, "ModificaCategoriaToolStripMenuItem_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.Modifica_Carpetta)(
            Function(m)
                m.combo_gruppo.Text = "Lavoro"
                scegli_icona(m.list_icone, "0")
                ArchivioDiProva.Esegui(m, "ButtonX1_Click", m.bt_crea)
                Return True
            End Function))
        ' Choosing the group in Modifica_Carpetta stores the group's id in the carpetta row.
        Assert.Equal(id_gruppo, valore("Select * From categorie where id=" & id, "id_gruppo"))
        seleziona(principale.ListView1, "Contratti")
        ' The tile is placed in the ListView group whose header is the group name.
        Assert.Equal("Lavoro", principale.ListView1.SelectedItems(0).Group.Header)

        ' Un gruppo delle sottocarpette, eliminato dopo aver scelto "Carpette" nella finestra aperta
        ' dalla schermata iniziale: la sottocarpetta che lo usava resta senza gruppo.
        Dim id_annuali As Integer = riga("gruppo_contenitori", "nomegruppo", "Annuali", "legame_gruppo", "Carpette")
        Dim id_sotto As Integer = riga("carpette", "nomecarpetta", "Anno 2024", "categorie", "Contratti", "id_categoria", id, "icona", "0", "psw", "", "id_gruppo", id_annuali)
        nei_dialoghi(
            Sub() ArchivioDiProva.Esegui(principale, "ButtonItem58_Click_1", Nothing),
            ArchivioDiProva.Risposta(Of Global.fennevia.gestione_gruppi)(
            Function(g)
                ' Choosing "Carpette" makes the window list the sottocarpetta groups, so "Annuali"
                ' can be selected.
                g.combo_categoria.Text = "Carpette"
                seleziona(g.ListView1, "Annuali")
                ArchivioDiProva.Esegui(g, "EliminaIlDocumentoToolStripMenuItem_Click", Nothing)
                Return True
            End Function))
        ' After deletion the group row is gone, so valore returns Nothing.
        Assert.Null(valore("Select * From gruppo_contenitori where id=" & id_annuali, "id"))
        ' The sottocarpetta that used the group goes back to id_gruppo 0.
        Assert.Equal("0", valore("Select * From carpette where id=" & id_sotto, "id_gruppo"))
    End Sub

    <Fact>
    Public Sub Organigramma_mostra_tutto_l_archivio_ad_albero()
        Dim id As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id, "Contratti")
        Dim id_fasc As Integer = fascicolo("Fornitore Rossi", id_sotto)
        Dim id_sottofasc As Integer = sottofascicolo("Fatture 2024", id, id_sotto, id_fasc)
        documento("Contratto", "Contratti", id)
        documento("Preventivo", "Contratti", id, id_sotto, id_fasc)
        documento("Fattura marzo", "Contratti", id, id_sotto, id_fasc, id_sottofasc)
        Dim o As Global.fennevia.organigramma = Nothing
        Dim rami As New List(Of String)
        senza_errori(
            Sub()
                ArchivioDiProva.Esegui(principale, "ButtonItem63_Click_3", Nothing)
                o = Forms.organigramma
                ' The root node is matched by prefix because its text may carry more after the
                ' name.
                Dim nodo As TreeNode = o.lista.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text.StartsWith("Contratti"))
                ' Each pass expands the current node and collects its children, then moves to the
                ' first child that has children of its own. The trace is: carpetta → sottocarpetta
                ' and document; sottocarpetta → fascicolo; fascicolo → sottofascicolo and
                ' document; sottofascicolo → document; then no child has children, so the loop
                ' stops.
                For livello As Integer = 1 To 4
                    nodo.Expand()
                    ' Only the text before four spaces is kept, which drops whatever follows the
                    ' name in a node's text.
                    rami.AddRange(nodo.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text.Split({"    "}, StringSplitOptions.None)(0)))
                    nodo = nodo.Nodes.Cast(Of TreeNode)().FirstOrDefault(Function(n) n.Nodes.Count > 0)
                    If nodo Is Nothing Then Exit For
                Next
            End Sub)
        Assert.Equal({"Anno 2024", "Contratto", "Fornitore Rossi", "Fatture 2024", "Preventivo", "Fattura marzo"}, rami.ToArray())
    End Sub

    ' --- regole su cui i lavori poggiano ------------------------------------------------------

    <Fact>
    Public Sub Crea_carpetta_rifiuta_nomi_riservati_o_corti_e_utenti_senza_permesso()
        Dim prima As Integer = archivio.Conta("Select * From categorie")
        ' "Memo" is refused as a reserved name and "ab" as too short. Each attempt must show an
        ' "Errore sul" message.
        For Each nome As String In {"Memo", "ab"}
            Dim dialoghi As List(Of String) = nei_dialoghi(
                Sub() ArchivioDiProva.Esegui(principale, "ButtonItem56_Click_2", Nothing),
                ArchivioDiProva.Risposta(Of Global.fennevia.crea_carpette)(
                Function(c)
                    c.txt_nome.Text = nome
                    scegli_icona(c.list_icone, "0")
                    ArchivioDiProva.Esegui(c, "Button1_Click", c.bt_crea)
                    Return True
                End Function))
            Assert.Contains(dialoghi, Function(d) d.Contains("Errore sul"))
        Next
        ' The insert permission is removed to check the refusal, and it is restored in Finally for
        ' the other tests.
        login.raccoglitori_inserisci = False
        Try
            Dim dialoghi As List(Of String) = senza_errori(Sub() ArchivioDiProva.Esegui(principale, "ButtonItem56_Click_2", Nothing))
            Assert.Contains(dialoghi, Function(d) d.Contains("non ha i permessi"))
        Finally
            login.raccoglitori_inserisci = True
        End Try
        ' None of the three attempts may have added a carpetta.
        Assert.Equal(prima, archivio.Conta("Select * From categorie"))
    End Sub

    <Fact>
    Public Sub Eliminare_sottocarpetta_o_fascicolo_toglie_solo_i_loro_contenuti()
        Dim id As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id, "Contratti")
        Dim id_sotto2 As Integer = sottocarpetta("Anno 2025", id, "Contratti")
        ' Un fascicolo di Anno 2025 con lo stesso numero della sottocarpetta Anno 2024, con un sottofascicolo.
        Dim id_fasc_altro As Integer
        ' Fascicoli are created under Anno 2025 until one has an id at least equal to Anno 2024's
        ' id. The numbers then overlap across branches, and the sottofascicolo below it must
        ' survive the deletion.
        Do
            id_fasc_altro = fascicolo("Bianchi", id_sotto2)
        Loop While id_fasc_altro < id_sotto
        Dim id_sottofasc_altro As Integer = sottofascicolo("Ordini", id, id_sotto2, id_fasc_altro)
        Dim id_fasc As Integer = fascicolo("Rossi", id_sotto)
        Dim id_sottofasc As Integer = sottofascicolo("Fatture", id, id_sotto, id_fasc)
        documento("Fattura marzo", "Contratti", id, id_sotto, id_fasc, id_sottofasc)
        Dim id_fasc2 As Integer = fascicolo("Verdi", id_sotto2)
        Dim id_sottofasc2 As Integer = sottofascicolo("Note", id, id_sotto2, id_fasc2)
        documento("Preventivo Verdi", "Contratti", id, id_sotto2, id_fasc2)

        senza_errori(
            Sub()
                apri_carpetta("Contratti")
                seleziona(principale.ListView1, "Anno 2024")
                ' The sottocarpetta is deleted from principale, and then a fascicolo of the other
                ' sottocarpetta is deleted from its view.
                ArchivioDiProva.Esegui(principale, "EliminaCarpettaToolStripMenuItem_Click", Nothing)
                clic_tessera("Anno 2025")
                Dim v As Global.fennevia.visualizza_sottocarpette = Forms.visualizza_sottocarpette
                seleziona(v.ListView1, "Verdi")
                ArchivioDiProva.Esegui(v, "EliminaCarpettaToolStripMenuItem_Click", Nothing)
                ' The view must refresh itself after the deletion.
                Assert.DoesNotContain("Verdi", ArchivioDiProva.Voci(v.ListView1))
            End Sub)
        Assert.Equal(0, archivio.Conta("Select * From carpette where id=" & id_sotto))
        Assert.Equal(0, archivio.Conta("Select * From fascicolo where id in (" & id_fasc & "," & id_fasc2 & ")"))
        Assert.Equal(0, archivio.Conta("Select * From sottofascicolo where id in (" & id_sottofasc & "," & id_sottofasc2 & ")"))
        ' Both documents are gone: one lived under the deleted sottocarpetta and the other in the
        ' deleted fascicolo.
        Assert.Equal(0, archivio.Conta("Select * From doc"))
        ' The sottofascicolo of the fascicolo with the overlapping number remains.
        Assert.Equal(1, archivio.Conta("Select * From sottofascicolo where id=" & id_sottofasc_altro))
    End Sub

    <Fact>
    Public Sub La_vista_della_sottocarpetta_prende_il_periodo_di_principale_anche_con_le_date_mese_giorno()
        Dim id_carpetta As Integer = carpetta("Contratti")
        sottocarpetta("Anno 2024", id_carpetta, "Contratti")
        apri_carpetta("Contratti")
        ' Il 4 marzo, su un computer che legge prima il mese, non deve diventare il 3 aprile.
        principale.ordina_data_da.Value = New Date(2024, 3, 4)
        Dim cultura = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            ' Only the click runs under en-US, and the original culture comes back in Finally.
            senza_errori(Sub() clic_tessera("Anno 2024"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = cultura
        End Try
        Dim v As Global.fennevia.visualizza_sottocarpette = Forms.visualizza_sottocarpette
        ' The view copies both ends of principale's period unchanged.
        Assert.Equal(New Date(2024, 3, 4), v.ordina_data_da.Value)
        Assert.Equal(New Date(2030, 12, 31), v.ordina_data_a.Value)
    End Sub

    <Fact>
    Public Sub Converti_sottocarpetta_in_carpetta_ricostruisce_fascicoli_e_sottofascicoli()
        Dim id As Integer = carpetta("Contratti")
        Dim id_sotto As Integer = sottocarpetta("Fornitori", id, "Contratti")
        Dim id_altra As Integer = sottocarpetta("Clienti", id, "Contratti")
        Dim id_fasc As Integer = fascicolo("Rossi", id_sotto)
        ' Un fascicolo di Clienti con il numero del fascicolo Rossi come sottocarpetta.
        Dim id_fasc_altro As Integer
        Do
            id_fasc_altro = fascicolo("Bianchi", id_altra)
        Loop While id_fasc_altro < id_fasc
        Dim id_sottofasc As Integer = sottofascicolo("Fatture", id, id_sotto, id_fasc)
        Dim id_doc1 As Integer = documento("Contratto Rossi", "Contratti", id, id_sotto, id_fasc)
        Dim id_doc2 As Integer = documento("Fattura Rossi", "Contratti", id, id_sotto, id_fasc, id_sottofasc)
        nei_dialoghi(
            Sub()
                apri_carpetta("Contratti")
                seleziona(principale.ListView1, "Fornitori")
                ' The conversion moves every level up one: the sottocarpetta becomes a carpetta,
                ' its fascicoli become sottocarpette and its sottofascicoli become fascicoli.
                ArchivioDiProva.Esegui(principale, "ToolStripMenuItem4_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.converti_sottocarpetta_in_carpetta)(
            Function(c)
                ArchivioDiProva.Esegui(c, "bt_ok_Click", c.bt_ok)
                Return True
            End Function))
        ' The new containers are looked up by name, since they are new rows with new ids.
        Dim id_nuova As String = valore("Select * From categorie where categorie='Fornitori'", "id")
        Dim id_nuova_sotto As String = valore("Select * From carpette where nomecarpetta='Rossi'", "id")
        Dim id_nuovo_fasc As String = valore("Select * From fascicolo where nomefascicolo='Fatture'", "id")
        Assert.Equal(id_nuova, valore("Select * From carpette where id=" & id_nuova_sotto, "id_categoria"))
        Assert.Equal(id_nuova_sotto, valore("Select * From fascicolo where id=" & id_nuovo_fasc, "id_associato"))
        ' The document that was in the fascicolo now sits in the new sottocarpetta, with fascicolo
        ' 0.
        Assert.Equal({id_nuova, id_nuova_sotto, "0"}, {valore("Select * From doc where id=" & id_doc1, "id_carpetta"), valore("Select * From doc where id=" & id_doc1, "id_associato"), valore("Select * From doc where id=" & id_doc1, "id_fascicolo")})
        ' The document that was in the sottofascicolo follows it into the new fascicolo.
        Assert.Equal({id_nuova, id_nuova_sotto, id_nuovo_fasc}, {valore("Select * From doc where id=" & id_doc2, "id_carpetta"), valore("Select * From doc where id=" & id_doc2, "id_associato"), valore("Select * From doc where id=" & id_doc2, "id_fascicolo")})
        Assert.Equal(0, archivio.Conta("Select * From carpette where id=" & id_sotto))
        Assert.Equal(0, archivio.Conta("Select * From fascicolo where id=" & id_fasc))
        ' The other branch's fascicolo, whose number matches, is untouched.
        Assert.Equal(1, archivio.Conta("Select * From fascicolo where id=" & id_fasc_altro))
    End Sub
    <Fact>
    Public Sub Converti_fascicolo_in_sottocarpetta_con_documenti_dentro_e_fuori_dai_sottofascicoli()
        Dim id As Integer = carpetta("Contratti")
        Dim id_dest As Integer = carpetta("Archivio")
        Dim id_sotto As Integer = sottocarpetta("Anno 2024", id, "Contratti")
        Dim id_fasc As Integer = fascicolo("Rossi", id_sotto)
        Dim id_sottofasc As Integer = sottofascicolo("Fatture", id, id_sotto, id_fasc)
        Dim id_doc1 As Integer = documento("Contratto Rossi", "Contratti", id, id_sotto, id_fasc)
        Dim id_doc2 As Integer = documento("Fattura Rossi", "Contratti", id, id_sotto, id_fasc, id_sottofasc)
        nei_dialoghi(
            Sub()
                apri_carpetta("Contratti")
                clic_tessera("Anno 2024")
                Dim v As Global.fennevia.visualizza_sottocarpette = Forms.visualizza_sottocarpette
                seleziona(v.ListView1, "Rossi")
                ' The conversion starts from the fascicolo selected in the sottocarpetta view.
                ArchivioDiProva.Esegui(v, "ToolStripMenuItem7_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.converti_fascicolo_in_sottocarpetta)(
            Function(c)
                c.carpette.Text = "Archivio"
                ArchivioDiProva.Esegui(c, "bt_ok_Click", c.bt_ok)
                Return True
            End Function))
        Dim id_nuova_sotto As String = valore("Select * From carpette where nomecarpetta='Rossi'", "id")
        Dim id_nuovo_fasc As String = valore("Select * From fascicolo where nomefascicolo='Fatture'", "id")
        ' The fascicolo becomes a sottocarpetta of the destination carpetta, and its
        ' sottofascicolo becomes a fascicolo under it.
        Assert.Equal(CStr(id_dest), valore("Select * From carpette where id=" & id_nuova_sotto, "id_categoria"))
        Assert.Equal(id_nuova_sotto, valore("Select * From fascicolo where id=" & id_nuovo_fasc, "id_associato"))
        ' The document that was directly in the fascicolo keeps fascicolo 0 in its new place, and
        ' the document from the sottofascicolo points at the new fascicolo.
        Assert.Equal({CStr(id_dest), id_nuova_sotto, "0"}, {valore("Select * From doc where id=" & id_doc1, "id_carpetta"), valore("Select * From doc where id=" & id_doc1, "id_associato"), valore("Select * From doc where id=" & id_doc1, "id_fascicolo")})
        Assert.Equal({CStr(id_dest), id_nuova_sotto, id_nuovo_fasc}, {valore("Select * From doc where id=" & id_doc2, "id_carpetta"), valore("Select * From doc where id=" & id_doc2, "id_associato"), valore("Select * From doc where id=" & id_doc2, "id_fascicolo")})
        ' The old fascicolo and sottofascicolo rows are removed.
        Assert.Equal(0, archivio.Conta("Select * From fascicolo where id=" & id_fasc))
        Assert.Equal(0, archivio.Conta("Select * From sottofascicolo where id=" & id_sottofasc))
    End Sub
End Class
