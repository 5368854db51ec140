' Fills ListView1 with the contents of one folder in three passes over one ADODB connection,
' reusing one recordset: sub-files from sottofascicolo, then documents linked to the current
' carpetta through id_legame_memo, then every non-memo document that sits directly in the folder.
' Before the passes, fixed alphabetical groups are built, and their order depends on vis_categorie
' and ordinamento1. Each row first goes through the search-box filter. Document rows also go
' through the date-range pickers and the in-evidence checkbox, and a counter shared by all passes
' calls loading.Pausa at intervals. Icons are loaded on demand into LargeImageList and
' SmallImageList and cached by key across calls. At the end the view mode comes from
' principale.visuale_list, and any error is logged and shown in the gestione_errore dialog.
#Region "Imports"

Imports System
Imports System.IO
Imports System.Drawing.Printing
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Net.Mail

Imports System.Threading
Imports System.Windows.Forms
Imports System.Text.RegularExpressions

Imports iTextSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Imports System.Data.SqlClient
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib

Imports System.Security.Cryptography
Imports System.Data.SqlTypes
Imports Guna.UI
Imports Guna.UI.WinForms

#End Region

Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the list from scratch on every call because items and groups are cleared, while
    ''' images already added to the two image lists persist and are found again by key. The
    ''' connection and recordset are declared outside the outer Try so that its Catch can close
    ''' whichever one is still open.
    ''' </summary>
    Sub caricadocumenti()

        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset

        Try


            ListView1.Items.Clear()
            ListView1.Groups.Clear()


            ' Holds the item just added so that its subitems, font and group can be set on it in
            ' the steps that follow.
            Dim righe As ListViewItem


            Dim sqls As String


            ' A failed Open is handled here rather than in the outer Catch: it logs, closes the
            ' wait form, shows the error dialog and leaves before any group or item is built, so
            ' the list stays empty.
            Try
                connessione.ConnectionString = loading.stringa_connect_db
                connessione.Open()
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                attendere.Close()
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
                Exit Sub

            End Try

            ' All twelve letter and sub-file groups are created up front, but which of them join
            ' ListView1 depends on vis_categorie. Sub-file placement further down is gated by
            ' vis_categorie_carpette instead, so the two settings are read independently.
            Dim a_b_c As New ListViewGroup("A/B/C")
            Dim d_e_f_g As New ListViewGroup("D/E/F/G")
            Dim h_i_j_k_l As New ListViewGroup("H/I/J/K/L")
            Dim m_n_o_p_q As New ListViewGroup("M/N/O/P/Q")
            Dim r_s_t As New ListViewGroup("R/S/T")
            Dim u_v_w_y_z As New ListViewGroup("U/V/W/Y/Z")
            Dim zeronove As New ListViewGroup("0 a 9")
            Dim vari As New ListViewGroup("VARI")
            Dim sottofascicoli_a_h As New ListViewGroup("SOTTOFASCICOLI A - H")
            Dim sottofascicoli_i_p As New ListViewGroup("SOTTOFASCICOLI I - P")
            Dim sottofascicoli_q_z As New ListViewGroup("SOTTOFASCICOLI Q - Z")
            Dim sottofascicoli_vari As New ListViewGroup("SOTTOFASCICOLI VARI E NUMERI")

            ' vis_categorie is text compared with 0, so VB converts it to a number. With "0", the
            ' sub-file and memo groups are added first and therefore appear above the letter
            ' groups.
            If loading.vis_categorie.Text = 0 Then
                ListView1.Groups.Add(sottofascicoli_a_h)
                ListView1.Groups.Add(sottofascicoli_i_p)
                ListView1.Groups.Add(sottofascicoli_q_z)
                ListView1.Groups.Add(sottofascicoli_vari)

            End If
            Dim memo_a_l As New ListViewGroup("MEMO (Collegate al Fascicolo) A - L")
            Dim memo_m_z As New ListViewGroup("MEMO (Collegate al Fascicolo) M - Z")

            Dim memo_vari As New ListViewGroup("MEMO (Collegate al Fascicolo) VARI E NUMERI")
            If loading.vis_categorie.Text = 0 Then
                ListView1.Groups.Add(memo_a_l)
                ListView1.Groups.Add(memo_m_z)
                ListView1.Groups.Add(memo_vari)

            End If


            ' On-screen group order follows insertion order: "Crescente" puts A/B/C first and VARI
            ' last, and any other text reverses the whole sequence. This order also decides which
            ' group is Groups(0) later on.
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
            ' Runs before the sub-file loop, which looks up group names in listagruppi by
            ' id_gruppo.
            restituiscilistagruppi()

            ' The pause counter is shared by all three loops and never reset between them, so the
            ' pause rhythm carries over from sub-files to memos to documents.
            Dim appoggio As Integer = 0

            ' CInt puts the folder id into the SQL as a number, and a value that cannot convert
            ' raises and ends in the outer Catch. principale.ordinaper1 is appended after the sort
            ' column as it stands.
            sqls = "Select * From sottofascicolo where id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato) & " ORDER BY nomesottofascicolo " & principale.ordinaper1
            ' A keyset cursor is used, and the RecordCount test after this loop relies on it
            ' reporting the real row count.
            rs.Open(sqls, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Dim nomeicona As Object

            Do While Not rs.EOF



                ' With pause on, a pausaelementi of "50 Elementi" gives N = 50. The test comes
                ' before the increment, so with appoggio starting at 0 the first Pausa(0) fires on
                ' the 51st row read, then again after every further 50. Rows later dropped by the
                ' search filter still count.
                If principale.pausa = 1 Then
                    If appoggio = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                        loading.Pausa(0)

                        appoggio = 0
                    End If
                    appoggio = appoggio + 1
                End If


                ' Both texts are lowercased, so the match ignores case, and a result of -1 drops
                ' the row. The skip path calls MoveNext itself and jumps to the label just before
                ' Loop, because the jump bypasses the MoveNext at the bottom.
                If principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("nomesottofascicolo").Value.ToLower.ToString) = -1 Then
                    rs.MoveNext()
                    GoTo vaialdocnormale
                End If


                ' nomeicona ends up either an image-key string or the integer 0. Items.Add is late
                ' bound here, so a string picks the image by key and 0 picks image index 0.
                nomeicona = ""
                nomeicona = rs.Fields("icona").Value



                ' Each icon file is loaded under the same key into both image lists, which keeps
                ' the large and small views in step. If loading fails, the row falls back to index
                ' 0, and a later row with the same icon retries only if LargeImageList still lacks
                ' the key.
                If (System.IO.File.Exists(Application.StartupPath & "\icon\categorie\" & nomeicona) = True) Then
                    If Not LargeImageList.Images.ContainsKey(nomeicona) Then
                        Try

                            LargeImageList.Images.Add(nomeicona, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & nomeicona))
                            SmallImageList.Images.Add(nomeicona, ImmagineDaFile(Application.StartupPath & "\icon\categorie\" & nomeicona))

                        Catch ex As Exception

                            loading.ScriviLogErroreData("  ***  ", False)
                            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                            loading.ScriviLogErroreData("  ***  ", False)
                            nomeicona = 0
                        End Try

                    End If
                Else
                    ' When the file is absent, a key cached by an earlier load is still used;
                    ' otherwise the row gets index 0.
                    If Not LargeImageList.Images.ContainsKey(nomeicona) Then
                        nomeicona = 0
                    End If
                End If




                righe = ListView1.Items.Add(rs.Fields("nomesottofascicolo").Value, nomeicona)

                ' Sub-file rows carry four subitems: id_carpetta, the fixed text "6000", id and
                ' icona. Document rows hold other fields at the same positions, so code that reads
                ' subitems by position sees a different meaning depending on the kind of row.
                righe.SubItems.Add(rs.Fields("id_carpetta").Value)
                righe.SubItems.Add("6000")
                righe.SubItems.Add(rs.Fields("id").Value)
                righe.SubItems.Add(rs.Fields("icona").Value)

                ' With vis_categorie_carpette at 0, a sub-file assigned to a group goes under that
                ' group's name, and otherwise under its first letter. With any other value, every
                ' sub-file goes to Groups(0).
                If loading.vis_categorie_carpette.Text = 0 Then
                    ' id_gruppo counts as unassigned when it is "0" or when it converts to an
                    ' empty string, which is what a DBNull gives.
                    If Not ((rs.Fields("id_gruppo").Value).ToString = "") And Not ((rs.Fields("id_gruppo").Value).ToString = "0") Then
                        Dim nomegruppo As String = listagruppi(rs.Fields("id_gruppo").Value).ToString
                        ' Groups are looked up by key. A named group not yet present is created
                        ' with the name as both key and header and appended, so it shows after all
                        ' the fixed groups, and later sub-files with the same id_gruppo find it
                        ' and join it.
                        Dim grp As ListViewGroup = ListView1.Groups(nomegruppo)

                        If grp Is Nothing Then
                            grp = New ListViewGroup(nomegruppo, nomegruppo)
                            ListView1.Groups.Add(grp)
                        End If
                        righe.Group = grp
                        nomegruppo = ""
                    Else

                        Dim primacat As Char
                        ' Chars(0) needs a non-empty nomesottofascicolo, because an empty one
                        ' raises and the outer Catch ends the load. ToUpper sends a lowercase
                        ' initial to the same bucket as its capital.
                        primacat = (rs.Fields("nomesottofascicolo").Value).ToString.Chars(0)
                        Dim primacategoria As String = primacat.ToString.ToUpper
                        ' Sub-files split as A–H, I–P and Q–Z. X has no case and, like digits and other
                        ' characters, goes to the VARI group.
                        Select Case primacategoria
                            Case "A"

                                sottofascicoli_a_h.Items.Add(righe)
                            Case "B"

                                sottofascicoli_a_h.Items.Add(righe)
                            Case "C"

                                sottofascicoli_a_h.Items.Add(righe)
                            Case "D"

                                sottofascicoli_a_h.Items.Add(righe)
                            Case "E"

                                sottofascicoli_a_h.Items.Add(righe)
                            Case "F"

                                sottofascicoli_a_h.Items.Add(righe)

                            Case "G"

                                sottofascicoli_a_h.Items.Add(righe)
                            Case "H"
                                sottofascicoli_a_h.Items.Add(righe)


                            Case "I"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "J"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "K"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "L"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "M"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "N"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "O"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "P"


                                sottofascicoli_i_p.Items.Add(righe)
                            Case "Q"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case "R"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case "S"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case "T"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case "U"


                                sottofascicoli_q_z.Items.Add(righe)
                            Case "V"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case "W"


                                sottofascicoli_q_z.Items.Add(righe)
                            Case "Y"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case "Z"


                                sottofascicoli_q_z.Items.Add(righe)


                            Case Else
                                sottofascicoli_vari.Items.Add(righe)
                        End Select
                    End If

                Else

                    ' Groups(0) is whichever group was added first: SOTTOFASCICOLI A - H when
                    ' vis_categorie is 0, and otherwise A/B/C under "Crescente" or VARI in reverse
                    ' order.
                    ListView1.Groups(0).Items.Add(righe)
                End If

                rs.MoveNext()
vaialdocnormale:
            Loop


            ' RecordCount counts every row the query returned, including rows dropped by the
            ' search filter, so the blank item with image index 9 can appear even when no sub-file
            ' is listed.
            If loading.vis_categorie.Text = 1 And rs.RecordCount >= 1 Then

                ListView1.Items.Add("", 9)

            End If

            rs.Close()

            ' One bold font is built once and shared by every in-evidence row of both document
            ' loops.
            Dim fontrilievo As Font = New Font(ListView1.Font, FontStyle.Bold)
            ' Selects documents whose id_legame_memo matches the current carpetta and that sit
            ' directly in the folder (id_sottofascicolo 0). They are sorted by the column named in
            ' ordinaper, followed by the suffix in ordinaper1.
            sqls = "Select * From doc WHERE ((id_legame_memo=" & CInt(principale.appoggio_idcarpetta) & ") and (id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato) & ") and id_sottofascicolo=0) ORDER BY " & principale.ordinaper & " " & principale.ordinaper1
            rs.Open(sqls, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            Do While Not rs.EOF



                ' Continues the same counter the sub-file loop left behind.
                If principale.pausa = 1 Then
                    If appoggio = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                        loading.Pausa(0)

                        appoggio = 0
                    End If
                    appoggio = appoggio + 1
                End If


                ' Filters on descrizione with the same skip pattern: MoveNext, then a jump past
                ' the bottom MoveNext.
                If principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("descrizione").Value.ToLower.ToString) = -1 Then
                    rs.MoveNext()
                    GoTo vaialprossimomemo
                End If

                ' Both bounds and the record date are formatted as day/month/year and parsed back,
                ' which drops the time of day. The range is therefore inclusive by calendar day,
                ' and a record at any hour of the end day passes. Rows outside the range are not
                ' skipped by GoTo; they fall through to the MoveNext after End If.
                If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")) Then


                    ' If the file is missing, dimensione stays Nothing and & turns it into an empty
                    ' string, so captions that show the size end with an empty line.
                    Dim dimensione As Object = Nothing
                    ' The size lookup runs before the in-evidence filter, so rows that filter
                    ' later drops still cause a disk check.
                    If Not (String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) = True) Then
                        If (System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) = True) Then
                            Dim infofile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value)
                            dimensione = loading.ritornadimensione(infofile.Length, 1)
                        End If
                    End If
                    ' Sleep(0) gives up the rest of the thread's time slice once for each row
                    ' inside the date range.
                    Thread.Sleep(0)
                    ' With ck_rilievo checked, only rows whose in_rilievo is True are listed, and
                    ' the others take the MoveNext-and-jump path.
                    If ck_rilievo.Checked = True And rs.Fields("in_rilievo").Value = False Then
                        rs.MoveNext()
                        GoTo vaialprossimomemo
                    End If


                    Dim immaginedoc
                    If Len(rs.Fields("legame_memo").Value) >= 2 Then
                        immaginedoc = 23
                    Else
                        immaginedoc = 21
                    End If
                    Dim valorex As String = rs.Fields("descrizione").Value
                    Dim mioDescrizione As String = ""
                    ' There are seven caption layouts, joined with line feeds. For example, case 5
                    ' gives the description, the date, "Prot. " plus numeroprotocollo and
                    ' annoprotocollo joined by a slash, and then the size. A value outside 1 to 7
                    ' leaves the caption empty.
                    Select Case loading.visulizzatitolodeidocumenti

                        Case 1

                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & rs.Fields("data").Value & Chr(10) & dimensione

                        Case 2
                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & dimensione

                        Case 3
                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & rs.Fields("data").Value

                        Case 4

                            mioDescrizione = rs.Fields("descrizione").Value

                        Case 5


                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & rs.Fields("data").Value & Chr(10) & "Prot. " & (rs.Fields("numeroprotocollo").Value).ToString & "/" & (rs.Fields("annoprotocollo").Value).ToString & Chr(10) & dimensione

                        Case 6


                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & rs.Fields("data").Value & Chr(10) & "Prot. " & (rs.Fields("numeroprotocollo").Value).ToString & "/" & (rs.Fields("annoprotocollo").Value).ToString

                        Case 7

                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & (rs.Fields("numeroprotocollo").Value).ToString & "/" & (rs.Fields("annoprotocollo").Value).ToString


                    End Select
                    ' immaginedoc is an integer in this loop, so the image is chosen by index.
                    righe = ListView1.Items.Add(mioDescrizione, immaginedoc)

                    If rs.Fields("in_rilievo").Value = True Then
                        righe.Font = fontrilievo
                    End If

                    ' Memo rows get eleven subitems in this order, while document rows in the next
                    ' loop add id_fascicolo as a twelfth.
                    righe.SubItems.Add(rs.Fields("documento").Value)
                    righe.SubItems.Add(rs.Fields("id_associato").Value)
                    righe.SubItems.Add(rs.Fields("categorie").Value)
                    righe.SubItems.Add(rs.Fields("visualizza").Value)
                    righe.SubItems.Add(rs.Fields("id").Value)
                    righe.SubItems.Add(rs.Fields("descrizione").Value)

                    righe.SubItems.Add(rs.Fields("data").Value)

                    ' ToString turns a DBNull nota_file or testo into an empty string before it is
                    ' added.
                    righe.SubItems.Add((rs.Fields("nota_file").Value).ToString)

                    righe.SubItems.Add(rs.Fields("ricorda").Value)
                    righe.SubItems.Add((rs.Fields("testo").Value).ToString)

                    righe.SubItems.Add(rs.Fields("giorni_promemoria").Value)


                    ' Memo rows are grouped only when vis_categorie is 0, the same condition that
                    ' added the memo groups; otherwise they get no group. Chars(0) has the same
                    ' non-empty requirement here as for sub-files.
                    If loading.vis_categorie.Text = 0 Then
                        Dim primacat As Char
                        primacat = (rs.Fields("descrizione").Value).ToString.Chars(0)
                        Dim primacategoria As String = primacat.ToString.ToUpper
                        ' Memos split A–L and M–Z. X, digits and other characters go to memo_vari.
                        Select Case primacategoria
                            Case "A"

                                memo_a_l.Items.Add(righe)
                            Case "B"

                                memo_a_l.Items.Add(righe)
                            Case "C"

                                memo_a_l.Items.Add(righe)
                            Case "D"

                                memo_a_l.Items.Add(righe)
                            Case "E"

                                memo_a_l.Items.Add(righe)
                            Case "F"

                                memo_a_l.Items.Add(righe)

                            Case "G"

                                memo_a_l.Items.Add(righe)
                            Case "H"
                                memo_a_l.Items.Add(righe)


                            Case "I"


                                memo_a_l.Items.Add(righe)
                            Case "J"

                                memo_a_l.Items.Add(righe)
                            Case "K"

                                memo_a_l.Items.Add(righe)
                            Case "L"

                                memo_a_l.Items.Add(righe)
                            Case "M"

                                memo_m_z.Items.Add(righe)
                            Case "N"

                                memo_m_z.Items.Add(righe)
                            Case "O"

                                memo_m_z.Items.Add(righe)
                            Case "P"

                                memo_m_z.Items.Add(righe)
                            Case "Q"

                                memo_m_z.Items.Add(righe)
                            Case "R"

                                memo_m_z.Items.Add(righe)
                            Case "S"

                                memo_m_z.Items.Add(righe)
                            Case "T"

                                memo_m_z.Items.Add(righe)
                            Case "U"

                                memo_m_z.Items.Add(righe)
                            Case "V"

                                memo_m_z.Items.Add(righe)
                            Case "W"

                                memo_m_z.Items.Add(righe)
                            Case "Y"

                                memo_m_z.Items.Add(righe)
                            Case "Z"

                                memo_m_z.Items.Add(righe)

                            Case Else
                                memo_vari.Items.Add(righe)
                        End Select
                    End If
                End If
                ' Reached by rows both inside and outside the date range; only the search and
                ' in-evidence filters jump past it.
                rs.MoveNext()
vaialprossimomemo:
            Loop


            rs.Close()
            ' Third pass: every document directly in the folder whose categorie is not 'Memo',
            ' whatever its id_legame_memo, using the same sort as the memo pass.
            sqls = "Select * From doc where not(categorie = 'Memo') and (id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato) & " and id_sottofascicolo=0 ) ORDER BY " & principale.ordinaper & " " & principale.ordinaper1
            rs.Open(sqls, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            Do While Not rs.EOF



                If principale.pausa = 1 Then
                    If appoggio = CInt(principale.pausaelementi.Replace(" Elementi", "")) Then
                        loading.Pausa(0)

                        appoggio = 0
                    End If
                    appoggio = appoggio + 1
                End If


                If principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs.Fields("descrizione").Value.ToLower.ToString) = -1 Then
                    rs.MoveNext()
                    GoTo vaialprossimo
                End If

                ' Same inclusive day-range test as in the memo loop.
                If CDate(Format(ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")) And CDate(Format(ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs.Fields("data").Value), "dd/MM/yyyy")) Then


                    Dim dimensione As Object = Nothing
                    If Not (String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) = True) Then
                        If (System.IO.File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) = True) Then
                            Dim infofile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value)
                            dimensione = loading.ritornadimensione(infofile.Length, 1)
                        End If
                    End If
                    ' PDFs keep integer index 5 when crypt is True and 4 otherwise. Any other
                    ' extension replaces immaginedoc with a string key, so crypt changes the icon
                    ' only for PDFs.
                    Dim immaginedoc
                    If rs.Fields("crypt").Value = True Then
                        immaginedoc = 5
                    Else
                        immaginedoc = 4

                    End If
                    If Not System.IO.Path.GetExtension(rs.Fields("documento").Value).ToLower = ".pdf" Then

                        ' For example, "Report.DOCX" gives the key ".docx" and looks for
                        ' icon\icons\docx.png, which is then cached under ".docx" in both lists.
                        immaginedoc = System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value).ToLower
                        If (System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(rs.Fields("documento").Value).ToLower.Replace(".", "") & ".png") = True) Then
                            ' A failed load stores estensionenonpresente.png under the extension
                            ' key, so later rows with that extension reuse the placeholder and do
                            ' not retry.
                            If Not LargeImageList.Images.ContainsKey(immaginedoc) Then
                                Try

                                    LargeImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(rs.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                                    SmallImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(rs.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))


                                Catch ex As Exception

                                    loading.ScriviLogErroreData("  ***  ", False)
                                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                    loading.ScriviLogErroreData("  ***  ", False)
                                    LargeImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                    SmallImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                End Try

                            End If
                        Else
                            ' With no matching png, the placeholder is cached under the extension
                            ' key the first time that extension is seen.
                            If Not LargeImageList.Images.ContainsKey(immaginedoc) Then

                                LargeImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                                SmallImageList.Images.Add(immaginedoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                            End If
                        End If
                    End If

                    ' The in-evidence filter runs after the icon work in this loop, so icons for
                    ' rows it drops are still cached.
                    If ck_rilievo.Checked = True And rs.Fields("in_rilievo").Value = False Then

                        rs.MoveNext()

                        GoTo vaialprossimo
                    End If
                    ' Grouping below uses the first character of descrizione, not of the composed
                    ' caption. An empty descrizione is grouped under VARI.
                    Dim valorex As String = rs.Fields("descrizione").Value
                    Dim mioDescrizione As String = ""
                    Select Case loading.visulizzatitolodeidocumenti

                        Case 1

                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & rs.Fields("data").Value & Chr(10) & dimensione

                        Case 2
                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & dimensione

                        Case 3
                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & rs.Fields("data").Value

                        Case 4

                            mioDescrizione = rs.Fields("descrizione").Value

                        Case 5


                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & rs.Fields("data").Value & Chr(10) & "Prot. " & (rs.Fields("numeroprotocollo").Value).ToString & "/" & (rs.Fields("annoprotocollo").Value).ToString & Chr(10) & dimensione

                        Case 6


                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & rs.Fields("data").Value & Chr(10) & "Prot. " & (rs.Fields("numeroprotocollo").Value).ToString & "/" & (rs.Fields("annoprotocollo").Value).ToString

                        Case 7

                            mioDescrizione = rs.Fields("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & (rs.Fields("numeroprotocollo").Value).ToString & "/" & (rs.Fields("annoprotocollo").Value).ToString


                    End Select
                    ' immaginedoc is an integer for PDFs and a string key otherwise, and the
                    ' late-bound Add picks by index or by key accordingly.
                    righe = ListView1.Items.Add(mioDescrizione, immaginedoc)

                    If rs.Fields("in_rilievo").Value = True Then
                        righe.Font = fontrilievo
                    End If


                    righe.SubItems.Add(rs.Fields("documento").Value)
                    righe.SubItems.Add(rs.Fields("id_associato").Value)
                    righe.SubItems.Add(rs.Fields("categorie").Value)
                    righe.SubItems.Add(rs.Fields("visualizza").Value)
                    righe.SubItems.Add(rs.Fields("id").Value)
                    righe.SubItems.Add(rs.Fields("descrizione").Value)
                    righe.SubItems.Add(rs.Fields("data").Value)
                    righe.SubItems.Add((rs.Fields("nota_file").Value).ToString)

                    righe.SubItems.Add(rs.Fields("ricorda").Value)
                    righe.SubItems.Add((rs.Fields("testo").Value).ToString)
                    righe.SubItems.Add(rs.Fields("giorni_promemoria").Value)
                    ' Only document rows carry id_fascicolo, as their twelfth subitem.
                    righe.SubItems.Add(rs.Fields("id_fascicolo").Value)

                    If loading.vis_categorie.Text = 0 Then
                        Dim primacat As Char
                        primacat = If(String.IsNullOrEmpty(valorex), " "c, valorex.Chars(0))
                        Dim primacategoria As String = primacat.ToString.ToUpper
                        ' Document letter buckets are A–C, D–G, H–L, M–Q, R–T and U–Z without X.
                        ' In Case Else, IsNumeric tests the single character, so an initial 7 goes
                        ' to "0 a 9", while X and other symbols go to VARI.
                        Select Case primacategoria
                            Case "A"

                                a_b_c.Items.Add(righe)
                            Case "B"

                                a_b_c.Items.Add(righe)
                            Case "C"

                                a_b_c.Items.Add(righe)
                            Case "D"

                                d_e_f_g.Items.Add(righe)
                            Case "E"

                                d_e_f_g.Items.Add(righe)
                            Case "F"

                                d_e_f_g.Items.Add(righe)

                            Case "G"

                                d_e_f_g.Items.Add(righe)
                            Case "H"
                                h_i_j_k_l.Items.Add(righe)


                            Case "I"


                                h_i_j_k_l.Items.Add(righe)
                            Case "J"


                                h_i_j_k_l.Items.Add(righe)
                            Case "K"


                                h_i_j_k_l.Items.Add(righe)
                            Case "L"


                                h_i_j_k_l.Items.Add(righe)
                            Case "M"


                                m_n_o_p_q.Items.Add(righe)
                            Case "N"


                                m_n_o_p_q.Items.Add(righe)
                            Case "O"


                                m_n_o_p_q.Items.Add(righe)
                            Case "P"


                                m_n_o_p_q.Items.Add(righe)
                            Case "Q"


                                m_n_o_p_q.Items.Add(righe)
                            Case "R"


                                r_s_t.Items.Add(righe)


                            Case "S"


                                r_s_t.Items.Add(righe)


                            Case "T"


                                r_s_t.Items.Add(righe)


                            Case "U"


                                u_v_w_y_z.Items.Add(righe)


                            Case "V"


                                u_v_w_y_z.Items.Add(righe)


                            Case "W"


                                u_v_w_y_z.Items.Add(righe)
                            Case "Y"


                                u_v_w_y_z.Items.Add(righe)


                            Case "Z"


                                u_v_w_y_z.Items.Add(righe)


                            Case Else
                                If (IsNumeric(primacat.ToString)) Then

                                    zeronove.Items.Add(righe)

                                Else

                                    vari.Items.Add(righe)
                                End If


                        End Select
                    End If

                End If

                rs.MoveNext()
vaialprossimo:

            Loop

            ' On the normal path both objects are closed here, and the Catch below closes them
            ' only if they are still open.
            rs.Close()
            connessione.Close()

            ' The view comes from the text of principale.visuale_list, and any text other than
            ' these three leaves ListView1.View as it was.
            If principale.visuale_list.Text = "Visualizza icone grandi" Then
                ListView1.View = View.LargeIcon

            ElseIf principale.visuale_list.Text = "Visualizza icone piccole" Then
                ListView1.View = View.SmallIcon

            ElseIf principale.visuale_list.Text = "Visualizza icone a elenco" Then
                ' Details view shows only the title column, at 500 pixels wide; the four
                ' zero-width columns keep their subitems in the row but hidden. loading.visualizza
                ' is set to "3" only in this mode.
                ListView1.Columns.Clear()
                ListView1.Columns.Add("Titolo del documento", 500, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Numero Id", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Protetto", 0, HorizontalAlignment.Left)
                loading.visualizza.Text = "3"
                ListView1.View = View.Details

            End If
        Catch ex As Exception

            ' Any error raised after the connection opened lands here: it is logged with the user
            ' name, the wait form closes and the error dialog is shown modally. The recordset and
            ' connection are therefore closed only after the user dismisses the dialog.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            ' The state checks avoid closing an object that is already closed, as when the failure
            ' comes between an rs.Close and the next rs.Open.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If connessione.State <> ADODB.ObjectStateEnum.adStateClosed Then connessione.Close()
        End Try
    End Sub

End Class
