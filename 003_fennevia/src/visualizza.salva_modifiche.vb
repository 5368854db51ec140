' Saves the edits made in this document viewer and then refreshes whichever screen opened it.
' salvamodifichefatte checks the fields and merges several listed files into one PDF. It then
' writes the form values into the doc row selected by idappoggio and can stamp a protocol line
' onto the PDF. Last, it saves added or edited attachments and calls aggiornoicampi, which uses
' page to pick the caller to reload. salvalogmodifica separately copies a doc row into
' doc_logmodifiche and stamps that copy with time and author.
Imports ADODB
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net.Mail

Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ids are copied to locals first, so every branch below works from the values idappoggio and
    ''' idassociato held on entry.
    ''' </summary>
    Sub aggiornoicampi()
        Dim idapp As Integer = idappoggio
        Dim idass As Integer = idassociato
        If page = "principale." Then
            principale.idrecente = idapp
            loading.Pausa(900)
            principale.visualizzadocumenti()
        ElseIf page = "stampalista" Then
            ' Writes the saved values back into the selected row of stampalista, so that list
            ' needs a selected item or Item(0) throws.
            stampalista.ListView1.SelectedItems.Item(0).SubItems(1).Text = titolo.Text
            stampalista.ListView1.SelectedItems.Item(0).SubItems(2).Text = combo_carpette.Text
            stampalista.ListView1.SelectedItems.Item(0).SubItems(3).Text = combo_sottocarpetta.Text
            stampalista.ListView1.SelectedItems.Item(0).SubItems(4).Text = combo_fascicoli.Text
            stampalista.ListView1.SelectedItems.Item(0).SubItems(5).Text = combo_sottofascicoli.Text
            loading.Pausa(900)
        ElseIf page = "lista_preferiti" Then
            ' The favourites timer is started only when that form is open, so saving never opens
            ' or creates it.
            If principale.VerificaFormAperto("lista_preferiti") Then
                lista_preferiti.Timer1.Start()
            End If
        ElseIf page = "piupagine" Then
            ' Reloads the sub-folder view for idassociato before the main document list.
            principale.idrecente = idapp
            visualizza_sottocarpette.id_sottocarpetta = idass
            loading.Pausa(900)
            visualizza_sottocarpette.caricadocumenti()
            principale.idrecente = idapp
            loading.Pausa(900)
            principale.visualizzadocumenti()
        ElseIf page = "cercadoc" Then
            loading.Pausa(900)
            cercadoc.cercafile(cercadoc.textcerca.Text)
            loading.Pausa(900)

        ElseIf page = "fascicoli" Then
            principale.idrecente = idapp
            ' The same associated id goes to both the folder view and the sub-folder view; the
            ' three views reload innermost first.
            visualizza_fascicoli.idappoggio = idass
            visualizza_sottocarpette.id_sottocarpetta = idass
            principale.flag_aggiungifascicolo_idassociato = idappoggiofascicoli
            loading.Pausa(900)
            visualizza_fascicoli.caricadocumenti()
            visualizza_sottocarpette.caricadocumenti()
            principale.visualizzadocumenti()
        ElseIf page = "sottofascicoli" Then
            principale.idrecente = idapp
            visualizza_fascicoli.idappoggio = idass
            visualizza_sottocarpette.id_sottocarpetta = idass
            ' Like the fascicoli branch, but also sets the sub-dossier ids and reloads that view
            ' before the outer ones.
            visualizza_sottofascicoli.idappoggio = idappoggiosottofascicoli
            principale.flag_aggiungisottofascicolo_idassociato = idappoggiosottofascicoli
            principale.flag_aggiungifascicolo_idassociato = idappoggiofascicoli
            loading.Pausa(900)
            visualizza_sottofascicoli.caricadocumenti()
            visualizza_fascicoli.caricadocumenti()
            visualizza_sottocarpette.caricadocumenti()
            principale.visualizzadocumenti()
        End If

    End Sub

    ''' <summary>
    ''' INSERT ... SELECT * copies the whole doc row by column position, so doc_logmodifiche must
    ''' start with columns that line up with doc.
    ''' </summary>
    Sub salvalogmodifica(id As Integer)

        Dim lConnection As New ADODB.Connection
        lConnection.ConnectionString = loading.stringa_connect_db
        lConnection.Open()
        Try
        Dim lRecordSet As New ADODB.Recordset
        lRecordSet.Open("INSERT INTO doc_logmodifiche select * FROM doc WHERE id =" & id, lConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        loading.pausa(9000)
        ' The insert uses the id argument, but this query and id_doc below use idappoggio.
        lRecordSet.Open("Select * From doc_logmodifiche where id =" & CInt(idappoggio), lConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' Earlier edits of the document left older rows with the same id; the copy just made is the last.
        lRecordSet.MoveLast()
        ' The edit time is stored as a day-first text with 24-hour time, not as a date value.
        lRecordSet.Fields("data_modifica").Value = Format(Now, "dd/MM/yyyy HH:mm")
        lRecordSet.Fields("autore_modifica").Value = principale.label_txt_user.Text
        lRecordSet.Fields("id_doc").Value = CInt(idappoggio)
        lRecordSet.Update()
        lRecordSet.Close()
        Finally
            ' The connection is closed even when the insert or the update fails.
            lConnection.Close()
        End Try
    End Sub

    Sub salvamodifichefatte()
        ' Name for a merged file, e.g. idappoggio 42 and a first file named a.pdf give
        ' "ID42-a.pdf"; an empty list gives "ID42-".
        Dim nomefileunito As Object = "ID" & idappoggio & "-" & If(lista_documenti.Items.Count > 0, lista_documenti.Items(0).SubItems(1).Text, "")
        Dim lConnection As ADODB.Connection = Nothing

        Try
            ' Title and folder need at least 3 characters, and at least one file must be listed;
            ' otherwise nothing is written.
            If lista_documenti.Items.Count < 1 Or Len(titolo.Text) < 3 Or Len(combo_carpette.Text) < 3 Then
                attendere.Close()
                ' Disposing the default form instance makes the next access build a fresh dialog,
                ' so no text from an earlier message is left over.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sui campi."
                msg_show.testo.Text = "Verificare che tutti i campi siano compilati correttamente."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            attendere.Show()
            Dim c As Integer = 0

            ' With two or more files, their first-column texts are merged into one PDF in the
            ' document folder, and the list is reduced to that file.
            If lista_documenti.Items.Count > 1 Then

                Dim p As String = loading.percorsodoc.Text & "\"
                Dim array(0) As String
                For c = 0 To lista_documenti.Items.Count - 1
                    ReDim Preserve array(c)
                    array(c) = lista_documenti.Items.Item(c).Text
                Next
                loading.pausa(9000)
                Dim filepdf As String = p & nomefileunito
                ' If the merge fails the save stops before the database is opened, and the Finally
                ' block still runs.
                If inseriscipiudocumenti.MergePdfFiles(array, filepdf) = False Then

                    attendere.Close()
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Impossibile unire i file."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If

                loading.pausa(90000)
                lista_documenti.Items.Clear()
                ' The new row has its path as text and its name in column 1 but no MD5 column, so
                ' documento_md5 falls back to the error text unless stamping below fills it.
                lista_documenti.Items.Add(loading.percorsodoc.Text & "\" & nomefileunito).SubItems.Add(nomefileunito)
            End If
            loading.pausa(90000)

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<< MODIFICO IL RECORD >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>

            lConnection = New ADODB.Connection
            lConnection.ConnectionString = loading.stringa_connect_db
            lConnection.Open()

            Dim lRecordSet As New ADODB.Recordset
            ' Assumes the doc row exists; on an empty recordset the field writes throw and end in
            ' the outer Catch.
            lRecordSet.Open("Select * From doc where id = " & CInt(idappoggio), lConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            lRecordSet.Fields("descrizione").Value = titolo.Text
            lRecordSet.Fields("testo").Value = testo.Text
            lRecordSet.Fields("categorie").Value = combo_carpette.Text

            Dim my_item As inseriscidocumenti.ExtendComboBox
            ' A folder must be selected: a Nothing item throws here and aborts the save, while the
            ' three lower levels below fall back to 0.
            my_item = combo_carpette.SelectedItem
            lRecordSet.Fields("id_carpetta").Value = my_item.Value

            Dim my_item1 As inseriscidocumenti.ExtendComboBox
            my_item1 = combo_sottocarpetta.SelectedItem
            Try
                lRecordSet.Fields("id_associato").Value = my_item1.Value
            Catch ex As Exception
                lRecordSet.Fields("id_associato").Value = 0
            End Try

            Dim my_item2 As inseriscidocumenti.ExtendComboBox
            my_item2 = combo_fascicoli.SelectedItem
            Try
                lRecordSet.Fields("id_fascicolo").Value = my_item2.Value
            Catch ex As Exception
                lRecordSet.Fields("id_fascicolo").Value = 0
            End Try

            Dim my_item3 As inseriscidocumenti.ExtendComboBox
            my_item3 = combo_sottofascicoli.SelectedItem
            Try
                lRecordSet.Fields("id_sottofascicolo").Value = my_item3.Value
            Catch ex As Exception
                lRecordSet.Fields("id_sottofascicolo").Value = 0
            End Try

            ' Both dates are stored as formatted text like the log time.
            lRecordSet.Fields("data").Value = Format(data.Value, "dd/MM/yyyy HH:mm")
            lRecordSet.Fields("datascadenza").Value = Format(datascadenza.Value, "dd/MM/yyyy HH:mm")
            ' ricorda is true only when the alarm text is exactly "Attiva".
            If allarme.Text = "Attiva" Then
                lRecordSet.Fields("ricorda").Value = True
            Else
                lRecordSet.Fields("ricorda").Value = False
            End If

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<< stampa del protocollo >>>>>>>>>>>>>>>>>>>>>>>>>>>>
            Dim protocollo, idsoggetto As String
            ' Stamping happens only when the first file has a .pdf extension in any case and the
            ' pending flag is "si".
            If Path.GetExtension(loading.percorsodoc.Text & "\" & lista_documenti.Items(0).SubItems(1).Text).ToLower = ".pdf" And imprimiprotocollosulfile = "si" Then
                ' The computed number appears only in the alert; the stamped text reads
                ' numeroprotocollo and annoprotocollo from the record.
                protocollo = principale.ritornaultimonumeroprograssivoprotocollo(Year(Now)) & "/" & Year(Now)
                idsoggetto = lRecordSet.Fields("id").Value.ToString
                loading.Alert("IMPRIMO PROTOCOLLO.", "Doc.Num." & idsoggetto & " -N.Prot. " & protocollo, frmAlert.alertTypeEnum.Info)
                loading.pausa(0)
                ' The stamped copy sits next to the source with "timbro" added, e.g. a.pdf becomes
                ' atimbro.pdf; Replace strips every ".pdf" in the name.
                inseriscidocumenti.scrivisupdf(loading.percorsodoc.Text & "\" & lista_documenti.Items(0).SubItems(1).Text, loading.percorsodoc.Text & "\" & lista_documenti.Items(0).SubItems(1).Text.Replace(".pdf", "") & "timbro.pdf", "Doc.Num." & lRecordSet.Fields("id").Value.ToString & " -N.Prot. " & lRecordSet.Fields("numeroprotocollo").Value.ToString & " - " & lRecordSet.Fields("annoprotocollo").Value.ToString & " - " & combo_carpette.Text)
                ' Spins until the stamped file is on disk so the MD5 below is taken from the
                ' finished file.
                Do Until File.Exists(loading.percorsodoc.Text & "\" & lista_documenti.Items(0).SubItems(1).Text.Replace(".pdf", "") & "timbro.pdf")
                Loop
                ' Pads the row to five columns so index 4 can hold the MD5.
                Do While lista_documenti.Items(0).SubItems.Count < 5
                    lista_documenti.Items(0).SubItems.Add("")
                Loop
                lista_documenti.Items(0).SubItems(4).Text = principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & lista_documenti.Items(0).SubItems(1).Text.Replace(".pdf", "") & "timbro.pdf").ToString
                ' The row now names the stamped copy, and that name is what gets saved in
                ' documento.
                lista_documenti.Items(0).SubItems(1).Text = lista_documenti.Items(0).SubItems(1).Text.Replace(".pdf", "") & "timbro.pdf"
                loading.pausa(0)
                ' Clearing the flag stops a later save from stamping the file again.
                imprimiprotocollosulfile = ""
            End If

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<
            'NUOVA INFO DOCUMENTO
            lRecordSet.Fields("documento").Value = lista_documenti.Items(0).SubItems(1).Text
            Try
                lRecordSet.Fields("documento_md5").Value = lista_documenti.Items(0).SubItems(4).Text
            Catch ex As Exception
                lRecordSet.Fields("documento_md5").Value = "Errore nella lettura MD5"
            End Try

            lRecordSet.Fields("giorni_promemoria").Value = giorni.Text

            If Len(note_file.Text) > 0 Then
                lRecordSet.Fields("nota_file").Value = note_file.Text
            Else
                ' An empty note is stored as NULL rather than an empty string.
                lRecordSet.Fields("nota_file").Value = DBNull.Value
            End If
            lRecordSet.Fields("in_rilievo").Value = ck_rilievo.Checked

            ' Called before Update, so the new values are not yet committed when it runs.
            principale.salvalogmodifica(CInt(idappoggio), "")

            lRecordSet.Update()
            lRecordSet.Close()

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<< APRO LA TABELLA DEGLI ALLEGATI DEL DOCUMENTO ORIGINALE - RICORDA CHE L'ID DOC RIMANE LO STESSO >>>>>>>>>>>>>>>>>>>>
            loading.pausa(9000)
            ' The same Recordset object is reused for the attachments of this document id.
            lRecordSet.Open("Select * From allegati where id_documento =" & CInt(idappoggio), lConnection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            '<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<<< SALVO GLI ALLEGATI INSERITI >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>
            For c = 0 To lista_allegati.Items.Count - 1
                ' Column 2 marks each attachment: "add" inserts a row and "edit" updates the row
                ' whose id is in column 4; any other mark is skipped.
                If lista_allegati.Items(c).SubItems(2).Text = "add" Then
                    lRecordSet.AddNew()
                    lRecordSet.Fields("id_documento").Value = CInt(idappoggio)
                    lRecordSet.Fields("titoloallegato").Value = lista_allegati.Items(c).SubItems(0).Text
                    lRecordSet.Fields("percorso_allegato").Value = lista_allegati.Items(c).SubItems(1).Text
                    ' The MD5 of a new attachment is computed from the file in the document
                    ' folder.
                    lRecordSet.Fields("documento_md5").Value = principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & lista_allegati.Items(c).SubItems(1).Text)
                    lRecordSet.Update()
                End If

                If lista_allegati.Items(c).SubItems(2).Text = "edit" Then
                    lRecordSet.MoveFirst()
                    ' Linear scan for the attachment id; OrElse stops at EOF before Fields is
                    ' read, and writes at EOF throw into the outer Catch.
                    Do Until lRecordSet.EOF OrElse lRecordSet.Fields("id").Value = CInt(lista_allegati.Items(c).SubItems(4).Text)
                        lRecordSet.MoveNext()
                    Loop
                    lRecordSet.Fields("id_documento").Value = CInt(idappoggio)
                    lRecordSet.Fields("titoloallegato").Value = lista_allegati.Items(c).SubItems(0).Text
                    lRecordSet.Fields("percorso_allegato").Value = lista_allegati.Items(c).SubItems(1).Text
                    ' An edited attachment keeps the MD5 held in column 5 instead of hashing the
                    ' file again.
                    lRecordSet.Fields("documento_md5").Value = lista_allegati.Items(c).SubItems(5).Text
                    principale.salvalogmodificaallegati(CInt(idappoggio), "")
                    lRecordSet.Update()
                End If
                loading.pausa(10)
            Next
            lRecordSet.Close()
            lConnection.Close()

            ' The caller views are refreshed only after both recordset and connection are closed.
            aggiornoicampi()

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Documento '" & titolo.Text & "' modificato ", True)
            loading.pausa(9000)
            principale.operazioneconclusa()
            ' Returns the edit button to its idle caption and icon once the save has finished.
            edit.Text = "Modifica"
            edit.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\edit1.png")

        Catch ex As Exception
            ' Any failure is logged with the user, message and stack trace with spaces removed,
            ' then shown in the error dialog.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Closes the connection only if an exception left it open.
            If lConnection IsNot Nothing AndAlso lConnection.State <> ADODB.ObjectStateEnum.adStateClosed Then
                lConnection.Close()
            End If
            principale.aggiorna_recenti.Start()

            ' Also runs after the early Exit Sub returns; the preview loads only when a file named
            ' nomefileunito exists, as after a merge, and the extension check here is
            ' case-sensitive.
            If Path.GetExtension(loading.percorsodoc.Text & "\" & nomefileunito) = ".pdf" And IO.File.Exists(loading.percorsodoc.Text & "\" & nomefileunito) = True Then
                lettorepdf.Document = OpenDocument(loading.percorsodoc.Text & "\" & nomefileunito)
            End If
            ' The wait dialog is closed on every exit path, including validation failures.
            attendere.Close()
        End Try

    End Sub

End Class
