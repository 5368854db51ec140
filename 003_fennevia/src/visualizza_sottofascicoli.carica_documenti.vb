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
    ''' Rebuilds ListView1 from two queries: first the memos linked to the current folder, fascicolo
    ''' and sub-file, then the other documents of the sub-file. Both pass through the same search,
    ''' date and highlight filters before the view mode is applied.
    ''' </summary>
    Sub caricadocumenti()
        Dim conn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            ListView1.Items.Clear()

            Dim item1 As ListViewItem
            conn = New ADODB.Connection()
            rs = New ADODB.Recordset
            Dim mySQL As String

            Try
                conn.ConnectionString = My.Forms.loading.stringa_connect_db
                conn.Open()
            Catch ex As Exception
                My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                My.Forms.attendere.Close()
                ' Disposing the default instance first makes My.Forms hand back a fresh
                ' gestione_errore on the next access, so the text boxes below are set on a new
                ' form.
                My.Forms.gestione_errore.Dispose()
                My.Forms.gestione_errore.testo.Text = ex.Message.ToString
                My.Forms.gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

                My.Forms.gestione_errore.ShowDialog()
                If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                Exit Sub

            End Try

            Dim grRicette As ListViewGroup = New ListViewGroup("MEMO (Collegate al Sottofascicolo) A - L")
            Dim grRegimi As ListViewGroup = New ListViewGroup("MEMO (Collegate al Sottofascicolo) M - Z")
            Dim grMEM As ListViewGroup = New ListViewGroup("MEMO (Collegate al Sottofascicolo) VARI E NUMERI")
            If My.Forms.loading.vis_categorie.Text = 0 Then
                ListView1.Groups.Add(grRicette)
                ListView1.Groups.Add(grRegimi)
                ListView1.Groups.Add(grMEM)
            End If

            Dim grAF As ListViewGroup = New ListViewGroup("A/B/C")
            Dim grGL As ListViewGroup = New ListViewGroup("D/E/F/G")
            Dim grMR As ListViewGroup = New ListViewGroup("H/I/J/K/L")
            Dim grSZ As ListViewGroup = New ListViewGroup("M/N/O/P/Q")
            Dim grNum As ListViewGroup = New ListViewGroup("R/S/T")
            Dim grVari As ListViewGroup = New ListViewGroup("U/V/W/Y/Z")
            Dim grNumbers As ListViewGroup = New ListViewGroup("0 a 9")
            Dim grMisc As ListViewGroup = New ListViewGroup("VARI")

            ' The ListView shows groups in the order they are added to Groups, so descending order
            ' puts VARI first and A/B/C last.
            If Me.ordinamento1.Text = "Crescente" Then
                ListView1.Groups.Add(grAF)
                ListView1.Groups.Add(grGL)
                ListView1.Groups.Add(grMR)
                ListView1.Groups.Add(grSZ)
                ListView1.Groups.Add(grNum)
                ListView1.Groups.Add(grVari)
                ListView1.Groups.Add(grNumbers)
                ListView1.Groups.Add(grMisc)

            Else
                ListView1.Groups.Add(grMisc)
                ListView1.Groups.Add(grNumbers)
                ListView1.Groups.Add(grVari)
                ListView1.Groups.Add(grNum)
                ListView1.Groups.Add(grSZ)
                ListView1.Groups.Add(grMR)
                ListView1.Groups.Add(grGL)
                ListView1.Groups.Add(grAF)

            End If

            ' One bold font is built per load and shared by all highlighted items.
            Dim ellunbo As Font = New Font(ListView1.Font, FontStyle.Bold)
            ' conta1 is shared by both loops, so the pause batch carries over from memos into
            ' documents rather than restarting.
            Dim conta1 As Integer = 0

            'MEMO
            mySQL = "Select * From doc WHERE ((id_legame_memo=" & CInt(My.Forms.principale.appoggio_idcarpetta) & ") and (id_fascicolo=" & CInt(My.Forms.principale.flag_aggiungifascicolo_idassociato) & ") and id_sottofascicolo=" & CInt(My.Forms.principale.flag_aggiungisottofascicolo_idassociato) & ") ORDER BY " & My.Forms.principale.ordinaper & " " & My.Forms.principale.ordinaper1

            ' The ids go through CInt, so a non-numeric id raises before the query runs. The ORDER
            ' BY column and direction are taken from principale as they are. Cursor type 1 is
            ' adOpenKeyset and lock type 3 is adLockOptimistic.
            rs.Open(mySQL, conn, 1, 3)
            While Not rs.EOF = True
                If My.Forms.principale.pausa = 1 Then
                    ' pausaelementi holds text like "50 Elementi", and stripping the suffix gives
                    ' the batch size. The check runs before the increment, so with 50 the pause
                    ' falls before records 51, 101 and so on. Records later dropped by the filters
                    ' still count.
                    If conta1 = CInt(My.Forms.principale.pausaelementi.Replace(" Elementi", "")) Then
                        My.Forms.loading.Pausa(0)
                        conta1 = 0
                    End If
                    conta1 = conta1 + 1
                End If

                If My.Forms.principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs("descrizione").Value.ToLower.ToString) = -1 Then 'se trova
                    ' Continue While jumps past the MoveNext at the end of the loop, so every
                    ' early skip must advance the recordset itself or the loop would read the same
                    ' row again.
                    rs.MoveNext()
                    Continue While
                End If

                ' Formatting to dd/MM/yyyy and parsing back drops the time of day, so both ends of
                ' the range are inclusive by calendar day. CDate parses by the current culture, so
                ' the round trip relies on it reading the day before the month.
                If CDate(Format(Me.ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) And CDate(Format(Me.ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) Then

                    ' dimensione stays Nothing when the file is missing, and concatenated with &
                    ' it adds an empty line to the caption.
                    Dim dimensione As Object = Nothing
                    Dim estensione As Object
                    If Not String.IsNullOrEmpty(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                        If File.Exists(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                            Dim lFileSize4 As FileInfo = My.Computer.FileSystem.GetFileInfo(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value)
                            dimensione = My.Forms.loading.ritornadimensione(lFileSize4.Length, 1)
                        End If

                    End If
                    ' Sleep(0) only gives up the rest of the time slice to other ready threads. It
                    ' does not process pending window messages.
                    Thread.Sleep(0)

                    'in rilevo
                    If ck_rilievo.Checked = True And rs("in_rilievo").Value = False Then
                        ' While the highlight box is checked, rows not flagged in_rilievo are
                        ' dropped here.
                        rs.MoveNext()
                        Continue While
                    End If

                    ' Memo rows use fixed image indexes: 23 when legame_memo has two or more
                    ' characters, 21 otherwise.
                    If Len(rs("legame_memo").Value) >= 2 Then
                        estensione = 23
                    Else
                        estensione = 21
                    End If

                    Dim nome As String = rs("descrizione").Value
                    Dim testo_memo As String = ""
                    ' Modes 1 to 7 choose which lines appear under the title, and any other value
                    ' leaves the caption empty. Chr(10) separates the lines, and a double Chr(10)
                    ' leaves a blank one. In mode 5 a record with protocol number 15 shows "Prot.
                    ' 15/" followed by annoprotocollo.
                    If My.Forms.loading.visulizzatitolodeidocumenti = 1 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 2 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 3 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & Chr(10) & rs("data").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 4 Then
                        testo_memo = rs("descrizione").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 5 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 6 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 7 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    End If

                    item1 = ListView1.Items.Add(testo_memo, estensione)


                    If rs("in_rilievo").Value = True Then
                        item1.Font = ellunbo
                    End If

                    ' With the caption as sub-item 0, these land at positions 1 to 11 (documento
                    ' 1, id 5, data 7, giorni_promemoria 11). Document rows also carry
                    ' id_fascicolo at 12 and id_sottofascicolo at 13; memo rows do not.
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

                    ' Items are placed in groups only when vis_categorie is 0, the same condition
                    ' under which the memo groups are added to the list.
                    If My.Forms.loading.vis_categorie.Text = 0 Then


                        ' An empty descrizione makes Chars(0) throw, which stops the whole load in
                        ' the outer Catch.
                        Dim lettera As Char = rs("descrizione").Value.ToString.Chars(0)
                        Dim testo As String = lettera.ToString.ToUpper
                        ' Memo initials A to L go to the A - L group and M to Z to the M - Z
                        ' group. X has no case, so it falls to Case Else with digits and other
                        ' characters.
                        Select Case testo

                            Case "A"
                                grRicette.Items.Add(item1)
                            Case "B"
                                grRicette.Items.Add(item1)
                            Case "C"
                                grRicette.Items.Add(item1)


                            Case "D"
                                grRicette.Items.Add(item1)
                            Case "E"
                                grRicette.Items.Add(item1)
                            Case "F"
                                grRicette.Items.Add(item1)
                            Case "G"
                                grRicette.Items.Add(item1)


                            Case "H"
                                grRicette.Items.Add(item1)
                            Case "I"
                                grRicette.Items.Add(item1)
                            Case "J"
                                grRicette.Items.Add(item1)
                            Case "K"
                                grRicette.Items.Add(item1)
                            Case "L"
                                grRicette.Items.Add(item1)

                            Case "M"
                                grRegimi.Items.Add(item1)
                            Case "N"
                                grRegimi.Items.Add(item1)
                            Case "O"
                                grRegimi.Items.Add(item1)
                            Case "P"
                                grRegimi.Items.Add(item1)
                            Case "Q"
                                grRegimi.Items.Add(item1)

                            Case "R"
                                grRegimi.Items.Add(item1)
                            Case "S"
                                grRegimi.Items.Add(item1)
                            Case "T"
                                grRegimi.Items.Add(item1)

                            Case "U"
                                grRegimi.Items.Add(item1)
                            Case "V"
                                grRegimi.Items.Add(item1)
                            Case "W"
                                grRegimi.Items.Add(item1)
                            Case "Y"
                                grRegimi.Items.Add(item1)
                            Case "Z"
                                grRegimi.Items.Add(item1)

                            Case Else
                                grMEM.Items.Add(item1)
                        End Select
                    End If

                End If
                rs.MoveNext()
            End While
            rs.Close()

            ' This query matches only id_sottofascicolo and excludes category 'Memo'. It does not
            ' filter on the folder or fascicolo ids.
            mySQL = "Select * From doc where not(categorie = 'Memo') and id_sottofascicolo=" & CInt(My.Forms.principale.flag_aggiungisottofascicolo_idassociato) & " ORDER BY " & My.Forms.principale.ordinaper & " " & My.Forms.principale.ordinaper1
            rs.Open(mySQL, conn, 1, 3)
            While Not rs.EOF = True
                If My.Forms.principale.pausa = 1 Then
                    If conta1 = CInt(My.Forms.principale.pausaelementi.Replace(" Elementi", "")) Then
                        My.Forms.loading.Pausa(0)
                        conta1 = 0
                    End If
                    conta1 = conta1 + 1
                End If

                If My.Forms.principale.ricercastringa(BunifuTextBox1.Text.ToLower, rs("descrizione").Value.ToLower.ToString) = -1 Then 'se trova
                    rs.MoveNext()
                    Continue While
                End If

                If CDate(Format(Me.ordina_data_da.Value, "dd/MM/yyyy")) <= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) And CDate(Format(Me.ordina_data_a.Value, "dd/MM/yyyy")) >= CDate(Format(CDate(rs("data").Value), "dd/MM/yyyy")) Then

                    Dim dimensione As Object = Nothing
                    If Not String.IsNullOrEmpty(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                        If File.Exists(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value) Then
                            Dim lFileSize4 As FileInfo = My.Computer.FileSystem.GetFileInfo(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value)
                            dimensione = My.Forms.loading.ritornadimensione(lFileSize4.Length, 1)
                        End If

                    End If

                    Dim estensione As Object
                    ' PDFs use image index 5 when crypt is set and 4 otherwise. Any other
                    ' extension replaces this with a string key below.
                    If rs("crypt").Value = True Then
                        estensione = 5
                    Else
                        estensione = 4
                    End If

                    If Not Path.GetExtension(rs("documento").Value).ToLower = ".pdf" Then
                        ' The key is the lowercase extension with its dot, e.g. ".docx", while the
                        ' icon file drops the dot: "docx.png" under icon\icons in the startup
                        ' folder. An extension with no matching file gets
                        ' estensionenonpresente.png under the same key.
                        estensione = Path.GetExtension(My.Forms.loading.percorsodoc.Text + "\" & rs("documento").Value).ToLower
                        If File.Exists(Application.StartupPath + "\icon\icons\" & Path.GetExtension(rs("documento").Value).ToLower.Replace(".", "") & ".png") Then


                            ' Only LargeImageList is checked for the key, so every key must be
                            ' added to both lists together, or small-icon view would find no image
                            ' for it. Each extension's icon is read from disk once and reused for
                            ' later rows.
                            If Not LargeImageList.Images.ContainsKey(estensione) Then
                                Try
                                    LargeImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & Path.GetExtension(rs("documento").Value).ToLower.Replace(".", "") & ".png"))
                                    SmallImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & Path.GetExtension(rs("documento").Value).ToLower.Replace(".", "") & ".png"))
                                Catch ex As Exception
                                    ' If Image.FromFile fails on the extension's icon, the error
                                    ' is logged and the fallback icon is stored under the key
                                    ' instead, so the row still gets an image.
                                    My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                                    My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                                    My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                                    My.Forms.loading.ScriviLogErroreData("  ***  ", False)
                                    LargeImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                                    SmallImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                                End Try
                            End If

                        Else
                            If Not LargeImageList.Images.ContainsKey(estensione) Then
                                LargeImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                                SmallImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                            End If

                        End If
                    End If
                    'in rilevo
                    If ck_rilievo.Checked = True And rs("in_rilievo").Value = False Then
                        ' This highlight filter runs after icon registration, so an extension's
                        ' icon can be loaded for a row that is then skipped.
                        rs.MoveNext()
                        Continue While
                    End If

                    Dim nome As String = rs("descrizione").Value
                    Dim testo_memo As String = ""
                    If My.Forms.loading.visulizzatitolodeidocumenti = 1 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 2 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 3 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & Chr(10) & rs("data").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 4 Then
                        testo_memo = rs("descrizione").Value

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 5 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString & Chr(10) & dimensione

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 6 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & rs("data").Value & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    ElseIf My.Forms.loading.visulizzatitolodeidocumenti = 7 Then
                        testo_memo = rs("descrizione").Value & Chr(10) & Chr(10) & "Prot. " & rs("numeroprotocollo").Value.ToString & "/" & rs("annoprotocollo").Value.ToString

                    End If

                    ' estensione is an Object holding either an Integer index (PDF) or a String
                    ' key (other types). The late-bound Add therefore picks the image-index
                    ' overload or the image-key overload at run time, and fixing its type to one
                    ' of them breaks the other case.
                    item1 = ListView1.Items.Add(testo_memo, estensione)

                    If rs("in_rilievo").Value = True Then
                        item1.Font = ellunbo
                    End If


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

                    item1.SubItems.Add(rs("id_fascicolo").Value)
                    item1.SubItems.Add(rs("id_sottofascicolo").Value)


                    If My.Forms.loading.vis_categorie.Text = 0 Then
                        Dim lettera As Char = If(nome.Length > 0, nome(0), " "c)
                        Dim testo As String = lettera.ToString.ToUpper
                        ' The uppercased first letter picks the group. X and accented letters have
                        ' no case and fall to Case Else.
                        Select Case testo
                            Case "A"
                                grAF.Items.Add(item1)
                            Case "B"
                                grAF.Items.Add(item1)
                            Case "C"
                                grAF.Items.Add(item1)

                            Case "D"
                                grGL.Items.Add(item1)
                            Case "E"
                                grGL.Items.Add(item1)
                            Case "F"
                                grGL.Items.Add(item1)
                            Case "G"
                                grGL.Items.Add(item1)

                            Case "H"
                                grMR.Items.Add(item1)
                            Case "I"
                                grMR.Items.Add(item1)
                            Case "J"
                                grMR.Items.Add(item1)
                            Case "K"
                                grMR.Items.Add(item1)
                            Case "L"
                                grMR.Items.Add(item1)

                            Case "M"
                                grSZ.Items.Add(item1)
                            Case "N"
                                grSZ.Items.Add(item1)
                            Case "O"
                                grSZ.Items.Add(item1)
                            Case "P"
                                grSZ.Items.Add(item1)
                            Case "Q"
                                grSZ.Items.Add(item1)

                            Case "R"
                                grNum.Items.Add(item1)
                            Case "S"
                                grNum.Items.Add(item1)
                            Case "T"
                                grNum.Items.Add(item1)

                            Case "U"
                                grVari.Items.Add(item1)
                            Case "V"
                                grVari.Items.Add(item1)
                            Case "W"
                                grVari.Items.Add(item1)
                            Case "Y"
                                grVari.Items.Add(item1)
                            Case "Z"
                                grVari.Items.Add(item1)

                            Case Else

                                Dim lettera1 As Char = lettera
                                ' IsNumeric on a single character sends digits 0 to 9 to "0 a 9".
                                ' Anything else goes to VARI.
                                If IsNumeric(lettera1.ToString) Then
                                    grNumbers.Items.Add(item1)
                                Else
                                    grMisc.Items.Add(item1)
                                End If

                        End Select
                    End If
                End If
                rs.MoveNext()
            End While
            rs.Close()

            conn.Close()

            If My.Forms.principale.visuale_list.Text = "Visualizza icone grandi" Then
                ListView1.View = View.LargeIcon
            ElseIf My.Forms.principale.visuale_list.Text = "Visualizza icone piccole" Then
                ListView1.View = View.SmallIcon
            ElseIf My.Forms.principale.visuale_list.Text = "Visualizza icone a elenco" Then
                ' Only the title column is visible, at 500 pixels. The others have width 0 and
                ' stay hidden.
                ListView1.Columns.Clear()
                ListView1.Columns.Add("Titolo del documento", 500, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Nome del file", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Numero Id", 0, HorizontalAlignment.Left)
                ListView1.Columns.Add("Protetto", 0, HorizontalAlignment.Left)
                My.Forms.loading.visualizza.Text = 3
                ListView1.View = View.Details
            End If

        Catch ex As Exception
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If conn IsNot Nothing AndAlso conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
            ' Any error in the load is logged with the user name and a stack trace with spaces
            ' removed. The wait form is then closed and the error shown in a modal dialog.
            My.Forms.loading.ScriviLogErroreData("  ***  ", False)
            My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            My.Forms.loading.ScriviLogErroreData("  - Utente: " & My.Forms.principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            My.Forms.loading.ScriviLogErroreData("  ***  ", False)
            My.Forms.attendere.Close()
            My.Forms.gestione_errore.Dispose()
            My.Forms.gestione_errore.testo.Text = ex.Message.ToString
            My.Forms.gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

            My.Forms.gestione_errore.ShowDialog()
        End Try

    End Sub

End Class
