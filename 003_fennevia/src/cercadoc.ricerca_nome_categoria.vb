' Runs the search window: the search button, the mode selector and a one-shot timer lead either to
' a category-name search that fills ListView1 from four database tables, or to a document count
' followed by cercafile. The category search needs the stampalista lookup dictionaries rebuilt
' first, because each result row is kept only when its parent ids are found there. The search
' button resets the stopciclo flag to 0, each result loop checks it on every row, and the close
' handler sets it to 1 to end a running loop early. Context-menu actions read the selected row's
' columns and show an error instead of acting when column 4 holds more than one character.
Imports System.Web

Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extracts the plain text of a PDF page by page with iTextSharp and joins the pages with line
    ''' breaks. A file with no pages gives an empty string.
    ''' </summary>
    Private Function PdfToText(nFile As String) As String
        Dim buffer As New System.Text.StringBuilder
        Dim pdfreader As New iTextSharp.text.pdf.PdfReader(nFile)
        Dim page As Integer = 1
        ' iTextSharp numbers pages from 1, so the loop runs from 1 up to and including
        ' NumberOfPages.
        Do While page <= pdfreader.NumberOfPages
            buffer.AppendLine(iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(pdfreader, page))
            page += 1
        Loop
        pdfreader.Close()
        Return buffer.ToString()
    End Function

    Private Sub textcerca_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles textcerca.KeyPress
        ' Key filtering is handed to loading.controllo_inserimento, which may change or cancel the
        ' key through e.
        loading.controllo_inserimento(e)

    End Sub

    Private Sub textcerca_TextChanged(sender As Object, e As EventArgs) Handles textcerca.TextChanged
        ' Keeps the search boxes of principale and visualizza_sottocarpette in step with this one.
        ' Any assignment to textcerca.Text, including the one in Timer1_Tick, passes through here.
        principale.text_cerca.Text = textcerca.Text
        visualizza_sottocarpette.text_cerca.Text = textcerca.Text
    End Sub

    Private Sub VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Click
        ' Needs a selected row. A column 4 value longer than one character is treated as password
        ' protection, and the file is not opened.
        If Len(ListView1.SelectedItems(0).SubItems(4).Text) > 1 Then

            msg_show.Dispose()
            msg_show.titolo.Text = "Protezione da Password."
            msg_show.testo.Text = "Non puoi effettuare l'operazione su documenti protetti da password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()

        Else

            ' Builds the path from the document folder in loading.percorsodoc plus the file name
            ' in column 1.
            ApriIndirizzo(loading.percorsodoc.Text + "\" + ListView1.SelectedItems(0).SubItems(1).Text)

        End If
    End Sub
    Private Sub button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' An empty search box never reaches cercafile. The wait window is closed instead, so it
        ' does not stay open behind the error dialog.
        If Len(textcerca.Text) >= 1 Then
            cercafile(textcerca.Text)

        Else
            attendere.Close()
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verificare di aver inserito almeno un carattere nel modulo di Ricerca"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Loads a category icon into mImageList once per key, so ListView rows can refer to it by file
    ''' name. A missing file or a failed load leaves the key absent, and rows using that key show no
    ''' image.
    ''' </summary>
    Public Sub caricaicona(icona As String)

        If System.IO.File.Exists(System.Windows.Forms.Application.StartupPath & "\icon\categorie\" & icona) Then
            ' The key check stops repeated result rows with the same icon from loading the file
            ' again.
            If Not mImageList.Images.ContainsKey(icona) Then
                Try
                    mImageList.Images.Add(icona, ImmagineDaFile(System.Windows.Forms.Application.StartupPath & "\icon\categorie\" & icona))
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    ' Spaces are stripped from the stack trace before it is logged. The whole
                    ' failure is written as four log lines between the two separator lines.
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    icona = 0
                End Try
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns the psw value of the categorie row with the given id, or an empty string when no row
    ''' matches. It opens and closes its own connection on each call, once for every result row that
    ''' uses it.
    ''' </summary>
    Public Function protezionecarpetta(id As Integer)
        Dim rs As New ADODB.Recordset
        Dim connessione_protezione As New ADODB.Connection
        Dim sql As String
        Dim risultato As String = ""
        connessione_protezione.ConnectionString = loading.stringa_connect_db
        connessione_protezione.Open()
        ' Callers pass the id as a string, which is converted to Integer on entry. For example,
        ' "7" produces "Select * From categorie where id =7".
        sql = "Select * From categorie where id =" & id
        ' A keyset cursor gives a real RecordCount; a forward-only cursor would report -1.
        rs.Open(sql, connessione_protezione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        If rs.RecordCount > 0 Then
            risultato = rs.Fields("psw").Value.ToString
        End If
        rs.Close()
        connessione_protezione.Close()
        Return risultato
    End Function
    ''' <summary>
    ''' Searches categories, carpette, fascicoli and sottofascicoli by name and lists each match in
    ''' ListView1. Columns 0-3 hold the category, carpetta, fascicolo and sottofascicolo names, with
    ''' the matched level coloured Beige. Columns 4-7 hold the matching ids, column 8 the level tag,
    ''' and column 9 the password of the owning category.
    ''' </summary>
    Public Sub ricercanomecategoria()
        ListView1.Items.Clear()
        Dim riga As System.Windows.Forms.ListViewItem
        Dim icona As String = ""
        Dim connessione As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim sql As String

        Dim risultatimetodicarpette As Integer
        'nuovo motore di ricerca

        Try
            ' Any failure while closing the old wait screen, pausing or starting attendere.exe is
            ' ignored, so the search still runs.
            principale.chiudiattendere()
            loading.Pausa(9000)
            System.Diagnostics.Process.Start(IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "attendere.exe"))
        Catch ex As Exception

        End Try

        attendere.Show()

        loading.Pausa(100)
        ' These calls fill the lookup dictionaries used by the filters below, so they must run
        ' before any query loop.
        stampalista.ricavacarpette()
        stampalista.ricavasottocarpette()
        stampalista.ricavafascicolo()
        stampalista.ricavasottofascicolo()
        bt_ferma_ricerca.Visible = True
        Panel3.Visible = True
        connessione = New ADODB.Connection
        rs = New ADODB.Recordset
        risultatimetodicarpette = 0
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
            ' Single quotes are doubled for the LIKE pattern. For example, O'Neil becomes
            ' '%O''Neil%' and matches any name that contains O'Neil.
            sql = "Select * From categorie where categorie Like '%" & textcerca.Text.Replace("'", "''") & "%'"

            rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            Do While Not rs.EOF
                ' Category rows increase the counter before the stop check and pause on every row.
                ' The counter is not reset afterwards, so with 5 categories the carpette loop
                ' first pauses after 16 more rows.
                risultatimetodicarpette = risultatimetodicarpette + 1
                If stopciclo = 1 Then Exit Do
                icona = rs.Fields("icona").Value.ToString
                caricaicona(icona)
                riga = ListView1.Items.Add(rs.Fields("categorie").Value.ToString, icona)
                riga.SubItems.Add("")
                riga.SubItems.Add("")
                riga.SubItems.Add("")
                ' Column 4 holds the category id, which is the same column the other levels use
                ' for their category id.
                riga.SubItems.Add(rs.Fields("id").Value)

                riga.SubItems.Add("")
                riga.SubItems.Add("")
                riga.SubItems.Add("")
                riga.SubItems.Add("carpetta")
                ' Category rows read their password directly, while the lower levels look it up
                ' through protezionecarpetta.
                riga.SubItems.Add(rs.Fields("psw").Value.ToString)
                riga.SubItems(0).BackColor = Color.Beige
                riga.SubItems(1).BackColor = Color.WhiteSmoke
                riga.SubItems(2).BackColor = Color.WhiteSmoke
                riga.SubItems(3).BackColor = Color.WhiteSmoke
                'permette di liberare risorse nel veloce ciclo che carica le icone
                loading.Pausa(1)
                rs.MoveNext()
            Loop
            rs.Close()

            'carpette
            sql = "Select * From carpette where nomecarpetta Like '%" & textcerca.Text.Replace("'", "''") & "%'"
            rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rs.EOF
                If stopciclo = 1 Then Exit Do
                risultatimetodicarpette = risultatimetodicarpette + 1

                ' A carpetta is listed only if its category is in stampalista.listacarpette. Its
                ' name in column 0 comes from that dictionary.
                If stampalista.listacarpette.ContainsKey(rs.Fields("id_categoria").Value.ToString) Then

                    icona = rs.Fields("icona").Value.ToString
                    caricaicona(icona)
                    riga = ListView1.Items.Add(stampalista.listacarpette.Item(rs.Fields("id_categoria").Value.ToString).ToString, icona)
                    riga.SubItems.Add(rs.Fields("nomecarpetta").Value.ToString)
                    riga.SubItems.Add("")
                    riga.SubItems.Add("")
                    riga.SubItems.Add(rs.Fields("id_categoria").Value.ToString)

                    riga.SubItems.Add(rs.Fields("id").Value)
                    riga.SubItems.Add("")
                    riga.SubItems.Add("")
                    riga.SubItems.Add("sottocarpetta")
                    riga.SubItems.Add(protezionecarpetta(rs.Fields("id_categoria").Value.ToString))
                    riga.SubItems(0).BackColor = Color.WhiteSmoke
                    riga.SubItems(1).BackColor = Color.Beige
                    riga.SubItems(2).BackColor = Color.WhiteSmoke
                    riga.SubItems(3).BackColor = Color.WhiteSmoke


                End If
                ' The count is padded to eight digits, so 42 rows show as "00000042". It is
                ' refreshed on every row, including rows that are filtered out.
                totale_documenti_trovati.Text = "Sono stati trovati ( " & ListView1.Items.Count.ToString("D8") & " )"
                ' The counter passes 20 on its 21st row and is then reset to 0. Each later loop
                ' therefore pauses about once every 21 rows.
                If risultatimetodicarpette > 20 Then loading.Pausa(1) : risultatimetodicarpette = 0
                rs.MoveNext()
            Loop
            rs.Close()
            'fascicoli
            sql = "Select * From fascicolo INNER JOIN carpette ON  fascicolo.id_associato=carpette.id  where nomefascicolo Like '%" & textcerca.Text.Replace("'", "''") & "%'"
            rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rs.EOF
                If stopciclo = 1 Then Exit Do
                risultatimetodicarpette = risultatimetodicarpette + 1

                ' Both parent levels must be in the lookup dictionaries, or the row is skipped but
                ' still counted.
                If stampalista.listacarpette.ContainsKey(rs.Fields("id_categoria").Value.ToString) And stampalista.listasottocarpette.ContainsKey(rs.Fields("id_associato").Value.ToString) Then

                    icona = rs.Fields("fascicolo.icona").Value.ToString
                    caricaicona(icona)
                    riga = ListView1.Items.Add(stampalista.listacarpette.Item(rs.Fields("id_categoria").Value).ToString, icona)
                    riga.SubItems.Add(stampalista.listasottocarpette.Item(rs.Fields("id_associato").Value).ToString)
                    riga.SubItems.Add(rs.Fields("nomefascicolo").Value.ToString)
                    riga.SubItems.Add("")

                    riga.SubItems.Add(rs.Fields("id_categoria").Value.ToString)
                    riga.SubItems.Add(rs.Fields("id_associato").Value.ToString)
                    riga.SubItems.Add(rs.Fields("fascicolo.id").Value.ToString)
                    riga.SubItems.Add("")
                    riga.SubItems.Add("fascicolo")
                    riga.SubItems.Add(protezionecarpetta(rs.Fields("id_categoria").Value.ToString))
                    riga.SubItems(0).BackColor = Color.WhiteSmoke
                    riga.SubItems(1).BackColor = Color.WhiteSmoke
                    riga.SubItems(2).BackColor = Color.Beige
                    riga.SubItems(3).BackColor = Color.WhiteSmoke
                End If
                totale_documenti_trovati.Text = "Sono stati trovati ( " & ListView1.Items.Count.ToString("D8") & " )"
                If risultatimetodicarpette > 20 Then loading.Pausa(1) : risultatimetodicarpette = 0
                rs.MoveNext()
            Loop
            rs.Close()
            'sottofascicoli
            sql = "Select * From sottofascicolo where nomesottofascicolo Like '%" & textcerca.Text.Replace("'", "''") & "%'"
            rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not rs.EOF
                If stopciclo = 1 Then Exit Do
                risultatimetodicarpette = risultatimetodicarpette + 1

                ' A sottofascicolo needs its carpetta, sottocarpetta and fascicolo ids all present
                ' in the dictionaries before it is listed.
                If stampalista.listacarpette.ContainsKey(rs.Fields("id_carpetta").Value.ToString) And stampalista.listasottocarpette.ContainsKey(rs.Fields("id_sottocarpetta").Value.ToString) And stampalista.listafascicolo.ContainsKey(rs.Fields("id_fascicolo").Value.ToString) Then

                    icona = rs.Fields("icona").Value.ToString
                    caricaicona(icona)
                    riga = ListView1.Items.Add(stampalista.listacarpette.Item(rs.Fields("id_carpetta").Value).ToString, icona)
                    riga.SubItems.Add(stampalista.listasottocarpette.Item(rs.Fields("id_sottocarpetta").Value).ToString)
                    riga.SubItems.Add(stampalista.listafascicolo.Item(rs.Fields("id_fascicolo").Value.ToString).ToString)
                    riga.SubItems.Add(rs.Fields("nomesottofascicolo").Value.ToString)
                    riga.SubItems.Add(rs.Fields("id_carpetta").Value.ToString)
                    riga.SubItems.Add(rs.Fields("id_sottocarpetta").Value.ToString)
                    riga.SubItems.Add(rs.Fields("id_fascicolo").Value.ToString)
                    riga.SubItems.Add(rs.Fields("id").Value)
                    riga.SubItems.Add("sottofascicolo")
                    riga.SubItems.Add(protezionecarpetta(rs.Fields("id_carpetta").Value.ToString))
                    riga.SubItems(0).BackColor = Color.WhiteSmoke
                    riga.SubItems(1).BackColor = Color.WhiteSmoke
                    riga.SubItems(2).BackColor = Color.WhiteSmoke
                    riga.SubItems(3).BackColor = Color.Beige
                End If
                totale_documenti_trovati.Text = "Sono stati trovati ( " & ListView1.Items.Count.ToString("D8") & " )"
                If risultatimetodicarpette > 20 Then loading.Pausa(1) : risultatimetodicarpette = 0
                rs.MoveNext()
            Loop
            rs.Close()

        Catch ex As Exception
            ' A database error ends the whole search. Matches already added stay in the list, and
            ' the Finally block still updates the count.
            MsgBox(ex.Message)
        Finally
            ' Runs on success, on error and after a stop. It closes the shared connection and
            ' hides the stop controls.
            connessione.Close()
            totale_documenti_trovati.Text = "Sono stati trovati ( " & ListView1.Items.Count.ToString("D8") & " )"
            bt_ferma_ricerca.Visible = False
            Panel3.Visible = False

        End Try
        'FINE ricerca
        principale.chiudiattendere()
        attendere.Close()

    End Sub
    ''' <summary>
    ''' Handles bt_cerca. With the category option set, it runs the category search and returns.
    ''' Otherwise it counts the documents, and the attachments too when included, before calling
    ''' cercafile.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        If Len(textcerca.Text) >= 1 Then
            contatoredoc = 0
            ' Clearing stopciclo lets the result loops run again after a previous stop.
            stopciclo = 0
            Try

                If cK_cerca_nome_categoria.Value = True Then
                    ricercanomecategoria()
                    Exit Sub
                End If

            Catch

            End Try


            Try

                Dim connessione As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                connessione.ConnectionString = loading.stringa_connect_db
                connessione.Open()
                Dim sql As String = "Select * From doc"
                rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                'conta il totale dei documenti presenti ove non e espressamente richiesta una singola carpetta e sottocarpetta 
                documentitotalisuldb = rs.RecordCount
                rs.Close()

                If ck_allegati.Checked = True Then
                    'include allegati dopo aver contato i soli documenti delle carpette 
                    sql = "Select * From allegati"
                    rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    documentitotalisuldb += rs.RecordCount
                    rs.Close()
                End If
                ' The connection is closed only when the code above succeeds. Counting errors are
                ' shown, and the search still goes on to cercafile.
                connessione.Close()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try


            cercafile(textcerca.Text)

        Else
            bt_ferma_ricerca.Visible = False
            attendere.Close()
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verificare di aver inserito almeno un carattere nel modulo di Ricerca"
            msg_show.icona = "errore"
            msg_show.ShowDialog()

        End If
    End Sub

    Private Sub ListView1_MouseMove(sender As Object, e As MouseEventArgs) Handles ListView1.MouseMove
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub cercaper_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cercaper.SelectedIndexChanged
        ' The date modes turn on attachments but leave the file-type boxes as they were. Only the
        ' full-text mode enables those boxes, and it also resets contatoredoc.
        If cercaper.Text = "Data inserimento" Or cercaper.Text = "Data scadenza" Then
            testo_ricerca_tooltip.Text = "( Esempio di data : 01/01/2015 )"
            testo_ricerca_tooltip.Visible = True
            ck_allegati.Checked = True
            ck_allegati.Enabled = True
        ElseIf cercaper.Text = "Cerca nei file Excel, Word e Pdf (Solo PDF/A)" Then
            testo_ricerca_tooltip.Text = "( Puo'impiegare anche alcuni minuti )"
            testo_ricerca_tooltip.Visible = True
            ck_allegati.Checked = True
            ck_allegati.Enabled = True
            ck_doc.Enabled = True
            ck_excel.Enabled = True
            ck_pdf.Enabled = True
            ck_txt.Enabled = True
            contatoredoc = 0
        ElseIf cercaper.Text = "Numero Protocollo" Then
            testo_ricerca_tooltip.Text = "( Esempio di ricerca : Solo numero, altrimenti  numero/anno )"
            testo_ricerca_tooltip.Visible = True
            ' Protocol-number search unchecks and locks the attachment option, so attachments are
            ' not included in that mode.
            ck_allegati.Checked = False
            ck_allegati.Enabled = False
            ck_doc.Enabled = False
            ck_excel.Enabled = False
            ck_pdf.Enabled = False
            ck_txt.Enabled = False
        Else
            testo_ricerca_tooltip.Visible = False
            ck_allegati.Checked = True
            ck_allegati.Enabled = True
            ck_doc.Enabled = False
            ck_excel.Enabled = False
            ck_pdf.Enabled = False
            ck_txt.Enabled = False
        End If
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        ' Setting stopciclo makes a running result loop exit at its next row check before the form
        ' closes.
        stopciclo = 1
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Stopping the timer first makes this handler run only once for each start of the timer.
        Timer1.Stop()
        If flagricercalanciatadalformprincipale = 1 Then
            If principale.cercaper.Text = "Ricerca Categoria" Then
                cK_cerca_nome_categoria.Value = True
                parametricercanomecategoria(True)
                textcerca.Text = principale.text_cerca.Text
                ricercanomecategoria()
            Else
                If principale.cercaper.Text = "***CATEGORIE***" Then
                    ' The ***CATEGORIE*** entry of the main form selects the first entry of this
                    ' form's list.
                    cercaper.SelectedIndex = 0
                Else
                    cercaper.Text = principale.cercaper.Text
                End If
                Try
                    textcerca.Text = principale.text_cerca.Text
                Catch ex As Exception
                End Try

                cercafile(principale.text_cerca.Text)
            End If
        End If

    End Sub
    Private Sub EliminaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaDocumentoToolStripMenuItem.Click
        ' Needs a selected row, and uses the same column 4 protection check as opening a file.
        If Len(ListView1.SelectedItems(0).SubItems(4).Text) > 1 Then

            msg_show.Dispose()
            msg_show.titolo.Text = "Protezione da Password."
            msg_show.testo.Text = "Non puoi effettuare l'operazione su documenti protetti da password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()

        Else

            ' The list is disabled while the deletion runs, and it is enabled again afterwards
            ' whatever the outcome.
            ListView1.Enabled = False
            ' Passes column 2 and column 0 of the selected row to the deletion routine of the main
            ' form. That routine reports success through principale.flagdocumentoeliminato.
            principale.eliminadocumento(ListView1.SelectedItems(0).SubItems(2).Text, ListView1.SelectedItems(0).SubItems(0).Text)
            If principale.flagdocumentoeliminato Then

                ListView1.SelectedItems(0).Remove()
                ' The flag is cleared so that the next deletion starts from False.
                principale.flagdocumentoeliminato = False
                loading.Pausa(90)

                principale.operazioneconclusa()


                ' This count is not zero-padded, unlike the search totals. For example, 41 rows
                ' show as "( 41 )".
                totale_documenti_trovati.Text = "File trovati dalla ricerca ( " & ListView1.Items.Count & " )"

            End If

            ListView1.Enabled = True


        End If
    End Sub

End Class
