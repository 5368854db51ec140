Imports System.IO
Imports Xunit
Imports iTextSharp.text.pdf

''' <summary>
''' Ricerca, liste, statistiche e verifiche (cercadoc, stampalista, statistiche,
''' verifica_mancanza_documenti, lista_preferiti), posta in uscita e protocollo della posta in
''' entrata (gestione_mail, visualizza_email_entrata, anno_archivio_email, anteprima_email),
''' rubrica, archivio delle password e QR code, con i form e i gestori che l'utente usa, su una
''' copia fresca del database spedito e una cartella documenti temporanea.
''' </summary>
<Collection("database")>
Public Class RicercaPostaRubricaTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for every Fact, so each test gets its own database copy and
    ''' document folder, released in Dispose.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' The ini file sits next to the program and is shared by every test, so the constructor saves
    ''' its value and Dispose writes it back.
    ''' </summary>
    Private ReadOnly file_ini As String = Application.StartupPath & "\impostazioni.ini"
    Private ReadOnly guida_ricerca_prima As String
    ''' <summary>
    ''' This is captured before the statistics test points the backup path at its own folder.
    ''' Dispose restores it, so later tests see the original path.
    ''' </summary>
    Private ReadOnly percorso_backup_prima As String = ArchivioDiProva.Caricamento.percorsoback.Text

    Public Sub New()
        ' Come dopo l'avvio: principale conosce la sua cartella, l'ini ha la chiave della guida
        ' alla ricerca (loading.passi_avvio.vb la scrive se manca; 1: la guida non si apre), i titoli dei
        ' documenti trovati hanno il formato predefinito (7).
        Global.fennevia.My.MyProject.Forms.principale.patch_avvioapplicazione = Application.StartupPath
        ArchivioDiProva.Caricamento.visulizzatitolodeidocumenti = "7"
        ' The key is read before it is overwritten below, so Dispose can write back exactly what
        ' was there.
        guida_ricerca_prima = CStr(ArchivioDiProva.Caricamento.leggi_ini(file_ini, "generale", "guida_ricerca"))
        ArchivioDiProva.Caricamento.scrivi_ini(file_ini, "generale", "guida_ricerca", 1)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' When the earlier read came back empty, Nothing is passed instead of that empty text;
        ' otherwise the saved value goes back.
        ArchivioDiProva.Caricamento.scrivi_ini(file_ini, "generale", "guida_ricerca", If(guida_ricerca_prima = "", Nothing, guida_ricerca_prima))
        ArchivioDiProva.Caricamento.percorsoback.Text = percorso_backup_prima
        archivio.Dispose()
    End Sub

    ' --- dati di prova ------------------------------------------------------------------------

    Private Function carpetta(ByVal nome As String) As Integer
        ' Adds a top-level folder (a categorie row) with icon 0 and no password, and returns its
        ' new id for the document rows that refer to it.
        Dim rs As ADODB.Recordset = archivio.Apri("categorie")
        rs.AddNew()
        rs.Fields("categorie").Value = nome
        rs.Fields("icona").Value = "0"
        rs.Fields("psw").Value = ""
        rs.Update()
        ' The autonumber id is read after Update, once the row is stored.
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ''' <summary>
    ''' Inserts a document row. When testo_file is given it also creates the file in the document
    ''' folder: a real PDF for names ending in lower-case .pdf, and plain text for any other name.
    ''' That is how the .doc and .xls fixtures of the content search are made.
    ''' </summary>
    Private Function documento(ByVal titolo As String, ByVal id_carpetta As Integer, ByVal nome_carpetta As String, ByVal file As String, ByVal protocollo As Integer, Optional ByVal testo_file As String = Nothing) As Integer
        If testo_file IsNot Nothing Then
            If file.EndsWith(".pdf") Then
                crea_pdf(Path.Combine(archivio.cartella_documenti, file), testo_file)
            Else
                System.IO.File.WriteAllText(Path.Combine(archivio.cartella_documenti, file), testo_file)
            End If
        End If
        Dim rs As ADODB.Recordset = archivio.Apri("doc")
        rs.AddNew()
        rs.Fields("descrizione").Value = titolo
        rs.Fields("categorie").Value = nome_carpetta
        rs.Fields("id_carpetta").Value = id_carpetta
        rs.Fields("documento").Value = file
        ' Fixed document and insertion times keep the rows the same from run to run.
        rs.Fields("data").Value = New Date(2026, 3, 1, 10, 0, 0)
        rs.Fields("data_inserimento").Value = New Date(2026, 3, 2, 11, 0, 0)
        rs.Fields("numeroprotocollo").Value = protocollo
        ' The protocol year is the current one, so tests build their expected protocol text as
        ' number/Year(Now).
        rs.Fields("annoprotocollo").Value = Year(Now)
        rs.Fields("nota_file").Value = ""
        rs.Update()
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ''' <summary>
    ''' Builds a one-page A4 PDF with one paragraph. GetInstance ties the writer to the document and
    ''' stream, and Open must come before Add. Close runs inside Using, so the file is finished
    ''' before the stream is disposed.
    ''' </summary>
    Private Shared Sub crea_pdf(ByVal percorso As String, ByVal testo As String)
        Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        Using uscita As New FileStream(percorso, FileMode.Create)
            PdfWriter.GetInstance(doc, uscita)
            doc.Open()
            doc.Add(New iTextSharp.text.Paragraph(testo))
            doc.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Extracts the text of each page so the tests can check the PDFs the program writes.
    ''' iTextSharp numbers pages from 1, and each page ends with a line break.
    ''' </summary>
    Private Shared Function testo_pdf(ByVal percorso As String) As String
        Dim lettore As New PdfReader(percorso)
        Dim testo As New System.Text.StringBuilder
        For pagina As Integer = 1 To lettore.NumberOfPages
            testo.AppendLine(iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(lettore, pagina))
        Next
        lettore.Close()
        Return testo.ToString
    End Function

    ''' <summary>
    ''' Returns the text of one column for every row. Column 0 is the item's own text, because
    ''' SubItems(0) is the item itself.
    ''' </summary>
    Private Shared Function testi(ByVal lista As Windows.Forms.ListView, Optional ByVal colonna As Integer = 0) As List(Of String)
        Return lista.Items.Cast(Of Windows.Forms.ListViewItem)().Select(Function(i) i.SubItems(colonna).Text).ToList()
    End Function

    ' --- ricerca (cercadoc) --------------------------------------------------------------------

    Private Function apri_ricerca() As Global.fennevia.cercadoc
        ' Show raises Load, where the form fills its controls, before the test touches them.
        Dim f As New Global.fennevia.cercadoc()
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub Ricerca_avanzata_per_titolo_trova_documenti_e_allegati()
        Dim id_carpetta As Integer = carpetta("Fornitori")
        Dim id_fattura As Integer = documento("Fattura acqua", id_carpetta, "Fornitori", "fattura.pdf", 1)
        ' Its title lacks the search word, so it is the case that must not be found.
        documento("Contratto luce", id_carpetta, "Fornitori", "contratto.pdf", 2)
        ' An attachment of the invoice whose title contains the search word, so the search must
        ' return it too.
        Dim rs As ADODB.Recordset = archivio.Apri("allegati")
        rs.AddNew()
        rs.Fields("id_documento").Value = id_fattura
        rs.Fields("titoloallegato").Value = "Bolla della fattura"
        rs.Fields("percorso_allegato").Value = "bolla.pdf"
        rs.Update()
        rs.Close()

        Dim f As Global.fennevia.cercadoc = apri_ricerca()
        Try
            f.textcerca.Text = "fattura"
            ' Esegui calls the click handler by name with the search button as sender. The
            ' returned list holds the texts of dialogs raised during the call, so an empty list
            ' means the search ran without warnings.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca))
            Assert.Empty(dialoghi)
            Assert.Equal(2, f.ListView1.Items.Count)
            ' An attachment row shows its document's file in column 1, so the same file name
            ' appears twice.
            Assert.Equal({"fattura.pdf", "fattura.pdf"}, testi(f.ListView1, 1))
            Assert.StartsWith("Fattura acqua", f.ListView1.Items(0).Text)
            ' The document comes first and its attachment follows, with Allegato prefixed to the
            ' attachment title.
            Assert.StartsWith("Allegato - Bolla della fattura", f.ListView1.Items(1).Text)
            Assert.Equal("Fornitori", f.ListView1.Items(0).Group.Header)

            ' Nella sola carpetta Fornitori si trova anche il memo legato ad essa.
            rs = archivio.Apri("doc")
            rs.AddNew()
            rs.Fields("descrizione").Value = "Fattura da pagare"
            rs.Fields("categorie").Value = "Memo"
            rs.Fields("id_carpetta").Value = carpetta("Memo")
            rs.Fields("id_legame_memo").Value = id_carpetta
            rs.Fields("legame_memo").Value = "Fornitori"
            rs.Fields("documento").Value = ""
            rs.Fields("nota_file").Value = ""
            rs.Update()
            rs.Close()
            ' The folder is picked by the item's text, since the combo items are compared through
            ' ToString.
            f.combo_carpette.SelectedItem = f.combo_carpette.Items.Cast(Of Object)().First(Function(c) c.ToString = "Fornitori")
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca)))
            Assert.Contains(f.ListView1.Items.Cast(Of Windows.Forms.ListViewItem)(), Function(i) i.Text.StartsWith("Fattura da pagare"))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Ricerca_nel_contenuto_legge_pdf_word_ed_excel()
        Dim id_carpetta As Integer = carpetta("Casa")
        ' Only the first three texts contain the word searched. Affitto is the negative case, and
        ' it is a real PDF just like the bolletta.
        documento("Bolletta", id_carpetta, "Casa", "bolletta.pdf", 1, "Fornitura di acqua minerale")
        documento("Relazione", id_carpetta, "Casa", "relazione.doc", 2, "Consumo di acqua minerale in ufficio")
        ' Tabs separate cells and the line feed starts a new row: a voce/importo header row, then
        ' the matching row with 40.
        documento("Spese", id_carpetta, "Casa", "spese.xls", 3, "voce" & vbTab & "importo" & vbLf & "acqua minerale" & vbTab & "40")
        documento("Affitto", id_carpetta, "Casa", "affitto.pdf", 4, "Canone di locazione")

        Dim f As Global.fennevia.cercadoc = apri_ricerca()
        Try
            f.attiva_ricercacontenuto.Value = True
            ' An upper-case query against lower-case content, so the content match must ignore
            ' case.
            f.textcerca.Text = "MINERALE"
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca))
            Assert.Empty(dialoghi)
            Dim trovati As List(Of String) = testi(f.ListView1, 1)
            ' The list is sorted, because the order of the content hits is not what is under test.
            trovati.Sort()
            Assert.Equal({"bolletta.pdf", "relazione.doc", "spese.xls"}, trovati)

            ' Un foglio i cui dati non partono da A1 si legge fino all'ultima cella, da documento e da allegato.
            Dim id_inventario As Integer = documento("Inventario", id_carpetta, "Casa", "inventario.xls", 5, vbLf & vbTab & "ghiaccio secco")
            ' The attachment file has the same layout and is linked to the inventory document by
            ' the allegati row below.
            File.WriteAllText(Path.Combine(archivio.cartella_documenti, "scorte.xls"), vbLf & vbTab & "ghiaccio tritato")
            Dim rs As ADODB.Recordset = archivio.Apri("allegati")
            rs.AddNew()
            rs.Fields("id_documento").Value = id_inventario
            rs.Fields("titoloallegato").Value = "Scorte"
            rs.Fields("percorso_allegato").Value = "scorte.xls"
            rs.Update()
            rs.Close()
            f.textcerca.Text = "ghiaccio"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca)))
            ' Exactly two hits: the inventory as a document and the supplies sheet as its
            ' attachment, in that order.
            Assert.Equal(2, f.ListView1.Items.Count)
            Assert.StartsWith("Inventario", f.ListView1.Items(0).Text)
            Assert.StartsWith("Allegato - Scorte", f.ListView1.Items(1).Text)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Ricerca_per_protocollo_vuole_numero_o_numero_e_anno()
        Dim id_carpetta As Integer = carpetta("Ufficio")
        documento("Primo", id_carpetta, "Ufficio", "primo.pdf", 1)
        documento("Secondo", id_carpetta, "Ufficio", "secondo.pdf", 2)

        Dim f As Global.fennevia.cercadoc = apri_ricerca()
        Try
            ' A protocol search takes number/year. Here 2 with the current year picks only the
            ' second document.
            f.cercaper.Text = "Numero Protocollo"
            f.textcerca.Text = "2/" & Year(Now)
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca)))
            Assert.Equal({"secondo.pdf"}, testi(f.ListView1, 1))

            ' A year that is not a number gives a single warning dialog instead of results.
            f.textcerca.Text = "2/duemila"
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca))
            Assert.Single(dialoghi)
            Assert.Contains("Caratteri immessi per la ricerca non validi.", dialoghi(0))

            ' Per numero di protocollo decrescente il 2 viene prima dell'1.
            f.cercaper.Text = "Nome / Memo"
            f.ordinaper.Text = "Numero Protocollo"
            f.ordinedivisualizzazione.Text = "Decrescente"
            f.textcerca.Text = "o"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca)))
            Assert.Equal({"secondo.pdf", "primo.pdf"}, testi(f.ListView1, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Ricerca_nel_nome_delle_categorie_trova_carpette_e_sottocarpette()
        Dim id_carpetta As Integer = carpetta("Archivio fatture")
        ' A subfolder (a carpette row) under the folder just created, whose name also contains the
        ' search text. The Contratti folder added next must not match.
        Dim rs As ADODB.Recordset = archivio.Apri("carpette")
        rs.AddNew()
        rs.Fields("categorie").Value = "Archivio fatture"
        rs.Fields("nomecarpetta").Value = "Fatture 2026"
        rs.Fields("icona").Value = "0"
        rs.Fields("id_categoria").Value = id_carpetta
        rs.Update()
        rs.Close()
        carpetta("Contratti")

        Dim f As Global.fennevia.cercadoc = apri_ricerca()
        Try
            f.cK_cerca_nome_categoria.Value = True
            ' The query matches both the folder and its subfolder. Column 8 holds the kind of row,
            ' column 1 the subfolder name (empty for the folder itself) and column 0 the folder
            ' name.
            f.textcerca.Text = "fattur"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca)))
            Assert.Equal({"carpetta", "sottocarpetta"}, testi(f.ListView1, 8))
            Assert.Equal({"", "Fatture 2026"}, testi(f.ListView1, 1))
            Assert.Equal({"Archivio fatture", "Archivio fatture"}, testi(f.ListView1, 0))

            ' Un sottofascicolo trovato mostra il nome del suo fascicolo.
            Dim id_sottocarpetta As Integer = CInt(archivio.Apri("Select * From carpette where nomecarpetta = 'Fatture 2026'").Fields("id").Value)
            rs = archivio.Apri("fascicolo")
            rs.AddNew()
            rs.Fields("nomefascicolo").Value = "Primo trimestre"
            rs.Fields("icona").Value = "0"
            rs.Fields("id_associato").Value = id_sottocarpetta
            rs.Update()
            Dim id_fascicolo As Integer = CInt(rs.Fields("id").Value)
            rs.Close()
            rs = archivio.Apri("sottofascicolo")
            rs.AddNew()
            rs.Fields("nomesottofascicolo").Value = "Bollette acqua"
            rs.Fields("icona").Value = "0"
            rs.Fields("id_carpetta").Value = id_carpetta
            rs.Fields("id_sottocarpetta").Value = id_sottocarpetta
            rs.Fields("id_fascicolo").Value = id_fascicolo
            rs.Update()
            rs.Close()
            ' acqua matches only the sottofascicolo. Its row carries the parent fascicolo's name
            ' in column 2 and its own name in column 3.
            f.textcerca.Text = "acqua"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "PictureBox1_Click", f.bt_cerca)))
            Assert.Equal({"sottofascicolo"}, testi(f.ListView1, 8))
            Assert.Equal({"Primo trimestre"}, testi(f.ListView1, 2))
            Assert.Equal({"Bollette acqua"}, testi(f.ListView1, 3))
        Finally
            f.Close()
        End Try
    End Sub

    ' --- lista dei documenti (stampalista) --------------------------------------------------------

    <Fact>
    Public Sub Lista_documenti_caricata_e_salvata_in_pdf()
        Dim id_carpetta As Integer = carpetta("Banca")
        documento("Estratto conto", id_carpetta, "Banca", "estratto.pdf", 7)
        documento("Mutuo casa", id_carpetta, "Banca", "mutuo.pdf", 8)

        Dim f As New Global.fennevia.stampalista()
        Try
            f.Show()
            ' Timer2 carica le carpette appena aperta la finestra.
            ArchivioDiProva.Esegui(f, "Timer1_Tick", f.Timer2)
            ' The combo starts on every folder, so the search lists both documents, checked by
            ' title in column 1.
            Assert.Equal("Tutte le carpette", f.combo_categorie.Text)
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "bt_salva_Click", f.bt_cerca)))
            Assert.Equal({"Estratto conto", "Mutuo casa"}, testi(f.ListView1, 1))

            ' "Salva lista in PDF" scrive stampa.pdf nella cartella dei documenti e lo copia dove
            ' dice la finestra di salvataggio, che propone principale.nomeallegatomail.
            Dim salvata As String = Path.Combine(archivio.cartella, "lista.pdf")
            Global.fennevia.My.MyProject.Forms.principale.nomeallegatomail = salvata
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton2_Click", Nothing))
            Assert.Single(dialoghi)
            ' The only dialog is the save dialog, whose caption starts with Save As. stampa.pdf
            ' also stays in the document folder.
            Assert.StartsWith("Save As", dialoghi(0))
            Assert.True(File.Exists(Path.Combine(archivio.cartella_documenti, "stampa.pdf")))
            Dim testo As String = testo_pdf(salvata)
            Assert.Contains("REPORT DOCUMENTI", testo)
            Assert.Contains("Estratto conto", testo)
            Assert.Contains("Mutuo casa", testo)
            ' The document count is padded with zeros to eight digits.
            Assert.Contains("Documenti Totali : 00000002", testo)

            ' Una sola carpetta e "solo quelli con promemoria attivo": il documento senza
            ' promemoria non è in lista.
            Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where descrizione='Mutuo casa'")
            ' Only this document gets the reminder flag, so filtering on Banca with the reminder
            ' box checked leaves it alone.
            rs.Fields("ricorda").Value = True
            rs.Update()
            rs.Close()
            f.combo_categorie.Text = "Banca"
            f.ck_promemoria.Checked = True
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "bt_salva_Click", f.bt_cerca)))
            Assert.Equal({"Mutuo casa"}, testi(f.ListView1, 1))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Lista_documenti_in_anteprima_col_programma_predefinito_e_in_stampa_con_lp()
        ' Il programma predefinito (xdg-open) e il comando di stampa (lp): script che annotano che cosa ricevono.
        Dim note As String = Path.Combine(archivio.cartella, "comandi.txt")
        ' Each script appends its own name and all its arguments to comandi.txt, so one launch
        ' leaves a line made of the command name and the path it was given.
        For Each comando As String In {"xdg-open", "lp"}
            File.WriteAllText(Path.Combine(archivio.cartella, comando), "#!/bin/sh" & vbLf & "echo """ & comando & " $*"" >> """ & note & """" & vbLf)
            ' The scripts must be executable for the shell to run them when they are found through
            ' PATH.
            Process.Start("chmod", "+x """ & Path.Combine(archivio.cartella, comando) & """").WaitForExit()
        Next
        Dim percorsi As String = Environment.GetEnvironmentVariable("PATH")
        ' The test folder goes first in PATH, so the program's calls to xdg-open and lp reach
        ' these scripts. The old value comes back in Finally.
        Environment.SetEnvironmentVariable("PATH", archivio.cartella & ":" & percorsi)
        Dim f As New Global.fennevia.stampalista()
        Try
            f.Show()
            ' Both the preview and the print are expected to receive this file.
            Dim stampa As String = Path.Combine(archivio.cartella_documenti, "stampa.pdf")
            ' "Anteprima in PDF"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton4_Click", Nothing)))
            ' "Stampa immediata": la finestra di stampa (OK, nessuna stampante configurata), poi lp
            Assert.Single(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton1_Click", Nothing)))
            ' The commands run as separate processes, so the test waits up to ten seconds for both
            ' lines to appear.
            Dim limite As Date = Now.AddSeconds(10)
            Do Until (File.Exists(note) AndAlso File.ReadAllLines(note).Length >= 2) OrElse Now > limite
                Threading.Thread.Sleep(100)
            Loop
            ' The lines are sorted because the two processes may write in either order.
            Assert.Equal({"lp " & stampa, "xdg-open " & stampa}, File.ReadAllLines(note).OrderBy(Function(r) r).ToArray())

            ' Se lp non stampa, il suo messaggio è l'errore della stampa
            File.WriteAllText(Path.Combine(archivio.cartella, "lp"), "#!/bin/sh" & vbLf & "echo 'lp: Error - No default destination.' >&2" & vbLf & "exit 1" & vbLf)
            Dim errori As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "KryptonButton1_Click", Nothing))
            ' First the print dialog, then an error dialog that carries lp's stderr text.
            Assert.Equal(2, errori.Count)
            Assert.Contains("lp: Error - No default destination.", errori(1))
        Finally
            Environment.SetEnvironmentVariable("PATH", percorsi)
            f.Close()
        End Try
    End Sub

    ' --- statistiche, verifiche e preferiti -------------------------------------------------------

    <Fact>
    Public Sub Statistiche_contano_archivio_estensioni_e_spazio_delle_cartelle()
        ' Three documents (one with an upper-case .PDF), one attachment and one contact should
        ' give 3 documents, 1 attachment, 4 in all, 1 contact, and 3 as the last protocol.
        Dim id_carpetta As Integer = carpetta("Auto")
        Dim id_bollo As Integer = documento("Bollo", id_carpetta, "Auto", "bollo.pdf", 1)
        documento("Assicurazione", id_carpetta, "Auto", "polizza.PDF", 2)
        documento("Foto", id_carpetta, "Auto", "foto.jpg", 3)
        Dim rs As ADODB.Recordset = archivio.Apri("allegati")
        rs.AddNew()
        rs.Fields("id_documento").Value = id_bollo
        rs.Fields("titoloallegato").Value = "Ricevuta"
        rs.Fields("percorso_allegato").Value = "ricevuta.pdf"
        rs.Update()
        rs.Close()
        rs = archivio.Apri("rubrica_email")
        rs.AddNew()
        rs.Fields("nome_cognome").Value = "Mario Rossi"
        rs.Update()
        rs.Close()
        ' La cartella dei documenti pesa 3 KB (e la sua sottocartella temp è vuota).
        File.WriteAllBytes(Path.Combine(archivio.cartella_documenti, "bollo.pdf"), New Byte(3071) {})
        Dim cartella_backup As String = Path.Combine(archivio.cartella, "backup")
        Directory.CreateDirectory(cartella_backup)
        File.WriteAllBytes(Path.Combine(cartella_backup, "copia.zip"), New Byte(2047) {})
        ' The statistics read the backup folder from the loading form; Dispose puts the previous
        ' path back.
        ArchivioDiProva.Caricamento.percorsoback.Text = cartella_backup

        Dim f As New Global.fennevia.statistiche()
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show()))
            Assert.Equal("00000003", f.tot_doc.Text)
            Assert.Equal("00000001", f.tot_allegati.Text)
            Assert.Equal("00000004", f.doc_totale_con_allegati.Text)
            Assert.Equal("00000001", f.tot_num_rubrica.Text)
            Assert.Equal("3/" & Year(Now), f.txt_ultimo_prot.Text)
            Dim estensioni As Dictionary(Of String, String) = f.lista_estensioni.Items.Cast(Of Windows.Forms.ListViewItem)().ToDictionary(Function(i) i.Text, Function(i) i.SubItems(1).Text)
            ' .pdf counts 3 (bollo.pdf, polizza.PDF and the attachment ricevuta.pdf), so
            ' extensions are grouped ignoring case and attachments count.
            Assert.Equal("00000003", estensioni("Estensione File .pdf"))
            Assert.Equal("00000001", estensioni("Estensione File .jpg"))
            Assert.Equal(3, f.listaestensioni(".pdf"))
            ' Sizes use two decimals and a comma separator: 3072 / 1024 gives 3,00 KB and 2048 /
            ' 1024 gives 2,00 KB.
            Assert.Equal("3,00 KB", f.total_doc_dimensione.Text.Trim)
            Assert.Equal("2,00 KB", f.tot_back.Text.Trim)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Report_delle_statistiche_senza_il_pdf_del_convertitore_mostra_l_errore()
        ' Al posto di wkhtmltopdf.exe un programma che esce senza scrivere il PDF (xunit.console.exe,
        ' con argomenti che non conosce, lo dice ed esce).
        Dim convertitore As String = Path.Combine(Application.StartupPath, "wkhtmltopdf.exe")
        ' The original bytes are kept so Finally can restore the real converter for other tests.
        Dim originale As Byte() = File.ReadAllBytes(convertitore)
        File.Copy(Path.Combine(Application.StartupPath, "xunit.console.exe"), convertitore, True)
        ' Se il programma aspetta il PDF senza fine, dopo 30 s lo scrive questo guardiano.
        Dim intervenuto As Boolean = False
        ' Fires once after 30 s, since its period is Infinite. For each report HTML in temp with
        ' no matching PDF, it writes an empty PDF and sets intervenuto, which releases a report
        ' stuck waiting for the file.
        Dim guardiano As New Threading.Timer(Sub(stato)
                                                 For Each html As String In Directory.GetFiles(Path.Combine(archivio.cartella_documenti, "temp"), "Creo_report_*.html")
                                                     If Not File.Exists(Path.ChangeExtension(html, ".pdf")) Then
                                                         intervenuto = True
                                                         File.WriteAllText(Path.ChangeExtension(html, ".pdf"), "")
                                                     End If
                                                 Next
                                             End Sub, Nothing, 30000, Threading.Timeout.Infinite)
        Dim f As New Global.fennevia.statistiche()
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show()))
            ' "Crea Report": il convertitore è finito senza PDF, e lo dice la finestra d'errore.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "bt_crea_report_Click", f.bt_crea_report))
            ' The report must notice that the converter ended without output before the guard
            ' fires.
            Assert.False(intervenuto, "Il report ha aspettato il PDF finché il guardiano non l'ha scritto")
            ' Exactly one dialog is expected: the error about the missing PDF.
            Assert.Contains("Impossibile trovare il file specificato.", dialoghi.Single())
        Finally
            ' The guard is disposed first, so it cannot fire during later tests.
            guardiano.Dispose()
            f.Close()
            File.WriteAllBytes(convertitore, originale)
        End Try
    End Sub

    <Fact>
    Public Sub Verifica_documenti_mancanti_elenca_file_assenti_e_li_stampa_in_pdf()
        Dim id_carpetta As Integer = carpetta("Tasse")
        ' Only presente.pdf is written. mancante.pdf and the attachment ricevuta_persa.pdf are
        ' missing, which makes two missing files.
        documento("Presente", id_carpetta, "Tasse", "presente.pdf", 1, "c'e'")
        Dim id_mancante As Integer = documento("Mancante", id_carpetta, "Tasse", "mancante.pdf", 2)
        Dim rs As ADODB.Recordset = archivio.Apri("allegati")
        rs.AddNew()
        rs.Fields("id_documento").Value = id_mancante
        rs.Fields("titoloallegato").Value = "Ricevuta"
        rs.Fields("percorso_allegato").Value = "ricevuta_persa.pdf"
        rs.Update()
        rs.Close()

        Dim f As New Global.fennevia.verifica_mancanza_documenti()
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show()))
            Assert.Equal("Documenti mancanti nella cartella ( 2 )", f.totale.Text)
            ' Column 7 holds the missing file and column 0 the document id, which is the same for
            ' the document and its attachment.
            Assert.Equal({"mancante.pdf", "ricevuta_persa.pdf"}, testi(f.listview1, 7))
            Assert.Equal({id_mancante.ToString, id_mancante.ToString}, testi(f.listview1, 0))

            ' " Stampa Lista" crea stampa.pdf (e lo apre): due volte di seguito, come l'utente.
            For volta As Integer = 1 To 2
                Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.creadocumento()))
            Next
            Dim testo As String = testo_pdf(Path.Combine(archivio.cartella_documenti, "stampa.pdf"))
            Assert.Contains("REPORT DOCUMENTI MANCANTI", testo)
            ' Unlike the stampalista report, this count is not padded with zeros.
            Assert.Contains("Documenti Totali : 2", testo)
            Assert.Contains("Mancante", testo)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Verifica_documenti_mancanti_elenca_anche_il_documento_della_sottocarpetta_eliminata()
        Dim id_carpetta As Integer = carpetta("Tasse")
        Dim id_orfano As Integer = documento("Orfano", id_carpetta, "Tasse", "orfano.pdf", 1)
        ' id_associato 999 points to a subfolder that is not in the database, and orfano.pdf is
        ' never written.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where id=" & id_orfano)
        rs.Fields("id_associato").Value = 999
        rs.Update()
        rs.Close()

        Dim f As New Global.fennevia.verifica_mancanza_documenti()
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show()))
            Assert.Equal("Documenti mancanti nella cartella ( 1 )", f.totale.Text)
            ' The dangling id is shown as it is in column 3, and the form still opens without
            ' dialogs.
            Assert.Equal({"999"}, testi(f.listview1, 3))
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Elenco_preferiti_mostra_i_documenti_e_ne_toglie_uno()
        Dim id_carpetta As Integer = carpetta("Salute")
        Dim id_referto As Integer = documento("Referto", id_carpetta, "Salute", "referto.pdf", 1)
        Dim id_ricetta As Integer = documento("Ricetta", id_carpetta, "Salute", "ricetta.pdf", 2)
        Dim rs As ADODB.Recordset = archivio.Apri("preferiti")
        For Each id As Integer In {id_referto, id_ricetta}
            rs.AddNew()
            rs.Fields("id_documento").Value = id
            ' Offsetting each date by the document id gives the two favourites different times.
            ' The second document inserted is expected to be listed first.
            rs.Fields("data").Value = Now.AddMinutes(id)
            rs.Update()
        Next
        rs.Close()

        Dim f As New Global.fennevia.lista_preferiti()
        Try
            f.Show()
            ' Timer1 riempie la lista appena aperta la finestra.
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "Timer1_Tick", f.Timer1)))
            Assert.Equal({"Ricetta", "Referto"}, testi(f.ListView1, 1))
            Assert.Equal({"Salute", "Salute"}, testi(f.ListView1, 2))

            ' "Togli dai Preferiti" sulla riga scelta.
            f.ListView1.Items(0).Selected = True
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "EliminaElementoToolStripMenuItem_Click", Nothing)))
            Assert.Equal(0, archivio.Conta("Select * From preferiti where id_documento = " & id_ricetta))
            Assert.Equal(1, archivio.Conta("Select * From preferiti where id_documento = " & id_referto))
            ' Running Timer1_Tick again reloads the list from the table, which now shows the
            ' remaining favourite alone.
            ArchivioDiProva.Esegui(f, "Timer1_Tick", f.Timer1)
            Assert.Equal({"Referto"}, testi(f.ListView1, 1))
        Finally
            f.Close()
        End Try
    End Sub

    ' --- posta in uscita (gestione_mail) e protocollo della posta in entrata -------------------------

    <Fact>
    Public Sub Email_con_il_documento_e_i_suoi_allegati_inviata_e_registrata()
        Dim id_carpetta As Integer = carpetta("Clienti")
        Dim id_offerta As Integer = documento("Offerta", id_carpetta, "Clienti", "offerta.pdf", 5, "Offerta economica")
        File.WriteAllText(Path.Combine(archivio.cartella_documenti, "listino.txt"), "Listino prezzi")
        Dim rs As ADODB.Recordset = archivio.Apri("allegati")
        rs.AddNew()
        rs.Fields("id_documento").Value = id_offerta
        rs.Fields("titoloallegato").Value = "Listino"
        rs.Fields("percorso_allegato").Value = "listino.txt"
        rs.Update()
        rs.Close()
        rs = archivio.Apri("rubrica_email")
        rs.AddNew()
        rs.Fields("nome_cognome").Value = "Cliente"
        rs.Fields("email").Value = "cliente@esempio.it"
        rs.Update()
        rs.Close()
        ' The fake server listens on a free port, and the mail settings below point the program at
        ' it.
        Dim posta As New PostaDiProva()
        ' Le impostazioni di posta come le salva la finestra delle impostazioni.
        Dim caricamento As Global.fennevia.loading = ArchivioDiProva.Caricamento
        caricamento.smtp.Text = "127.0.0.1"
        caricamento.smtp_porta.Text = posta.Porta.ToString
        caricamento.smtp_EnableSsl.Text = "False"
        caricamento.smtp_user.Text = "ufficio"
        caricamento.smtp_psw.Text = "segreta"

        ' Da un documento: il file e i suoi allegati sono gli allegati della mail.
        Global.fennevia.My.MyProject.Forms.principale.nomeallegatomail = "offerta.pdf"
        Dim f As New Global.fennevia.gestione_mail()
        f.iddi = id_offerta
        Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show()))
        Assert.Equal({"offerta.pdf", "listino.txt"}, testi(f.lista_allegati))
        ' Il destinatario si completa con gli indirizzi della rubrica.
        Assert.Equal(AutoCompleteSource.CustomSource, f.destinatario.AutoCompleteSource)
        Assert.Contains("cliente@esempio.it", f.destinatario.AutoCompleteCustomSource.Cast(Of String)())

        ' Senza destinatario non parte nulla.
        f.mittente.Text = "ufficio@esempio.it"
        ' The sender is set but the recipient is empty, so there is one warning and no send_mail
        ' row.
        Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "Button1_Click", f.invio_bt))
        Assert.Single(dialoghi)
        Assert.Contains("Verifica la correttenza del campo Destinatario", dialoghi(0))
        Assert.Equal(0, archivio.Conta("Select * From send_mail"))

        f.destinatario.Text = "cliente@esempio.it"
        f.txt_oggetto.Text = "Offerta richiesta"
        f.testo.Text = "In allegato l'offerta."
        ' Con il server di posta spento la mail non parte: non è registrata come inviata.
        Dim spento As New PostaDiProva()
        caricamento.smtp_porta.Text = spento.Porta.ToString
        spento.Dispose()
        Assert.Single(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "Button1_Click", f.invio_bt)))
        Assert.Equal(0, archivio.Conta("Select * From send_mail"))
        caricamento.smtp_porta.Text = posta.Porta.ToString
        Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "Button1_Click", f.invio_bt)))
        ' Waits up to ten seconds for the server thread to record the connection.
        Dim mail As String = posta.PrimoMessaggio()
        posta.Dispose()
        ' Headers and attachment names are read from the DATA text the server stored.
        Assert.Contains("To: cliente@esempio.it", mail)
        Assert.Contains("Subject: Offerta richiesta", mail)
        Assert.Contains("offerta.pdf", mail)
        Assert.Contains("listino.txt", mail)

        rs = archivio.Apri("Select * From send_mail")
        Assert.False(rs.EOF)
        Assert.Equal("cliente@esempio.it", rs.Fields("email_destinatario").Value.ToString)
        ' Attachment names are stored with a pipe after each one, the last included.
        Assert.Equal("offerta.pdf|listino.txt|", rs.Fields("allegato").Value.ToString)
        Assert.Equal(id_offerta, CInt(rs.Fields("id_documento").Value))
        Assert.Equal("Offerta richiesta", rs.Fields("oggetto").Value.ToString)
        rs.Close()
    End Sub

    <Fact>
    Public Sub Email_inviate_elencate_cercate_viste_ed_eliminate()
        File.WriteAllText(Path.Combine(archivio.cartella_documenti, "fattura.pdf"), "x")
        Dim rs As ADODB.Recordset = archivio.Apri("send_mail")
        ' Two sent mails: the older one with one attachment, the newer one with none.
        For Each riga As Object() In {New Object() {"mario.rossi@esempio.it", "Fattura", New Date(2025, 5, 10, 9, 0, 0), "fattura.pdf|"},
                                     New Object() {"anna@esempio.it", "Saluti", New Date(2026, 1, 20, 9, 0, 0), ""}}
            rs.AddNew()
            rs.Fields("email_mittente").Value = "ufficio@esempio.it"
            rs.Fields("email_destinatario").Value = riga(0)
            rs.Fields("oggetto").Value = riga(1)
            rs.Fields("data").Value = riga(2)
            rs.Fields("allegato").Value = riga(3)
            rs.Fields("messaggio").Value = "Testo"
            rs.Fields("id_documento").Value = 0
            rs.Update()
        Next
        rs.Close()

        ' Come "Email Inviate" di principale: la scheda delle mail inviate dell'istanza predefinita.
        Global.fennevia.My.MyProject.Forms.principale.nomeallegatomail = "vuota.pdf"
        ' The default instance is used, as principale's menu does. Tab 1 is the sent-mail list.
        Dim f As Global.fennevia.gestione_mail = Global.fennevia.My.MyProject.Forms.gestione_mail
        f.tabella.SelectedTabIndex = 1
        f.SuperTabItem5.Enabled = False
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show()))
            ' The newer mail is listed first.
            Assert.Equal({"anna@esempio.it", "mario.rossi@esempio.it"}, testi(f.ListView1, 1))
            ' The mail years fill combo_anno as integers, hence the boxed value in the check.
            Assert.Contains(CObj(2025), f.combo_anno.Items.Cast(Of Object)())

            f.categoria.Text = "Destinatario"
            f.testodaricercare.Text = "rossi"
            ' A search on Destinatario whose text matches only one recipient.
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "bt_cerca_Click", Nothing)))
            Assert.Equal({"mario.rossi@esempio.it"}, testi(f.ListView1, 1))

            ' Doppio clic: l'anteprima della mail con il suo allegato, e il PDF da stampare.
            f.ListView1.Items(0).Selected = True
            ' The handler is not public, so it is called through reflection with a two-click left
            ' mouse event.
            Dim metodo As Reflection.MethodInfo = f.GetType().GetMethod("ListView1_MouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() metodo.Invoke(f, New Object() {f.ListView1, New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.Left, 2, 0, 0, 0)}))
            Assert.Single(dialoghi)
            Assert.Contains("mario.rossi@esempio.it", dialoghi(0))
            Dim anteprima As Global.fennevia.anteprima_email = Global.fennevia.My.MyProject.Forms.anteprima_email
            Assert.Equal({"fattura.pdf"}, testi(anteprima.lista_allegati))
            ' creahtml writes stampa.pdf from the preview, and its text carries the recipient and
            ' subject.
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() anteprima.creahtml()))
            Dim testo As String = testo_pdf(Path.Combine(archivio.cartella_documenti, "stampa.pdf"))
            Assert.Contains("Destinatario : mario.rossi@esempio.it", testo)
            Assert.Contains("Oggetto : Fattura", testo)

            ' "Elimina l' e-Mail", confermato.
            dialoghi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "EliminaIlDocumentoToolStripMenuItem_Click", Nothing))
            Assert.Single(dialoghi)
            Assert.Equal(0, archivio.Conta("Select * From send_mail where email_destinatario = 'mario.rossi@esempio.it'"))
            Assert.Equal(1, archivio.Conta("Select * From send_mail"))
            Assert.Empty(f.ListView1.Items)
        Finally
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Email_in_entrata_vista_eliminata_solo_l_ultima_e_anno_scelto()
        ' La carpetta "Archivio E-mail" è nell'archivio iniziale.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From categorie where categorie='Archivio E-mail'")
        Dim id_archivio As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        rs = archivio.Apri("protocollo_email_entrata")
        ' Protocol 1 is in the earlier year, and 2 and 3 in the current year, so only the last two
        ' show for the current year.
        For Each riga As Object() In {New Object() {1, 2025, "Vecchia"}, New Object() {2, Year(Now), "Preventivo"}, New Object() {3, Year(Now), "Ordine"}}
            rs.AddNew()
            rs.Fields("numero_protocollo").Value = riga(0)
            rs.Fields("anno").Value = riga(1)
            rs.Fields("oggetto").Value = riga(2)
            rs.Fields("Mittente").Value = "Mario Rossi"
            rs.Fields("A").Value = "ufficio@esempio.it"
            rs.Fields("data").Value = New Date(CInt(riga(1)), 1, 10, 9, 0, 0)
            rs.Fields("datainserimento").Value = New Date(CInt(riga(1)), 1, 10, 10, 0, 0)
            rs.Fields("ultima_modifica").Value = ""
            rs.Fields("msg").Value = "Buongiorno"
            rs.Update()
        Next
        rs.Close()

        ' La carpetta "Archivio E-mail" aperta in principale mostra le mail dell'anno (carpette
        ' non divise per categoria, come dall'ini letto all'avvio).
        Dim vis_categorie_prima As String = ArchivioDiProva.Caricamento.vis_categorie.Text
        ' principale and loading are shared default instances, so this value and principale's
        ' fields are put back in Finally.
        ArchivioDiProva.Caricamento.vis_categorie.Text = "1"
        Dim p As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
        ' These fields make visualizzadocumenti list the mail archive for annoarchivioemail.
        p.flag = 1
        p.appoggiocategoria = "Archivio E-mail"
        p.appoggio_idcarpetta = id_archivio
        p.annoarchivioemail = Year(Now)
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() p.visualizzadocumenti()))
            ' Mail rows are the ones drawn with image 42; other rows in the list are ignored.
            Dim mail As List(Of Windows.Forms.ListViewItem) = p.ListView1.Items.Cast(Of Windows.Forms.ListViewItem)().Where(Function(i) i.ImageIndex = 42).ToList()
            Assert.Equal({"2", "3"}, mail.Select(Function(i) i.Text))

            ' Il clic sulla mail 2 la apre in visualizza_email_entrata. (La lista, come sullo
            ' schermo, ha la sua finestra: senza, Mono dà SelectedItems vuota.)
            Dim finestra As IntPtr = p.ListView1.Handle
            ' Mail 2 is selected, then opened in the default visualizza_email_entrata.
            mail(0).Selected = True
            Dim vista As Global.fennevia.visualizza_email_entrata = Global.fennevia.My.MyProject.Forms.visualizza_email_entrata
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() vista.Show()))
            Assert.Equal("Preventivo", vista.txtOg.Text)
            Assert.Equal("Mario Rossi", vista.lblMItt.Text)
            vista.Close()

            ' Si elimina solo l'ultimo numero di protocollo.
            Dim dialoghi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "ToolStripMenuItem13_Click", Nothing))
            Assert.Single(dialoghi)
            Assert.Contains("non è possibile eliminare", dialoghi(0))
            mail(0).Selected = False
            ' Mail 3 is the last number: one dialog, then its row is gone and two remain.
            mail(1).Selected = True
            dialoghi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(p, "ToolStripMenuItem13_Click", Nothing))
            Assert.Single(dialoghi)
            Assert.Equal(0, archivio.Conta("Select * From protocollo_email_entrata where numero_protocollo = 3"))
            Assert.Equal(2, archivio.Conta("Select * From protocollo_email_entrata"))

            ' "Anno d'archiviazione": la scelta di un anno mostra le mail di quell'anno.
            Dim anno As New Global.fennevia.anno_archivio_email()
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() anno.Show()))
            ' Choosing a year and closing the form reloads principale's list for that year, with a
            ' header row and mail 1.
            anno.ComboBox1.Text = "2025"
            anno.Close()
            Assert.Equal("2025", p.annoarchivioemail.ToString)
            Assert.Contains("ANNO 2025", testi(p.ListView1))
            Assert.Equal({"1"}, p.ListView1.Items.Cast(Of Windows.Forms.ListViewItem)().Where(Function(i) i.ImageIndex = 42).Select(Function(i) i.Text))
        Finally
            ' Puts principale's archive state back, because later tests share the same default
            ' instance.
            p.annoarchivioemail = Year(Now)
            p.flag = 0
            p.appoggiocategoria = ""
            p.appoggio_idcarpetta = 0
            ArchivioDiProva.Caricamento.vis_categorie.Text = vis_categorie_prima
        End Try
    End Sub

    ' --- rubrica, archivio delle password e QR code ----------------------------------------------------

    ''' <summary>Entra come Amministratore (diritti di rubrica e archivio password), come al login.</summary>
    Private Shared Sub entra_come_amministratore()
        ' verifica_credenziali sets the current user's rights; the seeded administrator has both
        ' the rubrica and the password archive rights.
        Assert.True(Global.fennevia.My.MyProject.Forms.login.verifica_credenziali("Amministratore", "admin"))
    End Sub

    <Fact>
    Public Sub Rubrica_aggiunge_cerca_modifica_elimina_ed_esporta_i_contatti()
        entra_come_amministratore()
        Dim rubrica As Global.fennevia.rubrica_telefonica = Global.fennevia.My.MyProject.Forms.rubrica_telefonica
        rubrica.page = "principale."
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() rubrica.Show()))
            ' The default contact form is reused for each contact. Setting salva to Aggiungi makes
            ' it insert a new row.
            Dim nuovo As Global.fennevia.rubrina_nuovo_contatto = Global.fennevia.My.MyProject.Forms.rubrina_nuovo_contatto
            For Each contatto As String() In {New String() {"Rossi Mario", "mario@esempio.it", "061234"}, New String() {"Bianchi Anna", "anna@esempio.it", "069876"}}
                ' "Aggiungi un nuovo contatto": la finestra del contatto, compilata e salvata.
                nuovo.salva.Text = "Aggiungi"
                nuovo.nome_cognome.Text = contatto(0)
                nuovo.email.Text = contatto(1)
                nuovo.tel.Text = contatto(2)
                Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(nuovo, "salva_Click", nuovo.salva)))
            Next
            ' Contacts are listed by name in alphabetical order.
            Assert.Equal({"Bianchi Anna", "Rossi Mario"}, testi(rubrica.ListView1))
            Dim rs As ADODB.Recordset = archivio.Apri("Select * From rubrica_email where nome_cognome = 'Rossi Mario'")
            Assert.Equal("061234", rs.Fields("tel").Value.ToString)
            ' Fields left empty: cap is stored as 0 and cel stays NULL.
            Assert.Equal("0", rs.Fields("cap").Value.ToString)
            Assert.True(IsDBNull(rs.Fields("cel").Value))
            rs.Close()

            ' The name search ignores case and leaves one contact.
            rubrica.cerca_nominativo.Text = "rossi"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(rubrica, "bt_cerca_Click", Nothing)))
            Assert.Equal({"Rossi Mario"}, testi(rubrica.ListView1))

            ' "Modifica": la finestra si apre con i dati del contatto scelto, e salva sulla sua riga.
            Dim finestra As IntPtr = rubrica.ListView1.Handle
            rubrica.ListView1.Items(0).Selected = True
            ' Opening Modifica raises one dialog. After it, the default contact form holds the
            ' chosen contact and its button reads Salva.
            Assert.Single(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(rubrica, "ModificaToolStripMenuItem_Click", Nothing)))
            nuovo = Global.fennevia.My.MyProject.Forms.rubrina_nuovo_contatto
            Assert.Equal("Salva", nuovo.salva.Text)
            Assert.Equal("mario@esempio.it", nuovo.email.Text)
            nuovo.localita.Text = "Roma"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(nuovo, "salva_Click", nuovo.salva)))
            ' The same row is updated, so the total stays at 2.
            Assert.Equal(1, archivio.Conta("Select * From rubrica_email where nome_cognome = 'Rossi Mario' and localita = 'Roma'"))
            Assert.Equal(2, archivio.Conta("Select * From rubrica_email"))

            ' "Esporta la lista in PDF" nel file scelto.
            Dim esportata As String = Path.Combine(archivio.cartella, "rubrica.pdf")
            ' The export writes to the dialog's preset file name; the dialogs it raises are not
            ' checked.
            rubrica.SaveFileDialog1.FileName = esportata
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(rubrica, "ButtonItem1_Click", Nothing))
            Dim testo As String = testo_pdf(esportata)
            Assert.Contains("REPORT RUBRICA TELEFONICA", testo)
            Assert.Contains("Contatti totali : 2", testo)
            Assert.Contains("Bianchi Anna", testo)

            ' "Elimina il Nominativo", confermato.
            rubrica.ListView1.Items(0).Selected = True
            Assert.Single(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(rubrica, "EliminaIlNominativoToolStripMenuItem_Click", Nothing)))
            Assert.Equal(1, archivio.Conta("Select * From rubrica_email"))
            Assert.Equal(0, archivio.Conta("Select * From rubrica_email where nome_cognome = 'Bianchi Anna'"))
        Finally
            rubrica.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Rubrica_il_telefono_digitato_tiene_solo_le_cifre_nel_loro_ordine()
        ' Ogni tasto passa dal KeyPress del form; se non è scartato, la casella lo inserisce al cursore.
        Dim contatto As New Global.fennevia.rubrina_nuovo_contatto()
        ' The handle is created so that SelectedText inserts at the caret.
        Dim finestra As IntPtr = contatto.tel.Handle
        ' For 06a1234, the letter is marked Handled and skipped, and the six digits go in one by
        ' one, giving 061234.
        For Each tasto As Char In "06a1234"
            Dim e As New KeyPressEventArgs(tasto)
            ArchivioDiProva.Esegui(contatto, "tel_KeyPress", contatto.tel, e)
            If Not e.Handled Then contatto.tel.SelectedText = tasto
        Next
        Assert.Equal("061234", contatto.tel.Text)
        contatto.Dispose()
    End Sub

    <Fact>
    Public Sub Rubrica_e_password_chiedono_il_diritto_e_un_nome_di_almeno_quattro_lettere()
        ' Un utente senza accesso_rubrica non apre la rubrica.
        Dim accesso As Global.fennevia.login = Global.fennevia.My.MyProject.Forms.login
        ' The login default instance holds the current user's rights; clearing this right makes
        ' the rubrica refuse to open.
        accesso.accesso_rubrica = False
        Dim rubrica As New Global.fennevia.rubrica_telefonica()
        Assert.Contains("L'utente non ha i permessi per accedere a questa funzione.", ArchivioDiProva.ConDialoghiChiusi(Sub() rubrica.Show()).Single())
        rubrica.Dispose()

        ' Un utente fatto in gestione utenti con la rubrica ma senza l'archivio password non apre
        ' l'archivio delle password; uno con quel diritto lo apre.
        Dim colonne As String() = Global.fennevia.gestione_utenti.colonne_diritti
        Dim diritti(colonne.Length - 1) As Boolean
        diritti(Array.IndexOf(colonne, "accesso_rubrica")) = True
        Dim g As New Global.fennevia.gestione_utenti()
        ' Id 0 saves a new user, and the empty text returned means no error.
        Assert.Equal("", g.salva_utente(0, "ugo.rubrica", "segreta1", "Ugo", "Neri", "", diritti))
        ' The array is reused, so the second user has both the rubrica and the password archive
        ' rights.
        diritti(Array.IndexOf(colonne, "accesso_archivio_password")) = True
        Assert.Equal("", g.salva_utente(0, "ugo.password", "segreta1", "Ugo", "Neri", "", diritti))
        g.Dispose()
        ' The first user has the rubrica right only, so a new password archive form refuses to
        ' open.
        Assert.True(accesso.verifica_credenziali("ugo.rubrica", "segreta1"))
        Dim vault As New Global.fennevia.Archivio_Password()
        Assert.Contains("L'utente non ha i permessi per accedere a questa funzione.", ArchivioDiProva.ConDialoghiChiusi(Sub() vault.Show()).Single())
        vault.Dispose()
        ' With the password right, the default instance opens without dialogs.
        Assert.True(accesso.verifica_credenziali("ugo.password", "segreta1"))
        vault = Global.fennevia.My.MyProject.Forms.Archivio_Password
        Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() vault.Show()))
        vault.Close()

        Dim contatto As New Global.fennevia.rubrina_nuovo_contatto()
        contatto.salva.Text = "Aggiungi"
        ' A three-letter name gives a warning, and no contact is saved.
        contatto.nome_cognome.Text = "Ugo"
        contatto.tel.Text = "061234"
        Dim avvisi As List(Of String) = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(contatto, "salva_Click", contatto.salva))
        Assert.Contains("Verifica di aver inserito correttamente il 'Nome'", avvisi.Single())
        Assert.Equal(0, archivio.Conta("Select * From rubrica_email"))

        Dim password As New Global.fennevia.add_password()
        password.salva.Text = "Aggiungi"
        password.titolo.Text = "Banca"
        ' A three-character password is refused, and nothing reaches gestione_password.
        password.pass.Text = "abc"
        avvisi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(password, "bt_crea_Click", password.salva))
        Assert.Contains("Verifica di aver inserito correttamente la 'Password'", avvisi.Single())
        Assert.Equal(0, archivio.Conta("Select * From gestione_password"))
    End Sub

    <Fact>
    Public Sub Archivio_password_salva_cifrato_cerca_ed_esporta_in_pdf()
        entra_come_amministratore()
        Dim elenco As Global.fennevia.Archivio_Password = Global.fennevia.My.MyProject.Forms.Archivio_Password
        Try
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() elenco.Show()))
            ' "Aggiungi nuova password": la finestra "Crea Password" compilata e salvata.
            Dim nuova As Global.fennevia.add_password = Global.fennevia.My.MyProject.Forms.add_password
            ' The default add_password form, set for insertion and shown before it is filled in.
            nuova.salva.Text = "Aggiungi"
            nuova.Show()
            nuova.titolo.Text = "Banca online"
            nuova.username.Text = "mario.rossi"
            nuova.pass.Text = "Segreta!2026"
            nuova.descr.Text = "Conto corrente"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(nuova, "bt_crea_Click", nuova.salva)))

            Dim rs As ADODB.Recordset = archivio.Apri("Select * From gestione_password")
            ' The stored value must differ from the plain text and must not contain it.
            Dim cifrata As String = rs.Fields("pass").Value.ToString
            Assert.Equal("mario.rossi", rs.Fields("username").Value.ToString)
            rs.Close()
            ' Salvata cifrata: in chiaro la mostra solo il programma (modifica, stampa, PDF).
            Assert.NotEqual("Segreta!2026", cifrata)
            Assert.DoesNotContain("Segreta", cifrata)
            Assert.Equal({"Banca online"}, testi(elenco.ListView1))

            ' Doppio clic: la finestra si riapre con la password in chiaro e la sua icona scelta.
            Dim finestra As IntPtr = elenco.ListView1.Handle
            elenco.ListView1.Items(0).Selected = True
            ' The handler is not public and is called through reflection. The dialog it raises
            ' shows the password in clear.
            Dim metodo As Reflection.MethodInfo = elenco.GetType().GetMethod("ListView1_MouseDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Assert.Contains("Segreta!2026", ArchivioDiProva.ConDialoghiChiusi(Sub() metodo.Invoke(elenco, New Object() {elenco.ListView1, New Windows.Forms.MouseEventArgs(Windows.Forms.MouseButtons.Left, 2, 0, 0, 0)})).Single())
            nuova = Global.fennevia.My.MyProject.Forms.add_password
            Assert.Equal("Salva", nuova.salva.Text)
            ' Icon 0, chosen at insertion, is selected again.
            Assert.Equal("0", nuova.icona.SelectedItems(0).Text)

            ' posta matches nothing, while banca matches the saved entry ignoring case.
            elenco.cerca_nominativo.Text = "posta"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(elenco, "bt_cerca_Click", Nothing)))
            Assert.Empty(elenco.ListView1.Items)
            elenco.cerca_nominativo.Text = "banca"
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(elenco, "bt_cerca_Click", Nothing)))
            Assert.Equal({"Banca online"}, testi(elenco.ListView1))

            ' "Esporta la lista in PDF": le password in chiaro nel file scelto.
            Dim esportata As String = Path.Combine(archivio.cartella, "password.pdf")
            ' The PDF export goes to the preset file, with the passwords decrypted in it.
            elenco.SaveFileDialog1.FileName = esportata
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(elenco, "ButtonItem1_Click", Nothing))
            Dim testo As String = testo_pdf(esportata)
            Assert.Contains("Banca online", testo)
            Assert.Contains("Segreta!2026", testo)
        Finally
            elenco.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Gestione_qrcode_elenca_i_codici_con_la_carpetta_e_li_elimina()
        Dim id_carpetta As Integer = carpetta("Fornitori")
        Dim qr As New Global.fennevia.inserisci_e_genera_qrcode()
        ' Saves a code tied to the new folder and returns its id, which the list shows in column
        ' 0.
        Dim id_qr As Integer = qr.salvaqrcode("Fatture fornitori", "Fatture del mese", id_carpetta, 0, 0, 0, New Date(2030, 1, 31), "", 0, True)

        Dim f As New Global.fennevia.gestione_qrcode()
        Try
            f.Show()
            ' Timer1 carica la lista appena aperta la finestra.
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "Timer1_Tick", f.Timer1)))
            Assert.Equal({id_qr.ToString}, testi(f.ListView1))
            ' Column 3 holds the title and column 4 the folder name looked up from id_carpetta.
            Assert.Equal("Fatture fornitori", f.ListView1.Items(0).SubItems(3).Text)
            Assert.Equal("Fornitori", f.ListView1.Items(0).SubItems(4).Text)

            ' "Elimina" senza scelta avvisa; con la riga scelta e confermato la toglie.
            Assert.Contains("Devi selezionare un elemento", ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "ButtonX1_Click", Nothing)).Single())
            Dim finestra As IntPtr = f.ListView1.Handle
            f.ListView1.Items(0).Selected = True
            ' One confirmation dialog, after which both the table and the list are empty.
            Assert.Single(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "ButtonX1_Click", Nothing)))
            Assert.Equal(0, archivio.Conta("Select * From qrcode"))
            Assert.Empty(f.ListView1.Items)

            ' Un QR code di una carpetta che non c'è più avvisa, ma i codici dopo restano in lista.
            Call New Global.fennevia.inserisci_e_genera_qrcode().salvaqrcode("Vecchie fatture", "Fatture del mese", id_carpetta + 1000, 0, 0, 0, New Date(2030, 1, 31), "", 0, True)
            Call New Global.fennevia.inserisci_e_genera_qrcode().salvaqrcode("Fatture fornitori", "Fatture del mese", id_carpetta, 0, 0, 0, New Date(2030, 1, 31), "", 0, True)
            ' The failed folder lookup gives one error dialog, yet both codes are listed and the
            ' valid one still shows its folder.
            Assert.Contains("Errore sul controllo degli ID", ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "Timer1_Tick", f.Timer1)).Single())
            Assert.Equal(2, f.ListView1.Items.Count)
            Assert.Equal("Fornitori", f.ListView1.Items(1).SubItems(4).Text)
        Finally
            f.Close()
        End Try
    End Sub
End Class
