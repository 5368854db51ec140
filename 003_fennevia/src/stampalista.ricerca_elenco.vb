' Fills ListView1 with the records of the doc table that match the cascade of four folder combos,
' then restores the form. One method reads the combo selections to pick the deepest chosen level
' and builds a single SELECT ordered by descrizione. It then walks the recordset, skips rows
' excluded by the rilievo and level switches, and adds one row per remaining record. Each row gets
' an icon key, four looked-up container names, dates, protocol and folder ID, and is grouped by
' folder name. The form field stopciclo can end the loop early, and categoriamancante records
' whether any lookup failed, which triggers a warning after the loop.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Bunifu.UI.WinForms
Imports Word = Microsoft.Office.Interop.Word
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel
Imports BunifuAnimatorNS
Imports Guna.UI.WinForms
Imports System.Web

Partial Public Class stampalista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and reads all of its input from the form's controls. Rows are added
    ''' directly to ListView1 while the recordset is read once from front to back.
    ''' </summary>
    Private Sub ordinevisualizzazione()
        ' Declared outside the outer Try so that the Catch can test their State and close
        ' whichever of them were opened before the failure.
        Dim connessione As New ADODB.Connection()
        Dim rs As New ADODB.Recordset
        Try
            Dim query_1 As String

            ' Closing and starting the waiting screens is wrapped on its own, so a failure there,
            ' for example a missing attendere.exe in the startup folder, is swallowed and the
            ' search still runs.
            Try
                principale.chiudiattendere()
                loading.Pausa(9000)
                Process.Start(IO.Path.Combine(Application.StartupPath, "attendere.exe"))
            Catch ex As Exception
            End Try


            ' With fewer than 2 characters in the folder combo there is nothing to search. Nothing
            ' has been disabled yet, so only the waiting screens are closed.
            If Len(combo_categorie.Text) < 2 Then
                attendere.Close()
                principale.chiudiattendere()
                Exit Sub
            End If
            ' The loop exits at the first record it finds with stopciclo = 1. A value of 1 left
            ' over from an earlier search would therefore end this search at once if it were not
            ' reset here.
            stopciclo = 0

            ' Inputs are locked while the loop reads them. The normal end and the Catch both
            ' re-enable this same set, together with bt_cerca, and both hide the stop button.
            ListView1.Enabled = False
            print.Enabled = False
            save.Enabled = False
            vis.Enabled = False
            send.Enabled = False
            combo_categorie.Enabled = False
            ck_promemoria.Enabled = False
            ck_vis_allegati.Enabled = False


            bt_cerca.Enabled = False
            bt_ferma_ricerca.Visible = True


            Dim conta As Integer
            ' Cleared so that the warning dialog after the loop reflects only the rows of this
            ' search.
            categoriamancante = 0
            conta = 0
            Dim propriorif = combo_categorie.Text
            ' The ordering is fixed to descrizione ascending and is concatenated into every query
            ' branch.
            Dim ordinecampo As String = "descrizione"
            Dim usaordine As String = "ASC"
            Dim test = conta
            ' Only the items are cleared. Groups already in ListView1 are found again by key
            ' further down and reused.
            ListView1.Items.Clear()

            ' An ID of 0 means that level was not chosen.
            Dim idCarp As Integer = 0
            Dim idass As Integer = 0
            Dim idfasc As Integer = 0
            Dim idsottofasc As Integer = 0
            ' Each cast has its own Try. A combo with no selection, or an item that is not an
            ' ExtendComboBox, throws, and only that ID stays 0.
            Try
                idCarp = CType(combo_categorie.SelectedItem, inseriscidocumenti.ExtendComboBox).Value
            Catch ex As Exception

            End Try

            Try
                idass = CType(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox).Value
            Catch ex As Exception

            End Try
            Try
                idfasc = CType(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox).Value
            Catch ex As Exception

            End Try
            Try
                idsottofasc = CType(combo_sottofascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox).Value
            Catch ex As Exception

            End Try

            loading.Pausa(0)

            'determinaricerca
            If idCarp > 0 And idass > 0 And idfasc > 0 And idsottofasc > 0 Then
                categoriadovecarcare = "sottofascicolo"
            ElseIf idCarp > 0 And idass > 0 And idfasc > 0 And idsottofasc = 0 Then
                categoriadovecarcare = "fascicolo"
            ElseIf idCarp > 0 And idass > 0 And idfasc = 0 And idsottofasc = 0 Then
                categoriadovecarcare = "sottocarpetta"
            ElseIf idCarp > 0 And idass = 0 And idfasc = 0 And idsottofasc = 0 Then
                categoriadovecarcare = "carpetta"
            Else
                categoriadovecarcare = "Tutte le carpette"
            End If

            attendere.Show()

            ' The connection is opened before the query is built and is closed either after the
            ' loop or in the Catch.
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
            Dim strchecked As String
            strchecked = ""
            ' This fragment is appended after the WHERE clause of the filtered cases. When the box
            ' is unchecked, it adds only a space.
            If ck_promemoria.Checked = True Then
                strchecked = " and ricorda=true "
            Else
                strchecked = " "
            End If

            ' Only the deepest chosen ID is used in the WHERE clause. With fascicolo 7, for
            ' example, the query is "where (id_fascicolo =7) ... ORDER BY descrizione ASC", and
            ' the folder and subfolder IDs are not tested.
            Select Case categoriadovecarcare
                Case "Tutte le carpette"
                    If ck_promemoria.Checked = True Then
                        query_1 = "Select * From doc where ricorda=true ORDER BY " & ordinecampo & " " & usaordine & ""
                    Else
                        query_1 = "Select * From doc ORDER BY " & ordinecampo & " " & usaordine & ""
                    End If
                Case "sottocarpetta"
                    query_1 = "Select * From doc  where (id_associato =" & idass & ")" & " " & strchecked & " ORDER BY " & ordinecampo & " " & usaordine & ""
                Case "fascicolo"
                    query_1 = "Select * From doc where (id_fascicolo =" & idfasc & ")" & " " & strchecked & " ORDER BY " & ordinecampo & " " & usaordine & ""
                Case "sottofascicolo"
                    query_1 = "Select * From doc where (id_sottofascicolo =" & idsottofasc & ")" & " " & strchecked & " ORDER BY " & ordinecampo & " " & usaordine & ""
                ' Reached only for "carpetta". The query also matches records whose id_legame_memo
                ' equals the folder ID. It is built only when the combo text is not the literal
                ' "Tutte le carpette".
                Case Else
                    If categoriadovecarcare = "carpetta" And combo_categorie.Text <> "Tutte le carpette" Then
                        query_1 = "Select * From doc where ((id_carpetta =" & idCarp & ") or (id_legame_memo =" & idCarp & "))" & " " & strchecked & " ORDER BY " & ordinecampo & " " & usaordine & ""
                    End If
            End Select

            ' colore drives the alternating background of the rows. It holds 0 or 1 and carries
            ' over from one row to the next.
            Dim chiaveicona As String = CStr(0)
            Dim contospecial As Integer = 0
            Dim nomecarpetta As String = ""
            Dim colore As Integer = 0

            ' Opens a keyset cursor with optimistic locking over the whole result set.
            rs.Open(query_1, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' Every path through the body either exits the loop or calls MoveNext exactly once,
            ' through either a skip branch or the final MoveNext, so the cursor always advances.
            Do Until rs.EOF


                If stopciclo = 1 Then
                    Exit Do
                End If
                ' With ck_rilievo checked, a record whose in_rilievo is False is skipped and no
                ' row is added for it.
                If ck_rilievo.Checked = True AndAlso rs.Fields("in_rilievo").Value = False Then
                    If rs.EOF Then
                        Exit Do
                    Else
                        rs.MoveNext()
                    End If
                Else

                    ' A level switch that is off hides the records that belong to that level. For
                    ' example, with attiva_fascicoli off, a record with id_fascicolo=4 is skipped.
                    ' A Null field becomes an empty string, which CInt rejects, so the exception
                    ' reaches the outer Catch and ends the search.
                    If attiva_sottocarpetta.Value = False Then
                        If rs.EOF Then
                            Exit Do
                        Else
                            If CInt(rs.Fields("id_associato").Value.ToString) <> 0 Then
                                rs.MoveNext()
                                Continue Do
                            End If
                        End If
                    End If
                    If attiva_fascicoli.Value = False Then
                        If rs.EOF Then
                            Exit Do
                        Else
                            If CInt(rs.Fields("id_fascicolo").Value.ToString) <> 0 Then
                                rs.MoveNext()
                                Continue Do
                            End If
                        End If
                    End If
                    If attiva_sottofascicoli.Value = False Then
                        If rs.EOF Then
                            Exit Do
                        Else
                            If CInt(rs.Fields("id_sottofascicolo").Value.ToString) <> 0 Then
                                rs.MoveNext()
                                Continue Do
                            End If
                        End If
                    End If

                    ' conta counts the records that passed the filters.
                    conta += 1
                    test = conta

                    Try
                        ' chiaveicona becomes the image key: the lower-cased extension, so
                        ' "Report.PDF" gives ".pdf". Memo and event rows override it with a fixed
                        ' key.
                        chiaveicona = Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value.ToString).ToLower

                        'gestione memo in modo separato
                        If rs.Fields("categorie").Value = "Memo" Then
                            chiaveicona = ".memo"
                            If principale.mImageList.Images.ContainsKey(chiaveicona) = False Then
                                principale.mImageList.Images.Add(chiaveicona, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))
                            End If
                        End If

                        'gestione eventi da ricordare in modo separato
                        If rs.Fields("categorie").Value = "Eventi da ricordare" Then
                            chiaveicona = ".eventi"
                            If principale.mImageList.Images.ContainsKey(chiaveicona) = False Then
                                principale.mImageList.Images.Add(chiaveicona, ImmagineDaFile(Application.StartupPath & "\icon\evento.png"))
                            End If
                        End If

                        ' Icons go into the shared image list once per key, from
                        ' icon\icons\<ext>.png, or the generic image if that file is absent. Any
                        ' failure is swallowed and the row is still added with chiaveicona as its
                        ' key.
                        If principale.mImageList.Images.ContainsKey(Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value.ToString)) = False Then
                            'gestione icone che non sono associati ad estensioni in modo specifico
                            If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png") Then
                                ' The icon file name is the lower-cased extension without its dot.
                                ' For example, "Report.PDF" looks for icon\icons\pdf.png.
                                If principale.mImageList.Images.ContainsKey(chiaveicona) = False Then
                                    principale.mImageList.Images.Add(chiaveicona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png"))
                                End If
                            Else
                                ' Extensions that have no icon file share the generic image,
                                ' stored under that extension's own key.
                                If principale.mImageList.Images.ContainsKey(chiaveicona) = False Then
                                    principale.mImageList.Images.Add(chiaveicona, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                                End If
                            End If

                        End If
                    Catch

                    End Try

                    ' The row text is the record id padded to five digits, so id 42 shows as
                    ' "00042". chiaveicona selects the image from the list set as
                    ' principale.mImageList.
                    Dim item2 As ListViewItem = ListView1.Items.Add(CInt(rs.Fields("id").Value).ToString("D5"), chiaveicona)

                    item2.SubItems.Add(rs.Fields("descrizione").Value.ToString)

                    'controlla che la carpetta contenitore del file da visulizzare esista se no evidenzia l'elemento
                    Try
                        ' The folder name comes from id_legame_memo when that field is non-empty,
                        ' and from id_carpetta otherwise, but only when id_carpetta is non-zero.
                        ' The same name also becomes the row's group key.
                        If CInt(rs.Fields("id_carpetta").Value.ToString) <> 0 Then
                            'testo controllo

                            If Len(rs.Fields("id_legame_memo").Value.ToString) > 0 Then
                                item2.SubItems.Add(listacarpette(rs.Fields("id_legame_memo").Value))
                                nomecarpetta = listacarpette(rs.Fields("id_legame_memo").Value)
                            Else
                                item2.SubItems.Add(listacarpette(rs.Fields("id_carpetta").Value))
                                nomecarpetta = listacarpette(rs.Fields("id_carpetta").Value)
                            End If

                        Else
                            nomecarpetta = ""
                            item2.SubItems.Add("")
                        End If

                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & rs.Fields("id").Value & " chiamato " & rs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        If Len(rs.Fields("id_legame_memo").Value.ToString) > 0 Then
                            item2.SubItems.Add(rs.Fields("id_legame_memo").Value)
                        Else

                            item2.SubItems.Add(rs.Fields("id_carpetta").Value)
                        End If
                        item2.BackColor = Color.Red
                        item2.ForeColor = Color.White
                        categoriamancante = 1
                    End Try
                    'controlla che la sotto carpetta contenitore del file da visulizzare esista se no evidenzia l'elemento
                    Try
                        If CInt(rs.Fields("id_associato").Value.ToString) <> 0 Then
                            'testo controllo
                            item2.SubItems.Add(listasottocarpette(rs.Fields("id_associato").Value))
                        Else
                            item2.SubItems.Add("")
                        End If

                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & rs.Fields("id").Value & " chiamato " & rs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                        loading.ScriviLogErroreData("  ***  ")

                        item2.SubItems.Add(rs.Fields("id_associato").Value)

                        item2.BackColor = Color.Red
                        item2.ForeColor = Color.White
                        categoriamancante = 1
                    End Try
                    'controlla che il fascicolo contenitore del file da visulizzare esista se no evidenzia l'elemento
                    Try
                        If CInt(rs.Fields("id_fascicolo").Value.ToString) <> 0 Then
                            'testo controllo
                            item2.SubItems.Add(listafascicolo(rs.Fields("id_fascicolo").Value))
                        Else
                            item2.SubItems.Add("")
                        End If

                    Catch ex As Exception

                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & rs.Fields("id").Value & " chiamato " & rs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        item2.SubItems.Add(rs.Fields("id_fascicolo").Value)
                        item2.BackColor = Color.Red
                        item2.ForeColor = Color.White
                        categoriamancante = 1
                    End Try
                    'controlla che il sottofascicoli contenitore del file da visulizzare esista se no evidenzia l'elemento
                    Try
                        If CInt(rs.Fields("id_sottofascicolo").Value.ToString) <> 0 Then
                            'testo controllo
                            item2.SubItems.Add(listasottofascicolo(rs.Fields("id_sottofascicolo").Value))
                        Else
                            item2.SubItems.Add("")
                        End If

                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ")
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & rs.Fields("id").Value & " chiamato " & rs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                        loading.ScriviLogErroreData("  ***  ")
                        item2.SubItems.Add(rs.Fields("id_sottofascicolo").Value)
                        item2.BackColor = Color.Red
                        item2.ForeColor = Color.White
                        categoriamancante = 1
                    End Try

                    ' Dates are shown as dd/MM/yyyy HH:mm in this column and in the insertion-date
                    ' column.
                    item2.SubItems.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm"))
                    item2.SubItems.Add(rs.Fields("documento").Value.ToString)
                    item2.SubItems.Add(rs.Fields("categorie").Value)
                    Try
                        ' An insertion date of 01/01/2000 00:00 is treated as unset, and the
                        ' document date is shown instead. If formatting throws, an empty cell
                        ' keeps the column count unchanged.
                        If Format(rs.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm") = "01/01/2000 00:00" Then
                            item2.SubItems.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm"))
                        Else
                            item2.SubItems.Add(Format(rs.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm"))
                        End If
                    Catch ex As Exception
                        item2.SubItems.Add("")
                    End Try
                    ' The protocol is shown as number and year joined by a slash.
                    item2.SubItems.Add(rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString)

                    ' Uses the same choice as the folder name: id_legame_memo when it is
                    ' non-empty, otherwise id_carpetta. It fills the last column and is passed to
                    ' caricaallegati.
                    Dim iditem As Integer = 0
                    If Len(rs.Fields("id_legame_memo").Value.ToString) > 0 Then
                        iditem = rs.Fields("id_legame_memo").Value
                    Else
                        iditem = rs.Fields("id_carpetta").Value
                    End If
                    item2.SubItems.Add(iditem)

                    ' Groups are keyed by folder name and created once with the same key and
                    ' header. Rows without a folder, and rows whose folder lookup failed, go to
                    ' the group keyed by "".
                    Dim lvGroup As ListViewGroup = ListView1.Groups(nomecarpetta)
                    If lvGroup Is Nothing Then
                        lvGroup = New ListViewGroup(nomecarpetta, nomecarpetta)
                        ListView1.Groups.Add(lvGroup)
                    End If
                    item2.Group = lvGroup
                    'mette un istanza di colore beige-bianco

                    If colore = 1 And item2.ForeColor <> Color.White Then
                        For conta = 0 To ListView1.Columns.Count() - 1
                            item2.SubItems(conta).BackColor = Color.White
                        Next
                        colore = 0
                    ElseIf item2.ForeColor <> Color.White Then
                        For conta = 0 To ListView1.Columns.Count() - 1
                            item2.SubItems(conta).BackColor = Color.Beige
                        Next
                        colore = 1
                    ElseIf item2.ForeColor = Color.White Then
                        For conta = 0 To ListView1.Columns.Count() - 1
                            item2.SubItems(conta).BackColor = Color.Red
                            item2.SubItems(conta).ForeColor = Color.White
                        Next
                    End If
                    ' Called only after the row and its group exist, with the record id, protocol,
                    ' group, folder ID and file name.
                    If ck_vis_allegati.Checked = True Then
                        caricaallegati(rs.Fields("id").Value.ToString, rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString, lvGroup, iditem, rs.Fields("documento").Value.ToString)
                    End If
                    ' Reset so that a later row whose folder lookup fails before assigning a name
                    ' falls into the "" group rather than this row's group.
                    nomecarpetta = ""


                    ' The counter is refreshed per row with eight digits, so 37 rows shows
                    ' "00000037".
                    totale_item.Text = ListView1.Items.Count.ToString("D8")

                    ' When principale.pausa is 1, loading.Pausa(0) runs every N rows, where N is
                    ' pausaelementi without " Elementi". With "50 Elementi", contospecial is
                    ' compared before it is incremented, so the first call comes at row 51 and
                    ' then every 50 rows.
                    If principale.pausa = 1 Then
                        If contospecial = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)
                            contospecial = 0
                        End If
                        contospecial = contospecial + 1
                    End If
                    rs.MoveNext()
                End If

            Loop
            ' Normal end: the recordset closes, the final count is written, and the controls
            ' locked at the start are re-enabled.
            rs.Close()
            loading.Pausa(90)
            totale_item.Text = ListView1.Items.Count.ToString("D8")
            ListView1.Enabled = True
            print.Enabled = True
            save.Enabled = True
            vis.Enabled = True
            send.Enabled = True
            combo_categorie.Enabled = True
            ck_promemoria.Enabled = True
            ck_vis_allegati.Enabled = True
            bt_ferma_ricerca.Visible = False
            bt_cerca.Enabled = True

            connessione.Close()
            attendere.Close()

            ' Shown at most once per search, however many rows failed. The dialog is disposed,
            ' filled and shown modally, and the flag is cleared afterwards.
            If categoriamancante <> 0 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul controllo degli ID !!"
                msg_show.testo.Text = "Effettuando un controllo sulle categorie dei documenti ho rilevato uno o piu' errori. " & vbLf & "Alcuni documenti risultano collegati a delle categorie non piu' esistenti, si consiglia di aprire i documento interessati (Evidenziati in rosso), modificarli e collegarli alla categoria interessata." & vbLf & vbLf & "Troverai la lista dei file con errore nei log."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                categoriamancante = 0
            End If


        Catch ex As Exception
            ' Any exception in the search lands here. The inputs are unlocked again, and the ADO
            ' objects are closed only if their State has the open bit set, because the failure may
            ' happen before either one was opened.
            attendere.Close()

            ListView1.Enabled = True
            print.Enabled = True
            save.Enabled = True
            vis.Enabled = True
            send.Enabled = True
            combo_categorie.Enabled = True
            bt_ferma_ricerca.Visible = False
            ck_vis_allegati.Enabled = True
            ck_promemoria.Enabled = True
            bt_cerca.Enabled = True
            If (rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            If (connessione.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then connessione.Close()
            loading.ScriviLogErroreData("  ***  ")
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' The stack trace is logged and displayed with all its spaces removed.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ")
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
        ' Outside the Try, so it runs after both the normal end and the Catch. The early Exit Sub
        ' calls it separately.
        principale.chiudiattendere()

    End Sub
End Class
