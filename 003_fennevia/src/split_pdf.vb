Imports System.IO
Imports ADODB
Imports iTextSharp.text.pdf

''' <summary>
''' Divide il PDF di un documento in pagine e salva ogni parte scelta (una o più pagine, nell'ordine
''' voluto) come nuovo documento dello stesso contenitore, numerato e nominato come fa
''' l'inserimento documenti. L'unione delle pagine la fa splitfile1, che legge input e output.
''' </summary>
Public Class split_pdf
    ''' <summary>Vista che ha aperto il form: "principale.", "piupagine", "fascicoli" o "sottofascicoli".</summary>
    Public page As String = ""
    ''' <summary>
    ''' Must be set before the form loads: dividipagine reads this row, and both the temporary file
    ''' names and the cleanup at close are built from this id.
    ''' </summary>
    Public id_doc As Integer = 0
    ''' <summary>Pagine da unire nel nuovo documento, in ordine, e file risultante (per splitfile1).</summary>
    Public input() As String
    ''' <summary>
    ''' Starts as the merged file under its random name and is switched to the renamed path only
    ''' when File.Move succeeds.
    ''' </summary>
    Public output As String = ""

    ' Dati del documento originale che i nuovi documenti ereditano.
    Private titolooriginale As String = ""
    ''' <summary>
    ''' These fields are filled by dividipagine from the source row and copied unchanged into every
    ''' new row by salvanuovodocumento, so split parts end up in the same container and group as the
    ''' original.
    ''' </summary>
    Private fileoriginale As String = ""
    Private categoria As String = ""
    Private id_carpetta As Integer = 0
    Private id_associato As Integer = 0
    Private id_fascicolo As Integer = 0
    Private id_sottofascicolo As Integer = 0
    Private id_gruppo As Integer = 0
    ''' <summary>
    ''' True only when the stored value's text is exactly "True"; any other value, null included,
    ''' gives False.
    ''' </summary>
    Private doc_entrata As Boolean = False
    ''' <summary>
    ''' A single Random per form instance, so successive Genera calls continue one sequence instead
    ''' of creating new generators.
    ''' </summary>
    Private generatore As New Random()

    Private Sub split_pdf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' Unlike riorganizza_documenti, this check relies on the insert permission and makes an
        ' exception only for "Programmatore".
        If login.documenti_inserisci = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        Try
            sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        Catch ex As Exception
        End Try
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)

        Dim pagine As List(Of String)
        Try
            Me.Cursor = Cursors.WaitCursor
            ' All pages are written to the temporary folder before the form shows anything. Any
            ' error is logged, shown to the user, and then closes the form, so pagine is used only
            ' after a successful split.
            pagine = dividipagine()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  ***  ", False)
            msg_show.Dispose()
            msg_show.titolo.Text = "Impossibile dividere questo documento."
            msg_show.testo.Text = ex.Message
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End Try
        ' A one-page PDF cannot be split into parts, so the form closes after the warning.
        If pagine.Count < 2 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Impossibile dividere questo documento."
            msg_show.testo.Text = "Il documento è composto da una sola pagina."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        ' The original title is offered as the default title for the new documents.
        nome_documento.Text = titolooriginale & "  (" & pagine.Count & " pagine)"
        txt_titolo.Text = titolooriginale
        For numero As Integer = 1 To pagine.Count
            ' SubItems(1) holds the page's temporary file path, read by the save buttons. Tag
            ' holds the 1-based page number, used by togli to restore order and by bt_dividi_tutto
            ' in the titles.
            Dim lvi As ListViewItem = lista_pagine.Items.Add("Pagina " & numero)
            lvi.SubItems.Add(pagine(numero - 1))
            lvi.Tag = numero
        Next
        aggiornapulsanti()

        ' La guida si apre finché la chiave vale 0, come guida_merge per mergefile.
        Try
            ' The guide opens only while the stored value is 0; a value CInt cannot convert
            ' throws, and the guide is skipped.
            If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_split")) = 0 Then
                guida_split.Show()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Legge il documento id_doc e scrive ogni sua pagina in DOCS\temp\split_&lt;id&gt;_&lt;n&gt;.pdf.
    ''' Restituisce i file delle pagine in ordine.
    ''' </summary>
    Public Function dividipagine() As List(Of String)
        ' Works in two phases: first it reads the row and fills the inherited fields, closing the
        ' connection before any file work; then it checks the format and writes one single-page
        ' PDF per page.
        Dim pagine As New List(Of String)
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = "Select * From doc where id = ?"
            cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, id_doc))
            rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' A missing row becomes an exception whose message Load shows to the user.
            If rs.EOF Then
                rs.Close()
                Throw New Exception("Il documento non è più presente nell'archivio.")
            End If
            titolooriginale = rs.Fields("descrizione").Value.ToString
            fileoriginale = rs.Fields("documento").Value.ToString
            categoria = rs.Fields("categorie").Value.ToString
            ' numero maps nulls and non-numeric values to 0, so a level the original lacks stays 0
            ' in the new rows.
            id_carpetta = numero(rs.Fields("id_carpetta").Value)
            id_associato = numero(rs.Fields("id_associato").Value)
            id_fascicolo = numero(rs.Fields("id_fascicolo").Value)
            id_sottofascicolo = numero(rs.Fields("id_sottofascicolo").Value)
            id_gruppo = numero(rs.Fields("id_gruppo").Value)
            doc_entrata = (rs.Fields("doc_entrata").Value.ToString = "True")
            rs.Close()
        Finally
            cn.Close()
        End Try

        ' The check uses only the stored file name, ignoring case: ".PDF" passes, and any other
        ' extension stops the split before the file is opened.
        If Path.GetExtension(fileoriginale).ToLower <> ".pdf" Then
            Throw New Exception("Si possono dividere solo i documenti in formato PDF.")
        End If

        Dim cartellatemp As String = loading.percorsodoc.Text & "\temp"
        ' CreateDirectory does nothing if the folder already exists.
        Directory.CreateDirectory(cartellatemp)
        Dim lettore As New PdfReader(loading.percorsodoc.Text & "\" & fileoriginale)
        Try
            For numeropagina As Integer = 1 To lettore.NumberOfPages
                ' For example, id_doc 57 and page 3 give split_57_3.pdf. FileMode.Create
                ' overwrites leftovers from an earlier split of the same document, and the name
                ' matches the pattern deleted in chiudi_FormClosed.
                Dim filepagina As String = cartellatemp & "\split_" & id_doc & "_" & numeropagina & ".pdf"
                ' Each output document takes that page's own size with rotation, so mixed
                ' orientations are kept.
                Dim documento As New iTextSharp.text.Document(lettore.GetPageSizeWithRotation(numeropagina))
                Using uscita As New FileStream(filepagina, FileMode.Create)
                    Dim copia As New PdfCopy(documento, uscita)
                    documento.Open()
                    ' PdfCopy imports the page unchanged; documento.Close finishes writing before
                    ' Using closes the stream.
                    copia.AddPage(copia.GetImportedPage(lettore, numeropagina))
                    documento.Close()
                End Using
                pagine.Add(filepagina)
            Next
        Finally
            ' The reader is closed in Finally, so the original file is released even if writing a
            ' page fails.
            lettore.Close()
        End Try
        Return pagine
    End Function

    ''' <summary>
    ''' Unisce le pagine indicate (tramite splitfile1) e le registra come nuovo documento nello
    ''' stesso contenitore dell'originale. Restituisce l'id del nuovo documento, 0 se l'unione non
    ''' riesce.
    ''' </summary>
    Public Function salvanuovodocumento(ByVal pagine() As String, ByVal titolo As String) As Integer
        ' Nome come nell'inserimento documenti: Genera(9) & "-", poi il prefisso ID/protocollo.
        Dim nomefile As String = Genera(9) & "-.pdf"
        input = pagine
        output = loading.percorsodoc.Text & "\" & nomefile
        ' If the merge fails, 0 is returned before any database write, and salvaparte reports it
        ' as a failure.
        If Not splitfile1.MergePdfFiles(input, output) Then
            Return 0
        End If

        Dim nuovoid As Integer = 0
        ' The protocol number for the current year is fetched once; the same value goes into the
        ' row and into the final file name.
        Dim numeroprotocollo As Integer = principale.ritornaultimonumeroprograssivoprotocollo(Year(Now))
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' Opening the whole table with a keyset cursor allows AddNew; the new id is read from
            ' the same row right after Update.
            rs.Open("doc", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("descrizione").Value = titolo
            rs.Fields("categorie").Value = categoria
            rs.Fields("id_carpetta").Value = id_carpetta
            rs.Fields("id_associato").Value = id_associato
            rs.Fields("id_fascicolo").Value = id_fascicolo
            rs.Fields("id_sottofascicolo").Value = id_sottofascicolo
            rs.Fields("id_gruppo").Value = id_gruppo
            rs.Fields("data").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            rs.Fields("datascadenza").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            rs.Fields("data_inserimento").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            rs.Fields("visualizza").Value = "0"
            rs.Fields("ricorda").Value = False
            rs.Fields("giorni_promemoria").Value = 4
            ' The row first points to the random temporary name; the second update below replaces
            ' it once the file has its final name.
            rs.Fields("documento").Value = nomefile
            rs.Fields("crypt").Value = False
            rs.Fields("documento_criptato").Value = 0
            rs.Fields("in_rilievo").Value = False
            rs.Fields("doc_entrata").Value = doc_entrata
            rs.Fields("numeroprotocollo").Value = numeroprotocollo
            rs.Fields("annoprotocollo").Value = Year(Now)
            rs.Fields("autore").Value = principale.label_txt_user.Text & " / " & My.Computer.Name
            rs.Update()
            nuovoid = CInt(rs.Fields("id").Value)
            rs.Close()

            ' Il file prende il nome ID<id>-prot.<numero>_<anno>-<nome>, come in salvadocumento.
            Dim nomefinale As String = "ID" & nuovoid & "-prot." & numeroprotocollo & "_" & Year(Now) & "-" & nomefile
            ' If the rename fails, nomefinale falls back to the random name and output still
            ' points there, so the row and the file on disk keep agreeing.
            Try
                File.Move(output, loading.percorsodoc.Text & "\" & nomefinale)
                output = loading.percorsodoc.Text & "\" & nomefinale
            Catch ex As Exception
                nomefinale = nomefile
            End Try

            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = cn
            cmd.CommandText = "Select * From doc where id = ?"
            cmd.Parameters.Append(cmd.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, nuovoid))
            rs.Open(cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            rs.Fields("documento").Value = nomefinale
            ' The MD5 is computed after the rename, on the file under the name actually stored in
            ' the row.
            rs.Fields("documento_md5").Value = principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & nomefinale)
            rs.Update()
            rs.Close()

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " Ha aggiunto un Documento " & titolo & "  -  " & nomefinale & " (diviso da '" & titolooriginale & "')", True)
        Finally
            cn.Close()
        End Try
        Return nuovoid
    End Function

    Private Function numero(ByVal valore As Object) As Integer
        ' Nothing, DBNull and non-numeric values give 0; for example "12" becomes 12.
        If valore Is Nothing OrElse IsDBNull(valore) OrElse Not IsNumeric(valore) Then Return 0
        Return CInt(valore)
    End Function

    ''' <summary>Caratteri casuali 0-9, A-Z, a-z, come Genera degli altri form.</summary>
    Private Function Genera(ByVal lunghezza As Integer) As String
        Dim builder As New System.Text.StringBuilder(lunghezza)
        For i As Integer = 1 To lunghezza
            ' Next(48, 123) returns codes 48 to 122. The loop redraws 58 to 64 and 91 to 96, the
            ' gaps between the digit, uppercase and lowercase ranges.
            Dim codice As Integer = generatore.Next(48, 123)
            Do While (codice > 57 And codice < 65) OrElse (codice > 90 And codice < 97)
                codice = generatore.Next(48, 123)
            Loop
            builder.Append(Convert.ToChar(codice))
        Next
        Return builder.ToString()
    End Function

    ''' <summary>Salva una parte e ne segnala l'esito; True se il documento è stato creato.</summary>
    Private Function salvaparte(ByVal pagine() As String, ByVal titolo As String) As Boolean
        ' Turns every outcome into True or False: 0 from salvanuovodocumento shows an error
        ' message, and an exception is logged with its message and its stack trace without spaces,
        ' then shown in gestione_errore. Callers rely on False to stop.
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim nuovoid As Integer = salvanuovodocumento(pagine, titolo)
            Me.Cursor = Cursors.Default
            If nuovoid = 0 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Impossibile creare il nuovo documento."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Return False
            End If
            loading.Alert("Documento creato.", titolo, frmAlert.alertTypeEnum.Success)
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            Return False
        End Try
    End Function

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        ' The trimmed title must be at least 2 characters long.
        If Len(Trim(txt_titolo.Text)) < 2 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi inserire il titolo del nuovo documento"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        ' Returns silently with no selected pages; aggiornapulsanti normally keeps the button
        ' disabled in that case.
        If lista_nuovo_documento.Items.Count < 1 Then Exit Sub
        ' The pages follow their current order in the right-hand list, which sposta can change;
        ' this becomes the page order of the new PDF.
        Dim pagine(lista_nuovo_documento.Items.Count - 1) As String
        For i As Integer = 0 To lista_nuovo_documento.Items.Count - 1
            pagine(i) = lista_nuovo_documento.Items(i).SubItems(1).Text
        Next
        ' On success the used pages are not returned to the left list: they are consumed. concludi
        ' may close the form if the left list is also empty.
        If salvaparte(pagine, Trim(txt_titolo.Text)) Then
            lista_nuovo_documento.Items.Clear()
            concludi()
        End If
        aggiornapulsanti()
    End Sub

    Private Sub bt_dividi_tutto_Click(sender As Object, e As EventArgs) Handles bt_dividi_tutto.Click
        Dim base As String = Trim(txt_titolo.Text)
        ' Falls back to the original title when the typed one is shorter than 2 characters. Each
        ' page becomes a document titled "<base> - pag. <n>"; for example, base "Contratto" and
        ' page 3 give "Contratto - pag. 3".
        If Len(base) < 2 Then base = titolooriginale
        ' The loop runs over a copy because lvi.Remove changes Items. The first failure stops it,
        ' leaving that page and the following ones in the list; pages already moved to the
        ' right-hand list are not included.
        For Each lvi As ListViewItem In lista_pagine.Items.Cast(Of ListViewItem).ToList()
            If Not salvaparte({lvi.SubItems(1).Text}, base & " - pag. " & lvi.Tag.ToString) Then Exit For
            lvi.Remove()
        Next
        concludi()
        aggiornapulsanti()
    End Sub

    ''' <summary>
    ''' Aggiorna la vista che ha aperto il form. Quando tutte le pagine sono state salvate, elimina
    ''' l'originale se richiesto e chiude.
    ''' </summary>
    Private Sub concludi()
        ' Always refreshes the calling view; the form closes only when both lists are empty. If
        ' ck_elimina is checked, the original is deleted through principale.eliminadocumento and
        ' the view is refreshed again.
        aggiornavista()
        If lista_pagine.Items.Count = 0 And lista_nuovo_documento.Items.Count = 0 Then
            If ck_elimina.Checked Then
                principale.eliminadocumento(id_doc, titolooriginale)
                aggiornavista()
            End If
            principale.operazioneconclusa()
            Me.Close()
        End If
    End Sub

    Private Sub aggiornavista()
        Try
            ' page selects which view reloads; any other value, including the default "" and
            ' "principale.", refreshes principale. Exceptions are ignored so a refresh never
            ' blocks the save.
            Select Case page
                Case "piupagine"
                    visualizza_sottocarpette.caricadocumenti()
                Case "fascicoli"
                    visualizza_fascicoli.caricadocumenti()
                Case "sottofascicoli"
                    visualizza_sottofascicoli.caricadocumenti()
                Case Else
                    principale.flag = 1
                    principale.visualizzadocumenti()
            End Select
            principale.aggiorna_recenti.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub aggiornapulsanti()
        ' Save needs at least one chosen page; split-all needs at least one page still on the
        ' left.
        bt_salva.Enabled = lista_nuovo_documento.Items.Count > 0
        bt_dividi_tutto.Enabled = lista_pagine.Items.Count > 0
    End Sub

    Private Sub lista_pagine_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_pagine.MouseDoubleClick
        If lista_pagine.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first selected item moves. It is removed before being added because a
        ' ListViewItem can belong to only one ListView at a time; it goes to the end of the new
        ' document.
        Dim lvi As ListViewItem = lista_pagine.SelectedItems(0)
        lvi.Remove()
        lista_nuovo_documento.Items.Add(lvi)
        aggiornapulsanti()
    End Sub

    Private Sub lista_nuovo_documento_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_nuovo_documento.MouseDoubleClick
        togli()
    End Sub

    Private Sub TogliToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TogliToolStripMenuItem.Click
        togli()
    End Sub

    ''' <summary>Riporta la pagina selezionata nell'elenco di sinistra, al suo posto.</summary>
    Private Sub togli()
        If lista_nuovo_documento.SelectedItems.Count = 0 Then Exit Sub
        Dim lvi As ListViewItem = lista_nuovo_documento.SelectedItems(0)
        lvi.Remove()
        Dim posizione As Integer = 0
        ' Stops at the first item whose page number is not lower, which keeps the left list
        ' sorted. For example, with pages 1, 2 and 5 on the left, returning page 4 gives position
        ' 2, so the list becomes 1, 2, 4, 5.
        While posizione < lista_pagine.Items.Count AndAlso CInt(lista_pagine.Items(posizione).Tag) < CInt(lvi.Tag)
            posizione += 1
        End While
        lista_pagine.Items.Insert(posizione, lvi)
        aggiornapulsanti()
    End Sub

    Private Sub SpostaSopraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaSopraToolStripMenuItem.Click
        sposta(-1)
    End Sub

    Private Sub SpostaSottoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaSottoToolStripMenuItem.Click
        sposta(1)
    End Sub

    Private Sub sposta(ByVal verso As Integer)
        If lista_nuovo_documento.SelectedItems.Count = 0 Then Exit Sub
        Dim lvi As ListViewItem = lista_nuovo_documento.SelectedItems(0)
        ' verso -1 moves the item up and +1 moves it down; moves past either end are ignored. The
        ' item is selected again and the list refocused, so repeated clicks keep moving the same
        ' page.
        Dim nuovaposizione As Integer = lvi.Index + verso
        If nuovaposizione < 0 Or nuovaposizione >= lista_nuovo_documento.Items.Count Then Exit Sub
        lvi.Remove()
        lista_nuovo_documento.Items.Insert(nuovaposizione, lvi)
        lvi.Selected = True
        lista_nuovo_documento.Focus()
    End Sub

    Private Sub txt_titolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_titolo.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>Alla chiusura si cancellano le pagine temporanee di questo documento.</summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Deletes only this document's split_<id_doc>_*.pdf pages. The saved documents were
            ' merged into their own files under percorsodoc, and errors such as a missing temp
            ' folder are ignored.
            For Each filepagina As String In Directory.GetFiles(loading.percorsodoc.Text & "\temp", "split_" & id_doc & "_*.pdf")
                File.Delete(filepagina)
            Next
        Catch ex As Exception
        End Try
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
End Class
