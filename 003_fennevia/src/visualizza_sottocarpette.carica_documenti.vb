' Fills ListView1 with the contents of the subfolder id_sottocarpetta: first its fascicolo rows,
' then the documents linked as memos, then the other documents. A single ADO connection and
' recordset serve all three queries in that order. Every row must pass the search box filter, and
' document rows must also pass the date range and the highlight check, before an item is built
' with its icon, subitems and group. The groups are created up front from loading.vis_categorie
' and ordinamento1, and one counter shared by all three loops calls loading.Pausa(0) every N rows.
' A failed connection makes the method run again, and any other error is logged and shown in
' gestione_errore.
Imports System.IO

Partial Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    Sub caricadocumenti()
        ' One connection and one recordset serve all three queries, so Rs must be closed before
        ' each new Open.
        Dim Cn As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Try
            ' Items and groups are cleared so a reload starts empty. The image lists are not
            ' cleared, so icons loaded by earlier calls stay cached under their keys, and the
            ' ContainsKey checks below skip them.
            ListView1.Items.Clear()
            ListView1.Groups.Clear()
            Dim lvtList As ListViewItem
            Dim sql As String
            Try
                With Cn
                    ' The connection string comes from loading.stringa_connect_db. Only a failure
                    ' to open is handled by the inner Catch, and errors after this point go to the
                    ' outer one.
                    .ConnectionString = loading.stringa_connect_db
                    .Open()
                End With
            Catch ex As Exception
                loading.Pausa(900000000000000000)
                ' The error is logged and the dialog shown only when the failure count reaches
                ' exactly 30. Every earlier failure closes attendere and runs the whole load again.
                controlloerrore += 1
                If controlloerrore = 30 Then
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End If
                attendere.Close()
                ' After the thirtieth failure the counter goes back to 0, so a later load starts a
                ' fresh count of retries.
                If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
                caricadocumenti()
                Exit Sub
            End Try

            Dim fascicoli_a_h As New ListViewGroup("FASCICOLI A - H")
            Dim fascicoli_i_p As New ListViewGroup("FASCICOLI I - P")
            Dim fascicoli_q_z As New ListViewGroup("FASCICOLI Q - Z")
            Dim fascicoli_vari As New ListViewGroup("FASCICOLI VARI E NUMERI")
            ' The folder groups exist only when vis_categorie is 0. The fascicolo loop puts items
            ' into them by first letter, and it does so only when vis_categorie_carpette is 0.
            If loading.vis_categorie.Text = 0 Then
                ListView1.Groups.Add(fascicoli_a_h)
                ListView1.Groups.Add(fascicoli_i_p)
                ListView1.Groups.Add(fascicoli_q_z)
                ListView1.Groups.Add(fascicoli_vari)
            End If

            Dim memo_a_l As New ListViewGroup("MEMO (Collegate alla Sottocarpetta) A - L")
            Dim memo_m_z As New ListViewGroup("MEMO (Collegate alla Sottocarpetta) M - Z")
            Dim memo_vari As New ListViewGroup("MEMO (Collegate alla Sottocarpetta) VARI E NUMERI")
            If loading.vis_categorie.Text = 0 Then
                ListView1.Groups.Add(memo_a_l)
                ListView1.Groups.Add(memo_m_z)
                ListView1.Groups.Add(memo_vari)
            End If

            Dim a_b_c As New ListViewGroup("A/B/C")
            Dim d_e_f_g As New ListViewGroup("D/E/F/G")
            Dim h_i_j_k_l As New ListViewGroup("H/I/J/K/L")
            Dim m_n_o_p_q As New ListViewGroup("M/N/O/P/Q")
            Dim r_s_t As New ListViewGroup("R/S/T")
            Dim u_v_w_y_z As New ListViewGroup("U/V/W/Y/Z")
            Dim zeronove As New ListViewGroup("0 a 9")
            Dim vari As New ListViewGroup("VARI")
            ' The order of Add calls sets the order in which the groups appear. "Crescente" lists
            ' A/B/C first, and any other value reverses the list so that VARI comes first.
            If ordinamento1.Text = "Crescente" Then
                ListView1.Groups.Add(a_b_c)
                ListView1.Groups.Add(d_e_f_g)
                ListView1.Groups.Add(h_i_j_k_l)
                ListView1.Groups.Add(m_n_o_p_q)
                ListView1.Groups.Add(r_s_t)
                ListView1.Groups.Add(u_v_w_y_z)
                ListView1.Groups.Add(zeronove)
                ListView1.Groups.Add(vari)
            Else
                ListView1.Groups.Add(vari)
                ListView1.Groups.Add(zeronove)
                ListView1.Groups.Add(u_v_w_y_z)
                ListView1.Groups.Add(r_s_t)
                ListView1.Groups.Add(m_n_o_p_q)
                ListView1.Groups.Add(h_i_j_k_l)
                ListView1.Groups.Add(d_e_f_g)
                ListView1.Groups.Add(a_b_c)
            End If
            ' restituiscilistagruppi runs once here, before any row is read and ahead of the
            ' listagruppi lookups in the fascicolo loop.
            restituiscilistagruppi()
            Dim pausa As Integer = 0
            ' Selects the fascicolo rows attached to this subfolder, sorted by name.
            ' principale.ordinaper1 is appended as the sort direction.
            sql = "Select * From fascicolo where cint(id_associato)= '" & CInt(id_sottocarpetta) & "' ORDER BY " & "nomefascicolo" & " " & principale.ordinaper1
            With Rs
                ' The ADO keyset cursor reports a real RecordCount, which the check after this
                ' loop relies on. A forward-only cursor would give -1.
                .Open(sql, Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Dim nomeicona As String
                While .EOF = False
                    If principale.pausa = 1 Then
                        ' The limit is the number in pausaelementi, for example "50 Elementi"
                        ' gives 50. Tracing from 0, the pause fires when the counter is 50, just
                        ' before the 51st row, then every 50 rows. The counter also counts rows
                        ' the filters later skip and carries on across the three loops.
                        If pausa = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)
                            pausa = 0
                        End If
                        pausa += 1
                    End If
                    ' ricercastringa returns -1 when the lowered search text is not found in the
                    ' lowered name, and the row is then skipped. Rows that are skipped still count
                    ' toward RecordCount at the end.
                    If principale.ricercastringa(BunifuTextBox1.Text.ToLower, .Fields("nomefascicolo").Value.ToLower.ToString) = -1 Then
                        .MoveNext()
                        Continue While
                    End If
                    nomeicona = ""
                    nomeicona = .Fields("icona").Value
                    ' The icon name from the row is also its key in both image lists. It is loaded
                    ' from icon\categorie only once, and later rows with the same icon reuse the
                    ' cached image.
                    If File.Exists(Application.StartupPath & "\icon\categorie\" & nomeicona) Then
                        If Not LargeImageList.Images.ContainsKey(nomeicona) Then
                            Try
                                LargeImageList.Images.Add(nomeicona, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & nomeicona))
                                SmallImageList.Images.Add(nomeicona, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & nomeicona))
                            Catch ex As Exception
                                loading.ScriviLogErroreData("  ***  ", False)
                                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                loading.ScriviLogErroreData("  ***  ", False)
                                ' When loading fails the key becomes "0", and the item is added
                                ' with that key instead of its own icon.
                                nomeicona = 0
                            End Try
                        End If
                    Else
                        ' With no file on disk, the key is kept only if an earlier load already
                        ' cached it. Otherwise it falls back to "0".
                        If Not LargeImageList.Images.ContainsKey(nomeicona) Then
                            nomeicona = 0
                        End If
                    End If
                    ' nomeicona is a String, so this overload selects the image by key, not by
                    ' index.
                    lvtList = ListView1.Items.Add(.Fields("nomefascicolo").Value, nomeicona)
                    lvtList.SubItems.Add(.Fields("id_associato").Value)
                    ' Folder items carry their subitems in this order: id_associato, the literal
                    ' "6000", id and icona. Document items below use a different layout that
                    ' starts with the file name.
                    lvtList.SubItems.Add("6000")
                    lvtList.SubItems.Add(.Fields("id").Value)
                    lvtList.SubItems.Add(.Fields("icona").Value)
                    If loading.vis_categorie_carpette.Text = 0 Then
                        'visualizzazione tipo categoria
                        If ((.Fields("id_gruppo").Value).ToString <> "") And ((.Fields("id_gruppo").Value).ToString <> "0") Then
                            ' id_gruppo indexes listagruppi to get the group's name. A value of ""
                            ' or "0" skips this branch and groups the item by the first letter of
                            ' its name.
                            Dim groupName As String = listagruppi.Item(.Fields("id_gruppo").Value).ToString
                            'Create the ListViewGroup if it does not exist.
                            Dim lvgcategoria As ListViewGroup = ListView1.Groups(groupName)
                            If lvgcategoria Is Nothing Then
                                lvgcategoria = New ListViewGroup(groupName, groupName)
                                ListView1.Groups.Add(lvgcategoria)
                            End If
                            'Add the ListViewItem to the ListViewGroup.
                            lvtList.Group = lvgcategoria
                            groupName = ""
                        Else
                            ' An empty nomefascicolo makes Chars(0) throw, which ends the load in
                            ' the outer Catch.
                            Dim c As Char = .Fields("nomefascicolo").Value.ToString().Chars(0)
                            Select Case (c.ToString()).ToUpper
                                Case "A", "B", "C", "D", "E", "F", "G", "H"
                                    fascicoli_a_h.Items.Add(lvtList)
                                Case "I", "J", "K", "L", "M", "N", "O", "P"
                                    fascicoli_i_p.Items.Add(lvtList)
                                ' X is in none of the lists, so a name such as "Xilo" falls to
                                ' Case Else and lands in FASCICOLI VARI E NUMERI, as do digits and
                                ' symbols.
                                Case "Q", "R", "S", "T", "U", "V", "W", "Y", "Z"
                                    fascicoli_q_z.Items.Add(lvtList)
                                Case Else
                                    fascicoli_vari.Items.Add(lvtList)
                            End Select
                        End If
                    Else
                        ' Groups(0) is the first group added. That is "FASCICOLI A - H" when
                        ' vis_categorie is 0, otherwise "A/B/C" in ascending order or "VARI" in
                        ' descending order.
                        ListView1.Groups(0).Items.Add(lvtList)
                    End If
                    .MoveNext()
                End While
                ' With vis_categorie at 1 and at least one fascicolo row, a blank item with image
                ' index 9 is added after the folder items and before any document.
                If (loading.vis_categorie.Text = 1) And (.RecordCount >= 1) Then
                    ListView1.Items.Add("", 9)
                End If
                .Close()
            End With
            Dim Strino_des As String
            Dim tipo_immagine As Object
            Dim didascalia As String
            Dim dimensione As String
            Dim fontrilievo As Font
            ' Bold copy of the list font, used for rows whose in_rilievo is True.
            fontrilievo = New Drawing.Font(ListView1.Font, FontStyle.Bold)
            ' Selects documents linked as memos to the folder in principale.appoggio_idcarpetta
            ' that belong to this subfolder and to no fascicolo or sottofascicolo. The sort column
            ' and direction come from principale.
            sql = "Select * From doc WHERE (id_legame_memo=" & CInt(principale.appoggio_idcarpetta) & " and cint(id_associato)= '" & CInt(id_sottocarpetta) & "' and cint(id_fascicolo)=0  and cint(id_sottofascicolo)=0) ORDER BY " & principale.ordinaper & " " & principale.ordinaper1
            With Rs
                .Open(sql, Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                While .EOF = False
                    If principale.pausa = 1 Then
                        If pausa = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                            'attesa nel caricare i documenti andando poi a mostrarli..
                            loading.Pausa(0)
                            pausa = 0
                        End If
                        pausa += 1
                    End If
                    If principale.ricercastringa(BunifuTextBox1.Text.ToLower, .Fields("descrizione").Value.ToLower.ToString) = -1 Then
                        .MoveNext()
                        Continue While
                    End If
                    ' Both dates are formatted as dd/MM/yyyy and parsed back, which drops the
                    ' time. With a range of 1 to 31 March, a document dated 31 March at 15:40
                    ' still passes.
                    If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(.Fields("data").Value), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(.Fields("data").Value), "dd/MM/yyyy")) Then
                        dimensione = ""
                        If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & .Fields("documento").Value) Then
                            ' The size text is filled only when the file exists under
                            ' loading.percorsodoc. ritornadimensione turns its byte length into
                            ' the text shown, and a missing file leaves dimensione as "".
                            If File.Exists(loading.percorsodoc.Text & "\" & .Fields("documento").Value) Then
                                Dim infofile As System.IO.FileInfo
                                infofile = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & .Fields("documento").Value)
                                dimensione = loading.ritornadimensione(infofile.Length, 1)
                            End If
                        End If
                        ' Sleep(0) gives the rest of the time slice to any other ready thread
                        ' before the row is built.
                        Call Threading.Thread.Sleep(0)
                        ' With ck_rilievo ticked, only rows whose in_rilievo is True are kept.
                        If ck_rilievo.Checked = True And .Fields("in_rilievo").Value = False Then
                            .MoveNext()
                            Continue While
                        End If
                        ' A legame_memo of two or more characters picks image 23, and anything
                        ' shorter, including empty, picks image 21.
                        If Len(.Fields("legame_memo").Value) >= 2 Then
                            tipo_immagine = 23
                        Else
                            tipo_immagine = 21
                        End If
                        Strino_des = .Fields("descrizione").Value
                        didascalia = ""
                        ' Modes 1 to 7 choose the label lines, with Chr(10) as the line break;
                        ' modes 5 to 7 add "Prot. number/year". Any other value leaves didascalia empty,
                        ' and the item is added with no text.
                        If loading.visulizzatitolodeidocumenti = 1 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & .Fields("data").Value & Chr(10) & dimensione
                        ElseIf loading.visulizzatitolodeidocumenti = 2 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & Chr(10) & dimensione
                        ElseIf loading.visulizzatitolodeidocumenti = 3 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & Chr(10) & .Fields("data").Value
                        ElseIf loading.visulizzatitolodeidocumenti = 4 Then
                            didascalia = .Fields("descrizione").Value
                        ElseIf loading.visulizzatitolodeidocumenti = 5 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & .Fields("data").Value & Chr(10) & "Prot. " & .Fields("numeroprotocollo").Value.ToString & "/" & .Fields("annoprotocollo").Value.ToString & Chr(10) & dimensione
                        ElseIf loading.visulizzatitolodeidocumenti = 6 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & .Fields("data").Value & Chr(10) & "Prot. " & .Fields("numeroprotocollo").Value.ToString & "/" & .Fields("annoprotocollo").Value.ToString
                        ElseIf loading.visulizzatitolodeidocumenti = 7 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & .Fields("numeroprotocollo").Value.ToString & "/" & .Fields("annoprotocollo").Value.ToString
                        End If
                        ' tipo_immagine holds an Integer in an Object, so the late-bound call
                        ' takes the image index overload.
                        lvtList = ListView1.Items.Add(didascalia, tipo_immagine)
                        If .Fields("in_rilievo").Value = True Then
                            lvtList.Font = fontrilievo
                        End If
                        ' Document subitems follow this order: documento, id_associato, categorie,
                        ' visualizza, id, descrizione, data, nota_file, ricorda, testo,
                        ' giorni_promemoria. ToString on nota_file and testo turns a DBNull into
                        ' "".
                        lvtList.SubItems.Add(.Fields("documento").Value)

                        lvtList.SubItems.Add(.Fields("id_associato").Value)
                        lvtList.SubItems.Add(.Fields("categorie").Value)
                        lvtList.SubItems.Add(.Fields("visualizza").Value)
                        lvtList.SubItems.Add(.Fields("id").Value)
                        lvtList.SubItems.Add(.Fields("descrizione").Value)
                        lvtList.SubItems.Add(.Fields("data").Value)
                        lvtList.SubItems.Add(.Fields("nota_file").Value.ToString)
                        lvtList.SubItems.Add(.Fields("ricorda").Value)
                        lvtList.SubItems.Add(.Fields("testo").Value.ToString)
                        lvtList.SubItems.Add(.Fields("giorni_promemoria").Value)
                        If loading.vis_categorie.Text = 0 Then
                            ' Memo items are grouped by the first letter of their description: A
                            ' to L, M to Z without X, and everything else in VARI. An empty
                            ' description throws here.
                            Dim c As Char = .Fields("descrizione").Value.ToString.Chars(0)
                            Select Case (c.ToString()).ToUpper
                                Case "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L"
                                    memo_a_l.Items.Add(lvtList)
                                Case "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "Y", "Z"
                                    memo_m_z.Items.Add(lvtList)
                                Case Else
                                    memo_vari.Items.Add(lvtList)
                            End Select
                        End If
                    End If
                    .MoveNext()
                End While
                .Close()
            End With
            ' Selects every document of this subfolder whose category is not 'Memo' and that
            ' belongs to no fascicolo. Unlike the memo query, it applies no sottofascicolo
            ' condition.
            sql = "Select * From doc where not(categorie = 'Memo') and cint(id_associato)= '" & CInt(id_sottocarpetta) & "' and cint(id_fascicolo)=0 ORDER BY " & principale.ordinaper & " " & principale.ordinaper1
            With Rs
                .Open(sql, Cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                While .EOF = False
                    If principale.pausa = 1 Then
                        If pausa = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                            loading.Pausa(0)
                            pausa = 0
                        End If
                        pausa += 1
                    End If
                    If principale.ricercastringa(BunifuTextBox1.Text.ToLower, .Fields("descrizione").Value.ToLower.ToString) = -1 Then
                        .MoveNext()
                        Continue While
                    End If
                    If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(.Fields("data").Value), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(.Fields("data").Value), "dd/MM/yyyy")) Then
                        dimensione = ""
                        If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & .Fields("documento").Value) Then
                            If File.Exists(loading.percorsodoc.Text & "\" & .Fields("documento").Value) Then
                                Dim infofile As System.IO.FileInfo
                                infofile = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & .Fields("documento").Value)
                                dimensione = loading.ritornadimensione(infofile.Length, 1)
                            End If
                        End If
                        Dim imm_documento As Object
                        ' A crypt value of True picks image index 5 and False picks 4. Only PDF
                        ' files keep this Integer index, because other extensions replace it
                        ' below.
                        If .Fields("crypt").Value = True Then
                            imm_documento = 5
                        Else
                            imm_documento = 4
                        End If
                        ' For other files the key is the lowered extension, and its icon is
                        ' icon\icons\<ext>.png. For example, "report.DOCX" gives the key ".docx"
                        ' and the file docx.png.
                        If Path.GetExtension(.Fields("documento").Value).ToLower <> ".pdf" Then
                            imm_documento = Path.GetExtension(loading.percorsodoc.Text & "\" & .Fields("documento").Value).ToLower
                            If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(.Fields("documento").Value).ToLower.Replace(".", "") & ".png") Then
                                If Not LargeImageList.Images.ContainsKey(imm_documento) Then
                                    Try
                                        LargeImageList.Images.Add(imm_documento, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                                        SmallImageList.Images.Add(imm_documento, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                                    Catch ex As Exception
                                        loading.ScriviLogErroreData("  ***  ", False)
                                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                        loading.ScriviLogErroreData("  ***  ", False)
                                        ' A load failure still registers estensionenonpresente.png
                                        ' under this extension's key, so later files with the same
                                        ' extension reuse it without trying again.
                                        LargeImageList.Images.Add(imm_documento, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                        SmallImageList.Images.Add(imm_documento, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                    End Try
                                End If
                            Else
                                If Not LargeImageList.Images.ContainsKey(imm_documento) Then
                                    ' With no matching png, the placeholder is cached under the
                                    ' extension key, and each later file with that extension
                                    ' reuses it.
                                    LargeImageList.Images.Add(imm_documento, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                    SmallImageList.Images.Add(imm_documento, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                End If
                            End If
                        End If

                        ' This check comes after icon registration, so rows hidden by the
                        ' highlight filter still add their extension icons to the lists.
                        If ck_rilievo.Checked = True And .Fields("in_rilievo").Value = False Then
                            .MoveNext()
                            Continue While
                        End If
                        Dim strn As String = .Fields("descrizione").Value
                        didascalia = ""
                        If loading.visulizzatitolodeidocumenti = 1 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & .Fields("data").Value & Chr(10) & dimensione
                        ElseIf loading.visulizzatitolodeidocumenti = 2 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & Chr(10) & dimensione
                        ElseIf loading.visulizzatitolodeidocumenti = 3 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & Chr(10) & .Fields("data").Value
                        ElseIf loading.visulizzatitolodeidocumenti = 4 Then
                            didascalia = .Fields("descrizione").Value
                        ElseIf loading.visulizzatitolodeidocumenti = 5 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & .Fields("data").Value & Chr(10) & "Prot. " & .Fields("numeroprotocollo").Value.ToString & "/" & .Fields("annoprotocollo").Value.ToString & Chr(10) & dimensione
                        ElseIf loading.visulizzatitolodeidocumenti = 6 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & .Fields("data").Value & Chr(10) & "Prot. " & .Fields("numeroprotocollo").Value.ToString & "/" & .Fields("annoprotocollo").Value.ToString
                        ElseIf loading.visulizzatitolodeidocumenti = 7 Then
                            didascalia = .Fields("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & .Fields("numeroprotocollo").Value.ToString & "/" & .Fields("annoprotocollo").Value.ToString
                        End If
                        ' imm_documento is an Integer for PDFs and a String extension for other
                        ' files, so late binding picks the index overload or the key overload to
                        ' match.
                        lvtList = ListView1.Items.Add(didascalia, imm_documento)
                        If .Fields("in_rilievo").Value = True Then
                            lvtList.Font = fontrilievo
                        End If
                        lvtList.SubItems.Add(.Fields("documento").Value)
                        lvtList.SubItems.Add(.Fields("id_associato").Value)
                        lvtList.SubItems.Add(.Fields("categorie").Value)
                        lvtList.SubItems.Add(.Fields("visualizza").Value)
                        lvtList.SubItems.Add(.Fields("id").Value)
                        lvtList.SubItems.Add(.Fields("descrizione").Value)
                        lvtList.SubItems.Add(.Fields("data").Value)
                        lvtList.SubItems.Add(.Fields("nota_file").Value.ToString)
                        lvtList.SubItems.Add(.Fields("ricorda").Value)
                        lvtList.SubItems.Add(.Fields("testo").Value.ToString)
                        lvtList.SubItems.Add(.Fields("giorni_promemoria").Value)
                        If loading.vis_categorie.Text = 0 Then
                            ' Takes the first character of the description. An empty description
                            ' throws here, which ends the load in the outer Catch.
                            Dim c As Char = strn(0)
                            Select Case (c.ToString()).ToUpper
                                Case "A", "B", "C"
                                    a_b_c.Items.Add(lvtList)
                                Case "D", "E", "F", "G"
                                    d_e_f_g.Items.Add(lvtList)
                                Case "H", "I", "J", "K", "L"
                                    h_i_j_k_l.Items.Add(lvtList)
                                Case "M", "N", "O", "P", "Q"
                                    m_n_o_p_q.Items.Add(lvtList)
                                Case "R", "S", "T"
                                    r_s_t.Items.Add(lvtList)
                                Case "U", "V", "W", "Y", "Z"
                                    u_v_w_y_z.Items.Add(lvtList)
                                Case Else
                                    ' A first character outside the letter lists goes to "0 a 9"
                                    ' when it is a digit. Anything else, including X, accented
                                    ' letters and punctuation, goes to VARI.
                                    If IsNumeric(c.ToString) Then
                                        zeronove.Items.Add(lvtList)
                                    Else
                                        vari.Items.Add(lvtList)
                                    End If

                            End Select
                        End If
                    End If
                    .MoveNext()
                End While
                .Close()
            End With
            ' The connection is closed here only on success, and the outer Catch closes it on
            ' failure.
            Cn.Close()
            ' The view depends on principale.visuale_list. Any text other than these three leaves
            ' ListView1.View unchanged.
            If principale.visuale_list.Text = "Visualizza icone grandi" Then
                ListView1.View = View.LargeIcon
            ElseIf principale.visuale_list.Text = "Visualizza icone piccole" Then
                ListView1.View = View.SmallIcon
            ElseIf principale.visuale_list.Text = "Visualizza icone a elenco" Then
                ' Details view rebuilds the columns: the title is 500 pixels wide and the other
                ' four are zero-width, so only the title shows. loading.visualizza is then set to
                ' 3.
                ListView1.Columns.Clear()
                ListView1.Columns.Add("Titolo del documento", 500, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Numero Id", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Protetto", 0, HorizontalAlignment.Left)
                loading.visualizza.Text = 3
                ListView1.View = View.Details
            End If
        Catch ex As Exception
            ' Any error after the connection opens lands here. It is written to the log as four
            ' lines, between two "  ***  " markers.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Rs and Cn are closed only if they are still open, so an error that occurs between
            ' queries does not close them twice.
            If Rs.State <> ADODB.ObjectStateEnum.adStateClosed Then Rs.Close()
            If Cn.State <> ADODB.ObjectStateEnum.adStateClosed Then Cn.Close()
            attendere.Close()
            ' Disposing the default instance first means the next reference to gestione_errore
            ' creates a new form, which then receives the message and the stack trace with spaces
            ' removed.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
End Class
