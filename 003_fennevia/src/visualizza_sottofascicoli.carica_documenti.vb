' Fills ListView1 with the documents of the current sub-folder by reading the doc table twice over
' one ADODB connection: first the memo records that match the three ids held by principale, then
' every record with that id_sottofascicolo whose categorie is not 'Memo'. Both passes drop rows by
' the principale.ricercastringa test against BunifuTextBox1, by the ordina_data_da..ordina_data_a
' day range and by ck_rilievo. Kept rows get a caption chosen by
' loading.visulizzatitolodeidocumenti and a fixed run of record fields as subitems. When
' loading.vis_categorie is 0, items are also placed into initial-letter groups whose order follows
' ordinamento1. Icons come from fixed indexes or from extension keys added to the image lists as
' they are met, and the view mode is set last from principale.visuale_list.
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.ListView
Imports Bunifu.UI.WinForms.BunifuAnimatorNS
Imports DevComponents
Imports DevComponents.Collections
Imports DevComponents.DotNetBar

Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both record loops share the open connection, the group objects, the bold font and the pause
    ''' counter created here, so the memo pass must finish and close its recordset before the second
    ''' query reuses rs.
    ''' </summary>
    Sub caricadocumenti()
        ' Declared outside the Try so the outer Catch can still close whatever was opened before
        ' the failure.
        Dim conn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            ' Only the items are cleared here, and this happens before the connection opens, so a
            ' failed connect leaves the list empty rather than showing the previous content.
            ListView1.Items.Clear()

            Dim item1 As ListViewItem
            conn = New ADODB.Connection()
            rs = New ADODB.Recordset
            Dim mySQL As String

            Try
                ' On failure the handler below logs, shows the error form and leaves with Exit
                ' Sub, so nothing past this block runs without an open connection.
                conn.ConnectionString = My.Forms.loading.stringa_connect_db
                conn.Open()
            Catch ex As Exception
                My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                My.Forms.attendere.Close()
                ' Disposing the My.Forms default instance first makes the next access create a
                ' fresh gestione_errore, so the texts set below go into a new form before it is
                ' shown modally.
                My.Forms.gestione_errore.Dispose()
                My.Forms.gestione_errore.testo.Text = ex.Message
                My.Forms.gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

                My.Forms.gestione_errore.ShowDialog()
                Exit Sub

            End Try

            ' The three memo groups are added only when vis_categorie is 0, the same condition
            ' under which memo items are later assigned to them.
            Dim memo_a_l As ListViewGroup = New ListViewGroup("MEMO (Collegate al Sottofascicolo) A - L")
            Dim memo_m_z As ListViewGroup = New ListViewGroup("MEMO (Collegate al Sottofascicolo) M - Z")
            Dim memo_vari As ListViewGroup = New ListViewGroup("MEMO (Collegate al Sottofascicolo) VARI E NUMERI")
            If My.Forms.loading.vis_categorie.Text = 0 Then
                ListView1.Groups.Add(memo_a_l)
                ListView1.Groups.Add(memo_m_z)
                ListView1.Groups.Add(memo_vari)
            End If

            ' The letter groups are created and added on every call, while items are assigned to
            ' them only when vis_categorie is 0; X appears in no group name and no Case below.
            Dim a_b_c As ListViewGroup = New ListViewGroup("A/B/C")
            Dim d_e_f_g As ListViewGroup = New ListViewGroup("D/E/F/G")
            Dim h_i_j_k_l As ListViewGroup = New ListViewGroup("H/I/J/K/L")
            Dim m_n_o_p_q As ListViewGroup = New ListViewGroup("M/N/O/P/Q")
            Dim r_s_t As ListViewGroup = New ListViewGroup("R/S/T")
            Dim u_v_w_y_z As ListViewGroup = New ListViewGroup("U/V/W/Y/Z")
            Dim zeronove As ListViewGroup = New ListViewGroup("0 a 9")
            Dim vari As ListViewGroup = New ListViewGroup("VARI")

            ' Group order in the list follows insertion order, so "Crescente" shows A/B/C first
            ' and any other value reverses the whole sequence, putting VARI first.
            If Me.ordinamento1.Text = "Crescente" Then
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

            ' Bold copy of the list font, shared by every item whose in_rilievo field is True in
            ' both passes.
            Dim fontrilievo As Font = New Font(ListView1.Font, FontStyle.Bold)
            ' Not reset between the two passes, so the pause cadence runs across memo and non-memo
            ' rows as one count.
            Dim conta1 As Integer = 0

            'MEMO
            mySQL = "Select * From doc WHERE ((id_legame_memo=" & CInt(My.Forms.principale.appoggio_idcarpetta) & ") and (id_fascicolo=" & CInt(My.Forms.principale.flag_aggiungifascicolo_idassociato) & ") and id_sottofascicolo=" & CInt(My.Forms.principale.flag_aggiungisottofascicolo_idassociato) & ") ORDER BY " & My.Forms.principale.ordinaper & " " & My.Forms.principale.ordinaper1

            ' The ids go through CInt, so a non-numeric id raises before the query runs. The ORDER
            ' BY column and direction are taken from principale as they are.
            rs.Open(mySQL, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' Each path through the loop body must reach rs.MoveNext, either at the bottom or
            ' before a Continue While, otherwise the same record would be read forever.
            While Not rs.EOF = True
                If My.Forms.principale.pausa = 1 Then
                    ' pausaelementi holds text such as "50 Elementi", which becomes 50. The check
                    ' runs before the increment, so with 50 the rows are counted 1..50, the 51st
                    ' row triggers Pausa(0) and resets to 0, and the next pause comes before row
                    ' 101.
                    If conta1 = CInt(My.Forms.principale.pausaelementi.Replace(" Elementi", "")) Then
                        My.Forms.loading.Pausa(0)
                        conta1 = 0
                    End If
                    conta1 = conta1 + 1
                End If

                ' Rows for which ricercastringa returns -1 are skipped, and they still count
                ' toward the pause above because the counter runs first.
                If My.Forms.principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs("descrizione").Value.ToLower.ToString) = -1 Then 'se trova
                    rs.MoveNext()
                    Continue While
                End If

                ' Formatting to dd/MM/yyyy and converting back drops the time of day, so both
                ' bounds are whole days and inclusive: a record dated 05/03 at 18:00 passes when
                ' both pickers read 05/03 at 09:00.
                If CDate(Format(Me.ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) And CDate(Format(Me.ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) Then

                    Dim dimensione As Object = Nothing
                    Dim immaginedoc As Object
                    ' The file path is the document folder from loading.percorsodoc, a backslash
                    ' and the documento field; dimensione stays Nothing when the file is absent,
                    ' and Nothing concatenates as an empty string in the captions.
                    If Not String.IsNullOrEmpty(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                        If File.Exists(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                            Dim infofile As FileInfo = My.Computer.FileSystem.GetFileInfo(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value)
                            ' File.Length is in bytes; the returned value is put into the caption
                            ' as it comes back from ritornadimensione.
                            dimensione = My.Forms.loading.ritornadimensione(infofile.Length, 1)
                        End If

                    End If
                    ' Yields the rest of the time slice to other threads once per kept row; the
                    ' ck_rilievo test after it drops non-highlighted rows only when the box is
                    ' checked.
                    Thread.Sleep(0)

                    'in rilevo
                    If ck_rilievo.Checked = True And rs("in_rilievo").Value = False Then
                        rs.MoveNext()
                        Continue While
                    End If

                    ' Memo rows always use fixed image indexes: 23 when legame_memo has two or
                    ' more characters, 21 otherwise.
                    If Len(rs("legame_memo").Value) >= 2 Then
                        immaginedoc = 23
                    Else
                        immaginedoc = 21
                    End If

                    Dim nome As String = rs("descrizione").Value
                    Dim didascalia As String = ""
                    ' Caption modes 1 to 7 join fields with Chr(10) so each appears on its own
                    ' line, and a doubled Chr(10) leaves a blank line. Mode 5, for example, gives
                    ' description, date, "Prot. 12/2023" and the size. Any other value leaves the
                    ' caption empty.
                    If My.Forms.loading.visulizzatitolodeidocumenti = 1 Then
                        didascalia = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 2 Then
                        didascalia = rs("descrizione").Value & Chr(10) & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 3 Then
                        didascalia = rs("descrizione").Value & Chr(10) & Chr(10) & rs("data").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 4 Then
                        didascalia = rs("descrizione").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 5 Then
                        didascalia = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 6 Then
                        didascalia = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 7 Then
                        didascalia = rs("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    End If

                    ' immaginedoc is an Integer here, so the image-index overload of Add is used.
                    item1 = ListView1.Items.Add(didascalia, immaginedoc)


                    ' Highlighting is only visual; when ck_rilievo is unchecked, non-highlighted
                    ' rows are still listed in the normal font.
                    If rs("in_rilievo").Value = True Then
                        item1.Font = fontrilievo
                    End If

                    ' The order of these Add calls fixes each field's subitem index, from
                    ' documento at 1 to giorni_promemoria at 11, so inserting or moving one shifts
                    ' every later index.
                    item1.SubItems.Add(rs("documento").Value)
                    item1.SubItems.Add(rs("id_associato").Value)
                    item1.SubItems.Add(rs("categorie").Value)
                    item1.SubItems.Add(rs("visualizza").Value)

                    item1.SubItems.Add(rs("id").Value)
                    item1.SubItems.Add(rs("descrizione").Value)
                    item1.SubItems.Add(rs("data").Value)

                    item1.SubItems.Add(rs("nota_file").Value.ToString)
                    item1.SubItems.Add(rs("ricorda").Value)
                    item1.SubItems.Add(rs("testo").Value.ToString)
                    item1.SubItems.Add(rs("giorni_promemoria").Value)

                    ' Memo rows only ever go into the three memo groups, never into the letter
                    ' groups used by the second pass.
                    If My.Forms.loading.vis_categorie.Text = 0 Then


                        ' The first character of the description, upper-cased, picks the memo
                        ' group.
                        Dim lettera As Char = rs("descrizione").Value.ToString.Chars(0)
                        Dim testo As String = lettera.ToString.ToUpper
                        Select Case testo

                            ' A through L all go to memo_a_l; the Cases are listed one per letter
                            ' but share the same target.
                            Case "A"
                                memo_a_l.Items.Add(item1)
                            Case "B"
                                memo_a_l.Items.Add(item1)
                            Case "C"
                                memo_a_l.Items.Add(item1)


                            Case "D"
                                memo_a_l.Items.Add(item1)
                            Case "E"
                                memo_a_l.Items.Add(item1)
                            Case "F"
                                memo_a_l.Items.Add(item1)
                            Case "G"
                                memo_a_l.Items.Add(item1)


                            Case "H"
                                memo_a_l.Items.Add(item1)
                            Case "I"
                                memo_a_l.Items.Add(item1)
                            Case "J"
                                memo_a_l.Items.Add(item1)
                            Case "K"
                                memo_a_l.Items.Add(item1)
                            Case "L"
                                memo_a_l.Items.Add(item1)

                            ' M through Z go to memo_m_z, except X, which has no Case and falls to
                            ' memo_vari.
                            Case "M"
                                memo_m_z.Items.Add(item1)
                            Case "N"
                                memo_m_z.Items.Add(item1)
                            Case "O"
                                memo_m_z.Items.Add(item1)
                            Case "P"
                                memo_m_z.Items.Add(item1)
                            Case "Q"
                                memo_m_z.Items.Add(item1)

                            Case "R"
                                memo_m_z.Items.Add(item1)
                            Case "S"
                                memo_m_z.Items.Add(item1)
                            Case "T"
                                memo_m_z.Items.Add(item1)

                            Case "U"
                                memo_m_z.Items.Add(item1)
                            Case "V"
                                memo_m_z.Items.Add(item1)
                            Case "W"
                                memo_m_z.Items.Add(item1)
                            Case "Y"
                                memo_m_z.Items.Add(item1)
                            Case "Z"
                                memo_m_z.Items.Add(item1)

                            ' Digits, X, accented letters and any other first character land here.
                            Case Else
                                memo_vari.Items.Add(item1)
                        End Select
                    End If

                End If
                rs.MoveNext()
            End While
            ' Must be closed before rs.Open is called again with the second query.
            rs.Close()

            ' This query filters only by id_sottofascicolo and excludes categorie 'Memo', so its
            ' rows are not limited by id_fascicolo or id_legame_memo as the memo query is; it uses
            ' the same ORDER BY as the memo pass.
            mySQL = "Select * From doc where not(categorie = 'Memo') and id_sottofascicolo=" & CInt(My.Forms.principale.flag_aggiungisottofascicolo_idassociato) & " ORDER BY " & My.Forms.principale.ordinaper & " " & My.Forms.principale.ordinaper1
            rs.Open(mySQL, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF = True
                ' Same pause logic as the memo pass, continuing from the count it left in conta1.
                If My.Forms.principale.pausa = 1 Then
                    If conta1 = CInt(My.Forms.principale.pausaelementi.Replace(" Elementi", "")) Then
                        My.Forms.loading.Pausa(0)
                        conta1 = 0
                    End If
                    conta1 = conta1 + 1
                End If

                ' Same search and date filters as the memo pass; the date range is applied before
                ' any icon work.
                If My.Forms.principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs("descrizione").Value.ToLower.ToString) = -1 Then 'se trova
                    rs.MoveNext()
                    Continue While
                End If

                If CDate(Format(Me.ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) And CDate(Format(Me.ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) Then

                    Dim dimensione As Object = Nothing
                    ' Same size lookup as in the memo pass; dimensione stays Nothing when the file
                    ' is missing.
                    If Not String.IsNullOrEmpty(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                        If File.Exists(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                            Dim infofile As FileInfo = My.Computer.FileSystem.GetFileInfo(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value)
                            dimensione = My.Forms.loading.ritornadimensione(infofile.Length, 1)
                        End If

                    End If

                    Dim immaginedoc As Object
                    ' The encrypted flag picks index 5 or 4, but this choice survives only for PDF
                    ' files because the next block replaces it for every other extension.
                    If rs("crypt").Value = True Then
                        immaginedoc = 5
                    Else
                        immaginedoc = 4
                    End If

                    ' Path.GetExtension keeps the dot, so "Verbale.DOCX" gives the key ".docx" and
                    ' the icon file icon\icons\docx.png under the startup folder.
                    If Not Path.GetExtension(rs("documento").Value).ToLower = ".pdf" Then
                        immaginedoc = Path.GetExtension(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value).ToLower
                        ' When no matching icon exists, the else branch registers the generic
                        ' estensionenonpresente.png under the same key, so later rows with that
                        ' extension reuse it.
                        If File.Exists(Application.StartupPath + "\icon\icons\" & Path.GetExtension(rs("documento").Value).ToLower.Replace(".", "") & ".png") Then


                            ' Only LargeImageList is checked, which relies on both lists always
                            ' receiving each key together, as every branch below does.
                            If Not LargeImageList.Images.ContainsKey(immaginedoc) Then
                                Try
                                    LargeImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & Path.GetExtension(rs("documento").Value).ToLower.Replace(".", "") & ".png"))
                                    SmallImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & Path.GetExtension(rs("documento").Value).ToLower.Replace(".", "") & ".png"))
                                Catch ex As Exception
                                    My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                                    My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                                    My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                    My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                                    ' If the specific icon cannot be loaded, the generic icon is
                                    ' stored under the key instead, and the error is logged
                                    ' without stopping the load.
                                    LargeImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                                    SmallImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                                End Try
                            End If

                        Else
                            ' Keys are added once per extension and never removed, so the image
                            ' lists grow with each new extension met.
                            If Not LargeImageList.Images.ContainsKey(immaginedoc) Then
                                LargeImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                                SmallImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                            End If

                        End If
                    End If
                    'in rilevo
                    If ck_rilievo.Checked = True And rs("in_rilievo").Value = False Then
                        ' The highlight filter runs after icon registration, so an extension seen
                        ' only on skipped rows can still be added to the image lists.
                        rs.MoveNext()
                        Continue While
                    End If

                    Dim nome As String = rs("descrizione").Value
                    Dim didascalia As String = ""
                    ' Same caption modes as the memo pass.
                    If My.Forms.loading.visulizzatitolodeidocumenti = 1 Then
                        didascalia = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 2 Then
                        didascalia = rs("descrizione").Value & Chr(10) & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 3 Then
                        didascalia = rs("descrizione").Value & Chr(10) & Chr(10) & rs("data").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 4 Then
                        didascalia = rs("descrizione").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 5 Then
                        didascalia = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 6 Then
                        didascalia = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 7 Then
                        didascalia = rs("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    End If

                    ' immaginedoc is an Object holding either an Integer index (PDF) or a String
                    ' key (other types). The late-bound Add therefore picks the image-index
                    ' overload or the image-key overload at run time, and fixing its type to one
                    ' of them breaks the other case.
                    item1 = ListView1.Items.Add(didascalia, immaginedoc)

                    ' Same bold rule as the memo pass.
                    If rs("in_rilievo").Value = True Then
                        item1.Font = fontrilievo
                    End If


                    ' Same eleven subitems in the same order as memo rows, so index-based reads
                    ' work for both kinds of item.
                    item1.SubItems.Add(rs("documento").Value)
                    item1.SubItems.Add(rs("id_associato").Value)
                    item1.SubItems.Add(rs("categorie").Value)
                    item1.SubItems.Add(rs("visualizza").Value)

                    item1.SubItems.Add(rs("id").Value)
                    item1.SubItems.Add(rs("descrizione").Value)
                    item1.SubItems.Add(rs("data").Value)
                    item1.SubItems.Add(rs("nota_file").Value.ToString)
                    item1.SubItems.Add(rs("ricorda").Value)
                    item1.SubItems.Add(rs("testo").Value.ToString)
                    item1.SubItems.Add(rs("giorni_promemoria").Value)

                    ' These two extra subitems, at indexes 12 and 13, exist only on non-memo
                    ' items.
                    item1.SubItems.Add(rs("id_fascicolo").Value)
                    item1.SubItems.Add(rs("id_sottofascicolo").Value)


                    ' Unlike the memo pass, an empty description is read as a space here, which is
                    ' not numeric and so lands in VARI.
                    If My.Forms.loading.vis_categorie.Text = 0 Then
                        ' nome(0) is the first character of the description; the upper-cased form
                        ' drives the Select below.
                        Dim lettera As Char = If(nome.Length > 0, nome(0), " "c)
                        Dim testo As String = lettera.ToString.ToUpper
                        Select Case testo
                            Case "A"
                                a_b_c.Items.Add(item1)
                            Case "B"
                                a_b_c.Items.Add(item1)
                            Case "C"
                                a_b_c.Items.Add(item1)

                            Case "D"
                                d_e_f_g.Items.Add(item1)
                            Case "E"
                                d_e_f_g.Items.Add(item1)
                            Case "F"
                                d_e_f_g.Items.Add(item1)
                            Case "G"
                                d_e_f_g.Items.Add(item1)

                            Case "H"
                                h_i_j_k_l.Items.Add(item1)
                            Case "I"
                                h_i_j_k_l.Items.Add(item1)
                            Case "J"
                                h_i_j_k_l.Items.Add(item1)
                            Case "K"
                                h_i_j_k_l.Items.Add(item1)
                            Case "L"
                                h_i_j_k_l.Items.Add(item1)

                            Case "M"
                                m_n_o_p_q.Items.Add(item1)
                            Case "N"
                                m_n_o_p_q.Items.Add(item1)
                            Case "O"
                                m_n_o_p_q.Items.Add(item1)
                            Case "P"
                                m_n_o_p_q.Items.Add(item1)
                            Case "Q"
                                m_n_o_p_q.Items.Add(item1)

                            Case "R"
                                r_s_t.Items.Add(item1)
                            Case "S"
                                r_s_t.Items.Add(item1)
                            Case "T"
                                r_s_t.Items.Add(item1)

                            Case "U"
                                u_v_w_y_z.Items.Add(item1)
                            Case "V"
                                u_v_w_y_z.Items.Add(item1)
                            Case "W"
                                u_v_w_y_z.Items.Add(item1)
                            Case "Y"
                                u_v_w_y_z.Items.Add(item1)
                            Case "Z"
                                u_v_w_y_z.Items.Add(item1)

                            Case Else

                                ' A first character that is a digit goes to "0 a 9"; X,
                                ' punctuation, accented letters and spaces go to VARI.
                                If IsNumeric(lettera.ToString) Then
                                    zeronove.Items.Add(item1)
                                Else
                                    vari.Items.Add(item1)
                                End If

                        End Select
                    End If
                End If
                rs.MoveNext()
            End While
            ' Both recordsets are closed before the connection, which is no longer needed once the
            ' list is filled.
            rs.Close()

            ' The view change below only touches the ListView, so it runs after the database work
            ' is finished.
            conn.Close()

            ' The mode is chosen by the display text of principale.visuale_list; any text other
            ' than these three leaves the current view unchanged.
            If My.Forms.principale.visuale_list.Text = "Visualizza icone grandi" Then
                ListView1.View = View.LargeIcon
            ElseIf My.Forms.principale.visuale_list.Text = "Visualizza icone piccole" Then
                ListView1.View = View.SmallIcon
            ElseIf My.Forms.principale.visuale_list.Text = "Visualizza icone a elenco" Then
                ' Details mode rebuilds the columns on every call; only the title column is
                ' visible at 500 pixels, and the zero-width ones stay hidden while still holding
                ' the subitem positions.
                ListView1.Columns.Clear()
                ListView1.Columns.Add("Titolo del documento", 500, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Numero Id", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Protetto", 0, HorizontalAlignment.Left)
                ' Records the details mode as 3 in loading.visualizza; the two icon modes leave
                ' that field as it is.
                My.Forms.loading.visualizza.Text = 3
                ListView1.View = View.Details
            End If

        Catch ex As Exception
            ' Closes only what is still open, so a failure after either Close call above does not
            ' try to close the same object twice.
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If conn IsNot Nothing AndAlso conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
            My.Forms.loading.ScriviLogErroreData("  ***  ", False)
            My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            My.Forms.loading.ScriviLogErroreData("  ***  ", False)
            My.Forms.attendere.Close()
            ' Same fresh-instance step as in the connection handler, so each error opens a newly
            ' created gestione_errore.
            My.Forms.gestione_errore.Dispose()
            My.Forms.gestione_errore.testo.Text = ex.Message
            My.Forms.gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

            My.Forms.gestione_errore.ShowDialog()
        End Try

    End Sub

End Class
