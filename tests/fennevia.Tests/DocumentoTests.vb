Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports iTextSharp.text.pdf

''' <summary>
''' Lavori su un documento dell'archivio: il visualizzatore visualizza e il menu
''' men_documenti di principale, sulla copia fresca dell'archivio spedito. I documenti si creano
''' come li lascia l'inserimento: una riga di doc e il suo file nella cartella documenti.
''' </summary>
<Collection("database")>
Public Class DocumentoTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own copy of the archive, because xUnit builds a new instance of the class
    ''' for every Fact. Dispose disposes it last, after the viewers are closed and the ini keys and
    ''' BROWSER are put back.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' principale is the project's default form instance, so whatever one test leaves on it carries
    ''' into the next. New overwrites every field these tests depend on, and the Collection
    ''' attribute keeps them from running in parallel with the other tests in the same collection.
    ''' </summary>
    Private ReadOnly principale As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
    ''' <summary>
    ''' The login default instance holds the permission flags read by the forms under test. Some
    ''' tests set documenti_modifica and documenti_elimina to False on it directly.
    ''' </summary>
    Private ReadOnly login As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
    ''' <summary>
    ''' This is the same ini file the program reads at startup. New adds only the keys that are
    ''' missing, and Dispose restores them.
    ''' </summary>
    Private ReadOnly file_ini As String = Path.Combine(Application.StartupPath, "impostazioni.ini")
    ' Chiavi dell'ini che l'avvio scrive se mancano, con il valore di prima ("" = chiave assente)
    Private ReadOnly chiavi_originali As New List(Of String())
    ''' <summary>
    ''' Field initializers run before the constructor body, so this captures BROWSER before New
    ''' replaces it with the recording script. Dispose writes it back.
    ''' </summary>
    Private ReadOnly browser_originale As String = Environment.GetEnvironmentVariable("BROWSER")
    ''' <summary>
    ''' Path of the text file the recording script appends to. Each file handed to the default
    ''' program adds one line.
    ''' </summary>
    Private ReadOnly aperti As String
    ''' <summary>
    ''' Id of the Contratti category row that New inserts. Every document row from nuovo_documento
    ''' points to it, and several asserts check that a document is still in it.
    ''' </summary>
    Private ReadOnly id_carpetta As Integer

    ''' <summary>
    ''' Come dopo l'avvio con l'Amministratore (i valori che loading.passi_avvio.vb legge o scrive se mancano)
    ''' e con la carpetta Contratti aperta in principale.
    ''' </summary>
    Public Sub New()
        ' The loading form supplies the ini helpers and the category display settings that startup
        ' normally fills in.
        Dim l As Global.fennevia.loading = ArchivioDiProva.Caricamento
        l.vis_categorie.Text = "0"
        l.vis_categorie_carpette.Text = "1"
        l.visulizzatitolodeidocumenti = "7"
        ' Each triple is ini section, key, and the value to write when the key is missing.
        For Each chiave As String() In {New String() {"pdf", "impostazioniimprimi", "8|nero|helvetica"}, New String() {"generale", "guida_merge", "0"}}
            ' CStr turns whatever leggi_ini returns into a string. A zero-length result is
            ' recorded as "" and later read as a key that was absent.
            Dim prima As String = CStr(l.leggi_ini(file_ini, chiave(0), chiave(1)))
            ' The value found before this test is recorded for every key, including "" for one
            ' that was missing. Dispose can then undo exactly what this loop changed.
            chiavi_originali.Add(New String() {chiave(0), chiave(1), prima})
            ' A key that already has a value is never overwritten, so an existing setting on the
            ' machine stays as it is.
            If Len(prima) = 0 Then l.scrivi_ini(file_ini, chiave(0), chiave(1), chiave(2))
        Next
        ' The assert runs inside the constructor. If the credentials are rejected, every test in
        ' the class fails before its body runs.
        Assert.True(login.verifica_credenziali("Amministratore", "admin"))
        principale.label_txt_user.Text = "Amministratore"
        principale.trasfermento_file_windows = 0
        principale.dimensionimassimeunionefile = 60
        ' Apri with a bare table name opens the table for AddNew. The category is then read back
        ' by name, which relies on the fresh archive having no other row called Contratti.
        Dim rs As ADODB.Recordset = archivio.Apri("categorie")
        rs.AddNew()
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields("icona").Value = "0"
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select * From categorie where categorie='Contratti'")
        id_carpetta = CInt(rs.Fields("id").Value)
        rs.Close()
        ' Sort by description ascending, with no search text and a date range wide enough to
        ' include the dates nuovo_documento writes. Without this, visualizzadocumenti could filter
        ' out the new rows and seleziona would find nothing.
        principale.ordinaper = "descrizione"
        principale.ordinaper1 = "Asc"
        principale.BunifuTextBox1.Text = ""
        principale.ordina_data_da.Value = New Date(2000, 1, 1)
        principale.ordina_data_a.Value = New Date(2030, 12, 31)
        ' The folder is not locked, and the appoggio fields point principale at Contratti. This
        ' way visualizzadocumenti lists the documents this class inserts.
        principale.controllocarpettabloccata = 0
        principale.flag = 1
        principale.appoggiocategoria = "Contratti"
        principale.appoggio_idcarpetta = id_carpetta
        ' Il programma predefinito per xdg-open (BROWSER senza ambiente desktop): uno script che
        ' annota i file che riceve
        aperti = Path.Combine(archivio.cartella, "aperti.txt")
        ' The script appends its first argument, in quotes, to aperti.txt. A path that contains
        ' spaces therefore still arrives as one line.
        Dim script As String = Path.Combine(archivio.cartella, "apri.sh")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & aperti & """" & vbLf)
        ' WaitForExit makes sure the script is executable before any test triggers an open.
        ' Otherwise the first open could fail to run it.
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", script)
        Environment.SetEnvironmentVariable("XDG_CURRENT_DESKTOP", Nothing)
    End Sub

    ''' <summary>Le istanze predefinite le chiude l'archivio di prova; qui i visualizzatori aperti, l'ini e BROWSER.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList takes a snapshot first. Closing a form removes it from OpenForms, and changing
        ' the live collection while enumerating it would throw.
        For Each f As Form In Application.OpenForms.OfType(Of Global.fennevia.visualizza)().ToList()
            f.Close()
        Next
        For Each c As String() In chiavi_originali
            ' A key that was absent before is written with Nothing instead of "". Any other key
            ' gets its earlier value back.
            ArchivioDiProva.Caricamento.scrivi_ini(file_ini, c(0), c(1), If(c(2) = "", Nothing, c(2)))
        Next
        ' If BROWSER was not set before, the captured value is Nothing. Setting an environment
        ' variable to Nothing removes it again.
        Environment.SetEnvironmentVariable("BROWSER", browser_originale)
        ' The archive goes last, after the viewers that may still hold its files or connection
        ' have been closed.
        archivio.Dispose()
    End Sub

    ' --- preparazione ------------------------------------------------------------------------

    Private Shared Sub crea_pdf(ByVal percorso As String, ByVal pagine As Integer)
        ' Builds an A4 PDF with the given number of pages. Each page holds only the paragraph
        ' "Pagina n", which is enough for the page counts the tests check.
        Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        Using uscita As New FileStream(percorso, FileMode.Create)
            ' The writer returned here is not kept. Attaching it to the document is what makes the
            ' content flow into uscita.
            PdfWriter.GetInstance(documento, uscita)
            documento.Open()
            For n As Integer = 1 To pagine
                ' A new page is started only after the first, so pagine = 3 gives pages 1, 2 and 3
                ' and no empty trailing page.
                If n > 1 Then documento.NewPage()
                documento.Add(New iTextSharp.text.Paragraph("Pagina " & n))
            Next
            ' The document must be closed inside the Using block. Closing writes the end of the
            ' PDF into the stream before the stream is disposed, and without it the file would be
            ' unreadable.
            documento.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the page count. A password-protected file opened without a password throws
    ''' BadPasswordException, which Proteggi_cambia_e_togli_la_password_del_pdf relies on.
    ''' </summary>
    Private Shared Function pagine_pdf(ByVal percorso As String, Optional ByVal password As String = Nothing) As Integer
        ' The password is passed as its ASCII bytes, the form PdfReader expects.
        Dim lettore As PdfReader = If(password Is Nothing, New PdfReader(percorso), New PdfReader(percorso, System.Text.Encoding.ASCII.GetBytes(password)))
        Dim n As Integer = lettore.NumberOfPages
        ' The reader is closed at once so that the program can later rewrite, rename or delete the
        ' same file.
        lettore.Close()
        Return n
    End Function

    ''' <summary>Il testo del campo "Protocollo" che il timbro aggiunge alla prima pagina.</summary>
    Private Shared Function timbro_pdf(ByVal percorso As String) As String
        Dim lettore As New PdfReader(percorso)
        ' Reads the form field named Protocollo from the stamped file. The expected text is built
        ' by the stamping code and compared in Il_timbro_del_protocollo_si_imprime_al_salvataggio.
        Dim testo As String = lettore.AcroFields.GetField("Protocollo")
        lettore.Close()
        Return testo
    End Function

    ''' <summary>Una riga di doc nella carpetta Contratti con il suo file, come dopo l'inserimento.</summary>
    Private Function nuovo_documento(ByVal titolo As String, ByVal nomefile As String, Optional ByVal pagine As Integer = 2) As Integer
        ' The extension check is case-sensitive, so only a lowercase .pdf gets a real PDF. Any
        ' other name, such as riunione.mp3, gets a three-byte placeholder that only has to exist.
        If Path.GetExtension(nomefile) = ".pdf" Then
            crea_pdf(Path.Combine(archivio.cartella_documenti, nomefile), pagine)
        Else
            File.WriteAllBytes(Path.Combine(archivio.cartella_documenti, nomefile), New Byte() {1, 2, 3})
        End If
        ' The row gets the fields that the list, the viewer and the protocol-based file names
        ' read. If one is left out, those screens would show or build something else.
        Dim rs As ADODB.Recordset = archivio.Apri("doc")
        rs.AddNew()
        rs.Fields("descrizione").Value = titolo
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields("id_carpetta").Value = id_carpetta
        rs.Fields("documento").Value = nomefile
        ' All three dates fall inside the date range set in New, so the row passes the filter of
        ' visualizzadocumenti.
        rs.Fields("data").Value = New Date(2025, 3, 1, 10, 0, 0)
        rs.Fields("datascadenza").Value = New Date(2026, 3, 1, 10, 0, 0)
        rs.Fields("data_inserimento").Value = New Date(2025, 3, 1, 10, 0, 0)
        ' Protocol number 7 and its year reappear in names the program builds, such as the
        ' ID…-prot.7_…-allegato_ prefixes and the stamp text asserted later.
        rs.Fields("numeroprotocollo").Value = 7
        rs.Fields("annoprotocollo").Value = 2025
        rs.Fields("giorni_promemoria").Value = 0
        rs.Fields("autore").Value = "Amministratore"
        rs.Update()
        rs.Close()
        ' The highest id is the row just added. This holds because ids grow and nothing else
        ' inserts into doc between Update and this query.
        rs = archivio.Apri("Select TOP 1 id From doc ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ''' <summary>
    ''' Reads one column of the doc row with the given id. It returns Nothing when the row is gone,
    ''' so a caller doing CInt on the result gets 0.
    ''' </summary>
    Private Function campo(ByVal id As Integer, ByVal nome As String) As Object
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where id=" & id)
        Dim valore As Object = If(rs.EOF, Nothing, rs.Fields(nome).Value)
        rs.Close()
        Return valore
    End Function

    ''' <summary>La carpetta ricaricata in principale e il documento selezionato nella lista.</summary>
    Private Sub seleziona(ByVal id As Integer)
        ' visualizzadocumenti rebuilds ListView1 from the database, so rows inserted or changed
        ' since the last call show up.
        principale.visualizzadocumenti()
        ' Senza handle la ListView di Mono non ha elementi selezionati
        Dim maniglia As IntPtr = principale.ListView1.Handle
        ' In principale's list, SubItems(3) holds the document id. First throws if the document is
        ' not listed, so a document hidden by the current view fails the test right here.
        principale.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems.Count > 3 AndAlso i.SubItems(3).Text = CStr(id)).Selected = True
    End Sub

    ''' <summary>Il clic sul documento nella lista di principale apre visualizza; attende che sia caricato.</summary>
    Private Function apri(ByVal id As Integer) As Global.fennevia.visualizza
        ' The viewer opens from the current selection, so the document must be selected before the
        ' click handler runs.
        seleziona(id)
        ' Calls the list's click handler directly with a single left click at point (1,1).
        principale.ListView1a_MouseClick(principale.ListView1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        ' Takes the newest visualizza, the one this click just opened. Earlier ones from the same
        ' test may still be open until Dispose closes them.
        Dim v As Global.fennevia.visualizza = Application.OpenForms.OfType(Of Global.fennevia.visualizza)().Last()
        ' The viewer loads its file list after it opens. Waiting for the first item keeps the
        ' asserts from reading a half-loaded form.
        attendi(Function() v.lista_documenti.Items.Count > 0)
        Return v
    End Function

    ''' <summary>I file passati al programma predefinito (xdg-open), attesi fino a n.</summary>
    Private Function file_aperti(ByVal n As Integer) As String()
        ' The script runs as a separate process, so its lines can appear after the menu handler
        ' returns. This waits until at least n lines are there.
        attendi(Function() File.Exists(aperti) AndAlso File.ReadAllLines(aperti).Length >= n)
        ' After a timeout the lines found so far are still returned, or an empty array if the file
        ' never appeared. The calling assert then reports the mismatch.
        Return If(File.Exists(aperti), File.ReadAllLines(aperti), New String() {})
    End Function

    ''' <summary>
    ''' Polls the condition every 20 ms for up to 20 seconds. It returns quietly on timeout, for
    ''' example after roughly 1000 polls of a condition that never becomes true, and leaves the
    ''' failure to the next assert.
    ''' </summary>
    Private Shared Sub attendi(ByVal condizione As Func(Of Boolean))
        Dim limite As Date = Now.AddSeconds(20)
        Do While Not condizione() AndAlso Now < limite
            ' DoEvents lets the form process its pending messages while the test waits. Without it
            ' a load that depends on the message loop would never finish.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>Un gestore d'evento del mouse privato, come il clic dell'utente.</summary>
    Private Shared Sub clic(ByVal form As Object, ByVal metodo As String, ByVal sender As Object, ByVal e As EventArgs)
        ' Finds the handler by name among instance members of any visibility and calls it with the
        ' given sender and event arguments. The name must match exactly one method, or the lookup
        ' throws.
        form.GetType().GetMethod(metodo, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(form, New Object() {sender, e})
    End Sub

    ''' <summary>Un pulsante privato del form (WithEvents), come lo preme l'utente.</summary>
    Private Shared Function pulsante(ByVal form As Object, ByVal nome As String) As Button
        ' Reads a control through a property of that name and casts it to Button. The name passed
        ' must be an existing property of the form.
        Return CType(form.GetType().GetProperty(nome, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form), Button)
    End Function

    Private Shared Function doppio_clic() As MouseEventArgs
        ' A left-button event with two clicks at point (1,1), the shape the double-click handlers
        ' receive.
        Return New MouseEventArgs(MouseButtons.Left, 2, 1, 1, 0)
    End Function

    Private Shared Function discendenti(ByVal c As Control) As IEnumerable(Of Control)
        ' Depth-first walk: each child comes before its own descendants, so every control nested
        ' at any depth is included.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(figlio) {figlio}.Concat(discendenti(figlio)))
    End Function

    ' --- lavori ------------------------------------------------------------------------------

    <Fact>
    Public Sub Visualizza_mostra_le_pagine_del_pdf_e_i_dati_del_documento()
        ' The file name follows the ID…-prot.… pattern the program gives to stored files, and the
        ' PDF has three pages.
        Dim id As Integer = nuovo_documento("Contratto affitto", "ID1-prot.7_2025-contratto.pdf", 3)
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            Assert.Equal(3, v.lettorepdf.Document.PageCount)
            ' The total is zero-padded to four digits, so three pages read as "0003".
            Assert.Equal("Pagine ( 0003 )", v.txt_tot_page_pdf.Text)
            Assert.Equal("Contratto affitto", v.titolo.Text)
            Assert.Equal("Contratti", v.combo_carpette.Text)
            ' In the viewer's file list, SubItems(1) holds the stored file name.
            Assert.Equal("ID1-prot.7_2025-contratto.pdf", v.lista_documenti.Items(0).SubItems(1).Text)
        Finally
            ' The viewer is disposed in Finally so that a failing assert does not leave it open
            ' for the next test.
            v.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Un_audio_va_nel_lettore_multimediale_e_un_file_mancante_avvisa()
        Dim id As Integer = nuovo_documento("Registrazione riunione", "riunione.mp3")
        Dim v As Global.fennevia.visualizza = Nothing
        ' v is assigned inside the lambda because apri runs inside ConDialoghiChiusi, which
        ' returns the texts of the dialogs it closed.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() v = apri(id))
        Try
            ' A file that exists opens with no dialog, and the media player is shown with the file
            ' as its URL.
            Assert.Empty(dialoghi)
            Assert.True(v.AxWindowsMediaPlayer1.Visible)
            Assert.EndsWith("riunione.mp3", v.AxWindowsMediaPlayer1.URL)
        Finally
            v.Dispose()
        End Try

        ' Once the file is gone, reopening the same row shows a path error. The document data from
        ' the row is still filled in, as the title assert checks.
        File.Delete(Path.Combine(archivio.cartella_documenti, "riunione.mp3"))
        dialoghi = ArchivioDiProva.ConDialoghiChiusi(Sub() v = apri(id))
        Try
            Assert.Contains(dialoghi, Function(d) d.Contains("Errore nel percorso."))
            Assert.Equal("Registrazione riunione", v.titolo.Text)
        Finally
            v.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Modifica_e_salva_aggiorna_il_documento_e_ne_tiene_la_cronologia()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(
                Sub()
                    ' The first click on edit switches the viewer into edit mode and relabels the
                    ' button Salva. The second click on the same button saves.
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                    Assert.Equal("Salva", pulsante(v, "edit").Text)
                    v.titolo.Text = "Contratto affitto 2025"
                    v.note_file.Text = "Rinnovo annuale"
                    v.ck_rilievo.Checked = True
                    ' The title, note and highlight flag changed above are written to the row on
                    ' this second click.
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                End Sub)
            Assert.Empty(dialoghi)
            ' After a successful save the button is back to Modifica.
            Assert.Equal("Modifica", pulsante(v, "edit").Text)
        Finally
            v.Dispose()
        End Try
        ' These values are read back from the database, not from the form, so they prove the save
        ' reached the archive.
        Assert.Equal("Contratto affitto 2025", campo(id, "descrizione"))
        Assert.Equal("Rinnovo annuale", campo(id, "nota_file"))
        Assert.True(CBool(campo(id, "in_rilievo")))
        ' The log row shares the document's id and holds the description from before the edit.
        ' elemento_eliminato False marks it as an edit; the delete test expects True.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc_logmodifiche where id=" & id)
        Assert.False(rs.EOF)
        Assert.Equal("Contratto affitto", rs.Fields("descrizione").Value.ToString)
        Assert.StartsWith("Amministratore", rs.Fields("autore_modifica").Value.ToString)
        Assert.False(CBool(rs.Fields("elemento_eliminato").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub Un_titolo_troppo_corto_non_si_salva()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(
                Sub()
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                    ' A two-character title is rejected. The check fires on the save click and
                    ' shows a dialog instead of saving.
                    v.titolo.Text = "Ok"
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                End Sub)
            Assert.Contains(dialoghi, Function(d) d.Contains("Verificare che tutti i campi siano compilati correttamente."))
        Finally
            v.Dispose()
        End Try
        ' The description is unchanged, and doc_logmodifiche is counted as a whole table. This
        ' also requires the fresh archive to start with no log rows.
        Assert.Equal("Contratto affitto", campo(id, "descrizione"))
        Assert.Equal(0, archivio.Conta("Select * From doc_logmodifiche"))
    End Sub

    <Fact>
    Public Sub Senza_permessi_modifica_ed_eliminazione_sono_rifiutate()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' Both permission flags are cleared on the shared login instance before the viewer opens.
        login.documenti_modifica = False
        login.documenti_elimina = False
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            ' Without the edit permission the click shows the permission dialog and never enters
            ' edit mode, so the button keeps its Modifica label.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit")))
            Assert.Contains(dialoghi, Function(d) d.Contains("L'utente non ha i permessi per accedere a questa funzione."))
            Assert.Equal("Modifica", pulsante(v, "edit").Text)
        Finally
            v.Dispose()
        End Try
        seleziona(id)
        ' ToolStripMenuItem1 is principale's delete entry, the same one
        ' Elimina_documento_toglie_riga_file_allegati_e_preferiti uses. Here it is refused.
        Dim rifiuti As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "ToolStripMenuItem1_Click", principale.ToolStripMenuItem1))
        Assert.Contains(rifiuti, Function(d) d.Contains("L'utente non ha i permessi per accedere a questa funzione."))
        ' Both the row and its file remain after the refused delete.
        Assert.Equal(1, archivio.Conta("Select * From doc where id=" & id))
        Assert.True(File.Exists(Path.Combine(archivio.cartella_documenti, "contratto.pdf")))
    End Sub

    <Fact>
    Public Sub Il_timbro_del_protocollo_si_imprime_al_salvataggio()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            ArchivioDiProva.ConDialoghiChiusi(
                Sub()
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                    ' The handler name differs from the menu field passed as sender. The stamp is
                    ' only requested here and is applied by the save click that follows.
                    ArchivioDiProva.Esegui(v, "ImprimiProtocolloSulFileToolStripMenuItem_Click", v.timbroProtocolloSulFileToolStripMenuItem)
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                End Sub)
        Finally
            v.Dispose()
        End Try
        ' Saving with the stamp writes a new file named after the old one with "timbro" added
        ' before the extension: contratto.pdf becomes contrattotimbro.pdf. The row's documento
        ' field is switched to that name.
        Assert.Equal("contrattotimbro.pdf", campo(id, "documento"))
        Dim timbrato As String = Path.Combine(archivio.cartella_documenti, "contrattotimbro.pdf")
        ' The stamp keeps the two pages of the original file.
        Assert.Equal(2, pagine_pdf(timbrato))
        ' The field text is "Doc.Num.", then the document id, then the protocol number 7 with its
        ' year and the category name.
        Assert.Equal("Doc.Num." & id & " -N.Prot. 7 - 2025 - Contratti", timbro_pdf(timbrato))
    End Sub

    <Fact>
    Public Sub Un_allegato_si_aggiunge_si_esporta_e_si_elimina()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' The source file sits outside the documents folder, so adding it has to copy it in.
        Dim sorgente As String = Path.Combine(archivio.cartella, "planimetria.pdf")
        crea_pdf(sorgente, 1)
        Dim v As Global.fennevia.visualizza
        ' In modifica: Allegati > "Aggiungi file", il nome del file come titolo (Invio = Si), poi Salva
        Dim aggiungi = Sub(file As String)
                           ' Each call opens a fresh viewer, adds the file in edit mode, saves,
                           ' and disposes the viewer.
                           v = apri(id)
                           Try
                               ArchivioDiProva.ConDialoghiChiusi(Sub()
                                                                     ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                                                                     ' SceltaFile answers the file chooser that
                                                                     ' agg_file_Click opens with the given path.
                                                                     ArchivioDiProva.Esegui(v, "agg_file_Click", v.fileallegato1)
                                                                     ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                                                                 End Sub, ArchivioDiProva.SceltaFile(file))
                           Finally
                               v.Dispose()
                           End Try
                       End Sub
        aggiungi(sorgente)
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From allegati where id_documento=" & id)
        Assert.False(rs.EOF)
        Dim nome As String = rs.Fields("percorso_allegato").Value.ToString
        ' The stored copy gets a name that starts with the document id and protocol, followed by
        ' allegato_. The rest of the name is not checked.
        Assert.StartsWith("ID" & id & "-prot.7_2025-allegato_", nome)
        ' The title is the source file name without its extension.
        Assert.Equal("planimetria", rs.Fields("titoloallegato").Value.ToString)
        rs.Close()
        ' The copy in the documents folder is a readable PDF with the source's single page.
        Assert.Equal(1, pagine_pdf(Path.Combine(archivio.cartella_documenti, nome)))

        v = apri(id)
        Try
            ' The attachments button shows the count padded to four digits.
            Assert.Equal("Allegati ( 0001 )", v.bt_allegati_men.Text)
            Dim copia As String = Path.Combine(archivio.cartella, "copia_planimetria.pdf")
            v.lista_allegati.Items(0).Selected = True
            ' Exports the selected attachment through a save dialog answered with copia. The
            ' export is proved by reading the copy's page count.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "SalvaAllegatoToolStripMenuItem_Click", v.SalvaAllegatoToolStripMenuItem), ArchivioDiProva.SceltaFile(copia))
            Assert.Equal(1, pagine_pdf(copia))

            ArchivioDiProva.ConDialoghiChiusi(
                Sub()
                    ' Removing an attachment requires edit mode. The first attachment must be
                    ' selected again after entering it.
                    ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                    v.lista_allegati.Items(0).Selected = True
                    ArchivioDiProva.Esegui(v, "ToolStripMenuItem11_Click", v.bt_del_allegato)
                End Sub)
            Assert.Equal(0, v.lista_allegati.Items.Count)
        Finally
            v.Dispose()
        End Try
        ' The attachment row is gone from the database, not only from the list.
        Assert.Equal(0, archivio.Conta("Select * From allegati where id_documento=" & id))

        ' Un blocco da 1024 byte e uno in più: la copia a blocchi porta anche l'ultimo
        Dim nota As String = Path.Combine(archivio.cartella, "nota.txt")
        File.WriteAllText(nota, New String("a"c, 1024) & "Z")
        ' nota.txt is 1025 bytes: 1024 times "a", then "Z".
        aggiungi(nota)
        rs = archivio.Apri("Select * From allegati where id_documento=" & id)
        nome = rs.Fields("percorso_allegato").Value.ToString
        rs.Close()
        ' A byte-for-byte comparison. A copy that dropped the final partial block would be one
        ' byte short and fail here.
        Assert.Equal(File.ReadAllBytes(nota), File.ReadAllBytes(Path.Combine(archivio.cartella_documenti, nome)))
    End Sub

    <Fact>
    Public Sub Modifica_titolo_del_secondo_allegato_cambia_la_sua_riga_e_non_la_prima()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' Each attachment is written straight into the table, with a title equal to its file name
        ' without .txt.
        For Each allegato As String In {"planimetria", "visura"}
            File.WriteAllText(Path.Combine(archivio.cartella_documenti, allegato & ".txt"), allegato)
            Dim rs As ADODB.Recordset = archivio.Apri("allegati")
            rs.AddNew()
            rs.Fields("id_documento").Value = id
            rs.Fields("titoloallegato").Value = allegato
            rs.Fields("percorso_allegato").Value = allegato & ".txt"
            rs.Update()
            rs.Close()
        Next
        ' In modifica: Allegati > "Modifica titolo" sul secondo allegato, il nuovo titolo, poi Salva
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            ArchivioDiProva.ConDialoghiChiusi(Sub()
                                                  ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                                                  ' Single requires exactly one item titled visura.
                                                  ' Selecting it targets the second attachment and not
                                                  ' the first.
                                                  v.lista_allegati.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "visura").Selected = True
                                                  ' This menu entry opens titolo_allegati. The
                                                  ' Risposta below fills in the new title and
                                                  ' confirms.
                                                  ArchivioDiProva.Esegui(v, "ToolStripMenuItem3_Click", v.ToolStripMenuItem3)
                                                  ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                                              End Sub,
                                              ArchivioDiProva.Risposta(Of Global.fennevia.titolo_allegati)(Function(t)
                                                                                                              t.txt_titolo.Text = "visura catastale"
                                                                                                              t.bt_conferma.PerformClick()
                                                                                                              Return True
                                                                                                          End Function))
        Finally
            v.Dispose()
        End Try
        Dim righe As New List(Of String)
        ' ORDER BY id keeps insertion order, so the expected list is planimetria first and visura
        ' second.
        Dim r As ADODB.Recordset = archivio.Apri("Select * From allegati where id_documento=" & id & " ORDER BY id")
        Do While Not r.EOF
            righe.Add(r.Fields("titoloallegato").Value.ToString & "|" & r.Fields("percorso_allegato").Value.ToString)
            r.MoveNext()
        Loop
        r.Close()
        ' Only the second row's title changed. Both file paths and the first title are untouched.
        Assert.Equal({"planimetria|planimetria.txt", "visura catastale|visura.txt"}, righe)
    End Sub

    <Fact>
    Public Sub Esporta_il_documento_dal_menu_ne_salva_una_copia()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf", 3)
        seleziona(id)
        ' The export dialog is answered with a file named after the document title.
        Dim copia As String = Path.Combine(archivio.cartella, "Contratto affitto.pdf")
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "EsportaDocumentoToolStripMenu_Click", principale.EsportaDocumentoToolStripMenu), ArchivioDiProva.SceltaFile(copia))
        ' The exported copy keeps all three pages of the original.
        Assert.Equal(3, pagine_pdf(copia))
    End Sub

    <Fact>
    Public Sub Il_documento_si_apre_con_il_programma_predefinito()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        Dim percorso As String = Path.Combine(archivio.cartella_documenti, "contratto.pdf")
        seleziona(id)
        ' Opening with the default program hands the file to xdg-open, which runs the recording
        ' script through BROWSER.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click", principale.VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem))
        Assert.Empty(dialoghi)
        ' Exactly one line, equal to the full path of the stored file.
        Assert.Equal({percorso}, file_aperti(1))

        ' "Apri file" del visualizzatore
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            ' The handler name says full screen, but the sender is the open-file button of the
            ' viewer.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "bt_full_screen_Click", v.bt_apri_file))
        Finally
            v.Dispose()
        End Try
        ' The script appends, so the second open adds the same path again and two lines are
        ' expected.
        Assert.Equal({percorso, percorso}, file_aperti(2))
    End Sub

    <Fact>
    Public Sub Sposta_di_categoria_mette_il_documento_nella_sottocarpetta_scelta()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' Adds a sub-folder Fornitori under Contratti. The id_categoria link is what ties it to
        ' the category.
        Dim rs As ADODB.Recordset = archivio.Apri("carpette")
        rs.AddNew()
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields("nomecarpetta").Value = "Fornitori"
        rs.Fields("icona").Value = "0"
        rs.Fields("id_categoria").Value = id_carpetta
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select * From carpette where nomecarpetta='Fornitori'")
        Dim id_sottocarpetta As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        seleziona(id)

        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SpostaDiCategoriaToolStripMenuItem_Click", principale.SpostaDiCategoriaToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.sposta_documento_categoria)(
                                          Function(s)
                                              ' The answer acts only when the form shows the
                                              ' document's name. With an empty name it returns
                                              ' False and touches nothing.
                                              If s.nome_documento.Text = "" Then Return False
                                              ' The first entry is the only sub-folder under
                                              ' Contratti, Fornitori.
                                              s.combo_sottocarpetta.SelectedIndex = 0
                                              s.Button1.PerformClick()
                                              Return True
                                          End Function))
        ' Moving into a sub-folder keeps the category id and records the sub-folder's id in
        ' id_associato.
        Assert.Equal(id_carpetta, CInt(campo(id, "id_carpetta")))
        Assert.Equal(id_sottocarpetta, CInt(campo(id, "id_associato")))
        ' The flag is read on the form's default instance after the move has saved.
        Assert.Equal("si", Global.fennevia.My.MyProject.Forms.sposta_documento_categoria.aggionaform)
    End Sub

    <Fact>
    Public Sub Sposta_di_categoria_in_un_altra_sottocarpetta_non_tiene_il_sottofascicolo_di_prima()
        ' Contratti > Fornitori > Pratica A > Atto 1, e la sottocarpetta Clienti accanto a Fornitori
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' Maps each inserted name to its new id. Later rows in the loop look up ids stored by
        ' earlier ones.
        Dim ids As New Dictionary(Of String, Integer)
        ' Order matters: Fornitori must exist before Pratica A links to it, and Pratica A before
        ' Atto 1. The fascicolo and sottofascicolo rows read those ids from the dictionary.
        For Each r As String() In {New String() {"carpette", "nomecarpetta", "Fornitori"}, New String() {"carpette", "nomecarpetta", "Clienti"},
                                   New String() {"fascicolo", "nomefascicolo", "Pratica A"}, New String() {"sottofascicolo", "nomesottofascicolo", "Atto 1"}}
            Dim rs As ADODB.Recordset = archivio.Apri(r(0))
            rs.AddNew()
            rs.Fields(r(1)).Value = r(2)
            rs.Fields("icona").Value = "0"
            ' On a single-line If, every statement after Then, including the ones after the
            ' colons, runs only when the condition holds.
            If r(0) = "carpette" Then rs.Fields("categorie").Value = "Contratti" : rs.Fields("id_categoria").Value = id_carpetta
            If r(0) = "fascicolo" Then rs.Fields("id_associato").Value = ids("Fornitori")
            If r(0) = "sottofascicolo" Then rs.Fields("id_carpetta").Value = id_carpetta : rs.Fields("id_sottocarpetta").Value = ids("Fornitori") : rs.Fields("id_fascicolo").Value = ids("Pratica A")
            rs.Update()
            rs.Close()
            ' Reads the newest id of the table just written, the row this pass added.
            rs = archivio.Apri("Select TOP 1 id From " & r(0) & " ORDER BY id DESC")
            ids(r(2)) = CInt(rs.Fields("id").Value)
            rs.Close()
        Next
        ' Scelto nella lista di Contratti prima di metterlo nel sottofascicolo (lì la lista non lo mostra)
        seleziona(id)
        ' The document is placed in Fornitori, Pratica A and Atto 1 after it was selected in the
        ' Contratti list.
        Dim d As ADODB.Recordset = archivio.Apri("Select * From doc where id=" & id)
        d.Fields("id_associato").Value = ids("Fornitori")
        d.Fields("id_fascicolo").Value = ids("Pratica A")
        d.Fields("id_sottofascicolo").Value = ids("Atto 1")
        d.Update()
        d.Close()

        ' Il documento si apre al suo posto; l'utente sceglie l'altra sottocarpetta e salva.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SpostaDiCategoriaToolStripMenuItem_Click", principale.SpostaDiCategoriaToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.sposta_documento_categoria)(
                                          Function(s)
                                              ' Returning False until the form shows Atto 1 means
                                              ' it acts only once the document's current place is
                                              ' loaded.
                                              If s.combo_sottofascicoli.Text <> "Atto 1" Then Return False
                                              ' The sub-folder is chosen by its text, Clienti,
                                              ' which sits beside Fornitori.
                                              s.combo_sottocarpetta.Text = "Clienti"
                                              s.Button1.PerformClick()
                                              Return True
                                          End Function))
        ' The document now points to Clienti. Its fascicolo and sottofascicolo are reset to 0 and
        ' not kept from Fornitori.
        Assert.Equal(ids("Clienti"), CInt(campo(id, "id_associato")))
        Assert.Equal(0, CInt(campo(id, "id_fascicolo")))
        Assert.Equal(0, CInt(campo(id, "id_sottofascicolo")))
    End Sub

    <Fact>
    Public Sub Sposta_di_categoria_senza_permesso_di_modifica_si_chiude_dopo_l_avviso()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        login.documenti_modifica = False
        seleziona(id)
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SpostaDiCategoriaToolStripMenuItem_Click", principale.SpostaDiCategoriaToolStripMenuItem))
        Assert.Contains(dialoghi, Function(d) d.Contains("L'utente non ha i permessi per accedere a questa funzione."))
        ' Dopo l'avviso la finestra vuota non resta aperta (il suo Salva darebbe errore)
        Assert.DoesNotContain(dialoghi, Function(d) d.StartsWith("Sposta documento di categoria"))
        ' The refused move leaves the category unchanged.
        Assert.Equal(id_carpetta, CInt(campo(id, "id_carpetta")))
    End Sub

    <Fact>
    Public Sub Elimina_documento_toglie_riga_file_allegati_e_preferiti()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' An attachment file with its row, plus a favourites row, so the delete has something to
        ' remove in each place.
        File.WriteAllText(Path.Combine(archivio.cartella_documenti, "allegato.txt"), "nota")
        Dim rs As ADODB.Recordset = archivio.Apri("allegati")
        rs.AddNew()
        rs.Fields("id_documento").Value = id
        rs.Fields("titoloallegato").Value = "Nota"
        rs.Fields("percorso_allegato").Value = "allegato.txt"
        rs.Update()
        rs.Close()
        principale.aggiungiapreferiti(id)
        ' The count is checked before the delete, so the later zero proves the delete removed it.
        Assert.Equal(1, archivio.Conta("Select * From preferiti where id_documento=" & id))
        seleziona(id)

        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "ToolStripMenuItem1_Click", principale.ToolStripMenuItem1))
        ' The confirmation quotes the title. The rows disappear afterwards, so the way this dialog
        ' is closed lets the delete go ahead.
        Assert.Contains(dialoghi, Function(d) d.Contains("Sei sicuro di voler eliminare 'Contratto affitto' ?!?"))
        Assert.Equal(0, archivio.Conta("Select * From doc where id=" & id))
        Assert.Equal(0, archivio.Conta("Select * From allegati where id_documento=" & id))
        Assert.Equal(0, archivio.Conta("Select * From preferiti where id_documento=" & id))
        ' Both the document file and the attachment file are deleted from the documents folder.
        Assert.False(File.Exists(Path.Combine(archivio.cartella_documenti, "contratto.pdf")))
        Assert.False(File.Exists(Path.Combine(archivio.cartella_documenti, "allegato.txt")))
        ' The list is refreshed after the delete and no longer shows the id in SubItems(3).
        Assert.DoesNotContain(principale.ListView1.Items.Cast(Of ListViewItem)(), Function(i) i.SubItems.Count > 3 AndAlso i.SubItems(3).Text = CStr(id))
        rs = archivio.Apri("Select * From doc_logmodifiche where id=" & id)
        ' The delete leaves a log row marked as eliminated.
        Assert.True(CBool(rs.Fields("elemento_eliminato").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub Aggiungi_a_preferiti_dal_menu_aggiunge_e_toglie()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        seleziona(id)
        ' The same menu entry toggles: the first call adds the favourite and the second removes
        ' it.
        ArchivioDiProva.Esegui(principale, "AggiungiAPreferitiToolStripMenuItem_Click", principale.AggiungiAPreferitiToolStripMenuItem)
        Assert.Equal(1, archivio.Conta("Select * From preferiti where id_documento=" & id))
        ArchivioDiProva.Esegui(principale, "AggiungiAPreferitiToolStripMenuItem_Click", principale.AggiungiAPreferitiToolStripMenuItem)
        Assert.Equal(0, archivio.Conta("Select * From preferiti where id_documento=" & id))
    End Sub
    <Fact>
    Public Sub Importa_un_file_lo_sostituisce_e_una_pagina_aggiunta_si_unisce_al_salvataggio()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf", 1)
        Dim nuovo As String = Path.Combine(archivio.cartella, "contratto firmato.pdf")
        ' A two-page file outside the documents folder replaces the one-page original.
        crea_pdf(nuovo, 2)
        Dim v As Global.fennevia.visualizza = apri(id)
        Try
            ArchivioDiProva.ConDialoghiChiusi(Sub()
                                                  ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                                                  ' The file to replace must be selected in the
                                                  ' viewer's list before the import.
                                                  v.lista_documenti.Items(0).Selected = True
                                                  ArchivioDiProva.Esegui(v, "ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem_Click", v.ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem)
                                                  Assert.Equal(1, v.lista_documenti.Items.Count)
                                                  ' After the import the list still has one item. Its
                                                  ' stored name gets the ID and protocol prefix.
                                                  Assert.StartsWith("ID" & id & "-prot.7_2025-", v.lista_documenti.Items(0).SubItems(1).Text)
                                                  ' Adding a page opens inseriscipiudocumenti,
                                                  ' answered by the Risposta below. The extra page
                                                  ' then appears as a second item.
                                                  ArchivioDiProva.Esegui(v, "AggiungiUnaPaginaAlDocumentoToolStripMenuItem_Click", v.AggiungiUnaPaginaAlDocumentoToolStripMenuItem)
                                                  Assert.Equal(2, v.lista_documenti.Items.Count)
                                                  ' Saving merges the listed files into one PDF.
                                                  ArchivioDiProva.Esegui(v, "edit_Click", pulsante(v, "edit"))
                                              End Sub,
                                              ArchivioDiProva.SceltaFile(nuovo),
                                              ArchivioDiProva.Risposta(Of Global.fennevia.inseriscipiudocumenti)(
                                                  Function(piu)
                                                      ' La pagina convertita che "Aggiungi da File" mette nella lista, poi Salva
                                                      Dim pagina As String = Path.Combine(archivio.cartella_documenti, "temp", "pagina.pdf")
                                                      ' FileStream does not create folders, so this relies
                                                      ' on the temp subfolder of the documents folder
                                                      ' existing when the form is answered.
                                                      crea_pdf(pagina, 1)
                                                      ' The item's text is the full path and its first
                                                      ' subitem is the file name, as the answer expects
                                                      ' the form's own "Aggiungi da File" to fill them.
                                                      piu.ListView1.Items.Add(pagina, 0).SubItems.Add("pagina.pdf")
                                                      ' The form's save handler is invoked with its salva
                                                      ' button as sender.
                                                      ArchivioDiProva.Esegui(piu, "KryptonButton2_Click", piu.salva)
                                                      Return True
                                                  End Function))
        Finally
            v.Dispose()
        End Try
        Dim documento As String = campo(id, "documento").ToString
        ' The merged file's name carries the ID prefix twice: once from the save and once from the
        ' already prefixed imported name.
        Assert.StartsWith("ID" & id & "-ID" & id & "-prot.7_2025-", documento)
        ' The imported file's two pages plus the added page give three.
        Assert.Equal(3, pagine_pdf(Path.Combine(archivio.cartella_documenti, documento)))
    End Sub

    <Fact>
    Public Sub Stampa_apre_la_scelta_della_stampante_con_tutte_le_pagine()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf", 3)
        Dim v As Global.fennevia.visualizza = apri(id)
        ' Collects the text of the print dialog's enabled text boxes, joined with "-".
        Dim intervallo As String = ""
        Try
            ' "Stampa" del lettore PDF: il PrintDocument di tutte le pagine, fino alla scelta della stampante
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "Button4_Click", v.lettorepdf),
                                              New ArchivioDiProva.Passo With {.Riconosci = Function(f) TypeOf f.CancelButton Is Button,
                                                                              .Fai = Function(f)
                                                                                         ' discendenti walks the whole dialog, because the
                                                                                         ' range boxes may be nested inside panels.
                                                                                         intervallo = String.Join("-", discendenti(f).Where(Function(c) TypeOf c Is TextBoxBase AndAlso c.Enabled).Select(Function(c) c.Text))
                                                                                         ' Cancelling stops before any printer is used.
                                                                                         f.CancelButton.PerformClick()
                                                                                         Return True
                                                                                     End Function})
            ' "Stampa" della barra: la riga nel log, poi la scelta della stampante (annullata: nessuna stampante)
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(v, "ToolStripButton6_Click", pulsante(v, "stampa")),
                                              New ArchivioDiProva.Passo With {.Riconosci = Function(f) TypeOf f.CancelButton Is Button,
                                                                              .Fai = Function(f)
                                                                                         f.CancelButton.PerformClick()
                                                                                         Return True
                                                                                     End Function})
        Finally
            v.Dispose()
        End Try
        ' For a three-page document the first two enabled boxes read 1 and 3, the full page range.
        Assert.StartsWith("1-3-", intervallo)
        ' The toolbar print writes this line to error.log in the startup folder, even though the
        ' printer choice is cancelled.
        Assert.Contains(File.ReadAllLines(Path.Combine(Application.StartupPath, "error.log")), Function(r) r.Contains("Documento 'contratto.pdf' stampato"))
    End Sub

    <Fact>
    Public Sub Invia_per_email_apre_la_posta_con_il_documento_allegato()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        seleziona(id)
        Dim allegati As String = ""
        Dim oggetto As String = ""
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "InviaFilePerEmailToolStripMenuItem_Click", principale.InviaFilePerEmailToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.gestione_mail)(
                                              Function(m)
                                                  ' The mail form's subject is the document title, and
                                                  ' its attachment list holds the stored file name.
                                                  oggetto = m.txt_oggetto.Text
                                                  allegati = String.Join("|", m.lista_allegati.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text))
                                                  ' Closing the form sends nothing. The test only
                                                  ' reads what the form was filled with.
                                                  m.Close()
                                                  Return True
                                              End Function))
        Assert.Equal("Contratto affitto", oggetto)
        Assert.Equal("contratto.pdf", allegati)
    End Sub

    <Fact>
    Public Sub Scorciatoia_sul_desktop_punta_al_documento()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        seleziona(id)
        ' The shortcut is named after the document title and is created on the user's desktop.
        Dim collegamento As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "Contratto affitto.lnk")
        Try
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "ToolStripMenuItem9_Click_1", principale.ToolStripMenuItem9))
            Assert.True(File.Exists(collegamento))
            Dim letto As IWshRuntimeLibrary.IWshShortcut = CType(New IWshRuntimeLibrary.WshShellClass().CreateShortcut(collegamento), IWshRuntimeLibrary.IWshShortcut)
            ' The arguments carry a fixed prefix, then "|", then the document id.
            Assert.Equal("-scorciatoia_documento:|" & id, letto.Arguments)
            Assert.EndsWith("fennevia.exe", letto.TargetPath)
        Finally
            ' The shortcut is deleted in Finally because it is written outside the test archive.
            File.Delete(collegamento)
        End Try
    End Sub

    <Fact>
    Public Sub Condividi_su_cloud_copia_il_file_nella_cartella_della_carpetta()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        seleziona(id)
        Dim l As Global.fennevia.loading = ArchivioDiProva.Caricamento
        ' The cloud path lives on the loading form. It is saved here and restored in Finally so
        ' the next test sees the original.
        Dim dropbox_originale As String = l.percorsodropbox.Text
        Try
            ' Un percorso del cloud che non c'è: solo l'avviso
            l.percorsodropbox.Text = Path.Combine(archivio.cartella, "manca")
            ' With a folder that does not exist only the warning appears. No copy is attempted.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "condividisuDropBoxToolStripMenuItem_Click", principale.condividisuDropBoxToolStripMenuItem))
            Assert.Contains(dialoghi, Function(d) d.Contains("Percorso del cloud non valido"))

            l.percorsodropbox.Text = Path.Combine(archivio.cartella, "Dropbox")
            Directory.CreateDirectory(l.percorsodropbox.Text)
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "condividisuDropBoxToolStripMenuItem_Click", principale.condividisuDropBoxToolStripMenuItem))
            ' The copy goes into a subfolder named after the category. Its name is "ID", the id,
            ' "-", then the title with spaces turned into underscores: id 4 gives
            ' ID4-Contratto_affitto.pdf.
            Assert.Equal(2, pagine_pdf(Path.Combine(l.percorsodropbox.Text, "Contratti", "ID" & id & "-Contratto_affitto.pdf")))

            ' Una cartella del cloud con uno spazio nel nome resta quella scelta
            l.percorsodropbox.Text = Path.Combine(archivio.cartella, "Google Drive")
            Directory.CreateDirectory(l.percorsodropbox.Text)
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "condividisuDropBoxToolStripMenuItem_Click", principale.condividisuDropBoxToolStripMenuItem))
            ' A cloud folder whose name contains a space is used as given. The copy lands under it
            ' and not under a shortened path.
            Assert.True(File.Exists(Path.Combine(l.percorsodropbox.Text, "Contratti", "ID" & id & "-Contratto_affitto.pdf")))
        Finally
            l.percorsodropbox.Text = dropbox_originale
        End Try
    End Sub

    <Fact>
    Public Sub Proteggi_cambia_e_togli_la_password_del_pdf()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        Dim percorso As String = Path.Combine(archivio.cartella_documenti, "contratto.pdf")
        seleziona(id)
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SsssToolStripMenuItem_Click", principale.SsssToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                                                     ' The form's button protects the file with the
                                                                                                     ' password typed here.
                                                                                                     p.txt_password.Text = "segreta1"
                                                                                                     p.pulsante.PerformClick()
                                                                                                     Return True
                                                                                                 End Function))
        ' The row's crypt flag records the protection.
        Assert.True(CBool(campo(id, "crypt")))
        ' The file can no longer be read without the password.
        Assert.Throws(Of BadPasswordException)(Function() pagine_pdf(percorso))
        Assert.Equal(2, pagine_pdf(percorso, "segreta1"))

        ' Il visualizzatore chiede la password del PDF protetto
        Dim v As Global.fennevia.visualizza = Nothing
        ArchivioDiProva.ConDialoghiChiusi(Sub() v = apri(id),
                                          New ArchivioDiProva.Passo With {.Riconosci = Function(f) f.Controls.OfType(Of TextBox)().Any(),
                                                                          .Fai = Function(f)
                                                                                     f.Controls.OfType(Of TextBox)().First().Text = "segreta1"
                                                                                     ' AcceptButton is the confirm button of the prompt.
                                                                                     ' Clicking it lets the viewer load the protected
                                                                                     ' file.
                                                                                     f.AcceptButton.PerformClick()
                                                                                     Return True
                                                                                 End Function})
        Try
            Assert.Equal(2, v.lettorepdf.Document.PageCount)
        Finally
            v.Dispose()
        End Try

        ' Un PDF già protetto non si protegge una seconda volta
        seleziona(id)
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SsssToolStripMenuItem_Click", principale.SsssToolStripMenuItem),
                 ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                            p.txt_password.Text = "altra123"
                                                                            p.pulsante.PerformClick()
                                                                            Return True
                                                                        End Function))
        ' A second protect on a file that is already protected is refused, and the old password
        ' still opens the file.
        Assert.Contains(dialoghi, Function(d) d.Contains("Documento già protetto con password."))
        Assert.Equal(2, pagine_pdf(percorso, "segreta1"))

        seleziona(id)
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "ModificaPasswordToolStripMenuItem_Click", principale.ModificaPasswordToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf_edit)(Function(p)
                                                                                                          p.txt_vecchiapassword.Text = "segreta1"
                                                                                                          p.txt_passwordnuova.Text = "nuova123"
                                                                                                          p.pulsante.PerformClick()
                                                                                                          Return True
                                                                                                      End Function))
        ' Changing the password writes a new file. The row's documento field is updated to its
        ' name.
        Dim cambiato As String = Path.Combine(archivio.cartella_documenti, campo(id, "documento").ToString)
        ' The new name starts with the old file name.
        Assert.StartsWith("contratto.pdf", Path.GetFileName(cambiato))
        Assert.Equal(2, pagine_pdf(cambiato, "nuova123"))

        ' Una password sbagliata non toglie la protezione
        seleziona(id)
        dialoghi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "EliminaPasswordToolStripMenuItem_Click", principale.EliminaPasswordToolStripMenuItem),
                 ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                            ' After the change, the earlier password no longer
                                                                            ' matches, so removal is refused and crypt stays
                                                                            ' set.
                                                                            p.txt_password.Text = "segreta1"
                                                                            p.pulsante.PerformClick()
                                                                            Return True
                                                                        End Function))
        Assert.Contains(dialoghi, Function(d) d.Contains("La Password inserita non è corretta"))
        Assert.True(CBool(campo(id, "crypt")))

        seleziona(id)
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "EliminaPasswordToolStripMenuItem_Click", principale.EliminaPasswordToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                                                     ' With the current password the protection is
                                                                                                     ' removed. The file at the changed name opens
                                                                                                     ' without any password.
                                                                                                     p.txt_password.Text = "nuova123"
                                                                                                     p.pulsante.PerformClick()
                                                                                                     Return True
                                                                                                 End Function))
        Assert.False(CBool(campo(id, "crypt")))
        Assert.Equal(2, pagine_pdf(cambiato))
    End Sub

    <Fact>
    Public Sub Modifica_password_dalla_vista_della_sottocarpetta_aggiorna_archivio_e_lista()
        ' Adds the Fornitori sub-folder and then a document whose id_associato points to it, so
        ' the document shows in the sub-folder view.
        Dim rs As ADODB.Recordset = archivio.Apri("carpette")
        rs.AddNew()
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields("nomecarpetta").Value = "Fornitori"
        rs.Fields("icona").Value = "0"
        rs.Fields("id_categoria").Value = id_carpetta
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select * From carpette where nomecarpetta='Fornitori'")
        Dim id_sottocarpetta As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        rs = archivio.Apri("Select * From doc where id=" & id)
        rs.Fields("id_associato").Value = id_sottocarpetta
        rs.Update()
        rs.Close()
        ' La tessera Fornitori in Contratti apre la vista della sottocarpetta, dove si sceglie il documento
        principale.visualizzadocumenti()
        Dim maniglia As IntPtr = principale.ListView1.Handle
        ' The sub-folder tile's text holds several lines. The first one, before the line feed, is
        ' the sub-folder name.
        principale.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.Split(ControlChars.Lf)(0) = "Fornitori").Selected = True
        ' Clicking the selected tile opens the visualizza_sottocarpette default instance read on
        ' the next line.
        ArchivioDiProva.ConDialoghiChiusi(Sub() principale.ListView1a_MouseClick(principale.ListView1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
        Dim vista As Global.fennevia.visualizza_sottocarpette = Global.fennevia.My.MyProject.Forms.visualizza_sottocarpette
        maniglia = vista.ListView1.Handle
        ' In this view the document id is in SubItems(5), not SubItems(3) as in principale.
        vista.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems.Count > 5 AndAlso i.SubItems(5).Text = CStr(id)).Selected = True

        ' "Proteggi", poi "Modifica password" dal menu del documento nella vista
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(vista, "ToolStripMenuItem3z_Click", vista.ToolStripMenuItem3),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                                                     p.txt_password.Text = "segreta1"
                                                                                                     p.pulsante.PerformClick()
                                                                                                     Return True
                                                                                                 End Function))
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(vista, "ToolStripMenuItem4_Click", vista.ToolStripMenuItem4),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf_edit)(Function(p)
                                                                                                          p.txt_vecchiapassword.Text = "segreta1"
                                                                                                          p.txt_passwordnuova.Text = "nuova123"
                                                                                                          p.pulsante.PerformClick()
                                                                                                          Return True
                                                                                                      End Function))
        Dim cambiato As String = campo(id, "documento").ToString
        ' The password change writes a new file whose name starts with the old one.
        Assert.NotEqual("contratto.pdf", cambiato)
        Assert.StartsWith("contratto.pdf", cambiato)
        Assert.Equal(2, pagine_pdf(Path.Combine(archivio.cartella_documenti, cambiato), "nuova123"))
        ' The view updates the selected item's file name to the changed name, not just the
        ' database.
        Assert.Equal(cambiato, vista.ListView1.SelectedItems(0).SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub Sproteggi_admin_toglie_la_password_salvata()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        seleziona(id)
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SsssToolStripMenuItem_Click", principale.SsssToolStripMenuItem),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                                                     p.txt_password.Text = "segreta1"
                                                                                                     p.pulsante.PerformClick()
                                                                                                     Return True
                                                                                                 End Function))
        Assert.True(CBool(campo(id, "crypt")))

        ' La voce (Admin) con la password ripresa dall'archivio: basta confermare
        seleziona(id)
        ' The admin unlock reads the stored password from the archive, so the answer only
        ' confirms.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "SbloccaIlDocumentoToolStripMenuItem_Click", principale.sproteggi_doc),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.proteggipdf)(Function(p)
                                                                                                     p.pulsante.PerformClick()
                                                                                                     Return True
                                                                                                 End Function))
        Assert.False(CBool(campo(id, "crypt")))
        ' The file keeps its name and opens without a password.
        Assert.Equal(2, pagine_pdf(Path.Combine(archivio.cartella_documenti, "contratto.pdf")))
    End Sub

    <Fact>
    Public Sub Unisci_documenti_crea_un_solo_pdf_e_toglie_i_vecchi()
        Dim id1 As Integer = nuovo_documento("Contratto parte prima", "parte1.pdf", 2)
        Dim id2 As Integer = nuovo_documento("Contratto parte seconda", "parte2.pdf", 1)
        ' Un documento il cui file manca dalla cartella non ferma l'elenco
        nuovo_documento("Allegato perso", "perso.pdf")
        File.Delete(Path.Combine(archivio.cartella_documenti, "perso.pdf"))
        ' parte2.pdf: una pagina girata di 270 gradi con il testo vicino al bordo basso
        Dim girata As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4.Rotate().Rotate().Rotate())
        Using uscita As New FileStream(Path.Combine(archivio.cartella_documenti, "parte2.pdf"), FileMode.Create)
            Dim scrittore As PdfWriter = PdfWriter.GetInstance(girata, uscita)
            girata.Open()
            ' The text is placed at (36,20), near the lower edge of the unrotated coordinates, so
            ' a merge that ignored the rotation would move it off the page.
            iTextSharp.text.pdf.ColumnText.ShowTextAligned(scrittore.DirectContent, iTextSharp.text.Element.ALIGN_LEFT, New iTextSharp.text.Phrase("Ruotata"), 36, 20, 0)
            girata.Close()
        End Using
        principale.visualizzadocumenti()
        Dim maniglia As IntPtr = principale.ListView1.Handle
        ' The "UNISCI DOCUMENTI" tile in the list opens the merge form when clicked.
        principale.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = "UNISCI DOCUMENTI").Selected = True

        ArchivioDiProva.ConDialoghiChiusi(Sub() principale.ListView1a_MouseClick(principale.ListView1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.mergefile)(
                                              Function(m)
                                                  ' Doppio clic sui due documenti, nell'ordine, e "Elimina il vecchio documento"
                                                  For Each titolo As String In {"Contratto parte prima", "Contratto parte seconda"}
                                                      ' The items are double-clicked in the order listed,
                                                      ' which sets the order of the pages in the merged
                                                      ' PDF.
                                                      m.ListView1.Items.Cast(Of ListViewItem)().First(Function(i) i.Text.StartsWith(titolo)).Selected = True
                                                      clic(m, "ListView1_MouseDoubleClick", m.ListView1, doppio_clic())
                                                  Next
                                                  ' With cancellafile checked, the merge deletes the
                                                  ' source rows and their files.
                                                  m.cancellafile.Checked = True
                                                  m.Button1.PerformClick()
                                                  Return True
                                              End Function),
                                          New ArchivioDiProva.Passo With {.Riconosci = Function(f) f.Controls.OfType(Of TextBox)().Any(),
                                                                          .Fai = Function(f)
                                                                                     f.Controls.OfType(Of TextBox)().First().Text = "Contratto completo"
                                                                                     f.AcceptButton.PerformClick()
                                                                                     Return True
                                                                                 End Function})

        ' Both source rows are gone, and parte1.pdf is deleted from the documents folder.
        Assert.Equal(0, archivio.Conta("Select * From doc where id=" & id1 & " or id=" & id2))
        Assert.False(File.Exists(Path.Combine(archivio.cartella_documenti, "parte1.pdf")))
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where descrizione='Contratto completo'")
        Assert.False(rs.EOF)
        ' The merged document is placed in the same category as its sources.
        Assert.Equal(id_carpetta, CInt(rs.Fields("id_carpetta").Value))
        Dim unito As String = Path.Combine(archivio.cartella_documenti, rs.Fields("documento").Value.ToString)
        Dim id_unito As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        ' Two pages from parte1 plus the single rotated page of parte2 give three.
        Assert.Equal(3, pagine_pdf(unito))
        ' La pagina girata resta sul foglio: il suo testo cade dentro la pagina 3
        Using pdf As UglyToad.PdfPig.PdfDocument = UglyToad.PdfPig.PdfDocument.Open(unito)
            Dim pagina3 As UglyToad.PdfPig.Content.Page = pdf.GetPage(3)
            Dim scritta As UglyToad.PdfPig.Core.PdfRectangle = pagina3.GetWords().First(Function(w) w.Text = "Ruotata").BoundingBox
            ' The word's bounding box must lie between 0 and the page's width and height. The box
            ' is printed in the failure message.
            Assert.True(scritta.Left >= 0 AndAlso scritta.Bottom >= 0 AndAlso scritta.Right <= pagina3.Width AndAlso scritta.Top <= pagina3.Height, scritta.ToString())
        End Using

        ' Il documento unito si apre in visualizza senza finestra d'errore
        Dim v As Global.fennevia.visualizza = Nothing
        ' Opening the merged document shows no dialog at all.
        Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() v = apri(id_unito)))
        v.Dispose()
    End Sub

    <Fact>
    Public Sub La_cronologia_mostra_il_documento_com_era_prima_della_modifica()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        ' Come il salvataggio di una modifica: la copia nella cronologia, poi il documento cambiato
        principale.salvalogmodifica(id, "")
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where id=" & id)
        rs.Fields("descrizione").Value = "Contratto affitto 2025"
        rs.Update()
        rs.Close()

        Dim righe As Integer = 0
        Dim titolo_storico As String = ""
        Dim dati_bloccati As Boolean = False
        ' The handler is called with Nothing as sender. It opens the history list, and the three
        ' Risposta below answer it and the two forms it leads to.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "ButtonItem67_Click_1", Nothing),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.cronologia_modifiche_doc)(
                                              Function(c)
                                                  righe = c.ListView1.Items.Count
                                                  c.ListView1.Items(0).Selected = True
                                                  ' Double-clicking the entry opens
                                                  ' visualizza_cronologia for that document.
                                                  clic(c, "ListView1_MouseDoubleClick", c.ListView1, doppio_clic())
                                                  c.Close()
                                                  Return True
                                              End Function),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.visualizza_cronologia)(
                                              Function(c)
                                                  c.lista_cronologia.Items(0).Selected = True
                                                  ' Double-clicking the history line opens a
                                                  ' visualizza loaded from the logged data.
                                                  clic(c, "lista_cronologia_MouseDoubleClick", c.lista_cronologia, doppio_clic())
                                                  c.Close()
                                                  Return True
                                              End Function),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.visualizza)(
                                              Function(v)
                                                  ' The answer waits until the viewer's file list is
                                                  ' filled, so the title is read after loading.
                                                  If v.lista_documenti.Items.Count = 0 Then Return False
                                                  titolo_storico = v.titolo.Text
                                                  ' A disabled PanelEx1 means the historical data are
                                                  ' shown read-only.
                                                  dati_bloccati = Not v.PanelEx1.Enabled
                                                  v.Close()
                                                  Return True
                                              End Function))
        ' One edit was logged, so the history lists one row.
        Assert.Equal(1, righe)
        Assert.Equal("Contratto affitto", titolo_storico)
        Assert.True(dati_bloccati)
    End Sub

    <Fact>
    Public Sub La_cronologia_segna_in_rosso_la_modifica_senza_carpetta()
        Dim id As Integer = nuovo_documento("Contratto affitto", "contratto.pdf")
        principale.salvalogmodifica(id, "")
        ' Nella cronologia la modifica non ha carpetta né legame memo
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc_logmodifiche where id=" & id)
        ' A null id_carpetta in the log row is what makes the entry stand out.
        rs.Fields("id_carpetta").Value = DBNull.Value
        rs.Update()
        rs.Close()

        Dim rossa As Boolean = False
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(principale, "ButtonItem67_Click_1", Nothing),
                                          ArchivioDiProva.Risposta(Of Global.fennevia.cronologia_modifiche_doc)(
                                              Function(c)
                                                  ' The entry must be the only row and must have a red
                                                  ' background.
                                                  rossa = c.ListView1.Items.Count = 1 AndAlso c.ListView1.Items(0).BackColor = Drawing.Color.Red
                                                  c.Close()
                                                  Return True
                                              End Function))
        Assert.True(rossa)
        ' The history also shows an error dialog about the id check for that entry.
        Assert.Contains(dialoghi, Function(t) t.Contains("Errore sul controllo degli ID"))
    End Sub
End Class
