Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit
Imports iTextSharp.text.pdf

''' <summary>
''' Lavori sui documenti fatti con i form e le classi del programma (split_pdf, inserisci_promemoria,
''' inserisci_e_genera_qrcode, menu_mail, unlock_pdf, ElevatedDragDropManager) su una copia fresca
''' del database spedito e una cartella documenti temporanea.
''' </summary>
<Collection("database")>
Public Class DocumentiTests
    Implements IDisposable

    Private ReadOnly archivio As New ArchivioDiProva()

    Public Sub Dispose() Implements IDisposable.Dispose
        archivio.Dispose()
    End Sub

    Private Shared Sub crea_pdf(ByVal percorso As String, ByVal pagine As Integer, Optional ByVal password_proprietario As String = Nothing)
        Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        Using uscita As New FileStream(percorso, FileMode.Create)
            Dim scrittore As PdfWriter = PdfWriter.GetInstance(documento, uscita)
            If password_proprietario IsNot Nothing Then
                scrittore.SetEncryption(Nothing, System.Text.Encoding.ASCII.GetBytes(password_proprietario), PdfWriter.ALLOW_SCREENREADERS, PdfWriter.STRENGTH128BITS)
            End If
            documento.Open()
            For n As Integer = 1 To pagine
                If n > 1 Then documento.NewPage()
                documento.Add(New iTextSharp.text.Paragraph("Pagina " & n))
            Next
            documento.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Il pdf di due pagine "originale.pdf" archiviato come documento "Contratto" di Contratti, legato al
    ''' contenitore dato (id_carpetta o id_associato); restituisce l'id della riga di doc.
    ''' </summary>
    Private Function contratto_di_due_pagine(ByVal campo_contenitore As String, ByVal id_contenitore As Integer) As Integer
        crea_pdf(Path.Combine(archivio.cartella_documenti, "originale.pdf"), 2)
        Dim rs As ADODB.Recordset = archivio.Apri("doc")
        rs.AddNew()
        rs.Fields("descrizione").Value = "Contratto"
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields(campo_contenitore).Value = id_contenitore
        rs.Fields("documento").Value = "originale.pdf"
        rs.Fields("data").Value = Format(Now, "dd/MM/yyyy HH:mm")
        rs.Fields("giorni_promemoria").Value = 0
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select TOP 1 id From doc ORDER BY id DESC")
        Dim id As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Return id
    End Function

    ' --- lavori ------------------------------------------------------------------------------

    <Fact>
    Public Sub Split_di_un_pdf_di_due_pagine_crea_due_documenti_nella_stessa_carpetta()
        Dim rs As ADODB.Recordset = archivio.Apri("categorie")
        rs.AddNew()
        rs.Fields("categorie").Value = "Contratti"
        rs.Fields("icona").Value = "0"
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select TOP 1 id From categorie ORDER BY id DESC")
        Dim id_carpetta As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        Dim id_originale As Integer = contratto_di_due_pagine("id_carpetta", id_carpetta)

        Dim f As New Global.fennevia.split_pdf()
        f.page = "principale."
        f.id_doc = id_originale
        Dim pagine As List(Of String) = f.dividipagine()
        Assert.Equal(2, pagine.Count)
        Dim id1 As Integer = f.salvanuovodocumento({pagine(0)}, "Contratto - pag. 1")
        Dim id2 As Integer = f.salvanuovodocumento({pagine(1)}, "Contratto - pag. 2")
        Assert.True(id1 > id_originale)
        Assert.True(id2 > id1)

        Dim protocolli As New List(Of Integer)
        For Each id As Integer In {id1, id2}
            rs = archivio.Apri("Select * From doc where id = " & id)
            Assert.False(rs.EOF)
            Assert.Equal("Contratti", rs.Fields("categorie").Value.ToString)
            Assert.Equal(id_carpetta, CInt(rs.Fields("id_carpetta").Value))
            Dim nome As String = rs.Fields("documento").Value.ToString
            Assert.StartsWith("ID" & id & "-prot." & rs.Fields("numeroprotocollo").Value.ToString & "_" & Year(Now) & "-", nome)
            protocolli.Add(CInt(rs.Fields("numeroprotocollo").Value))
            rs.Close()
            Dim lettore As New PdfReader(Path.Combine(archivio.cartella_documenti, nome))
            Assert.Equal(1, lettore.NumberOfPages)
            lettore.Close()
        Next
        Assert.Equal(protocolli(0) + 1, protocolli(1))
    End Sub

    <Fact>
    Public Sub Split_dal_menu_della_vista_della_sottocarpetta_crea_due_documenti_nella_sottocarpetta()
        Dim principale As Global.fennevia.principale = Global.fennevia.My.MyProject.Forms.principale
        Assert.True(Global.fennevia.My.MyProject.Forms.login.verifica_credenziali("Amministratore", "admin"))
        principale.ordinaper = "descrizione"
        principale.ordinaper1 = "Asc"
        ArchivioDiProva.Caricamento.visulizzatitolodeidocumenti = "4"
        Dim rs As ADODB.Recordset = archivio.Apri("carpette")
        rs.AddNew()
        rs.Fields("nomecarpetta").Value = "Anno 2024"
        rs.Fields("categorie").Value = "Contratti"
        rs.Update()
        rs.Close()
        rs = archivio.Apri("Select TOP 1 id From carpette ORDER BY id DESC")
        Dim id_sotto As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        contratto_di_due_pagine("id_associato", id_sotto)

        Dim v As Global.fennevia.visualizza_sottocarpette = Global.fennevia.My.MyProject.Forms.visualizza_sottocarpette
        ArchivioDiProva.ConDialoghiChiusi(
            Sub()
                ' Come la apre un risultato di cercadoc.
                v.id_sottocarpetta = id_sotto
                v.appoggio_categoria = "Contratti"
                v.nomesottocarpette = "Anno 2024"
                v.Show()
                Dim maniglia As IntPtr = v.ListView1.Handle
                v.ListView1.Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "Contratto").Selected = True
                ArchivioDiProva.Esegui(v, "DividiUnDocumentoToolStripMenuItem_Click", Nothing)
            End Sub,
            ArchivioDiProva.Risposta(Of Global.fennevia.split_pdf)(
            Function(s)
                ArchivioDiProva.Esegui(s, "bt_dividi_tutto_Click", s.bt_dividi_tutto)
                Return True
            End Function))
        Assert.Equal(2, archivio.Conta("Select * From doc where id_associato=" & id_sotto & " and descrizione like 'Contratto - pag. %'"))
    End Sub

    <Fact>
    Public Sub Un_promemoria_salvato_e_una_riga_di_eventi_da_ricordare()
        Dim f As New Global.fennevia.inserisci_promemoria()
        Dim scadenza As New Date(2030, 5, 1, 9, 30, 0)
        Dim id As Integer = f.salvapromemoria("Bollo auto", "Pagare il bollo dell'auto", scadenza, 7)
        Assert.True(id > 0)

        Dim rs As ADODB.Recordset = archivio.Apri("Select * From categorie where categorie='Eventi da ricordare'")
        Dim id_eventi As Integer = CInt(rs.Fields("id").Value)
        rs.Close()
        rs = archivio.Apri("Select * From doc where id = " & id)
        Assert.Equal("Eventi da ricordare", rs.Fields("categorie").Value.ToString)
        Assert.Equal(id_eventi, CInt(rs.Fields("id_carpetta").Value))
        Assert.Equal("Bollo auto", rs.Fields("descrizione").Value.ToString)
        Assert.Equal("Pagare il bollo dell'auto", rs.Fields("testo").Value.ToString)
        Assert.Equal(7, CInt(rs.Fields("giorni_promemoria").Value))
        Assert.Equal(scadenza, CDate(rs.Fields("datascadenza").Value))
        Assert.True(CBool(rs.Fields("ricorda").Value))
        rs.Close()

        ' Come lo legge lista_promemoria (promemoria attivi).
        rs = archivio.Apri("Select * From doc where ( ricorda =True )  ORDER BY datascadenza Desc")
        Dim trovato As Boolean = False
        While Not rs.EOF
            If CInt(rs.Fields("id").Value) = id Then trovato = True
            rs.MoveNext()
        End While
        rs.Close()
        Assert.True(trovato)
    End Sub

    <Fact>
    Public Sub Un_qrcode_salvato_si_rilegge_dall_immagine_della_pagina()
        Dim f As New Global.fennevia.inserisci_e_genera_qrcode()
        Dim id As Integer = f.salvaqrcode("Fatture fornitori", "Fatture del mese", 0, 0, 0, 0, New Date(2030, 1, 31), "Pagare le fatture", 4, True)
        Assert.True(id > 0)
        Dim rs As ADODB.Recordset = archivio.Apri("Select * From qrcode where id = " & id)
        Dim codice As String = rs.Fields("codice").Value.ToString
        Assert.Equal("Fatture fornitori", rs.Fields("titolo").Value.ToString)
        Assert.True(CBool(rs.Fields("autosave").Value))
        rs.Close()

        ' La pagina scansionata: il QR code in alto a destra di un foglio bianco, salvata in bmp.
        Dim pagina As String = Path.Combine(archivio.cartella_documenti, "scansione.bmp")
        Using foglio As New System.Drawing.Bitmap(1240, 1754)
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(foglio)
                g.Clear(System.Drawing.Color.White)
                Using qr As System.Drawing.Bitmap = f.generaqrcode(codice)
                    g.DrawImage(qr, 800, 100, qr.Width, qr.Height)
                End Using
            End Using
            foglio.Save(pagina, System.Drawing.Imaging.ImageFormat.Bmp)
        End Using

        Dim letto As String = f.leggiqrcode(pagina)
        Assert.Equal(codice, letto)
        ' Come inseriscidocumenti.leggi_idqrcode: l'id è dopo l'ultimo "=".
        Dim parti() As String = letto.Split("="c)
        Assert.Equal(id, CInt(parti(parti.Length - 1)))
    End Sub

    <Fact>
    Public Sub Una_email_in_entrata_riceve_il_numero_di_protocollo_successivo()
        Dim primo As New Global.fennevia.menu_mail()
        Dim atteso As Integer = primo.prossimonumeroprotocollo()
        Dim n1 As Integer = primo.salvaemail("Mario Rossi", "mario@esempio.it", "ufficio@esempio.it", "Richiesta preventivo", Now, "Buongiorno")
        Dim n2 As Integer = New Global.fennevia.menu_mail().salvaemail("Anna Bianchi", "anna@esempio.it", "ufficio@esempio.it", "Conferma ordine", Now, "Confermo")
        Assert.Equal(atteso, n1)
        Assert.Equal(n1 + 1, n2)

        Dim rs As ADODB.Recordset = archivio.Apri("Select * From protocollo_email_entrata where numero_protocollo = " & n2)
        Assert.False(rs.EOF)
        Assert.Equal(Year(Now), CInt(rs.Fields("anno").Value))
        Assert.Equal("Conferma ordine", rs.Fields("oggetto").Value.ToString)
        Assert.Equal("Anna Bianchi", rs.Fields("Mittente").Value.ToString)
        rs.Close()
    End Sub

    <Fact>
    Public Sub Unlock_pdf_di_un_pdf_protetto_da_una_copia_senza_restrizioni()
        Dim protetto As String = Path.Combine(archivio.cartella, "protetto.pdf")
        Dim sbloccato As String = Path.Combine(archivio.cartella, "sbloccato.pdf")
        crea_pdf(protetto, 2, "proprietario")
        Dim prima As New PdfReader(protetto)
        Assert.True(prima.IsEncrypted())
        Assert.False(prima.IsOpenedWithFullPermissions)
        prima.Close()

        Global.fennevia.unlock_pdf.sblocca_pdf(protetto, sbloccato)

        Dim dopo As New PdfReader(sbloccato)
        Assert.False(dopo.IsEncrypted())
        Assert.True(dopo.IsOpenedWithFullPermissions)
        Assert.Equal(2, dopo.NumberOfPages)
        dopo.Close()
    End Sub

    <Fact>
    Public Sub ElevatedDragDrop_scatta_con_i_file_rilasciati()
        Dim ricevuti As New List(Of String)
        Dim gestore As Global.fennevia.Utilities.ElevatedDragDropManager.ElevatedDragDropEventHandler =
            Sub(sender As Object, e As Global.fennevia.Utilities.ElevatedDragDropArgs) ricevuti.AddRange(e.Files)
        Dim manager As Global.fennevia.Utilities.ElevatedDragDropManager = Global.fennevia.Utilities.ElevatedDragDropManager.Instance
        Using finestra As New Form()
            manager.EnableDragDrop(finestra.Handle)
            Assert.True(finestra.AllowDrop)
            AddHandler manager.ElevatedDragDrop, gestore
            Try
                Dim file() As String = {"/tmp/fattura.pdf", "/tmp/contratto.docx"}
                Dim dati As New DataObject(DataFormats.FileDrop, file)
                Dim rilascio As New DragEventArgs(dati, 0, 10, 10, DragDropEffects.Copy, DragDropEffects.Copy)
                GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(finestra, New Object() {rilascio})
                Assert.Equal(file, ricevuti.ToArray())
            Finally
                RemoveHandler manager.ElevatedDragDrop, gestore
            End Try
        End Using
    End Sub
End Class
