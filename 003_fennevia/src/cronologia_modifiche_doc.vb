' Shows the document change log (table doc_logmodifiche), newest first, in ListView1, keeping only
' rows whose change day falls within a chosen range, and groups the rows by category name. On load
' the form fills the shared image list from the icon folder and fills four id-to-name dictionaries
' from the categorie, carpette, fascicolo and sottofascicolo tables. It sets colours and a default
' 180-day range, then calls lancia, which needs those dictionaries filled first because it looks
' up every row's ids in them. A missing id paints the row red and raises one summary message at
' the end. Button1 reruns lancia, and a double-click opens visualizza_cronologia from subitems 13
' to 15, which lancia writes at fixed positions.
Imports System.IO
Imports ADODB
Public Class cronologia_modifiche_doc


    ''' <summary>
    ''' Maps an id from the categorie table to its categorie text, filled by ricavacarpette; lancia
    ''' uses it for the group name and the third column. An id is added only if it isn't already
    ''' present, so a duplicate id keeps the first name read.
    ''' </summary>
    Public listacarpette As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Maps an id from the carpette table to nomecarpetta, filled by ricavasottocarpette and read
    ''' through the id_associato field of each log row.
    ''' </summary>
    Public listasottocarpette As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Maps an id from the fascicolo table to nomefascicolo, filled by ricavafascicolo and read
    ''' through id_fascicolo.
    ''' </summary>
    Public listafascicolo As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Maps an id from the sottofascicolo table to nomesottofascicolo, filled by
    ''' ricavasottofascicolo and read through id_sottofascicolo.
    ''' </summary>
    Public listasottofascicolo As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Sorting is left to loading.ordina_listview, which receives the list and the clicked column.
    ''' </summary>
    Public Sub ListView1ColumnClick0(sender As System.Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(Me.ListView1, e)
    End Sub

    Private Sub cronologia_modifiche_doc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.Icon = loading.Icon
        ' TopMost keeps this window above other windows while the log is shown.
        Me.TopMost = True


        '*** Carico e predispongo le cose che devo controllare
        Try
            Dim extension
            ' The image key is the extension left after removing ".png" from the path. For
            ' example, "x.pdf.png" becomes "x.pdf" and gives the key ".pdf", and the image added
            ' is icons\pdf.png, which must exist. Keys keep the leading dot and are lower case,
            ' the same form lancia builds from document names.
            For Each percorso As String In Directory.GetFiles(Application.StartupPath & "\icon\icons")
                extension = Path.GetExtension(percorso.Replace(".png", "").ToString.ToLower)
                If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(percorso.Replace(".png", "").ToString.ToLower).ToLower.Replace(".", "") & ".png") Then
                    ' Skipping keys already present lets the form load again without adding the
                    ' same key twice to the shared image list.
                    If mImageList.Images.ContainsKey(extension) = False Then
                        mImageList.Images.Add(extension, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(percorso.Replace(".png", "").ToString.ToLower).ToLower.Replace(".", "") & ".png"))
                    End If
                End If
                ' loading.Pausa(90) is called once per icon file, so a large folder adds that many
                ' calls before the list is filled.
                loading.Pausa(90)
            Next
        Catch

        End Try

        '*** Dichiaro le carpette
        ricavacarpette()
        ' These lookups, with ricavacarpette just above, must run before lancia, which reads them
        ' by id. They run only here on load, so later reruns from Button1 use the names read at
        ' this point.
        ricavasottocarpette()
        ricavafascicolo()
        ricavasottofascicolo()

        '---- COLORAZIONE  FORM   ----
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Each base colour gets 35 added to every component. Color.FromArgb throws when a
        ' component exceeds 255, so each base value must be at most 220 for the load to get past
        ' this point.
        sotto.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        totale_item.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        '---- Titolo del Form -------     
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent. For example, a parent 800 wide and a
        ' title 200 wide give Left = 400 - 100 = 300.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

        '*** Dichiaro i Periodi 
        ordina_data_da.Value = Now.AddDays(-180).Date
        ' The default range runs from 180 days ago to today, both as whole days, so the first
        ' listing covers about six months of changes.
        ordina_data_a.Value = Now.Date

        '*** Lancio la procedura.
        Call lancia()
    End Sub
    ''' <summary>
    ''' Reads every log row and keeps those whose change day lies within the two pickers. It turns
    ''' each kept row into an item of sixteen columns, with names resolved through the four
    ''' dictionaries, then places it in a group named after its category and colours it. Any failure
    ''' outside the per-column Try blocks ends the whole run through the outer Catch.
    ''' </summary>
    Private Sub lancia()
        ' The connection and recordset are declared outside the Try so the outer Catch can check
        ' their state and close them.
        Dim oAccessConnection As New ADODB.Connection
        Dim oAccessRecordset As New ADODB.Recordset
        Try
            '- Chiudi attendere
            Try
                ' Closes the current wait screen and starts attendere.exe from the startup folder.
                ' Any error here, such as a missing executable, is swallowed, so the listing still
                ' runs.
                principale.chiudiattendere()
                loading.Pausa(9000)
                Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "attendere.exe"))
            Catch ex As Exception

            End Try

            ' The list stays disabled while it is filled. It is enabled again after the loop or in
            ' the outer Catch.
            ListView1.Enabled = False
            Dim colonna As Integer
            colonna = 0
            Dim colore = colonna
            ' Only the items are cleared. Groups made by an earlier run stay in ListView1.Groups
            ' and are found again by name further down.
            ListView1.Items.Clear()

            loading.Pausa(0)
            attendere.Show()
            oAccessConnection.ConnectionString = loading.stringa_connect_db
            oAccessConnection.Open()

            ' No date filter is in the SQL, so every row is read and the range test is done in
            ' code row by row.
            Dim oAccessSQL As String = "Select * From doc_logmodifiche ORDER BY data_modifica DESC"
            Dim estensione = "0"
            Dim errori As Integer = 0
            Dim contatorepausa = 0
            Dim carpettaprec As String = ""
            ' paridispari switches between 0 and 1 to alternate white and beige rows. Red error
            ' rows leave it unchanged.
            Dim paridispari As Integer = 0

            oAccessRecordset.Open(oAccessSQL, oAccessConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            While Not oAccessRecordset.EOF

                ' Both bounds and the row date are cut to the day by formatting as dd/MM/yyyy and
                ' parsing back, so the time is ignored. For example, a change at 18:40 on the last
                ' day of the range becomes midnight and still passes the upper bound. The round
                ' trip gives the right day only under a culture that reads dates day first.
                If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(oAccessRecordset.Fields("data_modifica").Value), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(oAccessRecordset.Fields("data_modifica").Value), "dd/MM/yyyy")) Then
                    '*** carico le info
                    Dim carpetta As ListViewItem
                    colonna = colonna + 1
                    colore = colonna

                    Try
                        ' The image key starts as the lower-case extension of the document name
                        ' with its dot. For example, "Contratto.PDF" gives ".pdf".
                        estensione = Path.GetExtension(loading.percorsodoc.Text & "\" & oAccessRecordset.Fields("documento").Value.ToString).ToLower

                        ' Memo rows use the key ".memo" and the memo1.png icon, whatever extension
                        ' the document name has.
                        If (oAccessRecordset.Fields("categorie").Value = "Memo") Then
                            estensione = ".memo"
                            If mImageList.Images.ContainsKey(estensione) = False Then
                                mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))
                            End If
                        End If

                        ' "Eventi da ricordare" rows likewise use the key ".eventi" with
                        ' evento.png.
                        If (oAccessRecordset.Fields("categorie").Value = "Eventi da ricordare") Then
                            estensione = ".eventi"
                            If mImageList.Images.ContainsKey(estensione) = False Then
                                mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))
                            End If
                        End If

                        ' The key tested here is the extension before lower-casing, but the image
                        ' is added under estensione. The inner ContainsKey checks keep a key that
                        ' is already present, such as ".memo", from being added twice.
                        If mImageList.Images.ContainsKey(Path.GetExtension(loading.percorsodoc.Text & "\" & oAccessRecordset.Fields("documento").Value.ToString)) = False Then

                            If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & oAccessRecordset.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png") Then
                                If mImageList.Images.ContainsKey(estensione) = False Then
                                    mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & oAccessRecordset.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png"))
                                End If
                            Else
                                ' An extension with no matching PNG gets the
                                ' estensionenonpresente.png icon. For example, "Nota.xyz" with no
                                ' icons\xyz.png shows that icon under the key ".xyz".
                                If mImageList.Images.ContainsKey(estensione) = False Then
                                    mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))

                                End If
                            End If

                        End If
                    Catch ex As Exception

                    End Try

                    ' The field text is converted to Boolean. Deleted items get "Eliminato" on a
                    ' second line of the item text. Text that doesn't convert throws and ends the
                    ' run through the outer Catch.
                    If oAccessRecordset.Fields("elemento_eliminato").Value.ToString Then
                        carpetta = ListView1.Items.Add(oAccessRecordset.Fields("data_modifica").Value.ToString + vbLf + "Eliminato", estensione)
                    Else
                        carpetta = ListView1.Items.Add(oAccessRecordset.Fields("data_modifica").Value.ToString, estensione)
                    End If

                    ' From here each row must add exactly one subitem per column, even on error,
                    ' so the indexes read on double-click (13, 14, 15) stay fixed.
                    carpetta.SubItems.Add(oAccessRecordset.Fields("descrizione").Value.ToString)

                    '*** carpetta
                    Try
                        ' An id_carpetta of 0 means no category: the column and the group name are
                        ' empty. Otherwise a non-empty id_legame_memo picks the category by that
                        ' id in place of id_carpetta.
                        If CInt(oAccessRecordset.Fields("id_carpetta").Value.ToString()) <> 0 Then


                            '**** verifica se si tratta di un documento condiviso o meno
                            If Len(oAccessRecordset.Fields("id_legame_memo").Value.ToString()) > 0 Then
                                carpetta.SubItems.Add(listacarpette(oAccessRecordset.Fields("id_legame_memo").Value).ToString())
                                carpettaprec = listacarpette(oAccessRecordset.Fields("id_legame_memo").Value).ToString()
                            Else

                                carpetta.SubItems.Add(listacarpette(oAccessRecordset.Fields("id_carpetta").Value).ToString())
                                carpettaprec = listacarpette(oAccessRecordset.Fields("id_carpetta").Value).ToString()
                            End If

                        Else
                            carpettaprec = ""
                            carpetta.SubItems.Add("")

                        End If
                    Catch EX As Exception
                        ' Reached when an id is not a number or is not a key of listacarpette. The
                        ' raw id goes in the column in place of the name, the row turns red, and
                        ' errori makes the summary message appear after the loop. carpettaprec
                        ' stays empty, so the row lands in the group with no name.
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oAccessRecordset.Fields("id").Value & " chiamato " & oAccessRecordset.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & EX.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        '--- inserisco ID nella descrizione temporanea

                        If Len(oAccessRecordset.Fields("id_legame_memo").Value.ToString()) > 0 Then
                            carpetta.SubItems.Add(oAccessRecordset.Fields("id_legame_memo").Value)
                        Else
                            carpetta.SubItems.Add(oAccessRecordset.Fields("id_carpetta").Value.ToString())
                        End If
                        ' White text is the mark the colouring step uses to spot an error row and
                        ' paint it red.
                        carpetta.BackColor = Color.Red
                        carpetta.ForeColor = Color.White
                        errori = 1
                    End Try
                    '*** sottocarpetta
                    Try
                        ' Same pattern as the category column, resolving id_associato through
                        ' listasottocarpette; 0 gives an empty column and a failed lookup gives
                        ' the raw id in red.
                        If CInt(oAccessRecordset.Fields("id_associato").Value.ToString()) <> 0 Then
                            carpetta.SubItems.Add(listasottocarpette(oAccessRecordset.Fields("id_associato").Value).ToString())
                        Else
                            carpetta.SubItems.Add("")
                        End If
                    Catch EX As Exception
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oAccessRecordset.Fields("id").Value & " chiamato " & oAccessRecordset.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & EX.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        '--- inserisco ID nella descrizione temporanea
                        carpetta.SubItems.Add(oAccessRecordset.Fields("id_associato").Value.ToString())
                        carpetta.BackColor = Color.Red
                        carpetta.ForeColor = Color.White
                        errori = 1
                    End Try
                    '*** fascicolo
                    Try
                        ' Same pattern for id_fascicolo through listafascicolo.
                        If CInt(oAccessRecordset.Fields("id_fascicolo").Value.ToString()) <> 0 Then
                            carpetta.SubItems.Add(listafascicolo(oAccessRecordset.Fields("id_fascicolo").Value).ToString())
                        Else
                            carpetta.SubItems.Add("")
                        End If
                    Catch EX As Exception
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oAccessRecordset.Fields("id").Value & " chiamato " & oAccessRecordset.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & EX.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        '--- inserisco ID nella descrizione temporanea
                        carpetta.SubItems.Add(oAccessRecordset.Fields("id_fascicolo").Value.ToString())
                        carpetta.BackColor = Color.Red
                        carpetta.ForeColor = Color.White
                        errori = 1
                    End Try
                    '*** sottofascicolo
                    Try
                        ' Same pattern for id_sottofascicolo through listasottofascicolo.
                        If CInt(oAccessRecordset.Fields("id_sottofascicolo").Value.ToString()) <> 0 Then
                            carpetta.SubItems.Add(listasottofascicolo(oAccessRecordset.Fields("id_sottofascicolo").Value).ToString())
                        Else
                            carpetta.SubItems.Add("")
                        End If
                    Catch EX As Exception
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oAccessRecordset.Fields("id").Value & " chiamato " & oAccessRecordset.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & EX.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        '--- inserisco ID nella descrizione temporanea
                        carpetta.SubItems.Add(oAccessRecordset.Fields("id_sottofascicolo").Value.ToString())
                        carpetta.BackColor = Color.Red
                        carpetta.ForeColor = Color.White
                        errori = 1
                    End Try

                    carpetta.SubItems.Add(Format(oAccessRecordset.Fields("data").Value, "dd/MM/yyyy HH:mm"))
                    carpetta.SubItems.Add(oAccessRecordset.Fields("documento").Value.ToString)
                    carpetta.SubItems.Add(oAccessRecordset.Fields("categorie").Value)

                    Try
                        ' An insertion time of 01/01/2000 00:00 counts as not set, and the row's
                        ' data time is shown in its place. A value that can't be formatted still
                        ' adds an empty subitem, so the columns stay aligned.
                        If Format(oAccessRecordset.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm") = "01/01/2000 00:00" Then
                            carpetta.SubItems.Add(Format(oAccessRecordset.Fields("data").Value, "dd/MM/yyyy HH:mm"))
                        Else
                            carpetta.SubItems.Add(Format(oAccessRecordset.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm"))
                        End If

                    Catch EX As Exception
                        carpetta.SubItems.Add("")
                    End Try


                    ' Protocol number and year are joined with a slash; if both are empty the
                    ' column shows just "/".
                    carpetta.SubItems.Add(oAccessRecordset.Fields("numeroprotocollo").Value.ToString + "/" + oAccessRecordset.Fields("annoprotocollo").Value.ToString)
                    carpetta.SubItems.Add(oAccessRecordset.Fields("autore_modifica").Value.ToString)

                    ' Rows whose document is "Vuota.pdf" show no hash.
                    If (oAccessRecordset.Fields("documento").Value.ToString <> "Vuota.pdf") Then
                        carpetta.SubItems.Add(oAccessRecordset.Fields("documento_md5").Value.ToString)
                    Else
                        carpetta.SubItems.Add("")
                    End If

                    ' Subitem 13 is the log row id, which the double-click passes to
                    ' visualizza_cronologia as idappoggio.
                    carpetta.SubItems.Add(oAccessRecordset.Fields("id").Value.ToString)
                    ' Subitem 14 is the raw memo link; the double-click opens the memo page when
                    ' it is non-empty.
                    carpetta.SubItems.Add(oAccessRecordset.Fields("id_legame_memo").Value.ToString)


                    ' Subitem 15 repeats the id used for the category lookup; the double-click
                    ' turns it into an integer to check the category password.
                    If Len(oAccessRecordset.Fields("id_legame_memo").Value.ToString()) > 0 Then
                        carpetta.SubItems.Add(oAccessRecordset.Fields("id_legame_memo").Value)
                    Else
                        carpetta.SubItems.Add(oAccessRecordset.Fields("id_carpetta").Value.ToString())
                    End If


                    ' Groups are looked up by key, and Groups.Item returns Nothing for an unknown
                    ' key, so each category name gets exactly one group, with the same text as key
                    ' and header.
                    Dim lvw As ListViewGroup = ListView1.Groups.Item(carpettaprec)
                    If lvw Is Nothing Then
                        lvw = New ListViewGroup(carpettaprec, carpettaprec)
                        ListView1.Groups.Add(lvw)
                    End If

                    carpetta.Group = lvw
                    ' Red rows keep red. Others alternate, starting with beige. For example,
                    ' normal, normal, error, normal gives beige, white, red, beige, because the
                    ' red row does not switch paridispari. The loops index subitems up to the
                    ' column count, so ListView1 may have at most the sixteen columns each item
                    ' holds.
                    If paridispari = 1 And carpetta.ForeColor <> Color.White Then
                        '*** bianco
                        For colonna = 0 To ListView1.Columns.Count - 1
                            carpetta.SubItems(colonna).BackColor = Color.White
                        Next
                        paridispari = 0
                    ElseIf carpetta.ForeColor <> Color.White Then
                        '*** beiege
                        For colonna = 0 To ListView1.Columns.Count - 1
                            carpetta.SubItems(colonna).BackColor = Color.Beige
                        Next
                        paridispari = 1
                    ElseIf carpetta.ForeColor = Color.White Then
                        '*** rosso
                        For colonna = 0 To ListView1.Columns.Count - 1
                            carpetta.SubItems(colonna).BackColor = Color.Red
                            carpetta.SubItems(colonna).ForeColor = Color.White
                        Next

                    End If
                    ' Resetting here makes a row with no category, or a failed lookup, fall into
                    ' the group with no name and not into the previous row's group.
                    carpettaprec = ""
                    ' D4 pads the count to four digits: 37 items show "Trovati 0037 elementi".
                    totale_item.Text = "Trovati " & ListView1.Items.Count.ToString("D4") & " elementi"

                    If principale.pausa = 1 Then
                        ' N is read from text such as "50 Elementi". Since the counter is checked
                        ' before it is incremented, the first Pausa(0) comes at the 51st kept row
                        ' and then every 50 rows. Text that isn't a number throws into the outer
                        ' Catch.
                        If contatorepausa = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)
                            contatorepausa = 0
                        End If
                        contatorepausa = contatorepausa + 1
                    End If
                End If

                oAccessRecordset.MoveNext()
            End While
            ' The recordset and connection are closed only after the whole loop; the error path
            ' closes them in the Catch instead.
            oAccessRecordset.Close()
            loading.Pausa(90)
            ListView1.Enabled = True
            oAccessConnection.Close()


            attendere.Close()
            If errori <> 0 Then
                '*** Mostro il msg di errore di ricerca scansione
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul controllo degli ID !!"
                msg_show.testo.Text = "Effettuando un controllo sulle categorie dei documenti ho rilevato uno o piu' errori. " + vbLf + "Alcuni documenti risultano collegati a delle categorie non piu' esistenti, si consiglia di aprire i documento interessati (Evidenziati in rosso), modificarli e collegarli alla categoria interessata." + vbLf + vbLf + "Troverai la lista dei file con errore nei log."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                errori = 0
            End If
        Catch ex As Exception
            attendere.Close()
            ListView1.Enabled = True
            ' The state checks close the recordset and connection only if they are still open,
            ' since the failure may have come before either opened.
            If oAccessRecordset.State <> ObjectStateEnum.adStateClosed Then oAccessRecordset.Close()
            If oAccessConnection.State <> ObjectStateEnum.adStateClosed Then oAccessConnection.Close()
            '*********************** log errore ************************
            loading.ScriviLogErroreData("  ***  ")
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            ' The stack trace is logged and shown with every space removed.
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ")
            '***********************************************************
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
        ' Runs after both the normal path and the error path, so the wait screen is closed either
        ' way.
        principale.chiudiattendere()
    End Sub

    ''' <summary>
    ''' Fills listacarpette from the categorie table, keeping the categorie text per id. It has no
    ''' error handling of its own, so a failure to open or read the database propagates to the Load
    ''' handler.
    ''' </summary>
    Public Sub ricavacarpette()
        Dim oAccessConnection As New ADODB.Connection
        '--- Reperisco le Carpette 
        Dim oAccessRecordsetzDocumentoCarpette As New ADODB.Recordset
        oAccessConnection.ConnectionString = loading.stringa_connect_db
        oAccessConnection.Open()

        Dim oAccessSQLzDocumentoCarpette As String = "Select * From categorie"
        oAccessRecordsetzDocumentoCarpette.Open(oAccessSQLzDocumentoCarpette, oAccessConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        While Not oAccessRecordsetzDocumentoCarpette.EOF
            If listacarpette.ContainsKey(oAccessRecordsetzDocumentoCarpette.Fields("id").Value) = False Then
                listacarpette.Add(oAccessRecordsetzDocumentoCarpette.Fields("id").Value, oAccessRecordsetzDocumentoCarpette.Fields("categorie").Value) 'inserisco le carpette perchè mi servono fuori 
            End If
            oAccessRecordsetzDocumentoCarpette.MoveNext()
        End While
        oAccessRecordsetzDocumentoCarpette.Close()
        oAccessConnection.Close()
    End Sub
    ''' <summary>
    ''' Fills listasottocarpette from the carpette table with nomecarpetta, following the same rules
    ''' as ricavacarpette.
    ''' </summary>
    Public Sub ricavasottocarpette()
        Dim oAccessConnection As New ADODB.Connection
        '--- Reperisco le Carpette 
        Dim oAccessRecordsetzDocumentoCarpette As New ADODB.Recordset
        oAccessConnection.ConnectionString = loading.stringa_connect_db
        oAccessConnection.Open()

        Dim oAccessSQLzDocumentoCarpette As String = "Select * From carpette"
        oAccessRecordsetzDocumentoCarpette.Open(oAccessSQLzDocumentoCarpette, oAccessConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        While Not oAccessRecordsetzDocumentoCarpette.EOF
            If listasottocarpette.ContainsKey(oAccessRecordsetzDocumentoCarpette.Fields("id").Value) = False Then
                listasottocarpette.Add(oAccessRecordsetzDocumentoCarpette.Fields("id").Value, oAccessRecordsetzDocumentoCarpette.Fields("nomecarpetta").Value) 'inserisco le carpette perchè mi servono fuori 
            End If
            oAccessRecordsetzDocumentoCarpette.MoveNext()
        End While
        oAccessRecordsetzDocumentoCarpette.Close()
        oAccessConnection.Close()
    End Sub
    ''' <summary>
    ''' Fills listafascicolo from the fascicolo table with nomefascicolo, following the same rules.
    ''' </summary>
    Public Sub ricavafascicolo()
        Dim oAccessConnection As New ADODB.Connection
        '--- Reperisco le Carpette 
        Dim oAccessRecordsetzDocumentoCarpette As New ADODB.Recordset
        oAccessConnection.ConnectionString = loading.stringa_connect_db
        oAccessConnection.Open()

        Dim oAccessSQLzDocumentoCarpette As String = "Select * From fascicolo"
        oAccessRecordsetzDocumentoCarpette.Open(oAccessSQLzDocumentoCarpette, oAccessConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        While Not oAccessRecordsetzDocumentoCarpette.EOF
            If listafascicolo.ContainsKey(oAccessRecordsetzDocumentoCarpette.Fields("id").Value) = False Then
                listafascicolo.Add(oAccessRecordsetzDocumentoCarpette.Fields("id").Value, oAccessRecordsetzDocumentoCarpette.Fields("nomefascicolo").Value) 'inserisco le carpette perchè mi servono fuori 
            End If
            oAccessRecordsetzDocumentoCarpette.MoveNext()
        End While
        oAccessRecordsetzDocumentoCarpette.Close()
        oAccessConnection.Close()
    End Sub
    ''' <summary>
    ''' Fills listasottofascicolo from the sottofascicolo table with nomesottofascicolo, following
    ''' the same rules.
    ''' </summary>
    Public Sub ricavasottofascicolo()
        Dim oAccessConnection As New ADODB.Connection
        '--- Reperisco le Carpette 
        Dim oAccessRecordsetzDocumentoCarpette As New ADODB.Recordset
        oAccessConnection.ConnectionString = loading.stringa_connect_db
        oAccessConnection.Open()

        Dim oAccessSQLzDocumentoCarpette As String = "Select * From sottofascicolo"
        oAccessRecordsetzDocumentoCarpette.Open(oAccessSQLzDocumentoCarpette, oAccessConnection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        While Not oAccessRecordsetzDocumentoCarpette.EOF
            If listasottofascicolo.ContainsKey(oAccessRecordsetzDocumentoCarpette.Fields("id").Value) = False Then
                listasottofascicolo.Add(oAccessRecordsetzDocumentoCarpette.Fields("id").Value, oAccessRecordsetzDocumentoCarpette.Fields("nomesottofascicolo").Value) 'inserisco le carpette perchè mi servono fuori 
            End If
            oAccessRecordsetzDocumentoCarpette.MoveNext()
        End While
        oAccessRecordsetzDocumentoCarpette.Close()
        oAccessConnection.Close()
    End Sub

    Private Sub cronologia_modifiche_doc_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' Only the horizontal centring is redone on resize; the vertical position set on load is
        ' kept.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the change view of the double-clicked row after a permission check and a password
    ''' check. The indexes it reads (13, 14, 15) depend on the column order lancia writes.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        '*** Se non sono admin o non ha i permessi non deve fare niente
        If Not login.visualizza_cronologia AndAlso login.txt_idutente.Text <> "Programmatore" Then
            ' Users without visualizza_cronologia are stopped here, except when the user id text
            ' is "Programmatore".
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        '*** controllo Protezione della Carpetta.
        Try
            ' Only a password longer than one character blocks access. With no selection, or a
            ' subitem 15 that isn't a number, the call throws, the error is logged and nothing
            ' opens.
            If Len(principale.restituiscipasswordcarpetta(CInt(ListView1.SelectedItems(0).SubItems(15).Text))) > 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Protezione da Password."
                msg_show.testo.Text = "Per visualizzare la cronologia di un documento protetto, devi sbloccare la carpetta e richiamare il documento interessato, dopo di che usare l'apposito pulsante di cronologia."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
        Catch ex As Exception
            '*********************** log errore ************************
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ")
            '***********************************************************
            Exit Sub
        End Try

        ' Disposing first gives a fresh default instance before page and idappoggio are set.
        visualizza_cronologia.Dispose()

        ' A non-empty memo link (subitem 14) opens the memo page; otherwise the document page
        ' opens.
        If Len(ListView1.SelectedItems(0).SubItems(14).Text) > 0 Then
            visualizza_cronologia.page = "visualizzamemo"
        Else
            visualizza_cronologia.page = "visualizza"
        End If
        visualizza_cronologia.idappoggio = ListView1.SelectedItems(0).SubItems(13).Text
        visualizza_cronologia.ShowDialog()

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reruns the listing with the dates now in the pickers; the dictionaries keep what they
        ' were filled with on load.
        lancia()
    End Sub
End Class
