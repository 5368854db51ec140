Imports System.IO
Imports System.Drawing.Imaging
Imports ADODB
Imports iTextSharp.text.pdf

''' <summary>
''' Inserisce o modifica un QR code della tabella qrcode (titolo, descrizione, contenitore,
''' promemoria, salvataggio automatico), ne stampa il foglio di copertina e legge il codice da una
''' pagina scansionata, così che la scansione compili l'inserimento documenti.
''' </summary>
Public Class inserisci_e_genera_qrcode
    ''' <summary>Id della riga da modificare o stampare; 0 per un nuovo QR code.</summary>
    Public idappoggio As Integer = 0
    ''' <summary>quantità_stampa lo porta a 0 quando la stampa viene annullata.</summary>
    Public flagstampa As Integer = 0
    ''' <summary>"stampa": all'apertura stampa subito il foglio di idappoggio.</summary>
    Public lanciastampa As String = ""
    ''' <summary>Numero di copie scelto in quantità_stampa.</summary>
    Public quantitastampa As Integer = 0

    ''' <summary>
    ''' Guard flag: while it is True, cambialivello returns at once, so filling or resetting a combo
    ''' from code does not reload the level below it. caricalivello and svuotalivello set it only
    ''' around their own SelectedIndex change and then restore the previous value, so a True set by
    ''' the caller survives.
    ''' </summary>
    Private caricamento As Boolean = False

    ''' <summary>Testo contenuto nel QR code: l'id sta dopo l'ultimo "=", come legge leggi_idqrcode.</summary>
    Public Shared Function codiceqrcode(ByVal id As Integer) As String
        Return "fennevia_qrcode_id=" & id
    End Function

    ''' <summary>
    ''' Builds the form: reminder days, an unparameterised top level and empty lower levels, then
    ''' the stored row when idappoggio is positive. Printing is enabled only for a row that already
    ''' exists, and an automatic print runs last, once the form is filled.
    ''' </summary>
    Private Sub inserisci_e_genera_qrcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Switching TopMost on and then off brings the form above other windows once, without
        ' keeping it pinned on top.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        Try
            ' If the stored colour components cannot be converted, the empty Catch keeps the
            ' header's designer colour.
            sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        Catch ex As Exception
        End Try

        For g As Integer = 0 To 30
            giorni.Items.Add(g)
        Next
        ' The items are 0 to 30 in order, so index 4 selects 4 days.
        giorni.SelectedIndex = 4
        datascadenza.Value = Now
        Try
            ' Keeps the top level's own selection change from cascading while the lists are first
            ' built.
            caricamento = True
            caricalivello(combo_carpetta, "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc", -1, "categorie")
            svuotalivello(combo_sottocarpetta)
            svuotalivello(combo_fascicoli)
            svuotalivello(combo_sottofascicoli)
            ' Must be cleared before caricaqrcode. Its selezionavalore calls depend on
            ' SelectedIndexChanged reaching cambialivello to load each lower level.
            caricamento = False
            If idappoggio > 0 Then
                caricaqrcode()
                titolo_form.Text = "MODIFICA QR CODE"
            End If
        Catch ex As Exception
            ' Reset here too, or after an error the combos would stop reloading their sub-levels.
            caricamento = False
            segnala_errore(ex)
        End Try
        bt_stampa.Enabled = idappoggio > 0
        ' Centres the title in its parent using integer division.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)

        If lanciastampa = "stampa" Then
            ' Cleared before printing so a later Load of the same instance does not print again.
            lanciastampa = ""
            stampaqrcode()
        End If
    End Sub

    ''' <summary>Riempie il form con la riga idappoggio.</summary>
    Private Sub caricaqrcode()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' The command carries the connection and the id parameter, so no connection argument
            ' is passed to Open.
            rs.Open(comandoperid(cn, "qrcode", idappoggio), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' A missing row leaves the form at its defaults; Finally still closes the connection.
            If rs.EOF Then
                rs.Close()
                Exit Sub
            End If
            titolo.Text = rs.Fields("titolo").Value.ToString
            descrizione.Text = rs.Fields("descrizione").Value.ToString
            nota_promemoria.Text = rs.Fields("nota_promemoria").Value.ToString
            If Not IsDBNull(rs.Fields("datascadenza").Value) Then datascadenza.Value = CDate(rs.Fields("datascadenza").Value)
            If Not IsDBNull(rs.Fields("giorni_promemoria").Value) Then giorni.Text = rs.Fields("giorni_promemoria").Value.ToString
            ' A Boolean field reads as "True" or "False"; a null gives "" and so an unchecked box.
            ck_autosave.Checked = (rs.Fields("autosave").Value.ToString = "True")
            lb_codice.Text = rs.Fields("codice").Value.ToString
            ' numero turns nulls and non-numbers into 0, which selezionavalore treats as "leave
            ' the blank item".
            Dim idcarpetta As Integer = numero(rs.Fields("idcarpetta").Value)
            Dim idsottocarpetta As Integer = numero(rs.Fields("idsottocarpetta").Value)
            Dim idfascicolo As Integer = numero(rs.Fields("idfascicolo").Value)
            Dim idsottofascicolo As Integer = numero(rs.Fields("idsottofascicolo").Value)
            ' The ids are copied first so the recordset can close before the selections, which run
            ' their own queries through caricalivello.
            rs.Close()
            ' Ogni livello si sceglie dopo il suo padre, che carica l'elenco del livello sotto.
            selezionavalore(combo_carpetta, idcarpetta)
            selezionavalore(combo_sottocarpetta, idsottocarpetta)
            selezionavalore(combo_fascicoli, idfascicolo)
            selezionavalore(combo_sottofascicoli, idsottofascicolo)
        Finally
            cn.Close()
        End Try
        ' The preview appears only when the row has a stored code.
        If Len(lb_codice.Text) > 0 Then anteprima.Image = generaqrcode(lb_codice.Text)
    End Sub

    ''' <summary>
    ''' Inserisce (idappoggio = 0) o aggiorna la riga di qrcode, scrive il codice che contiene l'id e
    ''' restituisce l'id.
    ''' </summary>
    Public Function salvaqrcode(ByVal titolodoc As String, ByVal descrizionedoc As String, ByVal idcarpetta As Integer, ByVal idsottocarpetta As Integer, ByVal idfascicolo As Integer, ByVal idsottofascicolo As Integer, ByVal scadenza As Date, ByVal notapromemoria As String, ByVal giornipreavviso As Integer, ByVal salvataggioautomatico As Boolean) As Integer
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' Any non-positive idappoggio counts as a new row.
            Dim nuovo As Boolean = (idappoggio <= 0)
            If nuovo Then
                rs.Open("qrcode", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                rs.AddNew()
                ' The creation timestamp is written only on insert, as text in day/month/year
                ' hours:minutes form.
                rs.Fields("data").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            Else
                rs.Open(comandoperid(cn, "qrcode", idappoggio), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                If rs.EOF Then
                    rs.Close()
                    ' Finally closes the connection, and bt_salva_Click reports the exception.
                    Throw New Exception("Il QRcode " & idappoggio & " non è più presente nell'archivio.")
                End If
            End If
            rs.Fields("titolo").Value = titolodoc
            rs.Fields("descrizione").Value = descrizionedoc
            rs.Fields("idcarpetta").Value = idcarpetta
            rs.Fields("idsottocarpetta").Value = idsottocarpetta
            rs.Fields("idfascicolo").Value = idfascicolo
            rs.Fields("idsottofascicolo").Value = idsottofascicolo
            ' The expiry date is stored as text in the same format as the creation timestamp.
            rs.Fields("datascadenza").Value = Format(scadenza, "dd/MM/yyyy HH:mm")
            rs.Fields("nota_promemoria").Value = notapromemoria
            rs.Fields("giorni_promemoria").Value = giornipreavviso
            rs.Fields("autosave").Value = salvataggioautomatico
            ' The first Update is needed for the new row to get its id.
            rs.Update()

            If nuovo Then
                ' Saving the id into idappoggio makes a second save from the same form update this
                ' row instead of adding another. For example, id 7 gets the code
                ' "fennevia_qrcode_id=7" through a second Update; edits never rewrite the code.
                idappoggio = CInt(rs.Fields("id").Value)
                rs.Fields("codice").Value = codiceqrcode(idappoggio)
                rs.Update()
            End If
            rs.Close()
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  QRcode (" & idappoggio & " - " & codiceqrcode(idappoggio) & ") salvato.", True)
        Finally
            cn.Close()
        End Try
        ' For an edit this is the id the form was opened with.
        Return idappoggio
    End Function

    ''' <summary>Immagine del QR code con il testo indicato.</summary>
    Public Function generaqrcode(ByVal testo As String) As Bitmap
        Dim scrittore As New ZXing.BarcodeWriter()
        scrittore.Format = ZXing.BarcodeFormat.QR_CODE
        ' A 300×300 pixel image with a one-module quiet zone; creafoglioqrcode shrinks it to 250
        ' points on the page.
        scrittore.Options = New ZXing.Common.EncodingOptions With {.Width = 300, .Height = 300, .Margin = 1}
        Return scrittore.Write(testo)
    End Function

    ''' <summary>
    ''' Legge il QR code dall'immagine di una pagina scansionata (bmp, png, jpg). Restituisce il
    ''' testo letto, o una stringa vuota se non trova nessun QR code.
    ''' </summary>
    Public Function leggiqrcode(ByVal img As String) As String
        ' Any failure, such as a missing or unreadable image, is logged and returns "". Callers
        ' therefore see it the same way as a page with no QR code.
        Try
            ' Aperta da flusso: il file non resta bloccato e il percorso passa per File.
            Using flusso As FileStream = File.OpenRead(img)
                Using immagine As New Bitmap(flusso)
                    Dim lettore As New ZXing.BarcodeReader()
                    ' AutoRotate and TryHarder let a skewed or upside-down scan still decode, at
                    ' some cost in speed. Limiting the formats to QR avoids picking up other
                    ' barcodes on the page.
                    lettore.AutoRotate = True
                    lettore.Options.TryHarder = True
                    lettore.Options.PossibleFormats = New List(Of ZXing.BarcodeFormat) From {ZXing.BarcodeFormat.QR_CODE}
                    Dim risultato As ZXing.Result = lettore.Decode(immagine)
                    ' Decode returns Nothing when it finds no code.
                    If risultato Is Nothing Then Return ""
                    Return risultato.Text
                End Using
            End Using
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Lettura QRcode da '" & img & "'  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  ***  ", False)
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Chiede il numero di copie (quantità_stampa) e stampa il foglio del QR code idappoggio.
    ''' </summary>
    Public Sub stampaqrcode()
        ' An unsaved QR code has nothing to print.
        If idappoggio <= 0 Then Exit Sub
        ' quantità_stampa sets flagstampa back to 0 on cancel and fills quantitastampa. Disposing
        ' it first makes ShowDialog use a fresh default instance with its initial values.
        flagstampa = 1
        quantitastampa = 0
        quantità_stampa.Dispose()
        quantità_stampa.ShowDialog()
        ' Printing stops when the dialog is cancelled or fewer than one copy is chosen.
        If flagstampa = 0 Or quantitastampa < 1 Then Exit Sub
        Try
            ' The PDF is built before the printer is chosen. If the print dialog is cancelled, the
            ' file stays in the temp folder.
            Dim filepdf As String = creafoglioqrcode(idappoggio, quantitastampa)
            Dim dialogo As New PrintDialog()
            If dialogo.ShowDialog() = DialogResult.OK Then
                Dim stampa As New Process()
                stampa.StartInfo.FileName = filepdf
                ' Come stampalista: stampa il PDF con il verbo PrintTo sulla stampante scelta.
                stampa.StartInfo.Verb = "PrintTo"
                ' The printer name is quoted for the PrintTo verb; on Unix, StampaFile strips the
                ' quotes and passes the name to lp -d.
                stampa.StartInfo.Arguments = """" & dialogo.PrinterSettings.PrinterName & """"
                stampa.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                stampa.StartInfo.UseShellExecute = True
                stampa.StartInfo.CreateNoWindow = True
                StampaFile(stampa)
                ' Logging and the completion notice run only when StampaFile returns without
                ' throwing; on Unix, a non-zero lp exit code throws instead.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Stampato il QRcode " & idappoggio & " (" & quantitastampa & " copie)", True)
                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Crea DOCS\temp\qrcode_&lt;id&gt;.pdf con una pagina per copia: QR code, titolo, descrizione e
    ''' contenitore di destinazione. Restituisce il percorso del PDF.
    ''' </summary>
    Public Function creafoglioqrcode(ByVal id As Integer, ByVal copie As Integer) As String
        Dim titolodoc As String = "", descrizionedoc As String = "", codice As String = "", percorso As String = ""
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            rs.Open(comandoperid(cn, "qrcode", id), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF Then
                rs.Close()
                Throw New Exception("Il QRcode " & id & " non è presente nell'archivio.")
            End If
            titolodoc = rs.Fields("titolo").Value.ToString
            descrizionedoc = rs.Fields("descrizione").Value.ToString
            codice = rs.Fields("codice").Value.ToString
            ' The destination path gains one segment for each level whose id is positive. For
            ' example, carpetta "A" with fascicolo "C" and no sottocarpetta gives "A \ C".
            If numero(rs.Fields("idcarpetta").Value) > 0 Then percorso = principale.restituiscinomecarpetta(numero(rs.Fields("idcarpetta").Value))
            If numero(rs.Fields("idsottocarpetta").Value) > 0 Then percorso &= " \ " & principale.restituiscinomesottocarpetta(numero(rs.Fields("idsottocarpetta").Value))
            If numero(rs.Fields("idfascicolo").Value) > 0 Then percorso &= " \ " & principale.restituiscinomefascicolo(numero(rs.Fields("idfascicolo").Value))
            If numero(rs.Fields("idsottofascicolo").Value) > 0 Then percorso &= " \ " & principale.restituiscinomesottofascicolo(numero(rs.Fields("idsottofascicolo").Value))
            rs.Close()
        Finally
            cn.Close()
        End Try
        ' A row with no stored code falls back to the same text salvaqrcode would write, so a scan
        ' still yields the id after the last "=".
        If Len(codice) = 0 Then codice = codiceqrcode(id)

        ' The bitmap is turned into PNG bytes once and disposed; every copy builds its page image
        ' from these same bytes.
        Dim immagineqr As Byte()
        Using bmp As Bitmap = generaqrcode(codice)
            Using ms As New MemoryStream()
                bmp.Save(ms, ImageFormat.Png)
                immagineqr = ms.ToArray()
            End Using
        End Using

        ' CreateDirectory does nothing if the folder already exists.
        Directory.CreateDirectory(loading.percorsodoc.Text & "\temp")
        ' The file name depends only on the id, so reprinting overwrites it through
        ' FileMode.Create.
        Dim filepdf As String = loading.percorsodoc.Text & "\temp\qrcode_" & id & ".pdf"
        ' A4 page with 36-point margins on every side.
        Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 36, 36, 36, 36)
        Using uscita As New FileStream(filepdf, FileMode.Create)
            PdfWriter.GetInstance(documento, uscita)
            documento.AddAuthor("fenneVia")
            documento.AddCreator("fenneVia")
            documento.AddTitle("QRcode " & id)
            documento.Open()
            Dim grande As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA, 18, iTextSharp.text.Font.BOLD)
            Dim normale As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont(iTextSharp.text.FontFactory.HELVETICA, 12)
            ' At least one page is produced even when copie is 0 or negative. With 3 copies, pages
            ' 2 and 3 each start with NewPage, giving three pages.
            For copia As Integer = 1 To Math.Max(1, copie)
                If copia > 1 Then documento.NewPage()
                Dim intestazione As New iTextSharp.text.Paragraph("FENNEVIA - FOGLIO QR CODE", grande)
                intestazione.Alignment = iTextSharp.text.Element.ALIGN_CENTER
                documento.Add(intestazione)
                Dim qr As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(immagineqr)
                ' Fits the 300-pixel image into a 250-point square without distortion.
                qr.ScaleToFit(250, 250)
                qr.Alignment = iTextSharp.text.Image.ALIGN_CENTER
                qr.SpacingBefore = 30
                qr.SpacingAfter = 30
                documento.Add(qr)
                For Each riga As String In {"Titolo: " & titolodoc, "Descrizione: " & descrizionedoc, "Archiviare in: " & percorso, "ID QRcode: " & id}
                    Dim paragrafo As New iTextSharp.text.Paragraph(riga, normale)
                    paragrafo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
                    documento.Add(paragrafo)
                Next
            Next
            ' The document is closed inside the Using block so the writer finishes the PDF before
            ' the file stream is closed.
            documento.Close()
        End Using
        Return filepdf
    End Function

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        ' Trim makes a title of only spaces count as empty.
        If Len(Trim(titolo.Text)) < 1 Then
            ' Disposing first makes the message use a fresh default instance.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Inserisci il titolo che avrà il documento scansionato."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        Try
            ' If the days text is not a number, CInt throws and the Catch reports it before
            ' anything is saved.
            Dim id As Integer = salvaqrcode(titolo.Text, descrizione.Text, valorescelto(combo_carpetta), valorescelto(combo_sottocarpetta), valorescelto(combo_fascicoli), valorescelto(combo_sottofascicoli), datascadenza.Value, nota_promemoria.Text, CInt(giorni.Text), ck_autosave.Checked)
            ' For a new row this matches the code salvaqrcode just stored.
            lb_codice.Text = codiceqrcode(id)
            anteprima.Image = generaqrcode(lb_codice.Text)
            bt_stampa.Enabled = True
            titolo_form.Text = "MODIFICA QR CODE"
            titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
            loading.Alert("QRcode salvato.", id & " - " & titolo.Text, frmAlert.alertTypeEnum.Success)
            ' Refreshes the QR code list if that form is open, so it shows the saved row.
            If loading.VerificaFormAperto("gestione_qrcode") Then gestione_qrcode.caricaqrcorde()
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub bt_stampa_Click(sender As Object, e As EventArgs) Handles bt_stampa.Click
        stampaqrcode()
    End Sub

    Private Sub combo_carpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
        ' A new choice reloads the level just below and empties the deeper ones, whose old parent
        ' no longer applies.
        cambialivello(combo_carpetta, combo_sottocarpetta, "Select * From carpette where id_categoria = ? ORDER BY nomecarpetta Asc", "nomecarpetta")
        svuotalivello(combo_fascicoli)
        svuotalivello(combo_sottofascicoli)
    End Sub

    Private Sub combo_sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        cambialivello(combo_sottocarpetta, combo_fascicoli, "Select * From fascicolo where id_associato = ? ORDER BY nomefascicolo Asc", "nomefascicolo")
        svuotalivello(combo_sottofascicoli)
    End Sub

    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        cambialivello(combo_fascicoli, combo_sottofascicoli, "Select * From sottofascicolo where id_fascicolo = ? ORDER BY nomesottofascicolo Asc", "nomesottofascicolo")
    End Sub

    ''' <summary>Ricarica il livello sotto secondo la scelta fatta; la voce vuota lo svuota.</summary>
    Private Sub cambialivello(padre As ComboBox, figlio As ComboBox, sql As String, campo As String)
        ' Suppressed while the combos are being filled from code.
        If caricamento Then Exit Sub
        Try
            ' The blank item has value 0, so choosing it empties the child.
            If valorescelto(padre) > 0 Then
                caricalivello(figlio, sql, valorescelto(padre), campo)
            Else
                svuotalivello(figlio)
            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Riempie un elenco con la voce vuota (valore 0) seguita dalle righe della query; con
    ''' idpadre >= 0 la query riceve l'id del livello sopra come parametro.
    ''' </summary>
    Private Sub caricalivello(combo As ComboBox, sql As String, idpadre As Integer, campo As String)
        combo.Items.Clear()
        ' The blank item with value 0 means "no choice"; valorescelto returns 0 for it and the row
        ' stores 0.
        combo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' Load passes -1 for the top level, whose query has no placeholder; the lower levels
            ' pass the parent's id for the "?".
            If idpadre >= 0 Then
                Dim cmd As New ADODB.Command
                cmd.ActiveConnection = cn
                cmd.CommandText = sql
                cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, idpadre))
                rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Else
                rs.Open(sql, cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            End If
            While Not rs.EOF
                combo.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value), rs.Fields(campo).Value.ToString))
                rs.MoveNext()
            End While
            rs.Close()
        Finally
            cn.Close()
        End Try
        ' Setting index 0 would fire SelectedIndexChanged on this combo, so the flag is raised
        ' around it and then restored rather than forced to False, keeping an outer load's True
        ' intact.
        Dim prima As Boolean = caricamento
        caricamento = True
        combo.SelectedIndex = 0
        caricamento = prima
        ' A list holding only the blank item stays disabled.
        combo.Enabled = combo.Items.Count > 1
    End Sub

    Private Sub svuotalivello(combo As ComboBox)
        combo.Items.Clear()
        combo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Dim prima As Boolean = caricamento
        caricamento = True
        combo.SelectedIndex = 0
        caricamento = prima
        ' An emptied level is always disabled until its parent gets a choice.
        combo.Enabled = False
    End Sub

    ''' <summary>Sceglie la voce con l'id indicato; con 0 o un id assente resta la voce vuota.</summary>
    Private Sub selezionavalore(combo As ComboBox, id As Integer)
        ' With 0 or an absent id, the freshly loaded combo keeps its blank item at index 0.
        If id <= 0 Then Exit Sub
        For i As Integer = 0 To combo.Items.Count - 1
            If CType(combo.Items(i), inseriscidocumenti.ExtendComboBox).Value = id Then
                ' This fires SelectedIndexChanged, which loads the next level; that is why
                ' caricaqrcode selects from the top level down.
                combo.SelectedIndex = i
                Exit For
            End If
        Next
    End Sub

    Private Function valorescelto(combo As ComboBox) As Integer
        ' With no selection, or an item of another type, the value is 0.
        Dim voce As inseriscidocumenti.ExtendComboBox = TryCast(combo.SelectedItem, inseriscidocumenti.ExtendComboBox)
        If voce Is Nothing Then Return 0
        Return voce.Value
    End Function

    Private Function comandoperid(cn As ADODB.Connection, tabella As String, id As Integer) As ADODB.Command
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = cn
        ' The table name is joined into the SQL while the id travels as an integer parameter; this
        ' file calls it only with "qrcode".
        cmd.CommandText = "Select * From " & tabella & " where id = ?"
        cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, id))
        Return cmd
    End Function

    Private Function numero(ByVal valore As Object) As Integer
        ' Nothing, DBNull and non-numeric values become 0; "12" becomes 12.
        If valore Is Nothing OrElse IsDBNull(valore) OrElse Not IsNumeric(valore) Then Return 0
        Return CInt(valore)
    End Function


    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
End Class
