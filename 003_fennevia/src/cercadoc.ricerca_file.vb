' Searches the document archive and fills ListView1 with the matches, grouped by folder path. It
' builds a WHERE fragment from the search mode chosen in cercaper and an ORDER BY from the sort
' controls, then picks one of several SELECT statements on the doc/categorie join according to the
' scope held in categoriadovecarcare and the selected combo items. Rows come from an ADODB
' recordset and pass row-level filters for highlight and sub-levels. In the full-text mode, each
' file on disk is read as text, converted from PDF, or opened through Word or Excel automation,
' and is listed only if it contains the search text. The loops check the stopciclo field on every
' row, attachments can be searched afterwards, and the Finally block restores the buttons and
' closes the recordset and connection.
Imports System.Data.OleDb
Imports System.IO
Imports System.Security.Permissions
Imports System.Threading
Imports ADODB
Imports CommonCommandLineParser
Imports System.IO.File
Imports System.Management
Imports Microsoft.Office.Interop
Imports System.Media
Imports System.Threading.Thread
Imports System.Web
Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' testodaricercare has no type, so it arrives as Object and is later read through ToString,
    ''' split and IsNumeric. Results are written straight into ListView1 and its groups. Nothing is
    ''' returned. Status is shown through the two labels, the attendere and principale wait windows,
    ''' and the msg_show and gestione_errore dialogs.
    ''' </summary>
    Sub cercafile(ByVal testodaricercare)
        Dim x As String
        ' Both are declared outside the Try and start as Nothing, so the Finally block can test
        ' them even when the method leaves before the connection or recordset is created.
        Dim db1 As ADODB.Connection = Nothing
        Dim rs1 As ADODB.Recordset = Nothing
        Try

            ' These are shown before any check, but the Finally block hides them again on every
            ' exit path, including the early Exit Sub for empty input.
            bt_ferma_ricerca.Visible = True
            Panel3.Visible = True


            ' Len of an empty value or of Nothing is 0, so the method returns here. Finally still
            ' runs and hides the stop button and Panel3.
            If Len(testodaricercare) < 1 Then
                Exit Sub
            End If

            ' Closes principale's wait indicator and starts attendere.exe from the application
            ' folder. Any exception here, for example when Process.Start cannot find the
            ' executable, is swallowed so that the search still runs.
            Try
                principale.chiudiattendere()

                loading.Pausa(9000)

                Process.Start(IO.Path.Combine(Application.StartupPath, "attendere.exe"))
            Catch ex As Exception

            End Try

            ' The short pauses around attendere.Show give the wait form time to appear before the
            ' blocking database work starts.
            loading.Pausa(100)
            attendere.Show()
            loading.Pausa(100)


            ' The files-examined counter is hidden by default. Only the full-text branch makes it
            ' visible again.
            tot_file_esaminati.Visible = False
            bt_cerca.Enabled = False

            Dim contatorerecord As Integer = 0

            ' Single quotes are doubled so the text can sit inside the SQL string literals below.
            ' For example, dell'atto becomes dell''atto and the quote no longer ends the literal.
            Dim testoricercasql As String = Microsoft.VisualBasic.Strings.Replace(testodaricercare.ToString, "'", "''")

            ' nometabella is a class field holding the WHERE condition without its leading table
            ' prefix. The queries place "doc." in front of it, so only the first column name in
            ' the fragment gets that prefix. Each recognised cercaper mode below overwrites this
            ' value.
            nometabella = "nota_file Like '%" & testoricercasql & "%' or descrizione"
            Dim campo1 As String
            Dim campo2 As String
            ' These defaults give ORDER BY descrizione ASC when the sort combos hold none of the
            ' recognised texts.
            campo1 = "descrizione"
            campo2 = "ASC"

            ' Clearing Items also resets the index counter logic used later: after this, the n-th
            ' item added by the loop sits at index n-1 in ListView1.Items.
            ListView1.Tag = ""

            ListView1.Items.Clear()
            ListView1.Refresh()

            ' Matches the text anywhere in either the file note or the description, through LIKE
            ' with % on both sides.
            If cercaper.Text = "Nome / Memo" Then
                nometabella = "nota_file like '%" & testoricercasql & "%'  or descrizione like '%" & testoricercasql & "%'"
            End If

            ' Protocol mode accepts "number/year" or a bare number. For input 45/9, the split
            ' gives {"45","9"} and the condition becomes "numeroprotocollo = 45 and annoprotocollo
            ' = 9 ". Text after a second slash is ignored.
            If cercaper.Text = "Numero Protocollo" Then
                Dim num_anno() As String = testodaricercare.split("/")
                If num_anno.Length > 1 Then
                    ' The number part goes through CType to Integer, so "007" is written as 7. The
                    ' second part is inserted exactly as typed once IsNumeric accepts it.
                    If IsNumeric(num_anno(0)) And IsNumeric(num_anno(1)) Then
                        nometabella = "numeroprotocollo = " & CType(num_anno(0), Integer) & " and annoprotocollo = " & num_anno(1) & " "
                    Else
                        'errore
                        principale.chiudiattendere()
                        ' msg_show is used as a default form instance. Disposing it first means
                        ' the following property accesses work on a freshly created form, not one
                        ' left over from an earlier message.
                        attendere.Close()
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore."
                        msg_show.testo.Text = "Caratteri immessi per la ricerca non validi."
                        msg_show.icona = "esclamativo"
                        msg_show.ShowDialog()

                        Exit Sub
                    End If
                Else
                    ' A bare value must pass IsNumeric before it is converted. For example, "4.5"
                    ' passes and CType rounds it to even, giving "numeroprotocollo = 4 ".
                    If IsNumeric(testodaricercare) Then
                        nometabella = "numeroprotocollo = " & CType(testodaricercare, Integer) & " "
                    Else
                        'errore
                        principale.chiudiattendere()
                        attendere.Close()
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore."
                        msg_show.testo.Text = "Caratteri immessi per la ricerca non validi."
                        msg_show.icona = "esclamativo"
                        msg_show.ShowDialog()
                        Exit Sub
                    End If
                End If
            End If

            ' Both date modes compare the date column with LIKE '%text%'. A partial entry, such as
            ' just a month-and-year fragment, therefore matches every date whose stored text
            ' contains it.
            If cercaper.Text = "Data inserimento" Then
                nometabella = "data like '%" & testoricercasql & "%'"
            End If

            If cercaper.Text = "Data scadenza" Then
                nometabella = "datascadenza like '%" & testoricercasql & "%'"
            End If

            ' Unlike "Nome / Memo", this mode searches only the note field and not the
            ' description.
            If cercaper.Text = "Nota documento" Then
                nometabella = "nota_file like '%" & testoricercasql & "%'"
            End If

            ' Each sort text maps to one column, and each direction text maps to ASC or DESC. An
            ' unrecognised text keeps the default set earlier.
            If ordinaper.Text = "Nome documento" Then campo1 = "descrizione"
            If ordinaper.Text = "Data inserimento" Then campo1 = "data"
            If ordinaper.Text = "Data scadenza" Then campo1 = "datascadenza"
            If ordinedivisualizzazione.Text = "Crescente" Then campo2 = "ASC"
            If ordinedivisualizzazione.Text = "Decrescente" Then campo2 = "DESC"

            ' For protocol ordering, campo1 holds two columns, and the direction set above is
            ' appended after annoprotocollo.
            If ordinaper.Text = "Numero Protocollo" Then campo1 = "numeroprotocollo " & campo2 & ", annoprotocollo "

            ' The connection string comes from loading.stringa_connect_db. The connection stays
            ' open until the explicit Close near the end or the Finally block.
            db1 = New ADODB.Connection
            db1.ConnectionString = loading.stringa_connect_db
            db1.Open()
            rs1 = New ADODB.Recordset
            ListView1.Enabled = True

            Dim it As Integer
            it = 0

            ' The four combo selections are cast to inseriscidocumenti.ExtendComboBox, and a
            ' failed cast is swallowed. A variable left as Nothing fails only later, when the
            ' scope branch that needs it reads its Value, and that exception reaches the outer
            ' Catch.
            Dim contaricercategoriae As inseriscidocumenti.ExtendComboBox

            Try
                contaricercategoriae = combo_carpette.SelectedItem
            Catch ex As Exception

            End Try

            Dim contaricercategoriassub As inseriscidocumenti.ExtendComboBox

            Try
                contaricercategoriassub = combo_sottocarpetta.SelectedItem
            Catch ex As Exception

            End Try

            Dim contaricercategoriaf As inseriscidocumenti.ExtendComboBox

            Try
                contaricercategoriaf = combo_fascicoli.SelectedItem
            Catch ex As Exception

            End Try

            Dim contaricercategoriaf_c As inseriscidocumenti.ExtendComboBox

            Try
                contaricercategoriaf_c = combo_sottofascicoli.SelectedItem
            Catch ex As Exception

            End Try

            ' Every mode except the full-text one filters in SQL through nometabella. The
            ' full-text mode selects all documents in the scope and filters by file contents
            ' instead.
            If cercaper.Text <> "Cerca nei file Excel, Word e Pdf (Solo PDF/A)" Then
                If combo_carpette.Text = "Tutte" Then
                    ' With "Tutte", no folder filter is added. The ORDER BY is "doc." & campo1 & "
                    ' " & campo2, for example "ORDER BY doc.data DESC". For protocol sorting it
                    ' becomes "ORDER BY doc.numeroprotocollo DESC, annoprotocollo  DESC".
                    x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                        " doc.id_carpetta=categorie.id  where (doc." & nometabella & " )" & " ORDER BY doc." & campo1 & " " & campo2
                Else

                    ' categoriadovecarcare is a class field naming the level whose id filters the
                    ' rows: sub-folder through id_associato, file through id_fascicolo, or
                    ' sub-file through id_sottofascicolo. If it holds none of the four values, x
                    ' stays unassigned and rs1.Open raises, which the outer Catch reports.
                    If categoriadovecarcare = "sottocarpetta" Then
                        x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                            " doc.id_carpetta=categorie.id  where ((doc." & nometabella & " )" & " And doc.id_associato =" & contaricercategoriassub.Value & ") ORDER BY doc." & campo1 & " " & campo2
                    ElseIf categoriadovecarcare = "fascicolo" Then
                        x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie On" &
                            " doc.id_carpetta=categorie.id  where ((doc." & nometabella & " )" & " and doc.id_fascicolo =" & contaricercategoriaf.Value & ") ORDER BY doc." & campo1 & " " & campo2
                    ElseIf categoriadovecarcare = "sottofascicolo" Then
                        x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                            " doc.id_carpetta=categorie.id  where ((doc." & nometabella & " )" & " and doc.id_sottofascicolo =" & contaricercategoriaf_c.Value & ") ORDER BY doc." & campo1 & " " & campo2
                    ElseIf categoriadovecarcare = "carpetta" And combo_carpette.Text <> "Tutte" Then
                        ' In folder scope, documents also match when id_legame_memo points at the
                        ' folder. For that reason the search condition appears twice, once on each
                        ' side of the OR, each time wrapped in its own parentheses so an "or"
                        ' inside nometabella stays grouped.
                        x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                            " doc.id_carpetta=categorie.id  where ((doc." & nometabella & " )" & " and doc.id_carpetta =" & contaricercategoriae.Value & ") or ((doc." & nometabella & " ) and doc.id_legame_memo =" & contaricercategoriae.Value & ") ORDER BY doc." & campo1 & " " & campo2
                    End If

                End If
                ' The recordset uses a keyset cursor with optimistic locking and is only read
                ' here.
                rs1.Open(x, db1, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                ' Each filter that skips a row must call MoveNext before Continue While. Without
                ' it, the loop would test the same record forever.
                While rs1.EOF = False
                    ' stopciclo is a class field read once per record, so setting it to 1 from
                    ' elsewhere ends the loop at the next row.
                    If stopciclo = 1 Then
                        Exit While
                    End If

                    ' With ck_rilievo checked, only records whose in_rilievo flag is true are
                    ' listed.
                    If ck_rilievo.Checked = True Then
                        If rs1.Fields("in_rilievo").Value = False Then
                            If rs1.EOF = True Then
                                Exit While
                            End If

                            rs1.MoveNext()
                            Continue While
                        End If
                    End If

                    ' When attiva_sottocarpetta's Value is False, rows with a non-zero
                    ' id_associato are skipped, leaving only documents that are not in a
                    ' sub-folder. A Null field turns into an empty string, and the Integer
                    ' conversion then throws into the outer Catch.
                    If attiva_sottocarpetta.Value = False Then
                        If rs1.EOF = True Then
                            Exit While
                        End If
                        Dim vedotid_associato As String

                        vedotid_associato = rs1.Fields("id_associato").Value.ToString

                        If CType(vedotid_associato, Integer) <> 0 Then
                            rs1.MoveNext()
                            Continue While
                        End If
                    End If

                    ' The same rule applies to the file level: with attiva_fascicoli off, any row
                    ' with a non-zero id_fascicolo is skipped.
                    If attiva_fascicoli.Value = False Then
                        If rs1.EOF = True Then
                            Exit While
                        End If
                        Dim vedotid_associato As String

                        vedotid_associato = rs1.Fields("id_fascicolo").Value.ToString
                        If CType(vedotid_associato, Integer) <> 0 Then
                            rs1.MoveNext()
                            Continue While

                        End If
                    End If

                    ' The same rule applies again to the sub-file level, through id_sottofascicolo
                    ' and attiva_sottofascicoli.
                    If attiva_sottofascicoli.Value = False Then
                        If rs1.EOF = True Then
                            Exit While
                        End If

                        Dim vedotid_associato As String

                        vedotid_associato = rs1.Fields("id_sottofascicolo").Value.ToString
                        If CType(vedotid_associato, Integer) <> 0 Then
                            rs1.MoveNext()
                            Continue While

                        End If
                    End If

                    ' contatorerecord counts the rows that passed every filter. The visible total
                    ' is taken from ListView1.Items.Count instead.
                    contatorerecord += 1


                    Dim immagine As Object
                    Dim dimensione As Object = Nothing

                    ' The image key is the lowercased extension of the stored file name. For
                    ' example, Report.PDF gives ".pdf", and its icon is looked up as
                    ' icon\icons\pdf.png under the startup folder. When that file is absent,
                    ' estensionenonpresente.png is stored under the same key, so later rows with
                    ' that extension reuse the cached image.
                    immagine = LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString))
                    If Not mImageList.Images.ContainsKey(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)) Then
                        If System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)).ToString.Replace(".", "") & ".png") Then
                            If Not mImageList.Images.ContainsKey(immagine) Then
                                mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)).ToString.Replace(".", "") & ".png"))
                                mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)).ToString.Replace(".", "") & ".png"))
                            End If
                        Else
                            If Not mImageList.Images.ContainsKey(immagine) Then
                                mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                            End If
                        End If
                    End If

                    ' These overrides replace the extension key with fixed image keys, and the
                    ' order decides precedence. A Memo with a non-empty legame_memo ends with "8"
                    ' rather than "7". A row with crypt true ends with "5" whatever its category,
                    ' because that test runs last.
                    If rs1.Fields("cat").Value = "Eventi da ricordare" Then immagine = "6"
                    If rs1.Fields("cat").Value = "Memo" Then immagine = "7"
                    If rs1.Fields("cat").Value = "Memo" AndAlso Len(rs1.Fields("legame_memo").Value) >= 1 Then immagine = "8"
                    If rs1.Fields("crypt").Value = True Then immagine = "5"

                    If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then
                        ' The size is computed only when the file exists under
                        ' loading.percorsodoc. Otherwise dimensione stays Nothing, and the size
                        ' line of the caption is empty. The byte length is formatted by
                        ' loading.ritornadimensione, and any error there leaves the size blank.
                        If System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then
                            Try

                                Dim flddd As System.IO.FileInfo
                                flddd = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value)
                                dimensione = loading.ritornadimensione(flddd.Length, 1)

                            Catch ex As Exception

                            End Try
                        End If
                    End If

                    ' Sleep(0) gives up the rest of the thread's time slice, letting other ready
                    ' threads run between rows.
                    System.Threading.Thread.Sleep(0)

                    Dim lstitem As ListViewItem
                    Dim strItem As String = ""

                    ' loading.visulizzatitolodeidocumenti picks the caption layout, with lines
                    ' separated by LF. Mode 5 gives description, date, "Prot. 45/9" and size on
                    ' four lines. Modes 2 and 3 leave an empty second line. Any value outside 1 to
                    ' 7 leaves the caption empty.
                    If loading.visulizzatitolodeidocumenti = 1 Then
                        strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & rs1.Fields("data").Value & ControlChars.Lf & dimensione
                    ElseIf loading.visulizzatitolodeidocumenti = 2 Then
                        strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & ControlChars.Lf & dimensione
                    ElseIf loading.visulizzatitolodeidocumenti = 3 Then
                        strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & ControlChars.Lf & rs1.Fields("data").Value
                    ElseIf loading.visulizzatitolodeidocumenti = 4 Then
                        strItem = rs1.Fields("descrizione").Value
                    ElseIf loading.visulizzatitolodeidocumenti = 5 Then
                        strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & rs1.Fields("data").Value & ControlChars.Lf & "Prot. " & rs1.Fields("numeroprotocollo").Value.ToString & "/" & rs1.Fields("annoprotocollo").Value.ToString & ControlChars.Lf & dimensione
                    ElseIf loading.visulizzatitolodeidocumenti = 6 Then
                        strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & rs1.Fields("data").Value & ControlChars.Lf & "Prot. " & rs1.Fields("numeroprotocollo").Value.ToString & "/" & rs1.Fields("annoprotocollo").Value.ToString
                    ElseIf loading.visulizzatitolodeidocumenti = 7 Then
                        strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & ControlChars.Lf & "Prot. " & rs1.Fields("numeroprotocollo").Value.ToString & "/" & rs1.Fields("annoprotocollo").Value.ToString
                    End If
                    ' The subitems are added in a fixed order: file name, the doc id aliased as
                    ' iddi, category, folder password, and an empty string. The full-text branches
                    ' keep the same positions, but take the password from the row's psw field.
                    lstitem = ListView1.Items.Add(strItem, immagine)
                    lstitem.SubItems.Add(rs1.Fields("documento").Value)
                    lstitem.SubItems.Add(rs1.Fields("iddi").Value)
                    lstitem.SubItems.Add(rs1.Fields("cat").Value)

                    Dim ctrg As Integer = 0

                    Dim carpettaepasswordstr As String = ""
                    Dim carpettaepasswordstrpsw As String = ""

                    ' A document linked to a memo folder through id_legame_memo is grouped and
                    ' protected under that folder. Otherwise its own id_carpetta is used. The name
                    ' and the password both come from principale.
                    If Len(rs1.Fields("id_legame_memo").Value.ToString) > 0 Then
                        carpettaepasswordstr = principale.restituiscinomecarpetta(rs1.Fields("id_legame_memo").Value)
                        carpettaepasswordstrpsw = principale.restituiscipasswordcarpetta(rs1.Fields("id_legame_memo").Value)
                    Else
                        carpettaepasswordstr = principale.restituiscinomecarpetta(rs1.Fields("id_carpetta").Value)
                        carpettaepasswordstrpsw = principale.restituiscipasswordcarpetta(rs1.Fields("id_carpetta").Value)
                    End If

                    lstitem.SubItems.Add(carpettaepasswordstrpsw)
                    lstitem.SubItems.Add("")

                    ' With ck_dividi_categorie checked, the group header becomes a path. For
                    ' example, folder "Fatture" with sub-folder "Fornitori" gives "Fatture \
                    ' Fornitori". A failed name lookup adds "*** categoria mancante ***" as that
                    ' segment instead of stopping the search.
                    If ck_dividi_categorie.Checked = True Then

                        If rs1.Fields("id_associato").Value > 0 Then
                            Try
                                carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomesottocarpetta(rs1.Fields("id_associato").Value)
                            Catch ex As Exception
                                carpettaepasswordstr = carpettaepasswordstr & " \ " & "*** categoria mancante ***"
                            End Try
                        End If

                        If rs1.Fields("id_fascicolo").Value > 0 Then
                            Try
                                carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomefascicolo(rs1.Fields("id_fascicolo").Value)
                            Catch ex As Exception
                                carpettaepasswordstr = carpettaepasswordstr & " \ " & "*** categoria mancante ***"
                            End Try
                        End If

                        ' Here the Try also wraps the test on id_sottofascicolo, so even an error
                        ' while comparing that field produces the missing-category segment.
                        Try
                            If rs1.Fields("id_sottofascicolo").Value > 0 Then
                                carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomesottofascicolo(rs1.Fields("id_sottofascicolo").Value)
                            End If
                        Catch ex As Exception
                            carpettaepasswordstr = carpettaepasswordstr & " \ " & "*** categoria mancante ***"
                        End Try

                    End If

                    ' ListViewGroup.ToString returns the group header, so this linear scan finds
                    ' an existing group whose header equals the computed path.
                    For contatorec As Integer = 0 To ListView1.Groups.Count - 1

                        If carpettaepasswordstr = ListView1.Groups(contatorec).ToString Then
                            ctrg = 1
                            Exit For
                        End If

                    Next

                    ' When no group has that header, a new one is created with the header only and
                    ' no key.
                    If ctrg <> 1 Then
                        If Len(rs1.Fields("id_legame_memo").Value.ToString) > 0 Then
                            ListView1.Groups.Add(New ListViewGroup(carpettaepasswordstr))
                        Else
                            ListView1.Groups.Add(New ListViewGroup(carpettaepasswordstr))
                        End If
                    End If

                    ' Items(it) is the item just added, because Items was cleared at the start and
                    ' it grows by one per listed row. If the assignment throws, the item stays
                    ' ungrouped and the loop moves on.
                    For contatorec As Integer = 0 To ListView1.Groups.Count - 1

                        If carpettaepasswordstr = ListView1.Groups(contatorec).ToString Then
                            Try
                                ListView1.Items(it).Group = ListView1.Groups(contatorec)
                                Exit For
                            Catch ex As Exception
                                Exit For
                            End Try
                        End If

                    Next

                    it = it + 1

                    ' "D8" pads the count to eight digits. For example, 42 items shows "Sono stati
                    ' trovati ( 00000042 )".
                    totale_documenti_trovati.Text = "Sono stati trovati ( " & ListView1.Items.Count.ToString("D8") & " )"
                    loading.Pausa(9000)

                    loading.Pausa(1)
                    rs1.MoveNext()
                End While
                bt_cerca.Enabled = True
            ElseIf cercaper.Text = "Cerca nei file Excel, Word e Pdf (Solo PDF/A)" Then


                ' Full-text mode keeps the search button disabled and shows the files-examined
                ' counter while every document in scope is opened.
                bt_cerca.Enabled = False
                tot_file_esaminati.Visible = True

                ' Errors in this branch close the wait windows and show a message, but do not
                ' leave the method. The attachment search and the final checks still run
                ' afterwards.
                Try

                    ' No text condition is used here. Every document in the chosen scope is
                    ' returned, ordered like the other modes, and matching is decided by the file
                    ' contents in the loop.
                    If combo_carpette.Text = "Tutte" Then
                        x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                            " doc.id_carpetta=categorie.id ORDER BY doc." & campo1 & " " & campo2
                    Else

                        If categoriadovecarcare = "sottocarpetta" Then
                            x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                                " doc.id_carpetta=categorie.id  where (doc.id_associato =" & contaricercategoriassub.Value & ") ORDER BY doc." & campo1 & " " & campo2
                        ElseIf categoriadovecarcare = "fascicolo" Then
                            x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                                " doc.id_carpetta=categorie.id  where (doc.id_fascicolo =" & contaricercategoriaf.Value & ") ORDER BY doc." & campo1 & " " & campo2
                        ElseIf categoriadovecarcare = "sottofascicolo" Then
                            x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                                " doc.id_carpetta=categorie.id  where (doc.id_sottofascicolo =" & contaricercategoriaf_c.Value & ") ORDER BY doc." & campo1 & " " & campo2
                        ElseIf categoriadovecarcare = "carpetta" And combo_carpette.Text <> "Tutte" Then
                            x = "Select doc.categorie as cat, doc.id as iddi, * From doc INNER JOIN categorie ON " &
                                " doc.id_carpetta=categorie.id  where (doc.id_carpetta =" & contaricercategoriae.Value & ")  ORDER BY doc." & campo1 & " " & campo2
                        End If

                    End If
                    rs1.Open(x, db1, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                    ' The highlight and sub-level filters repeat those of the SQL branch, so both
                    ' modes list the same set of candidate rows.
                    While rs1.EOF = False
                        If stopciclo = 1 Then
                            Exit While
                        End If

                        If ck_rilievo.Checked = True Then
                            If rs1.Fields("in_rilievo").Value = False Then
                                If rs1.EOF = True Then
                                    Exit While
                                End If

                                rs1.MoveNext()
                                Continue While
                            End If
                        End If

                        If attiva_sottocarpetta.Value = False Then
                            If rs1.EOF = True Then
                                Exit While
                            End If
                            Dim vedotid_associato As String

                            vedotid_associato = rs1.Fields("id_associato").Value.ToString
                            If CType(vedotid_associato, Integer) <> 0 Then
                                rs1.MoveNext()
                                Continue While
                            End If
                        End If

                        If attiva_fascicoli.Value = False Then
                            If rs1.EOF = True Then
                                Exit While
                            End If
                            Dim vedotid_associato As String

                            vedotid_associato = rs1.Fields("id_fascicolo").Value.ToString
                            If CType(vedotid_associato, Integer) <> 0 Then
                                rs1.MoveNext()
                                Continue While
                            End If
                        End If

                        If attiva_sottofascicoli.Value = False Then
                            If rs1.EOF = True Then
                                Exit While
                            End If
                            Dim vedotid_associato As String
                            vedotid_associato = rs1.Fields("id_sottofascicolo").Value.ToString
                            If CType(vedotid_associato, Integer) <> 0 Then
                                rs1.MoveNext()
                                Continue While
                            End If
                        End If

                        ' contatoredoc and documentitotalisuldb are class fields, and this method
                        ' only increments the former. For example, the third examined row out of
                        ' 120 shows "( 00000003/00000120 )".
                        contatoredoc += 1

                        tot_file_esaminati.Text = "File esaminati dalla ricerca ( " & contatoredoc.ToString("D8") & "/" & documentitotalisuldb.ToString("D8") & " )"

                        ' The icon key and its category and crypt overrides follow the same rules
                        ' as in the SQL branch.
                        Dim immagine As Object

                        immagine = LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString))
                        If Not mImageList.Images.ContainsKey(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)) Then
                            If System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)).ToString.Replace(".", "") & ".png") Then
                                If Not mImageList.Images.ContainsKey(immagine) Then
                                    mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)).ToString.Replace(".", "") & ".png"))
                                    mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & LCase(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)).ToString.Replace(".", "") & ".png"))
                                End If
                            Else
                                If Not mImageList.Images.ContainsKey(immagine) Then
                                    mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                    mImageList.Images.Add(immagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                End If
                            End If
                        End If

                        If rs1.Fields("cat").Value = "Eventi da ricordare" Then immagine = "6"
                        If rs1.Fields("cat").Value = "Memo" Then immagine = "7"
                        If rs1.Fields("cat").Value = "Memo" AndAlso Len(rs1.Fields("legame_memo").Value) >= 1 Then immagine = "8"
                        If rs1.Fields("crypt").Value = True Then immagine = "5"

                        ' The four content extractors test disjoint extensions, so each row is
                        ' added at most once. Text-like files (.txt, .html, .htm, .asp, .aspx and
                        ' .php) are read whole with ReadAllText and searched without regard to
                        ' case. Read errors are swallowed and the row is skipped.
                        If ck_txt.Checked = True Then
                            Try

                                If (LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value.ToString).ToLower) = ".txt" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value.ToString).ToLower) = ".html" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value.ToString).ToLower) = ".htm" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value.ToString).ToLower) = ".asp" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value.ToString).ToLower) = ".aspx" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value.ToString).ToLower) = ".php") And System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString) Then
                                    Dim ricerca As Integer
                                    Dim oggettor As String = System.IO.File.ReadAllText(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value.ToString)

                                    ' Both sides are lowercased, so searching "Contratto" finds
                                    ' "CONTRATTO" in the file. IndexOf returns the position of the
                                    ' first match, or -1 when there is none.
                                    ricerca = oggettor.ToLower.IndexOf(testodaricercare.ToString.ToLower)

                                    If ricerca.ToString <> -1 Then
                                        contatorerecord += 1

                                        Try
                                            Dim dimensione As Object

                                            If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then
                                                If System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then
                                                    Try
                                                        Dim flddd1 As System.IO.FileInfo
                                                        flddd1 = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value)
                                                        dimensione = loading.ritornadimensione(flddd1.Length, 1)

                                                    Catch ex As Exception

                                                    End Try
                                                End If
                                            End If

                                            System.Threading.Thread.Sleep(0)

                                            Dim lstitem As ListViewItem
                                            Dim strItem As String = ""

                                            If loading.visulizzatitolodeidocumenti = 1 Then
                                                strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & rs1.Fields("data").Value & ControlChars.Lf & dimensione
                                            ElseIf loading.visulizzatitolodeidocumenti = 2 Then
                                                strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & ControlChars.Lf & dimensione
                                            ElseIf loading.visulizzatitolodeidocumenti = 3 Then
                                                strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & ControlChars.Lf & rs1.Fields("data").Value
                                            ElseIf loading.visulizzatitolodeidocumenti = 4 Then
                                                strItem = rs1.Fields("descrizione").Value
                                            ElseIf loading.visulizzatitolodeidocumenti = 5 Then
                                                strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & rs1.Fields("data").Value & ControlChars.Lf & "Prot. " & rs1.Fields("numeroprotocollo").Value.ToString & "/" & rs1.Fields("annoprotocollo").Value.ToString & ControlChars.Lf & dimensione
                                            ElseIf loading.visulizzatitolodeidocumenti = 6 Then
                                                strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & rs1.Fields("data").Value & ControlChars.Lf & "Prot. " & rs1.Fields("numeroprotocollo").Value.ToString & "/" & rs1.Fields("annoprotocollo").Value.ToString
                                            ElseIf loading.visulizzatitolodeidocumenti = 7 Then
                                                strItem = rs1.Fields("descrizione").Value & ControlChars.Lf & ControlChars.Lf & "Prot. " & rs1.Fields("numeroprotocollo").Value.ToString & "/" & rs1.Fields("annoprotocollo").Value.ToString
                                            End If
                                            lstitem = ListView1.Items.Add(strItem, immagine)
                                            lstitem.SubItems.Add(rs1.Fields("documento").Value)
                                            lstitem.SubItems.Add(rs1.Fields("iddi").Value)
                                            lstitem.SubItems.Add(rs1.Fields("cat").Value)
                                            ' In this branch, subitem four holds the document's
                                            ' own psw field, not the folder password used by the
                                            ' SQL branch.
                                            lstitem.SubItems.Add(rs1.Fields("psw").Value.ToString)

                                            lstitem.SubItems.Add("")
                                            Dim carpettaepasswordstr As String = ""

                                            ' The header is built like the SQL branch, but a
                                            ' failed name lookup here throws into the surrounding
                                            ' Catch instead of adding the missing-category text.
                                            If Len(rs1.Fields("id_legame_memo").Value.ToString) > 0 Then
                                                carpettaepasswordstr = principale.restituiscinomecarpetta(rs1.Fields("id_legame_memo").Value)
                                            Else
                                                carpettaepasswordstr = principale.restituiscinomecarpetta(rs1.Fields("id_carpetta").Value)
                                            End If

                                            If ck_dividi_categorie.Checked = True Then

                                                If rs1.Fields("id_associato").Value > 0 Then
                                                    carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomesottocarpetta(rs1.Fields("id_associato").Value)
                                                End If

                                                If rs1.Fields("id_fascicolo").Value > 0 Then
                                                    carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomefascicolo(rs1.Fields("id_fascicolo").Value)
                                                End If

                                                If rs1.Fields("id_sottofascicolo").Value > 0 Then
                                                    carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomesottofascicolo(rs1.Fields("id_sottofascicolo").Value)
                                                End If
                                            End If

                                            ' Groups(key) returns Nothing when no group has that
                                            ' key. New groups are created with the key equal to
                                            ' the header, so the next document with the same path
                                            ' finds and reuses the group.
                                            Dim g As ListViewGroup = Me.ListView1.Groups(carpettaepasswordstr)

                                            If g Is Nothing Then
                                                g = New ListViewGroup(carpettaepasswordstr, carpettaepasswordstr)
                                                Me.ListView1.Groups.Add(g)
                                            End If

                                            ' The group is set on the item object itself, so this
                                            ' branch does not depend on the it index counter.
                                            lstitem.Group = g
                                        Catch ex As Exception
                                            ' A failure while building or grouping the item is
                                            ' shown in a message box, and the loop continues with
                                            ' the next record.
                                            MsgBox(ex.Message)
                                        End Try
                                    End If
                                End If
                            Catch ex As Exception

                            End Try
                        End If

                        ' PDF text comes from PdfToText and is searched without regard to case.
                        ' The caption here is simply description, a space and date, regardless of
                        ' the display mode. Any error is swallowed and the row is skipped.
                        If ck_pdf.Checked = True Then
                            Try
                                If LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value)) = ".pdf" And System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then

                                    Dim ricerca As Integer
                                    ricerca = PdfToText(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value).ToLower.IndexOf(testodaricercare.ToString.ToLower)

                                    If ricerca.ToString <> -1 Then
                                        contatorerecord += 1

                                        Dim lstitem As ListViewItem

                                        lstitem = ListView1.Items.Add(rs1.Fields("descrizione").Value & " " & rs1.Fields("data").Value, immagine)
                                        lstitem.SubItems.Add(rs1.Fields("documento").Value)
                                        lstitem.SubItems.Add(rs1.Fields("iddi").Value)
                                        lstitem.SubItems.Add(rs1.Fields("cat").Value)
                                        lstitem.SubItems.Add(rs1.Fields("psw").Value.ToString)

                                        lstitem.SubItems.Add("")
                                        Dim carpettaepasswordstr As String = ""

                                        If Len(rs1.Fields("id_legame_memo").Value.ToString) > 0 Then
                                            carpettaepasswordstr = principale.restituiscinomecarpetta(rs1.Fields("id_legame_memo").Value)
                                        Else
                                            carpettaepasswordstr = principale.restituiscinomecarpetta(rs1.Fields("id_carpetta").Value)
                                        End If

                                        If ck_dividi_categorie.Checked = True Then

                                            If rs1.Fields("id_associato").Value > 0 Then
                                                carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomesottocarpetta(rs1.Fields("id_associato").Value)
                                            End If

                                            If rs1.Fields("id_fascicolo").Value > 0 Then
                                                carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomefascicolo(rs1.Fields("id_fascicolo").Value)
                                            End If

                                            If rs1.Fields("id_sottofascicolo").Value > 0 Then
                                                carpettaepasswordstr = carpettaepasswordstr & " \ " & principale.restituiscinomesottofascicolo(rs1.Fields("id_sottofascicolo").Value)
                                            End If

                                        End If

                                        Dim g As ListViewGroup = Me.ListView1.Groups(carpettaepasswordstr)

                                        If g Is Nothing Then
                                            g = New ListViewGroup(carpettaepasswordstr, carpettaepasswordstr)
                                            Me.ListView1.Groups.Add(g)
                                        End If

                                        lstitem.Group = g
                                    End If
                                End If
                            Catch ex As Exception

                            End Try
                        End If

                        ' Each .doc or .docx starts its own Word instance, opens the file
                        ' read-only and reads Content.Text, then quits Word before the text is
                        ' searched. The Catch quits Word if the variable still holds it, then
                        ' shows the error.
                        If ck_doc.Checked = True Then
                            If (LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value)) = ".doc" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value)) = ".docx") And System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then
                                Dim wrdApp As Microsoft.Office.Interop.Word.ApplicationClass = Nothing
                                Try

                                    wrdApp = New Microsoft.Office.Interop.Word.ApplicationClass
                                    Dim FileName As Object
                                    Dim wrdDoc As Microsoft.Office.Interop.Word.Document

                                    FileName = loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value

                                    wrdDoc = wrdApp.Documents.Open(FileName, ReadOnly:=True)
                                    Dim vedotesto As String = wrdDoc.Content.Text

                                    Dim vedidocumentonelcorografico = ""

                                    Try

                                        wrdApp.Quit()
                                        wrdApp = Nothing

                                        wrdDoc.Close()

                                    Catch ex As Exception

                                    End Try

                                    Dim ricerca As Integer
                                    ' The search runs on text already copied into vedotesto, so it
                                    ' does not need Word to still be running.
                                    ricerca = vedotesto.ToLower.IndexOf(testodaricercare.ToString.ToLower)

                                    If ricerca.ToString <> -1 Then
                                        contatorerecord += 1

                                        Dim lstitem As ListViewItem

                                        lstitem = ListView1.Items.Add(rs1.Fields("descrizione").Value & " " & rs1.Fields("data").Value, immagine)
                                        lstitem.SubItems.Add(rs1.Fields("documento").Value)
                                        lstitem.SubItems.Add(rs1.Fields("iddi").Value)
                                        lstitem.SubItems.Add(rs1.Fields("cat").Value)
                                        lstitem.SubItems.Add(rs1.Fields("psw").Value.ToString)

                                        lstitem.SubItems.Add("")

                                        Dim nuovostrutturacarpetta As String = ""

                                        If Len(rs1.Fields("id_legame_memo").Value.ToString) > 0 Then
                                            nuovostrutturacarpetta = principale.restituiscinomecarpetta(rs1.Fields("id_legame_memo").Value)
                                        Else
                                            nuovostrutturacarpetta = principale.restituiscinomecarpetta(rs1.Fields("id_carpetta").Value)
                                        End If

                                        If ck_dividi_categorie.Checked = True Then

                                            If rs1.Fields("id_associato").Value > 0 Then
                                                nuovostrutturacarpetta = nuovostrutturacarpetta & " \ " & principale.restituiscinomesottocarpetta(rs1.Fields("id_associato").Value)
                                            End If

                                            If rs1.Fields("id_fascicolo").Value > 0 Then
                                                nuovostrutturacarpetta = nuovostrutturacarpetta & " \ " & principale.restituiscinomefascicolo(rs1.Fields("id_fascicolo").Value)
                                            End If

                                            If rs1.Fields("id_sottofascicolo").Value > 0 Then
                                                nuovostrutturacarpetta = nuovostrutturacarpetta & " \ " & principale.restituiscinomesottofascicolo(rs1.Fields("id_sottofascicolo").Value)
                                            End If
                                        End If

                                        Dim g As ListViewGroup = Me.ListView1.Groups(nuovostrutturacarpetta)

                                        If g Is Nothing Then
                                            g = New ListViewGroup(nuovostrutturacarpetta, nuovostrutturacarpetta)
                                            Me.ListView1.Groups.Add(g)
                                        End If

                                        lstitem.Group = g

                                        ' it is incremented here as in the SQL branch, although
                                        ' grouping in this branch goes through the group key and
                                        ' not the index.
                                        it = it + 1
                                    End If
                                Catch ex As Exception
                                    Try
                                        If wrdApp IsNot Nothing Then wrdApp.Quit()
                                    Catch
                                    End Try
                                    MsgBox(ex.Message)
                                End Try
                            End If
                        End If

                        ' Each .xls or .xlsx starts its own hidden Excel instance and reads only
                        ' the first worksheet, opened read-only.
                        If ck_excel.Checked = True Then

                            If (LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value)) = ".xls" Or LCase(System.IO.Path.GetExtension(rs1.Fields("documento").Value)) = ".xlsx") And System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value) Then
                                Dim oExcelApp As Microsoft.Office.Interop.Excel.ApplicationClass = Nothing
                                Try
                                    oExcelApp = New Microsoft.Office.Interop.Excel.ApplicationClass
                                    Dim wkBooks As Microsoft.Office.Interop.Excel.Workbook
                                    Dim wkSheet As Microsoft.Office.Interop.Excel.Worksheet

                                    wkBooks = oExcelApp.Workbooks.Open(loading.percorsodoc.Text & "\" & rs1.Fields("documento").Value, ReadOnly:=True)
                                    oExcelApp.Visible = False
                                    wkBooks.Activate()
                                    wkSheet = wkBooks.Worksheets(1)

                                    ' The last used row is UsedRange's first row plus its row
                                    ' count minus one. For example, a range starting at row 3 with
                                    ' 5 rows gives nRows 7. Rows 1 to 7 are read, so leading empty
                                    ' rows are included.
                                    Dim nRows As Integer = wkSheet.UsedRange.Row + wkSheet.UsedRange.Rows.Count - 1
                                    Dim nCols As Integer = wkSheet.UsedRange.Column + wkSheet.UsedRange.Columns.Count - 1

                                    Dim stringatotale As String = ""

                                    For rownum As Integer = 1 To nRows
                                        For colcount As Integer = 1 To nCols
                                            ' Cell values are joined with CRLF, so a search text
                                            ' without line breaks cannot match across two cells.
                                            stringatotale &= wkSheet.Cells(rownum, colcount).value & vbCrLf
                                        Next
                                    Next

                                    Dim ricerca As Integer
                                    ricerca = stringatotale.ToLower.IndexOf(testodaricercare.ToString.ToLower).ToString

                                    If ricerca.ToString <> -1 Then
                                        contatorerecord += 1

                                        Dim lstitem As ListViewItem

                                        lstitem = ListView1.Items.Add(rs1.Fields("descrizione").Value & " " & rs1.Fields("data").Value, immagine)
                                        lstitem.SubItems.Add(rs1.Fields("documento").Value)
                                        lstitem.SubItems.Add(rs1.Fields("iddi").Value)
                                        lstitem.SubItems.Add(rs1.Fields("cat").Value)
                                        lstitem.SubItems.Add(rs1.Fields("psw").Value.ToString)

                                        lstitem.SubItems.Add("")
                                        Dim nuovostrutturacarpetta As String = ""

                                        If Len(rs1.Fields("id_legame_memo").Value.ToString) > 0 Then
                                            nuovostrutturacarpetta = principale.restituiscinomecarpetta(rs1.Fields("id_legame_memo").Value)
                                        Else
                                            nuovostrutturacarpetta = principale.restituiscinomecarpetta(rs1.Fields("id_carpetta").Value)
                                        End If

                                        If ck_dividi_categorie.Checked = True Then
                                            If rs1.Fields("id_associato").Value > 0 Then
                                                nuovostrutturacarpetta = nuovostrutturacarpetta & " \ " & principale.restituiscinomesottocarpetta(rs1.Fields("id_associato").Value)
                                            End If

                                            If rs1.Fields("id_fascicolo").Value > 0 Then
                                                nuovostrutturacarpetta = nuovostrutturacarpetta & " \ " & principale.restituiscinomefascicolo(rs1.Fields("id_fascicolo").Value)
                                            End If

                                            If rs1.Fields("id_sottofascicolo").Value > 0 Then
                                                nuovostrutturacarpetta = nuovostrutturacarpetta & " \ " & principale.restituiscinomesottofascicolo(rs1.Fields("id_sottofascicolo").Value)
                                            End If
                                        End If

                                        Dim g As ListViewGroup = Me.ListView1.Groups(nuovostrutturacarpetta)

                                        If g Is Nothing Then
                                            g = New ListViewGroup(nuovostrutturacarpetta, nuovostrutturacarpetta)
                                            Me.ListView1.Groups.Add(g)
                                        End If

                                        lstitem.Group = g

                                        it = it + 1
                                    End If

                                    If Not (oExcelApp Is Nothing) Then
                                        ' The workbook is closed by its file name without saving.
                                        ' Excel is then quit, and the two collect-and-wait passes
                                        ' let the COM wrappers be finalized.
                                        oExcelApp.Workbooks(rs1.Fields("documento").Value).Close(False)
                                        oExcelApp.Quit()
                                        oExcelApp = Nothing
                                    End If

                                    GC.Collect()
                                    GC.WaitForPendingFinalizers()
                                    GC.Collect()
                                    GC.WaitForPendingFinalizers()
                                Catch ex As Exception
                                    Try
                                        If oExcelApp IsNot Nothing Then oExcelApp.Quit()
                                    Catch
                                    End Try

                                End Try
                            End If
                        End If

                        loading.Pausa(900)
                        ' The found counter is refreshed after every examined record, whether it
                        ' matched or not.
                        totale_documenti_trovati.Text = "File trovati dalla ricerca ( " & ListView1.Items.Count.ToString("D8") & " )"
                        loading.Pausa(900)

                        rs1.MoveNext()
                    End While
                    bt_cerca.Enabled = True

                Catch ex As Exception
                    ' This Catch covers the whole full-text loop. It re-enables searching and
                    ' closes both wait windows before showing the error.
                    bt_cerca.Enabled = True

                    principale.chiudiattendere()
                    attendere.Close()
                    MsgBox(ex.Message)
                End Try
            End If

            Try

                ' When ck_allegati is checked, attachments are searched with the lowercased text
                ' after either mode, and any error there is swallowed.
                If ck_allegati.Checked = True Then
                    cerca_nell_allegato(testodaricercare.ToString.ToLower)
                End If

            Catch ex As Exception

            End Try

            loading.Pausa(9000)


            ' With no results, the list is disabled and a message is shown before leaving. Finally
            ' still closes the recordset and connection, because their State is open.
            If ListView1.Items.Count < 1 Then
                ListView1.Enabled = False
                attendere.Close()
                principale.chiudiattendere()
                totale_documenti_trovati.Text = "File trovati dalla ricerca ( " & ListView1.Items.Count.ToString("D8") & " )"

                msg_show.Dispose()
                msg_show.titolo.Text = "Informazione."
                msg_show.testo.Text = "Nessun elemento trovato"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()

                Exit Sub
            End If

            ' The explicit closes run only when results exist. The State checks in Finally then
            ' find both objects closed and do nothing more.
            rs1.Close()
            db1.Close()

            principale.chiudiattendere()
            attendere.Close()

        Catch ex As Exception

            ' The error is written to the log as a block between separator lines, with the user
            ' name taken from principale. The stack trace is written with all spaces removed.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            attendere.Close()
            principale.chiudiattendere()

            ' gestione_errore is a default form instance, disposed first so the message and trace
            ' are set on a new form before ShowDialog.
            gestione_errore.Dispose()

            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

            Exit Sub

        Finally
            ' Finally runs on every exit, including each Exit Sub, so the stop button, Panel3 and
            ' the search button are always restored.
            bt_ferma_ricerca.Visible = False
            Panel3.Visible = False
            bt_cerca.Enabled = True
            ' Close is called only when the State is open, because ADO raises an error when Close
            ' is called on an object that is already closed.
            If rs1 IsNot Nothing AndAlso rs1.State = ObjectStateEnum.adStateOpen Then rs1.Close()
            If db1 IsNot Nothing AndAlso db1.State = ObjectStateEnum.adStateOpen Then db1.Close()
        End Try

    End Sub

End Class
