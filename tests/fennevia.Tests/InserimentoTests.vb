Imports System.IO
Imports System.Windows.Forms
Imports Xunit
Imports iTextSharp.text.pdf

''' <summary>
''' Inserimento di documenti e memo con i form del programma (inseriscidocumenti, inseriscipiudocumenti,
''' inseriscitramitenaps2, drag_and_drop, add_allegati, inseriscimemo, aggiungi_email_entrata_outlook)
''' su una copia fresca del database spedito e una cartella documenti temporanea.
''' </summary>
<Collection("database")>
Public Class InserimentoTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance of the test class for each Fact, so every test gets its own
    ''' ArchivioDiProva, which Dispose releases afterwards.
    ''' </summary>
    Private ReadOnly archivio As New ArchivioDiProva()
    ''' <summary>
    ''' Field initializers run in declaration order, so archivio already exists here and the source
    ''' folder sits inside its cartella. Tests build every input file here before inserting it,
    ''' which keeps source copies apart from the archived copies under cartella_documenti.
    ''' </summary>
    Private ReadOnly file_di_prova As String = Path.Combine(archivio.cartella, "origine")

    ''' <summary>
    ''' Forms reached through My.Forms are default instances shared by every test in the process, so
    ''' this constructor puts the state they depend on back to known values before each test.
    ''' </summary>
    Public Sub New()
        ' CreateDirectory does nothing if the folder already exists, and the helpers that write
        ' files into file_di_prova need it to be there.
        Directory.CreateDirectory(file_di_prova)
        ' Come fa principale all'avvio: le impostazioni si leggono dalla cartella del programma.
        Global.fennevia.My.MyProject.Forms.principale.patch_avvioapplicazione = Application.StartupPath
        ' The insertion tests expect the autore column of each saved row to start with
        ' "Amministratore / ", so the same user name is placed on principale before every test.
        Global.fennevia.My.MyProject.Forms.principale.label_txt_user.Text = "Amministratore"
        ' Cleared on every construction so that a value left on the shared principale by an
        ' earlier test does not carry over.
        Global.fennevia.My.MyProject.Forms.principale.appoggiocategoria = ""
        ' Logs in as the administrator account before each test, as the program would after its
        ' login window.
        Global.fennevia.My.MyProject.Forms.login.verifica_credenziali("Amministratore", "admin")
        ArchivioDiProva.Caricamento.vis_categorie.Text = "0"
        ' Le chiavi che l'avvio (loading) scrive quando mancano, con i loro valori iniziali.
        Dim ini As String = Application.StartupPath & "\impostazioni.ini"
        ' The other test class reads back [Autosave] values where 0 means automatic saving is on,
        ' so writing 1 for all four cloud targets keeps automatic cloud saving off during
        ' insertion.
        For Each chiave As String In {"autosavedropbox", "autosaveonedrive", "autosavegoogledrive", "autosavepersonalizzato"}
            ArchivioDiProva.Caricamento.scrivi_ini(ini, "Autosave", chiave, 1)
        Next
        ' Reset on every test because later assertions expect the first document saved in a test
        ' to get protocol 1, and the next ones 2 and 3 in the order they were added.
        ArchivioDiProva.Caricamento.scrivi_ini(ini, "pdf", "numero_protocollo", 0)
        ' The WINANSI stamp test rewrites this key with a different last part, so it is restored
        ' here for every other test.
        ArchivioDiProva.Caricamento.scrivi_ini(ini, "pdf", "impostazioniimprimi", "8|nero|helvetica")
        ' This follows the same convention as guida_drag in the drag-and-drop test, where 1 is the
        ' value written once the user asks not to see the guide again.
        ArchivioDiProva.Caricamento.scrivi_ini(ini, "generale", "guida_inserisci", 1)
    End Sub

    ''' <summary>
    ''' Disposing the default inseriscidocumenti makes My.Forms build a new one the next time a test
    ''' asks for it. Without this, the next test would inherit this test's lists, fields and folder
    ''' choice.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Global.fennevia.My.MyProject.Forms.inseriscidocumenti.Dispose()
        archivio.Dispose()
    End Sub

    ' --- preparazione -------------------------------------------------------------------------

    Private Function crea_carpetta(ByVal nome As String) As Integer
        ' Adds the folder as a new row of categorie through an ADODB recordset, and then reads
        ' back the id that the database assigned to it.
        Dim rs As ADODB.Recordset = archivio.Apri("categorie")
        rs.AddNew()
        rs.Fields("categorie").Value = nome
        ' Written as the string "0", like the other columns set here.
        rs.Fields("icona").Value = "0"
        rs.Update()
        rs.Close()
        ' This relies on ids growing with each insert. The database collection runs these tests
        ' one at a time, so the newest row is the one just added.
        rs = archivio.Apri("Select TOP 1 id From categorie ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ''' <summary>
    ''' Builds a one-page A4 PDF with a single paragraph and returns its path inside file_di_prova.
    ''' iTextSharp refuses metadata once the document is open, so the writer and the optional
    ''' keywords are set before Open.
    ''' </summary>
    Private Function crea_pdf(ByVal nome As String, ByVal testo As String, Optional ByVal parole_chiave As String = Nothing) As String
        Dim percorso As String = Path.Combine(file_di_prova, nome)
        Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        Using uscita As New FileStream(percorso, FileMode.Create)
            PdfWriter.GetInstance(documento, uscita)
            If parole_chiave IsNot Nothing Then documento.AddKeywords(parole_chiave)
            documento.Open()
            documento.Add(New iTextSharp.text.Paragraph(testo))
            documento.Close()
        End Using
        ' The path is what the tests later compare byte for byte, or search for text, against the
        ' archived copy.
        Return percorso
    End Function

    ''' <summary>Un pdf la cui copia sbloccata (quella che "Aggiungi da File" copia a blocchi di 1024 byte) è lunga 1024*k+1 byte.</summary>
    Private Function crea_pdf_lungo_1024k_piu_1(ByVal nome As String) As String
        ' Every attempt overwrites this same unlocked copy. Only its length matters; the file kept
        ' for the test is the one under file_di_prova.
        Dim sbloccato As String = Path.Combine(archivio.cartella, "sbloccato.pdf")
        ' Padding goes into the PDF keywords, which grows the file without changing the visible
        ' text "Lettera".
        Dim riempimento As Integer = 0
        ' Up to five attempts are made, because growing the keywords by n characters need not grow
        ' the unlocked file by exactly n bytes, so the length is measured again each time.
        For tentativo As Integer = 1 To 5
            Dim percorso As String = crea_pdf(nome, "Lettera", New String("x"c, riempimento))
            Global.fennevia.unlock_pdf.sblocca_pdf(percorso, sbloccato)
            ' resto is how far the unlocked length is past a value of the form 1024*k+1. For
            ' example, a length of 5000 gives 4999 mod 1024 = 903, so the padding grows by 121 to
            ' aim at 5121 = 1024*5+1.
            Dim resto As Long = (New FileInfo(sbloccato).Length - 1) Mod 1024
            ' When the remainder is 0, the last block of the 1024-byte copy holds exactly one
            ' byte, which is the case the multi-page test needs.
            If resto = 0 Then Return percorso
            riempimento += CInt(1024 - resto)
        Next
        ' Reached only when five attempts never land on the right length, so the test fails here
        ' rather than later on a misleading byte comparison.
        Throw New InvalidOperationException("Nessun pdf di 1024*k+1 byte")
    End Function

    ''' <summary>Un .docx minimo con il paragrafo "Contratto di locazione".</summary>
    Private Const DOCX_MINIMO As String = "UEsDBBQAAAAIAJILj13mdcR+0gAAAIsBAAATAAAAW0NvbnRlbnRfVHlwZXNdLnhtbH2QvVLDMAzHX8XnlasVGBh6SToAKzD0BXSOkvjw11luad++Sls6cIVR+n/8ZLebQ/BqT4Vdip1+NI3e9O32mImVKJE7Pdea1wBsZwrIJmWKooypBKwylgky2i+cCJ6a5hlsipViXdWlQ/ftK42481W9HWR9oRTyrNXLxbiwOo05e2exig77OPyirK4EI8mzh2eX+UEMGu4SFuVvwDX3Ic8ubiD1iaW+YxAXfKcywJDsLkjS/F9z5840js7SLb+05ZIsMbs4BW9uSkAXf+6H83f3J1BLAwQUAAAACACSC49dXzOVUpUAAAAHAQAACwAAAF9yZWxzLy5yZWxzjc87DsIwDAbgq0Q+QJ0yMKCmXVi6Ii4QJW5T0TzkhNftycBAEQOjf//6LHfDw6/iRpyXGBS0jYSh70606lKD7JaURW2ErMCVkg6I2TjyOjcxUaibKbLXpY48Y9LmomfCnZR75E8DtqYYrQIebQvi/Ez0jx2naTF0jObqKZQfJ74aVdY8U1Fwj2zRvuOmsoB9h5sX+xdQSwMEFAAAAAgAkguPXVQT3W6LAAAAvQAAABEAAAB3b3JkL2RvY3VtZW50LnhtbEWOSw7CMAxErxLlAHVhwaLqZ8FJQhLaSI0dOYYApycpCzbPGj15NOPyirt6es6BcNKnrtfLPJbBkX1Ej6KqxjyUSW8iaQDIdvPR5I6Sx+ruxNFIjbxCIXaJyfqcA65xh3PfXyCagLpV3si9200N3CDzlVDYiJByQe1kzafO8CM018gH08HfP/y3zV9QSwECFAMUAAAACACSC49d5nXEftIAAACLAQAAEwAAAAAAAAAAAAAAgAEAAAAAW0NvbnRlbnRfVHlwZXNdLnhtbFBLAQIUAxQAAAAIAJILj11fM5VSlQAAAAcBAAALAAAAAAAAAAAAAACAAQMBAABfcmVscy8ucmVsc1BLAQIUAxQAAAAIAJILj11UE91uiwAAAL0AAAARAAAAAAAAAAAAAACAAcEBAAB3b3JkL2RvY3VtZW50LnhtbFBLBQYAAAAAAwADALkAAAB7AgAAAAA="

    ''' <summary>
    ''' Collects the text of every page in page order, with a line feed after each, so callers can
    ''' check both that text is present and which text comes first.
    ''' </summary>
    Private Function testo_pdf(ByVal percorso As String) As String
        Dim lettore As New PdfReader(percorso)
        Try
            Dim testo As String = ""
            For p As Integer = 1 To lettore.NumberOfPages
                testo &= iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(lettore, p) & vbLf
            Next
            Return testo
        Finally
            ' Closing in Finally releases the file even when extraction throws, so the
            ' ArchivioDiProva cleanup can delete it afterwards.
            lettore.Close()
        End Try
    End Function

    ''' <summary>Apre Nuovo Documento come lo apre principale (istanza predefinita), senza bloccare il test.</summary>
    Private Function apri_nuovo_documento() As Global.fennevia.inseriscidocumenti
        ' This takes the default instance, the same object principale would open and the one the
        ' other forms in these tests look up, not a new form.
        Dim f As Global.fennevia.inseriscidocumenti = Global.fennevia.My.MyProject.Forms.inseriscidocumenti
        ' Show runs the form's Load code. Wrapping it in ConDialoghiChiusi closes any message box
        ' raised there, so the test is not blocked, and the messages it returns are discarded
        ' here.
        ArchivioDiProva.ConDialoghiChiusi(Sub() f.Show())
        Return f
    End Function

    ''' <summary>Il file scelto con "Inserisci file" (la finestra di apertura del sistema non si pilota qui).</summary>
    Private Shared Sub scegli_file(ByVal f As Global.fennevia.inseriscidocumenti, ByVal percorso As String)
        ' Writing the text box stands in for the system open dialog; the add handler then takes
        ' the path from this field.
        f.FileName.Text = percorso
    End Sub

    ''' <summary>La carpetta scelta (se data: dopo ogni aggiunta la finestra torna alla prima), titolo, "Aggiungi alla lista".</summary>
    Private Shared Sub aggiungi_alla_lista(ByVal f As Global.fennevia.inseriscidocumenti, ByVal titolo As String, Optional ByVal carpetta As String = Nothing)
        ' The folder is set only when one is given. Calls that pass nothing leave whatever folder
        ' the window currently shows.
        If carpetta IsNot Nothing Then f.combo_carpetta.Text = carpetta
        f.titolo_documento.Text = titolo
        ' Runs the "Aggiungi alla lista" click handler with its dialogs closed. Any warnings are
        ' dropped; tests that need them call the handler themselves.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "bt_aggiungi_documento_Click", f.bt_aggiungi_documento))
    End Sub

    Private Shared Function salva(ByVal f As Global.fennevia.inseriscidocumenti) As List(Of String)
        ' The list of closed dialog messages is returned so callers can assert that saving raised
        ' no warning, or look for a specific one.
        Return ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "salva_Click_1", f.salva))
    End Function

    Private Function crea_immagine(ByVal percorso As String, ByVal disegna As Action(Of Drawing.Graphics)) As String
        ' 1240x1754 pixels at 150 dpi is about 8.27x11.69 inches, an A4 page, so a scanned image
        ' converts to a page of that size.
        Using foglio As New Drawing.Bitmap(1240, 1754)
            foglio.SetResolution(150, 150)
            Using g As Drawing.Graphics = Drawing.Graphics.FromImage(foglio)
                ' The white background stands in for blank paper; only what disegna draws, a black
                ' box or a QR code, shows on it.
                g.Clear(Drawing.Color.White)
                disegna(g)
            End Using
            foglio.Save(percorso, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return percorso
    End Function

    ''' <summary>"Avvia" della finestra di scansione, con le pagine dello scanner nella cartella data.</summary>
    Private Sub scansiona(ByVal pagine As String)
        ' The folder of page images travels to the scanning window through this environment
        ' variable.
        Environment.SetEnvironmentVariable("FENNEVIA_SCANNER", pagine)
        Try
            ' After each scan the default instance is disposed, so every call gets a fresh
            ' scanning form.
            Dim naps As Global.fennevia.inseriscitramitenaps2 = Global.fennevia.My.MyProject.Forms.inseriscitramitenaps2
            ArchivioDiProva.ConDialoghiChiusi(Sub()
                                                  ' The form is never shown, so its Load handler is
                                                  ' run by hand before the start button to do its
                                                  ' set-up first.
                                                  ArchivioDiProva.Esegui(naps, "acquisizione_naps2_Load", naps)
                                                  ArchivioDiProva.Esegui(naps, "ButtonX1_Click", naps.ButtonX1)
                                              End Sub)
            naps.Dispose()
        Finally
            ' Cleared in Finally, so that even if a handler throws, later tests never inherit a
            ' scanner folder.
            Environment.SetEnvironmentVariable("FENNEVIA_SCANNER", Nothing)
        End Try
    End Sub

    Private Function riga_doc(ByVal titolo As String) As ADODB.Recordset
        ' Looks a document up by its descrizione, the title typed in the window. Titles used by
        ' these tests are unique within a test.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From doc where descrizione='" & titolo & "'")
        ' The assertion message names the missing title, which is clearer than the EOF error the
        ' first Fields access would otherwise raise. The open recordset is returned, and callers
        ' close it.
        Assert.False(rs.EOF, "Nessuna riga di doc per " & titolo)
        Return rs
    End Function

    ' --- lavori ------------------------------------------------------------------------------

    <Fact>
    Public Sub Nuovo_Documento_con_pdf_docx_e_xls_diventano_righe_di_doc_coi_loro_file_protocollati()
        ' The id is kept so the test can check that every saved row points at this folder through
        ' id_carpetta.
        Dim id_carpetta As Integer = crea_carpetta("Contratti")
        Dim docx As String = Path.Combine(file_di_prova, "contratto.docx")
        ' The bytes come from the DOCX_MINIMO constant; the later conversion test checks its text
        ' after turning it into a PDF.
        File.WriteAllBytes(docx, Convert.FromBase64String(DOCX_MINIMO))
        Dim xls As String = Path.Combine(file_di_prova, "bilancio.xls")
        ' This is tab-separated text under an .xls name. Here only a byte-for-byte round trip is
        ' checked, so its content does not matter.
        File.WriteAllText(xls, "Voce" & vbTab & "Importo" & vbLf & "Affitto" & vbTab & "1200" & vbLf)
        Dim f = apri_nuovo_documento()
        scegli_file(f, crea_pdf("fattura.pdf", "Fattura 12"))
        aggiungi_alla_lista(f, "Fattura dodici", "Contratti")
        scegli_file(f, docx)
        aggiungi_alla_lista(f, "Contratto locazione", "Contratti")
        scegli_file(f, xls)
        aggiungi_alla_lista(f, "Bilancio annuale", "Contratti")
        ' All three entries must be in the list before one Salva stores them together.
        Assert.Equal(3, f.lista_documenti_da_salvare.Items.Count)
        salva(f)

        ' The expected protocol starts at 0 and grows with the loop. This matches the
        ' numero_protocollo reset in the constructor and the order in which the files were added.
        Dim protocollo As Integer = 0
        For Each atteso In {Tuple.Create("Fattura dodici", ".pdf", "fattura.pdf"), Tuple.Create("Contratto locazione", ".docx", "contratto.docx"), Tuple.Create("Bilancio annuale", ".xls", "bilancio.xls")}
            protocollo += 1
            Dim rs As ADODB.Recordset = riga_doc(atteso.Item1)
            Dim id As Integer = CInt(rs.Fields("id").Value)
            Dim nome As String = rs.Fields("documento").Value.ToString
            Assert.Equal("Contratti", rs.Fields("categorie").Value.ToString)
            Assert.Equal(id_carpetta, CInt(rs.Fields("id_carpetta").Value))
            Assert.Equal(protocollo, CInt(rs.Fields("numeroprotocollo").Value))
            Assert.Equal(Year(Now), CInt(rs.Fields("annoprotocollo").Value))
            ' The archived name joins id, protocol and year. For example, id 5 with protocol 2
            ' must start with "ID5-prot.2_" followed by the year and a dash.
            Assert.StartsWith("ID" & id & "-prot." & protocollo & "_" & Year(Now) & "-", nome)
            Assert.EndsWith(atteso.Item2, nome)
            Assert.StartsWith("Amministratore / ", rs.Fields("autore").Value.ToString)
            Dim archiviato As String = Path.Combine(archivio.cartella_documenti, nome)
            ' The archived file must be identical to its source: no conversion or stamp is applied
            ' to any of the three formats.
            Assert.Equal(File.ReadAllBytes(Path.Combine(file_di_prova, atteso.Item3)), File.ReadAllBytes(archiviato))
            ' The stored checksum is compared with the one principale computes from the archived
            ' file, so the column matches what ended up on disk.
            Assert.Equal(Global.fennevia.principale.CreateMD5StringFromFile(archiviato), rs.Fields("documento_md5").Value.ToString)
            rs.Close()
        Next
    End Sub

    ''' <summary>
    ''' The two converters are called directly, without the multi-page window, and their output
    ''' names are relative.
    ''' </summary>
    <Fact>
    Public Sub Word_ed_Excel_importati_in_piu_pagine_diventano_pdf_col_loro_testo()
        ' Come "Aggiungi da File" di inseriscipiudocumenti: il file va convertito in temp\<nome>.pdf.
        Dim docx As String = Path.Combine(file_di_prova, "contratto.docx")
        File.WriteAllBytes(docx, Convert.FromBase64String(DOCX_MINIMO))
        Dim xls As String = Path.Combine(file_di_prova, "bilancio.xls")
        File.WriteAllText(xls, "Voce" & vbTab & "Importo" & vbLf & "Affitto" & vbTab & "1200" & vbLf)
        ' Both conversions run inside one ConDialoghiChiusi, so a message box from either does not
        ' block the test.
        Dim conversione As New Global.fennevia.conversione_pdf()
        ArchivioDiProva.ConDialoghiChiusi(Sub()
                                              conversione.converti_doc_txt_xps(docx, "temp\Temp_doc", "temp")
                                              conversione.converti_xls(xls, "temp\Temp_xls")
                                          End Sub)
        ' The relative target "temp\Temp_doc" ends up as Temp_doc.pdf in the temp folder under
        ' cartella_documenti. The text check shows the content came through the conversion.
        Assert.Contains("Contratto di locazione", testo_pdf(Path.Combine(archivio.cartella_documenti, "temp", "Temp_doc.pdf")))
        Assert.Contains("Affitto", testo_pdf(Path.Combine(archivio.cartella_documenti, "temp", "Temp_xls.pdf")))
    End Sub

    <Fact>
    Public Sub Scansione_con_naps2_diventa_un_documento_pdf_della_pagina_acquisita()
        ' The folder must exist before saving, even though this test never chooses it.
        crea_carpetta("Contratti")
        Dim pagine As String = Path.Combine(archivio.cartella, "scanner")
        Directory.CreateDirectory(pagine)
        ' A single page with a black box, placed where the scanning form looks because of the
        ' folder passed to scansiona.
        crea_immagine(Path.Combine(pagine, "pagina1.png"), Sub(g) g.FillRectangle(Drawing.Brushes.Black, 100, 100, 400, 200))
        Dim f = apri_nuovo_documento()
        scansiona(pagine)
        ' After the scan the window's file field points at a PDF, which is what "Aggiungi alla
        ' lista" then archives.
        Assert.EndsWith(".pdf", f.FileName.Text)
        aggiungi_alla_lista(f, "Lettera scansionata")
        salva(f)

        Dim rs As ADODB.Recordset = riga_doc("Lettera scansionata")
        Dim lettore As New PdfReader(Path.Combine(archivio.cartella_documenti, rs.Fields("documento").Value.ToString))
        ' A single page image must become a PDF of exactly one page.
        Assert.Equal(1, lettore.NumberOfPages)
        lettore.Close()
        rs.Close()
    End Sub

    <Fact>
    Public Sub Una_copertina_col_qrcode_compila_titolo_note_e_promemoria_dalla_tabella_qrcode()
        ' The QR row stores this folder's id. A second folder, Altro, is created so the window can
        ' start on a different one.
        Dim id_carpetta As Integer = crea_carpetta("Fatture")
        crea_carpetta("Altro")
        Dim qr As New Global.fennevia.inserisci_e_genera_qrcode()
        ' salvaqrcode stores title, notes, folder, reminder date, reminder text and days-before in
        ' the qrcode table, and returns the new row id.
        Dim id As Integer = qr.salvaqrcode("Fatture fornitori", "Fatture del mese", id_carpetta, 0, 0, 0, New Date(2030, 1, 31, 9, 0, 0), "Pagare le fatture", 6, False)
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From qrcode where id = " & id)
        ' The value drawn in the QR image is the row's codice column, not its id, so it is read
        ' back from the table.
        Dim codice As String = rs.Fields("codice").Value.ToString
        rs.Close()
        Dim pagine As String = Path.Combine(archivio.cartella, "scanner")
        Directory.CreateDirectory(pagine)
        crea_immagine(Path.Combine(pagine, "copertina.png"), Sub(g)
                                                                  ' The QR bitmap is drawn at its own size, near the
                                                                  ' top right of the page, and disposed once drawn.
                                                                  Using immagine As Drawing.Bitmap = qr.generaqrcode(codice)
                                                                      g.DrawImage(immagine, 800, 100, immagine.Width, immagine.Height)
                                                                  End Using
                                                              End Sub)
        Dim f = apri_nuovo_documento()
        ' The window starts on Altro so that the final assertion shows the folder came from the QR
        ' row and not from the window's previous choice.
        f.combo_carpetta.Text = "Altro"
        ' QR reading must be switched on before scanning; otherwise the scanned page is just a
        ' page.
        f.ck_qrcode.Checked = True
        scansiona(pagine)

        ' Every field asserted below comes from the qrcode row saved above, read back through the
        ' code printed on the scanned cover.
        Assert.Equal("Fatture fornitori", f.titolo_documento.Text)
        Assert.Equal("Fatture del mese", f.note_del_documento.Text)
        Assert.Equal("Pagare le fatture", f.testo_promemoria.Text)
        Assert.Equal("6", f.giorni_prima_da_ricordare.Text)
        Assert.Equal(New Date(2030, 1, 31, 9, 0, 0), f.data_promemoria.Value)
        Assert.Equal("Fatture", f.combo_carpetta.Text)
    End Sub

    <Fact>
    Public Sub Una_email_di_outlook_archiviata_diventa_un_documento_col_suo_allegato()
        crea_carpetta("Corrispondenza")
        Dim posta As String = Path.Combine(archivio.cartella, "posta")
        Directory.CreateDirectory(posta)
        ' MimeKit builds a message with an HTML body and one PDF attachment, written as an .eml
        ' file into the folder the Outlook window is pointed at.
        Dim messaggio As New MimeKit.MimeMessage()
        messaggio.From.Add(New MimeKit.MailboxAddress("Mario Rossi", "mario@esempio.it"))
        messaggio.To.Add(New MimeKit.MailboxAddress("Ufficio", "ufficio@esempio.it"))
        messaggio.Subject = "Preventivo lavori"
        messaggio.Date = New DateTimeOffset(2026, 3, 2, 10, 0, 0, TimeSpan.Zero)
        Dim corpo As New MimeKit.BodyBuilder With {.HtmlBody = "<html><body><p>Buongiorno, in allegato il preventivo.</p></body></html>"}
        corpo.Attachments.Add(crea_pdf("preventivo.pdf", "Preventivo 2026"))
        messaggio.Body = corpo.ToMessageBody()
        messaggio.WriteTo(Path.Combine(posta, "preventivo.eml"))
        ' The mail folder is passed to the Outlook window through this environment variable, which
        ' the Finally below clears.
        Environment.SetEnvironmentVariable("FENNEVIA_OUTLOOK_EML", posta)
        Try
            Dim f = apri_nuovo_documento()
            Dim o As Global.fennevia.aggiungi_email_entrata_outlook = Global.fennevia.My.MyProject.Forms.aggiungi_email_entrata_outlook
            ' With flag "inserisci", the import fills the open Nuovo Documento window, which is
            ' why apri_nuovo_documento runs first.
            o.flag = "inserisci"
            ArchivioDiProva.ConDialoghiChiusi(Sub()
                         o.Show()
                         ' The profile is loaded, and then ButtonItem2_Click lists the messages.
                         ' The folder holds one .eml file, and exactly one row is expected.
                         o.caricaprofilooutlook()
                         ArchivioDiProva.Esegui(o, "ButtonItem2_Click", Nothing)
                     End Sub)
            Assert.Equal(1, o.listview1.Items.Count)
            o.listview1.Items(0).Selected = True
            ' ButtonItem1_Click_2 imports the selected message into the document window's
            ' attachments.
            ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(o, "ButtonItem1_Click_2", Nothing))
            o.Dispose()
            ' Allegati: la mail salvata (.msg) e il file che aveva allegato.
            Assert.Equal(2, f.lista_allegati.Items.Count)
            aggiungi_alla_lista(f, "Preventivo lavori")
            salva(f)
        Finally
            ' Cleared even when an assertion above fails, so later tests do not read mail from
            ' this folder.
            Environment.SetEnvironmentVariable("FENNEVIA_OUTLOOK_EML", Nothing)
        End Try

        Dim rs As ADODB.Recordset = riga_doc("Preventivo lavori")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        ' The archived document is a PDF of the mail, with the HTML body text in it, while
        ' legame_di_riferimento_con_email must not be empty.
        Assert.Contains("Buongiorno", testo_pdf(Path.Combine(archivio.cartella_documenti, rs.Fields("documento").Value.ToString)))
        Assert.False(String.IsNullOrEmpty(rs.Fields("legame_di_riferimento_con_email").Value.ToString))
        rs.Close()
        ' The attachment row is found by document id and by a title equal to the attached file's
        ' name without ".pdf".
        rs = archivio.Apri("Select * From allegati where id_documento = " & id & " and titoloallegato = 'preventivo'")
        Assert.False(rs.EOF)
        Assert.Contains("Preventivo 2026", testo_pdf(Path.Combine(archivio.cartella_documenti, rs.Fields("percorso_allegato").Value.ToString)))
        rs.Close()
    End Sub

    <Fact>
    Public Sub Piu_pagine_unisce_i_file_in_un_solo_pdf_che_torna_nel_documento()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        ' page is set to the value the multi-page window expects when it was opened from Nuovo
        ' Documento. Its spelling is used as it stands.
        Dim piu As Global.fennevia.inseriscipiudocumenti = Global.fennevia.My.MyProject.Forms.inseriscipiudocumenti
        piu.page = "iseriscidocumento"
        ' Le pagine convertite che "Aggiungi da File" mette nella lista.
        piu.ListView1.Items.Add(crea_pdf("uno.pdf", "Prima parte"), 0)
        piu.ListView1.Items.Add(crea_pdf("due.pdf", "Seconda parte"), 0)
        ' KryptonButton2_Click is the window's save button. It merges the listed PDFs and hands
        ' the result back to the document window.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(piu, "KryptonButton2_Click", piu.salva))

        ' The merged file is written under cartella_documenti, and its path becomes the document
        ' window's file.
        Assert.StartsWith(archivio.cartella_documenti, f.FileName.Text)
        ' Il pdf unito non resta aperto: "Aggiungi alla lista" lo accetta e Salva lo archivia.
        aggiungi_alla_lista(f, "Due parti", "Contratti")
        salva(f)
        Dim archiviato As String = Path.Combine(archivio.cartella_documenti, riga_doc("Due parti").Fields("documento").Value.ToString)
        Dim lettore As New PdfReader(archiviato)
        Assert.Equal(2, lettore.NumberOfPages)
        lettore.Close()
        Dim testo As String = testo_pdf(archiviato)
        ' Page order must follow list order: the first part's text must come before the second
        ' part's.
        Assert.True(testo.IndexOf("Prima parte") < testo.IndexOf("Seconda parte"))

        ' Una sola immagine da "Aggiungi da File": il pdf convertito non resta aperto e Salva lo copia nel documento.
        ArchivioDiProva.Caricamento.livellocompressione.Text = "9"
        ' These two settings are changed on the shared loading and principale objects before the
        ' image case runs.
        Global.fennevia.My.MyProject.Forms.principale.dimensionimassimeunionefile = 60
        f = apri_nuovo_documento()
        ' The form is fetched again instead of reusing the old reference, because My.Forms returns
        ' a new default instance once the previous one has been disposed.
        piu = Global.fennevia.My.MyProject.Forms.inseriscipiudocumenti
        piu.page = "iseriscidocumento"
        ' Setting the dialog's FileName stands in for choosing the image in the open dialog that
        ' "Aggiungi da File" uses.
        piu.dlgapri.FileName = crea_immagine(Path.Combine(file_di_prova, "pagina.png"), Sub(g) g.FillRectangle(Drawing.Brushes.Black, 100, 100, 400, 200))
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(piu, "KryptonButton1_Click", piu.agg_file))
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(piu, "KryptonButton2_Click", piu.salva))
        ' The single image must come back as a one-page PDF, which the document window can open
        ' because the file is not left locked.
        lettore = New PdfReader(f.FileName.Text)
        Assert.Equal(1, lettore.NumberOfPages)
        lettore.Close()

        ' Un pdf da "Aggiungi da File" (copia a blocchi, [Upload_File] traferimento_file_windows=0) lungo 1024*k+1 byte
        ' una volta sbloccato: l'ultimo byte arriva anche nel documento.
        Global.fennevia.My.MyProject.Forms.principale.trasfermento_file_windows = 0
        ' Nessuna immagine di cui la finestra dei file faccia le miniature
        File.Delete(Path.Combine(file_di_prova, "pagina.png"))
        ' With the block copy selected above, the PDF whose unlocked copy is 1024*k+1 bytes long
        ' has a last block of a single byte.
        f = apri_nuovo_documento()
        piu = Global.fennevia.My.MyProject.Forms.inseriscipiudocumenti
        piu.page = "iseriscidocumento"
        piu.dlgapri.FileName = crea_pdf_lungo_1024k_piu_1("lettera.pdf")
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(piu, "KryptonButton1_Click", piu.agg_file))
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(piu, "KryptonButton2_Click", piu.salva))
        ' Single fails if temp holds no "*filetmp.pdf" file or more than one, so this picks out
        ' the unlocked copy made by "Aggiungi da File".
        Dim sbloccato As String = Directory.GetFiles(Path.Combine(archivio.cartella_documenti, "temp"), "*filetmp.pdf").Single()
        ' Equal bytes show that the final one-byte block was copied into the file handed to the
        ' document window.
        Assert.Equal(File.ReadAllBytes(sbloccato), File.ReadAllBytes(f.FileName.Text))

        ' La sola pagina della lista non c'è più: Salva mostra l'errore e non consegna un file mancante.
        f = apri_nuovo_documento()
        ' The document window's file is recorded before saving, so the test can check that a
        ' failed save leaves it alone.
        Dim prima As String = f.FileName.Text
        piu = Global.fennevia.My.MyProject.Forms.inseriscipiudocumenti
        piu.page = "iseriscidocumento"
        ' This path was never created, so the only list entry points at a missing file.
        piu.ListView1.Items.Add(Path.Combine(file_di_prova, "sparita.pdf"), 0)
        ' Exactly one dialog message is expected, and it must name the missing file.
        Assert.Contains("sparita.pdf", ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(piu, "KryptonButton2_Click", piu.salva)).Single())
        Assert.Equal(prima, f.FileName.Text)
    End Sub

    <Fact>
    Public Sub File_rilasciati_sul_drag_and_drop_diventano_documenti_col_titolo_del_file()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        ' The title option makes each dropped file's name, without extension, its title. The auto
        ' option adds the dropped files to the list without further steps.
        f.ck_titolo.Checked = True
        f.ck_inserisci_salvati_auto.Checked = True
        Dim file() As String = {crea_pdf("Preventivo 7.pdf", "Preventivo"), crea_pdf("Ordine 9.pdf", "Ordine")}
        ' The DataObject carries the two paths in the FileDrop format, as Explorer supplies them
        ' on a real drop.
        Dim rilascio As New DragEventArgs(New DataObject(DataFormats.FileDrop, file), 0, 10, 10, DragDropEffects.Copy, DragDropEffects.Copy)
        ' OnDragDrop is a protected Control method, so it is invoked through reflection on the
        ' drop button to raise DragDrop as a real drop would.
        ArchivioDiProva.ConDialoghiChiusi(Sub() GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f.bt_drag_and_drop_, New Object() {rilascio}))
        Assert.Equal(2, f.lista_documenti_da_salvare.Items.Count)
        salva(f)

        ' The titles "Preventivo 7" and "Ordine 9" come from the file names with ".pdf" removed.
        Assert.Contains("Preventivo", testo_pdf(Path.Combine(archivio.cartella_documenti, riga_doc("Preventivo 7").Fields("documento").Value.ToString)))
        Assert.Contains("Ordine", testo_pdf(Path.Combine(archivio.cartella_documenti, riga_doc("Ordine 9").Fields("documento").Value.ToString)))
    End Sub

    <Fact>
    Public Sub La_guida_del_drag_and_drop_si_apre_finche_non_si_chiede_di_non_rivederla()
        Dim ini As String = Application.StartupPath & "\impostazioni.ini"
        ' Value 0 means the guide is still shown; ticking the box below changes it to 1.
        ArchivioDiProva.Caricamento.scrivi_ini(ini, "generale", "guida_drag", 0)
        Dim f As New Global.fennevia.drag_and_drop()
        Try
            f.Show()
            ' Single requires exactly one guide window open after Show.
            Dim guida As Global.fennevia.guida_drag = Application.OpenForms.OfType(Of Global.fennevia.guida_drag)().Single()
            ' "Non visualizzare più questa pagina"
            guida.visualizza.Checked = True
            ' The ini file is read before the form is closed, so the value must already be written
            ' when the box is ticked, not when the guide closes.
            Assert.Equal("1", CStr(ArchivioDiProva.Caricamento.leggi_ini(ini, "generale", "guida_drag")))
        Finally
            f.Dispose()
        End Try
        f = New Global.fennevia.drag_and_drop()
        Try
            f.Show()
            ' With the key now 1, a new drag_and_drop window opens without its guide.
            Assert.Empty(Application.OpenForms.OfType(Of Global.fennevia.guida_drag)())
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub Gli_allegati_del_documento_diventano_righe_di_allegati_coi_file_rinominati()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        scegli_file(f, crea_pdf("contratto.pdf", "Contratto"))
        ' "Aggiungi da File": il file scelto nella finestra di apertura, Invio (Sì) sul titolo uguale al nome.
        f.Allegati.FileName = crea_pdf("planimetria.pdf", "Planimetria")
        Dim allegati As Global.fennevia.add_allegati = Global.fennevia.My.MyProject.Forms.add_allegati
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(allegati, "agg_file_Click", allegati.agg_file))
        ' The counter shows the number of attachments as four digits, so one attachment reads
        ' "0001".
        Assert.Equal("Allegati ( 0001 )", f.tot_allegati.Text)
        aggiungi_alla_lista(f, "Contratto con allegato")
        salva(f)

        Dim rs As ADODB.Recordset = riga_doc("Contratto con allegato")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        rs = archivio.Apri("Select * From allegati where id_documento = " & id)
        Assert.False(rs.EOF)
        ' The attachment title is the file name without its extension.
        Assert.Equal("planimetria", rs.Fields("titoloallegato").Value.ToString)
        Dim nome As String = rs.Fields("percorso_allegato").Value.ToString
        ' Archived attachments are renamed to the document's ID and protocol, followed by the
        ' original name and "_allegato_".
        Assert.StartsWith("ID" & id & "-prot.", nome)
        Assert.Contains("-planimetria_allegato_", nome)
        Assert.Contains("Planimetria", testo_pdf(Path.Combine(archivio.cartella_documenti, nome)))
        ' As for documents, the stored checksum must match the attachment file that ended up on
        ' disk.
        Assert.Equal(Global.fennevia.principale.CreateMD5StringFromFile(Path.Combine(archivio.cartella_documenti, nome)), rs.Fields("documento_md5").Value.ToString)
        rs.Close()
    End Sub

    <Fact>
    Public Sub Il_promemoria_del_nuovo_documento_si_salva_con_la_riga()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        scegli_file(f, crea_pdf("bollo.pdf", "Bollo"))
        ' The reminder fields are filled before the add, so they travel with this list entry into
        ' the doc row.
        f.testo_promemoria.Text = "Pagare il bollo"
        f.data_promemoria.Value = New Date(2030, 5, 1, 9, 30, 0)
        f.giorni_prima_da_ricordare.Text = "7"
        aggiungi_alla_lista(f, "Bollo auto")
        salva(f)

        Dim rs As ADODB.Recordset = riga_doc("Bollo auto")
        Assert.True(CBool(rs.Fields("ricorda").Value))
        Assert.Equal("Pagare il bollo", rs.Fields("testo").Value.ToString)
        Assert.Equal(New Date(2030, 5, 1, 9, 30, 0), CDate(rs.Fields("datascadenza").Value))
        ' Typed as the text "7", it is stored in a numeric column.
        Assert.Equal(7, CInt(rs.Fields("giorni_promemoria").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub Scadenza_dalla_barra_fa_un_evento_da_ricordare()
        crea_carpetta("Contratti")
        ' L'agenda risulta già attiva: "Scadenza" non la propone.
        Dim agenda As String = Path.Combine(Application.StartupPath, "Gestione Eventi.lnk")
        ' The test creates an empty shortcut file only when none exists, and removes only what it
        ' created, so a real installation's shortcut stays in place.
        Dim agenda_presente As Boolean = File.Exists(agenda)
        If Not agenda_presente Then File.WriteAllText(agenda, "")
        Try
            Dim f = apri_nuovo_documento()
            scegli_file(f, crea_pdf("imu.pdf", "IMU"))
            ' With the shortcut present, Scadenza must open no dialog. It switches the folder to
            ' "Eventi da ricordare".
            Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() f.p_scadenza.PerformClick()))
            Assert.Equal("Eventi da ricordare", f.combo_carpetta.Text)
            ' Il pulsante sta nella finestra; il promemoria davanti non copre i campi del documento rimasti attivi.
            Dim pulsante As Control = f.KryptonRibbon1.Controls.OfType(Of Button)().Single()
            ' The Scadenza button's rectangle, turned into form client coordinates, must lie
            ' inside the form's client area.
            Assert.True(f.ClientRectangle.Contains(f.RectangleToClient(pulsante.RectangleToScreen(pulsante.ClientRectangle))))
            For Each c As Control In f.Panel_principale.Controls
                ' Every enabled, visible control of the main panel other than a label is checked
                ' for overlap with the reminder panel. The control name in the message shows which
                ' one overlaps.
                If c.Enabled AndAlso c.Visible AndAlso Not TypeOf c Is Label Then Assert.False(f.Panel_promemoria.Bounds.IntersectsWith(f.RectangleToClient(c.RectangleToScreen(c.ClientRectangle))), c.Name)
            Next
            f.testo_promemoria.Text = "Pagare l'IMU"
            f.data_promemoria.Value = New Date(2030, 6, 16, 9, 0, 0)
            aggiungi_alla_lista(f, "Acconto IMU")
            ' An empty list means saving raised no warning at all.
            Assert.Empty(salva(f))
        Finally
            If Not agenda_presente Then File.Delete(agenda)
        End Try

        ' The event folder's id is looked up by name, because this test never creates that folder
        ' itself.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From categorie where categorie='Eventi da ricordare'")
        Dim id_eventi As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        rs = riga_doc("Acconto IMU")
        Assert.Equal("Eventi da ricordare", rs.Fields("categorie").Value.ToString)
        Assert.Equal(id_eventi, CInt(rs.Fields("id_carpetta").Value))
        Assert.True(CBool(rs.Fields("ricorda").Value))
        Assert.Equal(New Date(2030, 6, 16, 9, 0, 0), CDate(rs.Fields("datascadenza").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub Il_timbro_protocollo_si_imprime_sul_pdf_archiviato()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        scegli_file(f, crea_pdf("ordine.pdf", "Ordine"))
        ' With the stamp ticked, the archived file is a stamped copy whose name ends in
        ' "timbro.pdf".
        f.ck_timbro_protocollo.Checked = True
        aggiungi_alla_lista(f, "Ordine timbrato", "Contratti")
        salva(f)

        Dim rs As ADODB.Recordset = riga_doc("Ordine timbrato")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        Dim nome As String = rs.Fields("documento").Value.ToString
        rs.Close()
        Assert.StartsWith("ID" & id & "-prot.1_" & Year(Now) & "-", nome)
        Assert.EndsWith("timbro.pdf", nome)
        Dim lettore As New PdfReader(Path.Combine(archivio.cartella_documenti, nome))
        ' The stamp is a form field named Protocollo. With id 3 and the first protocol, it reads
        ' "Doc.Num.3 -N.Prot. 1/" followed by the year and " - Contratti".
        Assert.Equal("Doc.Num." & id & " -N.Prot. 1/" & Year(Now) & " - Contratti", lettore.AcroFields.GetField("Protocollo"))
        lettore.Close()
    End Sub

    <Fact>
    Public Sub Il_timbro_col_carattere_WINANSI_si_imprime_dentro_la_prima_pagina()
        ' This key was set by the constructor, and here its last part is swapped for WINANSI
        ' before saving.
        ArchivioDiProva.Caricamento.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "impostazioniimprimi", "8|nero|WINANSI")
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        scegli_file(f, crea_pdf("ordine.pdf", "Ordine"))
        f.ck_timbro_protocollo.Checked = True
        aggiungi_alla_lista(f, "Ordine timbrato", "Contratti")
        salva(f)

        Dim rs As ADODB.Recordset = riga_doc("Ordine timbrato")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        Dim nome As String = rs.Fields("documento").Value.ToString
        rs.Close()
        Assert.EndsWith("timbro.pdf", nome)
        Dim lettore As New PdfReader(Path.Combine(archivio.cartella_documenti, nome))
        Assert.Equal("Doc.Num." & id & " -N.Prot. 1/" & Year(Now) & " - Contratti", lettore.AcroFields.GetField("Protocollo"))
        ' iTextSharp returns five numbers per widget: page, left, bottom, right and top. So index
        ' 4 is the top edge and index 2 the bottom edge.
        Dim posizione() As Single = lettore.AcroFields.GetFieldPositions("Protocollo")
        ' The field's top must lie between its bottom and the top of page 1, so the stamp is not
        ' placed above the visible page.
        Assert.InRange(posizione(4), posizione(2), lettore.GetPageSize(1).Top)
        lettore.Close()
    End Sub

    <Fact>
    Public Sub Salva_con_report_crea_il_pdf_del_report_con_la_carpetta_e_l_id_di_ogni_documento()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        Dim titoli As String() = {"Ricevuta affitto", "Ricevuta luce", "Ricevuta gas"}
        For Each titolo As String In titoli
            ' Spaces become underscores in the file names, while the list titles keep their
            ' spaces.
            scegli_file(f, crea_pdf(titolo.Replace(" ", "_") & ".pdf", titolo))
            aggiungi_alla_lista(f, titolo, "Contratti")
        Next
        ' Il report si apre col programma predefinito (xdg-open): qui un xdg-open che annota il file.
        Dim aperti As String = Path.Combine(archivio.cartella, "aperti.txt")
        ' A shell script named xdg-open appends its first argument to aperti.txt, so the test can
        ' see which file the report would open with.
        File.WriteAllText(Path.Combine(archivio.cartella, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & aperti & """" & vbLf)
        ' Without the execute bit, the shell would not run the script found on PATH.
        Process.Start("chmod", "+x """ & Path.Combine(archivio.cartella, "xdg-open") & """").WaitForExit()
        Dim percorsi As String = Environment.GetEnvironmentVariable("PATH")
        ' The test folder is placed at the front of PATH, with a colon separator, so this xdg-open
        ' is found before the system one.
        Environment.SetEnvironmentVariable("PATH", archivio.cartella & ":" & percorsi)
        Dim avvisi As List(Of String)
        Try
            ' ButtonItem6_Click_4 saves the list and produces the report.
            avvisi = ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "ButtonItem6_Click_4", Nothing))
            ' The launched script is not waited on, so the pause gives it time to write aperti.txt
            ' before the file is read.
            Threading.Thread.Sleep(500)
        Finally
            ' PATH is restored in Finally so that later tests and processes find the real
            ' programs.
            Environment.SetEnvironmentVariable("PATH", percorsi)
        End Try

        Assert.Empty(avvisi)
        Dim report() As String = Directory.GetFiles(Path.Combine(archivio.cartella_documenti, "temp"), "report_inserimento_*.pdf")
        Assert.Single(report)
        ' The file handed to xdg-open must be the one report written to temp.
        Assert.Equal(report(0), File.ReadAllText(aperti).Trim())
        Dim testo As String = testo_pdf(report(0))
        Assert.Contains("REPORT INSERIMENTO", testo)
        For Each titolo As String In titoli
            Dim rs As ADODB.Recordset = riga_doc(titolo)
            ' Each line of the report pairs the document's id with its title, so the ids are read
            ' back from the saved rows.
            Assert.Contains(rs.Fields("id").Value.ToString & " " & titolo, testo)
            rs.Close()
        Next
        Assert.Contains("Carpetta : Contratti", testo)
        ' No document here has a subfolder, so that label must not appear in the report.
        Assert.DoesNotContain("Sottofascicolo", testo)
    End Sub

    <Fact>
    Public Sub Una_carpetta_creata_dalla_finestra_prende_il_documento()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        ' "Carpetta" della barra: la carpetta che crea_carpette scrive, poi le liste ricaricate.
        Dim id As Integer = crea_carpetta("Agenzie")
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "ButtonItem2_Click", f.bt_creacarpetta))
        ' After the reload, "Agenzie" must appear exactly once in the list and be the selected
        ' folder.
        Assert.Equal(1, f.combo_carpetta.Items.Cast(Of Object)().Count(Function(c) c.ToString() = "Agenzie"))
        Assert.Equal("Agenzie", f.combo_carpetta.Text)
        scegli_file(f, crea_pdf("incarico.pdf", "Incarico"))
        f.titolo_documento.Text = "Incarico agenzia"
        ' The handler is run here directly, instead of through aggiungi_alla_lista, so its dialog
        ' messages can be checked to be empty.
        Assert.Empty(ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(f, "bt_aggiungi_documento_Click", f.bt_aggiungi_documento)))
        salva(f)
        Dim rs As ADODB.Recordset = riga_doc("Incarico agenzia")
        Assert.Equal(id, CInt(rs.Fields("id_carpetta").Value))
        rs.Close()
    End Sub

    <Fact>
    Public Sub Il_riepilogo_dopo_il_salvataggio_elenca_il_protocollo_assegnato()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        ' The text of this option turns on the summary window after saving.
        f.ComboBoxItem1.Text = "Visualizza schermata riepilogo dopo il Salvataggio"
        scegli_file(f, crea_pdf("nota.pdf", "Nota"))
        aggiungi_alla_lista(f, "Nota spese")
        salva(f)

        Dim riepilogo As Global.fennevia.anteprima_inser_proto = Global.fennevia.My.MyProject.Forms.anteprima_inser_proto
        Assert.True(riepilogo.Visible)
        Assert.Equal(1, riepilogo.ListView1.Items.Count)
        ' Subitem 1 holds the protocol and year, such as "1/" followed by the year, and subitem 2
        ' holds the title.
        Assert.Equal("1/" & Year(Now), riepilogo.ListView1.Items(0).SubItems(1).Text)
        Assert.Equal("Nota spese", riepilogo.ListView1.Items(0).SubItems(2).Text)
        ' The summary is a default instance, so it is disposed to keep it from being shown in the
        ' next test.
        riepilogo.Dispose()
    End Sub

    <Fact>
    Public Sub Nuova_Memo_diventa_una_riga_memo_legata_alla_carpetta()
        Dim id_carpetta As Integer = crea_carpetta("Contratti")
        ' The Memo folder is read and never created here, so the database copy must already
        ' contain it.
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From categorie where categorie='Memo'")
        Dim id_memo As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Dim m As Global.fennevia.inseriscimemo = Global.fennevia.My.MyProject.Forms.inseriscimemo
        ArchivioDiProva.ConDialoghiChiusi(Sub() m.Show())
        m.titolo.Text = "Chiamare il notaio"
        m.note_file.Text = "Per il rogito di marzo"
        m.combo_carpetta.Text = "Contratti"
        ' KryptonButton1_Click saves the memo. The form is then disposed, so the next use of
        ' My.Forms gets a new one.
        ArchivioDiProva.ConDialoghiChiusi(Sub() ArchivioDiProva.Esegui(m, "KryptonButton1_Click", Nothing))
        m.Dispose()

        rs = riga_doc("Chiamare il notaio")
        ' A memo is filed under Memo, while legame_memo and id_legame_memo keep the folder that
        ' was chosen in the window.
        Assert.Equal("Memo", rs.Fields("categorie").Value.ToString)
        Assert.Equal(id_memo, CInt(rs.Fields("id_carpetta").Value))
        Assert.Equal("Contratti", rs.Fields("legame_memo").Value.ToString)
        Assert.Equal(id_carpetta, CInt(rs.Fields("id_legame_memo").Value))
        Assert.Equal("Per il rogito di marzo", rs.Fields("nota_file").Value.ToString)
        ' A memo has no file of its own: the row names "Vuota.pdf" and still takes protocol 1.
        Assert.Equal("Vuota.pdf", rs.Fields("documento").Value.ToString)
        Assert.Equal(1, CInt(rs.Fields("numeroprotocollo").Value))
        rs.Close()
    End Sub

    ' --- regole ------------------------------------------------------------------------------

    <Fact>
    Public Sub Senza_titolo_senza_file_o_con_lista_vuota_non_si_aggiunge_ne_si_salva()
        crea_carpetta("Contratti")
        Dim f = apri_nuovo_documento()
        f.FileName.Text = crea_pdf("senza_titolo.pdf", "x")
        ' salvataggiodocumento is the add step, and it is called directly. Without a title it
        ' warns and adds nothing.
        Dim avvisi = ArchivioDiProva.ConDialoghiChiusi(Sub() f.salvataggiodocumento())
        Assert.Contains(avvisi, Function(a) a.Contains("devi inserire un titolo"))
        f.titolo_documento.Text = "Titolo"
        ' With a title but a path that was never created, the add refuses the file.
        f.FileName.Text = Path.Combine(file_di_prova, "manca.pdf")
        avvisi = ArchivioDiProva.ConDialoghiChiusi(Sub() f.salvataggiodocumento())
        Assert.Contains(avvisi, Function(a) a.Contains("devi aggiungere un file"))
        ' Both refusals leave the list empty, which is what makes the save below warn.
        Assert.Equal(0, f.lista_documenti_da_salvare.Items.Count)
        avvisi = salva(f)
        Assert.Contains(avvisi, Function(a) a.Contains("almeno un documento"))
        ' No row with that title may reach doc after the three refused steps.
        Assert.Equal(0, archivio.Conta("Select * From doc where descrizione='Titolo'"))
    End Sub

    <Fact>
    Public Sub La_lettura_del_qrcode_si_ricorda_sotto_la_sua_chiave()
        Dim f = apri_nuovo_documento()
        Dim ini As String = Application.StartupPath & "\impostazioni.ini"
        ' ck_ultimamodifica is set to False beforehand, so the test can see that ticking the QR
        ' box leaves this other key alone.
        ArchivioDiProva.Caricamento.scrivi_ini(ini, "Inserisci_Documenti", "ck_ultimamodifica", "False")
        f.ck_qrcode.Checked = True
        ' Changing Checked in code is enough to write ck_qrcode: no click or save is needed.
        Assert.Equal("True", ArchivioDiProva.Caricamento.leggi_ini(ini, "Inserisci_Documenti", "ck_qrcode"))
        Assert.Equal("False", ArchivioDiProva.Caricamento.leggi_ini(ini, "Inserisci_Documenti", "ck_ultimamodifica"))
        ' Unticking the box before the test ends leaves the shared default form with QR reading
        ' off.
        f.ck_qrcode.Checked = False
    End Sub

End Class
