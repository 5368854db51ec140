' Fills ListView1 with the contents of the selected container ("carpetta"). It adds a set of
' command tiles, then the sub-containers, then the documents, all read through one ADO connection.
' Each database row must match the search box, and document rows can also be limited by a date
' range and by the "in rilievo" check before they are added, usually into ListView groups.
' Form-level state drives the work: flag picks between this listing and caricacat,
' appoggiocategoria picks the tiles and queries, appoggio_idcarpetta keys the queries, and
' loading.vis_categorie.Text turns grouping on or off. A single recordset is opened, read and
' closed once per query in turn, and a failed connection is retried by calling the method again,
' counted in controlloerrore.
Imports System.IO
Imports System.Threading
Imports ADODB

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Takes no arguments and returns nothing. Its inputs are form fields and controls. Its results
    ''' are the items and groups of ListView1, new keyed images in LargeImageList and
    ''' SmallImageList, and updated shared fields ordinaper, ordinaper1, appoggionomegruppo,
    ''' Font_in_rilievo and controlloerrore.
    ''' </summary>
    Public Sub visualizzadocumenti()

        ' Reused for every row added, so that sub-items, font and group can be set on the item
        ' that Items.Add returns.
        Dim item As ListViewItem
        ' Both objects start as Nothing outside the Try so the Finally block can test them and
        ' close whatever is still open, wherever the failure happened.
        Dim cn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing

        Try

            ' carica anteprima doc

            ListView1.Items.Clear()

            ' Set at the very start of every call, so it keeps this value even when loading fails
            ' later on.
            appoggionomegruppo = "Carpette"

            cn = New ADODB.Connection
            rs = New ADODB.Recordset
            Dim sql As String


            ' Maps the sort combo to a doc column for the ORDER BY of both document queries. For
            ' example, index 1 with descending order gives "ORDER BY data Desc". Any other index
            ' leaves ordinaper at its previous value.
            If ordinamento.SelectedIndex = 0 Then
                ordinaper = "descrizione"
            End If

            If ordinamento.SelectedIndex = 1 Then
                ordinaper = "data"
            End If

            If ordinamento.SelectedIndex = 2 Then
                ordinaper = "datascadenza"
            End If

            ' Sort direction for every query in this method, including the container and e-mail
            ' queries. An index other than 0 or 1 keeps the previous direction.
            If ordinamento1.SelectedIndex = 0 Then
                ordinaper1 = "Asc"
            End If

            If ordinamento1.SelectedIndex = 1 Then
                ordinaper1 = "Desc"

            End If



            ' flag = 1 builds the listing and flag = 0 hands over to caricacat. Any other value
            ' does nothing here, and only the Finally block runs.
            If flag = 1 Then

                ' This inner Try covers both the tile building and cn.Open, so a failure in either
                ' one goes to the retry path below.
                Try
                    ' The Text value is compared with 0 through VB string-to-number conversion.
                    ' "0" means grouped view, where every tile goes into Groups(1), so the
                    ' ListView must already have at least two groups. Items.Clear removes items
                    ' but not groups.
                    If loading.vis_categorie.Text = 0 Then


                        ListView1.Items.Add("LISTA CARPETTE", 6).Group = Me.ListView1.Groups(1)
                        ' An item with empty text serves as a blank spacer tile between the header
                        ' and the commands.
                        ListView1.Items.Add("").Group = Me.ListView1.Groups(1)
                        ' Ordinary containers get the management tiles. The three special
                        ' categories ("Eventi da ricordare", "Memo", "Archivio E-mail") get their
                        ' own tiles further down instead. The same test is repeated for each tile.
                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("AGGIUNGI DOCUMENTO", 25).Group = ListView1.Groups(1)
                        End If

                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("AGGIUNGI MEMO", 35).Group = ListView1.Groups(1)

                        End If

                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("CREA CARPETTA", "icona_creacarpetta").Group = ListView1.Groups(1)

                        End If
                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("CREA SOTTO CARPETTA", 7).Group = ListView1.Groups(1)

                        End If
                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("UNISCI DOCUMENTI", 8).Group = ListView1.Groups(1)

                        End If

                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("GESTISCI GRUPPI", "icona_gruppi").Group = ListView1.Groups(1)

                        End If
                        ' The Memo category gets only its own add-memo tile, with image index 22
                        ' rather than the 35 used for ordinary containers.
                        If appoggiocategoria = "Memo" Then
                            ListView1.Items.Add("AGGIUNGI MEMO", 22).Group = ListView1.Groups(1)

                        End If

                        ' The reminder category gets two tiles, add reminder (image 24) and
                        ' activate reminder (image 16).
                        If appoggiocategoria = "Eventi da ricordare" Then
                            ListView1.Items.Add("AGGIUNGI PROMEMORIA", 24).Group = ListView1.Groups(1)

                        End If

                        If appoggiocategoria = "Eventi da ricordare" Then
                            ListView1.Items.Add("ATTIVA PROMEMORIA", 16).Group = ListView1.Groups(1)

                        End If


                        ' The e-mail archive tiles start with the selected year, shown as "ANNO "
                        ' followed by annoarchivioemail, then incoming, sent and address book.
                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("ANNO " & annoarchivioemail, 44).Group = ListView1.Groups(1)
                        End If

                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("E-MAIL IN ENTRATA", 38).Group = ListView1.Groups(1)
                        End If

                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("E-MAIL INVIATE", 40).Group = ListView1.Groups(1)
                        End If

                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("RUBRICA E-MAIL", 41).Group = ListView1.Groups(1)

                        End If

                    Else



                        ' Ungrouped branch. It adds the same kind of tiles with no group, and the
                        ' spacer uses image 0. For ordinary containers this branch adds no
                        ' "AGGIUNGI MEMO" or "CREA CARPETTA" tile.
                        ListView1.Items.Add("LISTA CARPETTE", 6)
                        ListView1.Items.Add("", 0)


                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("AGGIUNGI DOCUMENTO", 25)
                        End If


                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("CREA SOTTO CARPETTA", 7)

                        End If

                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then


                            ListView1.Items.Add("UNISCI DOCUMENTI", 8)

                        End If


                        If Not appoggiocategoria = "Eventi da ricordare" And Not appoggiocategoria = "Memo" And Not appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("GESTISCI GRUPPI", "icona_gruppi")

                        End If
                        If appoggiocategoria = "Memo" Then
                            ListView1.Items.Add("AGGIUNGI MEMO", 22)

                        End If
                        If appoggiocategoria = "Eventi da ricordare" Then
                            ListView1.Items.Add("AGGIUNGI PROMEMORIA", 24)

                        End If


                        If appoggiocategoria = "Eventi da ricordare" Then
                            ListView1.Items.Add("ATTIVA PROMEMORIA", 16)

                        End If


                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("ANNO " & annoarchivioemail, 44)
                        End If

                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("E-MAIL IN ENTRATA", 38)
                        End If


                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("E-MAIL INVIATE", 40)
                        End If

                        If appoggiocategoria = "Archivio E-mail" Then
                            ListView1.Items.Add("RUBRICA E-MAIL", 41)


                        End If


                    End If

                    ' The connection opens only after the tiles exist. On a retry, the recursive
                    ' call clears ListView1 first, so the tiles are not duplicated.
                    cn.ConnectionString = loading.stringa_connect_db
                    cn.Open()


                Catch ex As Exception

                    ' Every failed connection attempt waits in loading.Pausa. Up to the 29th, it then
                    ' closes the wait window and re-runs the whole method from the top.
                    loading.Pausa(900000000000000000)
                    controlloerrore = controlloerrore + 1
                    ' Only the failure that brings the counter to exactly 30 is logged and shown,
                    ' and it stops the retries. The counter is reset then or after a successful
                    ' open, so it counts consecutive failures.
                    If controlloerrore = 30 Then

                        ' Writes a four-line block to the error log: a separator, the user and
                        ' message, the stack trace with every space removed, and a closing
                        ' separator. The same pattern is used in every Catch below.
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                        loading.ScriviLogErroreData("  ***  ", False)

                        ' The error dialog gets the message in testo and the compacted stack trace
                        ' in testo1, then is shown modally. After that the method returns with
                        ' only the tiles in the list.
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                        gestione_errore.ShowDialog()

                        controlloerrore = 0
                        Exit Sub

                    End If

                    ' Each failure below 30 nests one more call. Every level returns right after
                    ' its recursive call, so only the innermost call does the loading.
                    attendere.Close()
                    visualizzadocumenti()
                    Exit Sub

                End Try

                ' Reached only after a successful Open. Clearing the counter here keeps it
                ' counting consecutive failures only.
                controlloerrore = 0

                ' The e-mail archive uses two protocol tables instead of containers and documents.
                ' It closes the connection itself and returns before the container logic runs.
                If appoggiocategoria = "Archivio E-mail" Then
                    Try
                        ' carichiamo i documenti


                        Dim groupEntrata As New ListViewGroup("Archivio E-mail in Entrata")
                        ' Two new groups are created and appended on every call, one for incoming
                        ' mail and one for outgoing mail.
                        Dim groupUscita As New ListViewGroup("Archivio E-mail in Uscita")
                        ListView1.Groups.Add(groupEntrata)
                        ListView1.Groups.Add(groupUscita)

                        ' annoarchivioemail goes through ToString and CInt, so a non-numeric year
                        ' throws and lands in the Catch below. These rows sort only by protocol
                        ' number, using ordinaper1 and ignoring ordinaper.
                        sql = "Select * From protocollo_email_entrata where anno = " & CInt(annoarchivioemail.ToString) & " ORDER BY numero_protocollo " & ordinaper1

                        ' Opened with a dynamic cursor and optimistic locking. The loop below only
                        ' reads and moves forward.
                        rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                        While Not rs.EOF


                            ' A ricercastringa result of -1 means the search text does not match
                            ' the protocol number. That row is skipped with only MoveNext.
                            If ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("numero_protocollo").Value.ToString.ToLower) = -1 Then
                                rs.MoveNext()

                            Else

                                ' The protocol number becomes the item text. Image 42 marks
                                ' incoming mail and image 43 marks sent mail. Each item is added
                                ' to the ListView and then placed in its group.
                                item = ListView1.Items.Add(CType(rs.Fields("numero_protocollo").Value, String), 42)
                                groupEntrata.Items.Add(item)


                                rs.MoveNext()

                            End If

                        End While
                        ' The recordset has to be closed before the same object can be opened on
                        ' the next query.
                        rs.Close()

                        sql = "Select * From protocollo_email_uscita where anno = " & CInt(annoarchivioemail.ToString) & " ORDER BY numero_protocollo " & ordinaper1

                        rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                        While Not rs.EOF


                            If ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("numero_protocollo").Value.ToString.ToLower) = -1 Then
                                rs.MoveNext()

                            Else

                                item = ListView1.Items.Add(CType(rs.Fields("numero_protocollo").Value, String), 43)
                                groupUscita.Items.Add(item)

                                rs.MoveNext()

                            End If

                        End While
                        rs.Close()


                        cn.Close()

                    Catch ex As Exception
                        ' Unlike the connection failure, an error while reading the archive is not
                        ' retried. It closes the wait window, logs, shows the dialog and stops.
                        attendere.Close()
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                        gestione_errore.ShowDialog()
                        Exit Sub
                    End Try
                    ' Skips the container and document loading. The Finally block still runs.
                    Exit Sub
                End If

                ' Four alphabetical bands for sub-containers, by the first letter of their name.
                Dim groupeA As New ListViewGroup("SOTTOCARPETTE A - H")
                Dim groupeI As New ListViewGroup("SOTTOCARPETTE I - P")
                Dim groupeQ As New ListViewGroup("SOTTOCARPETTE Q - Z")
                Dim groupeO As New ListViewGroup("SOTTOCARPETTE VARI E NUMERI")

                ' These bands are attached to the ListView only in grouped view. Whether
                ' sub-containers are actually sorted into them depends on
                ' loading.vis_categorie_carpette further down.
                If loading.vis_categorie.Text = 0 Then
                    ListView1.Groups.Add(groupeA)
                    ListView1.Groups.Add(groupeI)
                    ListView1.Groups.Add(groupeQ)
                    ListView1.Groups.Add(groupeO)
                End If

                ' Ordiniamo secondo gruppo alfabetico

                restituiscilistagruppisottocarpette()


                ' In ungrouped view, a blank tile with image 9 separates the commands from the
                ' sub-containers.
                If loading.vis_categorie.Text = 1 Then
                    ListView1.Items.Add("", 9)
                End If


                ' One counter is shared by all three following loops, so the pause rhythm carries
                ' on from one query to the next.
                Dim contatore As Integer = 0

                ' Selects the children of the current container. A non-numeric appoggio_idcarpetta
                ' makes CInt throw, which is handled by the outer Catch.
                sql = "Select * From carpette where id_categoria=" & CInt(appoggio_idcarpetta) & " ORDER BY nomecarpetta " & ordinaper1

                rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)

                While Not rs.EOF


                    ' With pausa = 1, loading.Pausa(0) is called every N rows, where N comes from
                    ' pausaelementi with " Elementi" removed. For "50 Elementi", rows 1 to 50
                    ' raise the counter to 50, row 51 pauses and resets it to 1, and row 101
                    ' pauses again. Rows that the search later rejects still count.
                    If pausa = 1 Then
                        If contatore = CInt(pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)

                            contatore = 0

                        End If
                        contatore = contatore + 1
                    End If

                    ' The search compares against the lower-cased container name. Rows that do not
                    ' match are skipped.
                    If ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("nomecarpetta").Value.ToLower.ToString) = -1 Then
                        rs.MoveNext()
                    Else


                        Dim vettore_icona As String = ""


                        ' The icona field holds either a file name under icon\categorie or a value
                        ' that is used directly as the image reference.
                        vettore_icona = rs.Fields("icona").Value


                        ' An existing icon file is loaded once into both image lists under its own
                        ' name as key, and later rows reuse that key. If loading fails, the error
                        ' is logged and the icon falls back to 0.
                        If System.IO.File.Exists(Application.StartupPath & "\icon\categorie\" & vettore_icona) Then
                            If Not LargeImageList.Images.ContainsKey(vettore_icona) Then
                                Try
                                    LargeImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & vettore_icona))

                                    SmallImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & vettore_icona))
                                Catch ex As Exception
                                    loading.ScriviLogErroreData("  ***  ", False)
                                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                                    loading.ScriviLogErroreData("  ***  ", False)

                                    vettore_icona = 0
                                End Try

                            End If


                        Else
                            ' A value that is neither an existing file nor a key already in
                            ' LargeImageList also falls back to 0.
                            If Not LargeImageList.Images.ContainsKey(vettore_icona) Then
                                vettore_icona = 0
                            End If

                        End If


                        ' A psw value longer than one character marks a protected container. Its
                        ' numeric icon is then swapped for a locked variant: 0→50, 2→51,
                        ' 10–14→52–56, 17–19→57–59, 26–34→60–68. Any other value is kept. For
                        ' example, icona 12 becomes 54.
                        If Len(rs.Fields("psw").Value.ToString()) > 1 AndAlso IsNumeric(vettore_icona) Then
                            If vettore_icona = 0 Then
                                vettore_icona = 50
                            End If

                            If vettore_icona = 2 Then
                                vettore_icona = 51


                            End If
                            If vettore_icona = 10 Then
                                vettore_icona = 52
                            End If
                            If vettore_icona = 11 Then
                                vettore_icona = 53
                            End If
                            If vettore_icona = 12 Then
                                vettore_icona = 54
                            End If
                            If vettore_icona = 13 Then
                                vettore_icona = 55
                            End If
                            If vettore_icona = 14 Then
                                vettore_icona = 56
                            End If
                            If vettore_icona = 17 Then
                                vettore_icona = 57
                            End If
                            If vettore_icona = 18 Then
                                vettore_icona = 58
                            End If
                            If vettore_icona = 19 Then
                                vettore_icona = 59
                            End If
                            If vettore_icona = 26 Then
                                vettore_icona = 60
                            End If
                            If vettore_icona = 27 Then
                                vettore_icona = 61
                            End If
                            If vettore_icona = 28 Then
                                vettore_icona = 62
                            End If
                            If vettore_icona = 29 Then
                                vettore_icona = 63
                            End If
                            If vettore_icona = 30 Then
                                vettore_icona = 64
                            End If
                            If vettore_icona = 31 Then
                                vettore_icona = 65
                            End If
                            If vettore_icona = 32 Then
                                vettore_icona = 66
                            End If
                            If vettore_icona = 33 Then
                                vettore_icona = 67
                            End If
                            If vettore_icona = 34 Then
                                vettore_icona = 68
                            End If


                            ' vettore_icona is declared As String, so both calls here resolve to
                            ' the Items.Add(text, imageKey) overload, even when the value is a
                            ' number.
                            item = ListView1.Items.Add(CType(rs.Fields("nomecarpetta").Value, String), vettore_icona)
                        Else

                            item = ListView1.Items.Add(CType(rs.Fields("nomecarpetta").Value, String), vettore_icona)
                        End If


                        ' Sub-item order is id, the literal "6000", categorie, the original icona
                        ' and psw. Code that reads these columns by position depends on this
                        ' order.
                        item.SubItems.Add(rs.Fields("id").Value)
                        item.SubItems.Add("6000")
                        item.SubItems.Add(rs.Fields("categorie").Value)
                        item.SubItems.Add(rs.Fields("icona").Value)
                        item.SubItems.Add(rs.Fields("psw").Value.ToString())

                        ' Sub-container grouping follows loading.vis_categorie_carpette, not
                        ' vis_categorie. Any value other than 0 puts every sub-container into
                        ' Groups(0).
                        If loading.vis_categorie_carpette.Text = 0 Then


                            ' A container with a non-empty, non-zero id_gruppo goes into a group
                            ' named after listagruppi for that id. The group is created on first
                            ' use with the name as both key and header, so later containers with
                            ' the same id join it.
                            If rs.Fields("id_gruppo").Value.ToString() <> "" And rs.Fields("id_gruppo").Value.ToString() <> "0" Then

                                Dim groupName As String = listagruppi(rs.Fields("id_gruppo").Value).ToString
                                Dim groupcarpette As ListViewGroup = ListView1.Groups(groupName)
                                If groupcarpette Is Nothing Then
                                    groupcarpette = New ListViewGroup(groupName, groupName)
                                    ListView1.Groups.Add(groupcarpette)
                                End If
                                item.Group = groupcarpette

                                groupName = ""

                            Else

                                ' secondo gruppo alfabetico

                                Dim appo_carattere As Char = rs.Fields("nomecarpetta").Value.ToString()(0)
                                ' The upper-cased first letter picks a band: A–H, I–P or Q–Z.
                                ' Digits, accented letters and symbols go to "VARI E NUMERI". An
                                ' empty name makes the (0) index above throw, which is handled by
                                ' the outer Catch.
                                Dim appo As String = appo_carattere.ToString().ToUpper
                                Select Case appo
                                    Case "A",
                                    "B",
                                    "C",
                                    "D",
                                    "E",
                                    "F",
                                    "G",
                                    "H"
                                        groupeA.Items.Add(item)
                                    Case "I",
                                    "J",
                                    "K",
                                    "L",
                                    "M",
                                    "N",
                                    "O",
                                    "P"
                                        groupeI.Items.Add(item)
                                    Case "Q",
                                    "R",
                                    "S",
                                    "T",
                                    "U",
                                    "V",
                                    "W",
                                    "X",
                                    "Y",
                                    "Z"
                                        groupeQ.Items.Add(item)
                                    Case Else
                                        groupeO.Items.Add(item)
                                End Select

                            End If

                        Else
                            ' Needs at least one existing group in ListView1.
                            ListView1.Groups(0).Items.Add(item)
                        End If


                        rs.MoveNext()

                    End If

                End While

                ' The closing separator is added only in ungrouped view and only if the query
                ' returned at least one row. That count is taken before the search filter.
                If loading.vis_categorie.Text = 1 And rs.RecordCount >= 1 Then
                    ListView1.Items.Add("", 9)
                End If

                rs.Close()


                ' carichiamo i documenti, prima quelli collegati alla carpetta

                sql = "Select * From doc WHERE (id_associato=0 and id_legame_memo=" & CInt(appoggio_idcarpetta) & " ) " &
                      "ORDER BY " & ordinaper & " " & ordinaper1

                ' First document pass: memos linked to this container through id_legame_memo and
                ' not associated with another document. They get their own four alphabetical
                ' bands.
                Dim groupA As New ListViewGroup("MEMO (collegate alla Carpetta) A - H")
                Dim groupI As New ListViewGroup("MEMO (collegate alla Carpetta) I - P")
                Dim groupQ As New ListViewGroup("MEMO (collegate alla Carpetta) Q - Z")
                Dim groupO As New ListViewGroup("MEMO (collegate alla Carpetta) VARI E NUMERI")


                ' A bold copy of the ListView font is built on each call and applied to every row
                ' flagged in_rilievo, in both document passes.
                Font_in_rilievo = New Font(ListView1.Font, FontStyle.Bold)

                rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


                While Not rs.EOF


                    If pausa = 1 Then
                        If contatore = CInt(pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)
                            contatore = 0
                        End If

                        contatore = contatore + 1

                    End If

                    ' Document rows are filtered on the lower-cased description.
                    If ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("descrizione").Value.ToLower.ToString) = -1 Then
                        rs.MoveNext()

                    Else

                        ' Both bounds and the row date are cut to the day by formatting and
                        ' parsing again. This ignores the time of day and makes both bounds
                        ' inclusive, so a document from the end day at 18:00 still passes.
                        If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CType(rs.Fields("data").Value, Date), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CType(rs.Fields("data").Value, Date), "dd/MM/yyyy")) Then

                            Dim dimensione As Object = Nothing
                            ' The joined path always contains at least the backslash, so this test
                            ' passes every time and File.Exists is what decides. A missing file
                            ' leaves dimensione as Nothing, which joins as empty text in the
                            ' captions.
                            If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) Then
                                If File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) Then

                                    Dim fileInfo As System.IO.FileInfo

                                    fileInfo = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value)
                                    ' The file length in bytes is turned into the size text by
                                    ' loading.ritornadimensione, with mode 1.
                                    dimensione = loading.ritornadimensione(fileInfo.Length, 1)


                                End If
                            End If


                            ' Sleep(0) only gives up the rest of the thread's time slice. It does
                            ' not process pending window messages.
                            Thread.Sleep(0)


                            ' When "in rilievo only" is checked, rows that are not highlighted are
                            ' dropped here. MoveNext has to come before Continue While, or the
                            ' loop would stay on the same row forever.
                            If ck_rilievo.Checked = True And rs.Fields("in_rilievo").Value = False Then
                                rs.MoveNext()
                                Continue While
                            End If


                            Dim vettore_icona As Object

                            ' A non-empty link marks the row with image 23, otherwise image 21.
                            If Len(rs.Fields("id_legame_memo").Value) > 0 Then
                                vettore_icona = 23
                            Else

                                vettore_icona = 21
                            End If

                            Dim appoggio_descrizione As String = ""


                            ' The caption layout comes from the display setting, with lines joined
                            ' by Chr(10): 1 description/date/size, 2 description/blank/size, 3
                            ' description/blank/date, 4 description only, 5
                            ' description/date/"Prot. number/year"/size, 6 like 5 without size, 7
                            ' description/blank/protocol. Any other value gives an empty caption.
                            If loading.visulizzatitolodeidocumenti = 1 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy") & Chr(10) & dimensione
                            ElseIf loading.visulizzatitolodeidocumenti = 2 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & dimensione
                            ElseIf loading.visulizzatitolodeidocumenti = 3 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")
                            ElseIf loading.visulizzatitolodeidocumenti = 4 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value
                            ElseIf loading.visulizzatitolodeidocumenti = 5 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy") & Chr(10) & "Prot. " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString & Chr(10) & dimensione
                            ElseIf loading.visulizzatitolodeidocumenti = 6 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy") & Chr(10) & "Prot. " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString
                            ElseIf loading.visulizzatitolodeidocumenti = 7 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString
                            End If


                            ' Here vettore_icona is an Object holding an Integer, so late binding
                            ' picks the Items.Add(text, imageIndex) overload.
                            item = ListView1.Items.Add(appoggio_descrizione, vettore_icona)

                            If rs.Fields("in_rilievo").Value = True Then
                                item.Font = Font_in_rilievo
                            End If


                            ' Both document passes use the same sub-item layout: file name,
                            ' id_associato, id, crypt, description.
                            item.SubItems.Add(rs.Fields("documento").Value)
                            item.SubItems.Add(rs.Fields("id_associato").Value)
                            item.SubItems.Add(rs.Fields("id").Value)
                            item.SubItems.Add(rs.Fields("crypt").Value)
                            item.SubItems.Add(rs.Fields("descrizione").Value)


                            ' The memo bands are attached only when the first row passes every
                            ' filter. Contains prevents a second copy, and no memo bands appear if
                            ' no linked memo is shown.
                            If loading.vis_categorie.Text = 0 Then

                                If Not ListView1.Groups.Contains(groupA) Then ListView1.Groups.Add(groupA)
                                If Not ListView1.Groups.Contains(groupI) Then ListView1.Groups.Add(groupI)
                                If Not ListView1.Groups.Contains(groupQ) Then ListView1.Groups.Add(groupQ)
                                If Not ListView1.Groups.Contains(groupO) Then ListView1.Groups.Add(groupO)


                                ' Uses the same three letter bands as the sub-containers, taken
                                ' from the first character of the description.
                                Dim appo_carattere As Char = rs.Fields("descrizione").Value.ToString()(0)
                                Dim appo As String = appo_carattere.ToString().ToUpper
                                Select Case appo
                                    Case "A",
                                    "B",
                                    "C",
                                    "D",
                                    "E",
                                    "F",
                                    "G",
                                    "H"
                                        groupA.Items.Add(item)
                                    Case "I",
                                    "J",
                                    "K",
                                    "L",
                                    "M",
                                    "N",
                                    "O",
                                    "P"
                                        groupI.Items.Add(item)
                                    Case "Q",
                                    "R",
                                    "S",
                                    "T",
                                    "U",
                                    "V",
                                    "W",
                                    "X",
                                    "Y",
                                    "Z"
                                        groupQ.Items.Add(item)
                                    Case Else
                                        groupO.Items.Add(item)
                                End Select

                            End If


                        End If


                        ' Rows outside the date range also reach this MoveNext, so every path
                        ' through the loop moves forward.
                        rs.MoveNext()

                    End If

                End While

                rs.Close()

                ' carichiamo i documenti
                If appoggiocategoria = "Memo" Then
                    ' The Memo category lists every doc row in that category, across all
                    ' containers. Other categories list this container's own documents that are
                    ' not associated with another document.
                    sql = "Select * From doc WHERE (categorie='Memo') " &
                          "ORDER BY " & ordinaper & " " & ordinaper1

                Else
                    sql = "Select * From doc WHERE (id_carpetta=" & CInt(appoggio_idcarpetta) & " and id_associato=0) " &
                          "ORDER BY " & ordinaper & " " & ordinaper1

                End If


                ' Eight bands for regular documents. The band names do not line up with the memo
                ' bands above.
                Dim groupAA As New ListViewGroup("A/B/C")
                Dim groupDD As New ListViewGroup("D/E/F/G")
                Dim groupHH As New ListViewGroup("H/I/J/K/L")
                Dim groupMM As New ListViewGroup("M/N/O/P/Q")
                Dim groupRR As New ListViewGroup("R/S/T")
                Dim groupUU As New ListViewGroup("U/V/W/X/Y/Z")
                Dim groupNN As New ListViewGroup("0 a 9")
                Dim groupVARI As New ListViewGroup("VARI")


                ' Bands are added in A-to-Z order for "Crescente" and in reverse for anything
                ' else, so the group order follows the chosen sort direction.
                If ordinamento1.Text = "Crescente" Then
                    ListView1.Groups.Add(groupAA)
                    ListView1.Groups.Add(groupDD)
                    ListView1.Groups.Add(groupHH)
                    ListView1.Groups.Add(groupMM)
                    ListView1.Groups.Add(groupRR)
                    ListView1.Groups.Add(groupUU)
                    ListView1.Groups.Add(groupNN)
                    ListView1.Groups.Add(groupVARI)

                Else
                    ListView1.Groups.Add(groupVARI)
                    ListView1.Groups.Add(groupNN)
                    ListView1.Groups.Add(groupUU)
                    ListView1.Groups.Add(groupRR)
                    ListView1.Groups.Add(groupMM)
                    ListView1.Groups.Add(groupHH)
                    ListView1.Groups.Add(groupDD)
                    ListView1.Groups.Add(groupAA)
                End If


                ' Counts rows that pass the search and date filters. When it reaches exactly 400,
                ' the wait window is shown and one long pause runs. The Finally block closes that
                ' window.
                Dim controllocaricamento As Integer = 0


                rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)


                While Not rs.EOF


                    If pausa = 1 Then
                        If contatore = CInt(pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)
                            contatore = 0
                        End If

                        contatore = contatore + 1

                    End If

                    If ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("descrizione").Value.ToLower.ToString) = -1 Then
                        rs.MoveNext()

                    Else


                        If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CType(rs.Fields("data").Value, Date), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CType(rs.Fields("data").Value, Date), "dd/MM/yyyy")) Then
                            controllocaricamento = controllocaricamento + 1


                            Dim dimensione As Object = Nothing
                            If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) Then
                                If File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) Then

                                    Dim fileInfo As System.IO.FileInfo

                                    fileInfo = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value)
                                    dimensione = loading.ritornadimensione(fileInfo.Length, 1)


                                End If
                            End If


                            Thread.Sleep(0)

                            If controllocaricamento = 400 Then
                                attendere.Show()
                                loading.Pausa(90000)

                            End If

                            Dim vettore_icona As Object
                            ' Base icon: 5 for encrypted and 4 for plain. The reminder category
                            ' changes it to 15. The Memo category uses 23 when legame_memo has two
                            ' or more characters and 21 otherwise.
                            If rs.Fields("crypt").Value = True Then
                                vettore_icona = 5
                            Else
                                vettore_icona = 4
                            End If

                            If appoggiocategoria = "Eventi da ricordare" Then
                                vettore_icona = 15
                            End If

                            If appoggiocategoria = "Memo" Then
                                If Len(rs.Fields("legame_memo").Value) >= 2 Then
                                    vettore_icona = 23
                                Else
                                    vettore_icona = 21
                                End If


                            End If
                            ' Every non-PDF file swaps its numeric icon for its lower-cased
                            ' extension as an image key. For "verbale.DOCX", the key is ".docx"
                            ' and the picture comes from icon\icons\docx.png, with the dot removed
                            ' only from the file name.
                            Dim estensione As String = Path.GetExtension(rs.Fields("documento").Value).ToLower

                            If Not estensione = ".pdf" Then

                                ' The extension of the full path is the same as the extension of
                                ' the stored name. Only the key type changes here, from number to
                                ' String.
                                vettore_icona = Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value).ToLower

                                ' An extension with no png, or whose png fails to load, gets the
                                ' placeholder estensionenonpresente.png under the same key. Each
                                ' key is loaded at most once while it stays in the list.
                                If File.Exists(Application.StartupPath & "\icon\" & "icons\" & Path.GetExtension(rs.Fields("documento").Value).ToLower.Replace(".", "") & ".png") Then
                                    If Not LargeImageList.Images.ContainsKey(vettore_icona) Then
                                        Try
                                            LargeImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\" & "icons\" & Path.GetExtension(rs.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                                            SmallImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\" & "icons\" & Path.GetExtension(rs.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))

                                        Catch ex As Exception
                                            loading.ScriviLogErroreData("  ***  ", False)
                                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                                            loading.ScriviLogErroreData("  ***  ", False)

                                            LargeImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                                            SmallImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))

                                        End Try

                                    End If
                                Else
                                    If Not LargeImageList.Images.ContainsKey(vettore_icona) Then
                                        LargeImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                                        SmallImageList.Images.Add(vettore_icona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                                    End If


                                End If

                            End If

                            ' The highlight filter here comes after icon loading, so icons for
                            ' skipped files still end up in the image lists.
                            If ck_rilievo.Checked = True And rs.Fields("in_rilievo").Value = False Then
                                rs.MoveNext()
                                Continue While
                            End If


                            Dim appoggio_descrizione As String = ""


                            If loading.visulizzatitolodeidocumenti = 1 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy") & Chr(10) & dimensione
                            ElseIf loading.visulizzatitolodeidocumenti = 2 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & dimensione
                            ElseIf loading.visulizzatitolodeidocumenti = 3 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")
                            ElseIf loading.visulizzatitolodeidocumenti = 4 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value
                            ElseIf loading.visulizzatitolodeidocumenti = 5 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy") & Chr(10) & "Prot. " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString & Chr(10) & dimensione
                            ElseIf loading.visulizzatitolodeidocumenti = 6 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy") & Chr(10) & "Prot. " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString
                            ElseIf loading.visulizzatitolodeidocumenti = 7 Then
                                appoggio_descrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString
                            End If


                            ' For PDFs vettore_icona is still an Integer, which selects the index
                            ' overload. For other files it holds the extension String, which
                            ' selects the key overload.
                            item = ListView1.Items.Add(appoggio_descrizione, vettore_icona)

                            If rs.Fields("in_rilievo").Value = True Then
                                item.Font = Font_in_rilievo
                            End If

                            item.SubItems.Add(rs.Fields("documento").Value)
                            item.SubItems.Add(rs.Fields("id_associato").Value)
                            item.SubItems.Add(rs.Fields("id").Value)
                            item.SubItems.Add(rs.Fields("crypt").Value)
                            item.SubItems.Add(rs.Fields("descrizione").Value)


                            ' The description drives the banding below. An empty description makes
                            ' camporicerca(0) throw, which is handled by the outer Catch.
                            Dim camporicerca As String = rs.Fields("descrizione").Value


                            ' Grouped view only. Letters go to six bands. In Case Else, a single
                            ' digit such as the "2" of "2 rapporto" goes to "0 a 9", and anything
                            ' else, such as "_bozza", goes to "VARI".
                            If loading.vis_categorie.Text = 0 Then

                                Dim appo_carattere As Char = camporicerca(0)
                                Dim appo As String = appo_carattere.ToString().ToUpper
                                Select Case appo
                                    Case "A",
                                    "B",
                                    "C"
                                        groupAA.Items.Add(item)
                                    Case "D",
                                    "E",
                                    "F",
                                    "G"
                                        groupDD.Items.Add(item)
                                    Case "H",
                                    "I",
                                    "J",
                                    "K",
                                    "L"
                                        groupHH.Items.Add(item)
                                    Case "M",
                                    "N",
                                    "O",
                                    "P",
                                    "Q"
                                        groupMM.Items.Add(item)
                                    Case "R",
                                    "S",
                                    "T"
                                        groupRR.Items.Add(item)
                                    Case "U",
                                    "V",
                                    "W",
                                    "X",
                                    "Y",
                                    "Z"
                                        groupUU.Items.Add(item)
                                    Case Else

                                        appo_carattere = camporicerca(0)
                                        If IsNumeric(appo_carattere.ToString) = True Then
                                            ' numerii
                                            groupNN.Items.Add(item)

                                        Else
                                            groupVARI.Items.Add(item)
                                        End If

                                End Select

                            End If

                        End If

                        rs.MoveNext()

                    End If

                End While

                rs.Close()


                ' The normal-path close. The Finally block checks the state first, so it does not
                ' close the connection twice.
                cn.Close()

            ElseIf flag = 0 Then


                ' No database work happens in this branch. caricacat does the listing instead.
                caricacat()


            End If


            ' Leaves before the Catch. The Finally block still runs.
            Exit Sub

        Catch ex As Exception
            ' Unexpected errors in the main flow are only logged, with no dialog. ListView1 keeps
            ' whatever was added before the failure.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            Exit Sub
        Finally
            ' Closes the recordset and connection only if they are still open. This covers every
            ' early exit, including the retry and error paths. attendere is closed on every call,
            ' including each level of a retry chain.
            If rs IsNot Nothing AndAlso rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            If cn IsNot Nothing AndAlso cn.State <> ObjectStateEnum.adStateClosed Then cn.Close()
            attendere.Close()
        End Try

    End Sub


End Class
