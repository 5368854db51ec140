' Searches the attachments of archived documents for a term, either in their titles or inside the
' files themselves, and adds one grouped ListView1 row per match. cerca_nell_allegato builds a
' query on allegati joined to doc from the folder combos and categoriadovecarcare, then walks the
' recordset row by row. Rows excluded by the filter toggles are passed over. Each remaining row
' gets an extension icon and is tested by its title or, in content mode, by reading a txt/html,
' PDF, Word or Excel file under loading.percorsodoc. The shared form fields contatoredoc and
' stopciclo carry progress and the stop request across rows, and Finally closes the recordset and
' connection.
Imports System.IO
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class cercadoc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scans the attachment rows for nomedelfile and appends each match to ListView1. The list is
    ''' not cleared here, so items already present stay and count toward the total shown in
    ''' totale_documenti_trovati.
    ''' </summary>
    Sub cerca_nell_allegato(ByVal nomedelfile As String)
        ' Local tallies: numerocontenutifile counts matches found by reading file content, and
        ' numerofilesuldb counts rows added by the Word, Excel and title paths. Both are reset on
        ' every call.
        Dim numerofilesuldb As Integer = 0
        Dim numerocontenutifile As Integer = 0
        ' Holds the IndexOf position of the search term in the text under test, or -1 when the
        ' term is absent.
        Dim risultato As Integer


        ' Created before the Try so that the Finally block can test their state and close them
        ' whichever step fails.
        Dim rscerca As New ADODB.Recordset
        Dim cnsearch As New ADODB.Connection
        Try


            Dim ListItem As ListViewItem
            Dim comando As String



            ' Uses the connection string held by the loading form.
            cnsearch.ConnectionString = loading.stringa_connect_db
            cnsearch.Open()

            Dim ordinamento As String
            ' ASC is preset, so any text in ordinedivisualizzazione other than the two known
            ' labels still yields a valid ORDER BY direction.
            ordinamento = "ASC"
            If ordinedivisualizzazione.Text = "Crescente" Then ordinamento = "ASC"
            If ordinedivisualizzazione.Text = "Decrescente" Then ordinamento = "DESC"
            ' Each combo's selected item is read in its own Try, so a missing or incompatible
            ' selection leaves the variable Nothing instead of stopping the search. Only the
            ' variable that matches the branch chosen below is dereferenced.
            Dim selezionevuota As inseriscidocumenti.ExtendComboBox
            Try
                selezionevuota = combo_carpette.SelectedItem()
            Catch ex As Exception

            End Try
            Dim selezionevuota1 As inseriscidocumenti.ExtendComboBox
            Try
                selezionevuota1 = combo_sottocarpetta.SelectedItem()
            Catch ex As Exception

            End Try
            Dim selezionevuota2 As inseriscidocumenti.ExtendComboBox
            Try
                selezionevuota2 = combo_fascicoli.SelectedItem()
            Catch ex As Exception

            End Try
            Dim selezionevuota3 As inseriscidocumenti.ExtendComboBox
            Try
                selezionevuota3 = combo_sottofascicoli.SelectedItem()
            Catch ex As Exception

            End Try

            ' 'Tutte' in the folder combo takes precedence over categoriadovecarcare and lists
            ' every attachment. Otherwise the branch filters doc by the id of the selected
            ' sub-folder, fascicolo, sub-fascicolo or folder. That id is concatenated directly
            ' into the SQL text. When no branch matches, comando is left unset.
            If combo_carpette.Text = "Tutte" Then
                comando = "Select * From allegati INNER JOIN doc ON  allegati.id_documento=doc.id ORDER BY titoloallegato " & ordinamento
            ElseIf categoriadovecarcare = "sottocarpetta" Then
                comando = "Select * From allegati INNER JOIN doc ON  allegati.id_documento=doc.id where doc.id_associato =" & selezionevuota1.Value & "  ORDER BY titoloallegato " & ordinamento
            ElseIf categoriadovecarcare = "fascicolo" Then
                comando = "Select * From allegati INNER JOIN doc ON  allegati.id_documento=doc.id where (doc.id_fascicolo =" & selezionevuota2.Value & ") ORDER BY titoloallegato " & ordinamento
            ElseIf categoriadovecarcare = "sottofascicolo" Then
                comando = "Select * From allegati INNER JOIN doc ON  allegati.id_documento=doc.id where (doc.id_sottofascicolo =" & selezionevuota3.Value & ") ORDER BY titoloallegato " & ordinamento
            ElseIf categoriadovecarcare = "carpetta" And combo_carpette.Text <> "Tutte" Then
                comando = "Select * From allegati INNER JOIN doc ON  allegati.id_documento=doc.id where (doc.id_carpetta =" & selezionevuota.Value & ") ORDER BY titoloallegato " & ordinamento
            End If

            ' Opens with a keyset cursor and optimistic locking. Rows are only read, in
            ' titoloallegato order in the chosen direction.
            rscerca.Open(comando, cnsearch, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' Each pass must call MoveNext exactly once. The filter branches do so and then jump
            ' to evitante, which skips the progress update. As a result, contatoredoc counts only
            ' the rows that passed the filters.
            Do While Not rscerca.EOF
                ' When stopciclo equals 1 the scan ends at once, and the rows already listed stay
                ' in ListView1.
                If stopciclo = 1 Then Exit Do

                ' With ck_rilievo ticked, rows whose in_rilievo flag is False are passed over.
                If ck_rilievo.Checked = True Then
                    If rscerca.Fields("in_rilievo").Value = False Then
                        If rscerca.EOF Then Exit Do
                        rscerca.MoveNext()
                        GoTo evitante
                    End If
                End If
                ' When sub-folders are switched off, attachments of documents with a non-zero
                ' id_associato are passed over; the fascicolo and sottofascicolo toggles below
                ' follow the same rule. A Null id becomes an empty string that CInt cannot
                ' convert, and the exception then ends the whole scan through the outer Catch.
                If attiva_sottocarpetta.Value = False Then
                    If rscerca.EOF Then Exit Do
                    If CInt(rscerca.Fields("id_associato").Value.ToString()) <> 0 Then
                        rscerca.MoveNext()
                        GoTo evitante
                    End If
                End If
                If attiva_fascicoli.Value = False Then
                    If rscerca.EOF Then Exit Do
                    If CInt(rscerca.Fields("id_fascicolo").Value.ToString()) <> 0 Then
                        rscerca.MoveNext()
                        GoTo evitante
                    End If
                End If
                If attiva_sottofascicoli.Value = False Then
                    If rscerca.EOF Then Exit Do
                    If CInt(rscerca.Fields("id_sottofascicolo").Value.ToString()) <> 0 Then
                        rscerca.MoveNext()
                        GoTo evitante
                    End If
                End If
                ' The lowercased extension of the attachment path is both the ImageList key and
                ' the image key of the item. For example, 'scan.PDF' gives '.pdf' and loads
                ' icon\icons\pdf.png from the startup folder. An extension without its own png
                ' gets estensionenonpresente.png under the same key, and later rows with that key
                ' reuse the image already stored.
                Dim categoriadoc As Object
                categoriadoc = System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()).ToLower
                If mImageList.Images.ContainsKey(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString())) = False Then
                    If File.Exists(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()).ToLower.Replace(".", "") & ".png") Then
                        If mImageList.Images.ContainsKey(categoriadoc) = False Then
                            mImageList.Images.Add(categoriadoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()).ToLower.Replace(".", "") & ".png"))
                            mImageList.Images.Add(categoriadoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()).ToLower.Replace(".", "") & ".png"))
                        End If
                    Else
                        If mImageList.Images.ContainsKey(categoriadoc) = False Then
                            mImageList.Images.Add(categoriadoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))
                            mImageList.Images.Add(categoriadoc, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & "estensionenonpresente.png"))

                        End If
                    End If
                End If

                ' Only this exact cercaper text selects content search; any other text falls to
                ' the title test in the Else branch. In content mode each ticked file type
                ' (ck_txt, ck_pdf, ck_doc, ck_excel) is tried in turn, and a file is read only by
                ' the block whose extension test it passes.
                If cercaper.Text = "Cerca nei file Excel, Word e Pdf (Solo PDF/A)" Then


                    If ck_txt.Checked = True Then

                        Try
                            ' Text-like formats (txt, html, htm, asp, aspx, php) are read whole as
                            ' plain text, and only when the file exists under the document root in
                            ' loading.percorsodoc.
                            If (System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".txt" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".html" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".htm" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".asp" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".aspx" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".php") And File.Exists(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()) Then
                                Dim strstr As String
                                Dim filedaleggere As StreamReader

                                filedaleggere = New StreamReader(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString())
                                strstr = filedaleggere.ReadToEnd
                                filedaleggere.Close()

                                ' Both sides are lowercased, so the match ignores case. Searching
                                ' 'Fattura' in 'Totale FATTURA' gives 7; an absent term gives -1.
                                risultato = strstr.ToLower.IndexOf(nomedelfile.ToLower)

                                ' risultato.ToString is compared with -1 through late-bound
                                ' numeric conversion, so '7' <> -1 is True and '-1' <> -1 is
                                ' False.
                                If risultato.ToString <> -1 Then

                                    numerocontenutifile = numerocontenutifile + 1
                                    ' Errors while building an item are shown in a message box,
                                    ' and the scan continues with the same row's remaining checks.
                                    Try
                                        ' Row layout used by every match path: a caption 'Allegato
                                        ' - title date' with the extension icon, then the subitems
                                        ' documento, id_documento, folder name, an empty column
                                        ' and the tag 'allegato'.
                                        ListItem = ListView1.Items.Add("Allegato - " & rscerca.Fields("titoloallegato").Value.ToString & " " & rscerca.Fields("data").Value.ToString, categoriadoc)
                                        ListItem.SubItems.Add(rscerca.Fields("documento").Value)
                                        ListItem.SubItems.Add(rscerca.Fields("id_documento").Value)
                                        ListItem.SubItems.Add(principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value))
                                        ListItem.SubItems.Add("")
                                        ListItem.SubItems.Add("allegato")
                                        Dim nomecarpettasu As String = ""

                                        ' A non-empty id_legame_memo places the item under that
                                        ' folder's group instead of the group for its own
                                        ' id_carpetta.
                                        If Len(rscerca.Fields("id_legame_memo").Value.ToString) > 0 Then
                                            nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_legame_memo").Value)
                                        Else
                                            nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value)
                                        End If
                                        ' With ck_dividi_categorie ticked, the group name gains
                                        ' one ' \ ' level for each non-zero id. For example,
                                        ' folder 'Clienti' with fascicolo 'Contratti' gives
                                        ' 'Clienti \ Contratti'.
                                        If ck_dividi_categorie.Checked = True Then
                                            If rscerca.Fields("id_associato").Value > 0 Then
                                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottocarpetta(rscerca.Fields("id_associato").Value)

                                            End If
                                            If rscerca.Fields("id_fascicolo").Value > 0 Then
                                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomefascicolo(rscerca.Fields("id_fascicolo").Value)

                                            End If
                                            If rscerca.Fields("id_sottofascicolo").Value > 0 Then
                                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottofascicolo(rscerca.Fields("id_sottofascicolo").Value)

                                            End If

                                        End If
                                        ' Groups are looked up by name and created with that name
                                        ' as both key and header, so every item with the same path
                                        ' shares one group.
                                        Dim grupp As ListViewGroup
                                        grupp = ListView1.Groups(nomecarpettasu)
                                        If grupp Is Nothing Then
                                            grupp = New ListViewGroup(nomecarpettasu, nomecarpettasu)
                                            ListView1.Groups.Add(grupp)
                                        End If
                                        ListItem.Group = grupp

                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try

                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    End If

                    ' PDF attachments are converted to text by PdfToText from the full path, then
                    ' searched the same case-insensitive way. Any failure is swallowed by the
                    ' enclosing Try, and the row moves on.
                    If ck_pdf.Checked = True Then

                        Try
                            If System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".pdf" And File.Exists(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()) Then
                                risultato = PdfToText(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()).ToLower.IndexOf(nomedelfile.ToLower)

                                ' Same numeric comparison of the string position with -1 as in the
                                ' text branch.
                                If risultato.ToString <> -1 Then

                                    numerocontenutifile = numerocontenutifile + 1
                                    Try
                                        ListItem = ListView1.Items.Add("Allegato - " & rscerca.Fields("titoloallegato").Value.ToString & " " & rscerca.Fields("data").Value.ToString, categoriadoc)
                                        ListItem.SubItems.Add(rscerca.Fields("documento").Value)
                                        ListItem.SubItems.Add(rscerca.Fields("id_documento").Value)
                                        ListItem.SubItems.Add(principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value))
                                        ListItem.SubItems.Add("")
                                        ListItem.SubItems.Add("allegato")
                                        Dim nomecarpettasu As String = ""

                                        If Len(rscerca.Fields("id_legame_memo").Value.ToString) > 0 Then
                                            nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_legame_memo").Value)
                                        Else
                                            nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value)
                                        End If
                                        If ck_dividi_categorie.Checked = True Then
                                            If rscerca.Fields("id_associato").Value > 0 Then
                                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottocarpetta(rscerca.Fields("id_associato").Value)

                                            End If
                                            If rscerca.Fields("id_fascicolo").Value > 0 Then
                                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomefascicolo(rscerca.Fields("id_fascicolo").Value)

                                            End If
                                            If rscerca.Fields("id_sottofascicolo").Value > 0 Then
                                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottofascicolo(rscerca.Fields("id_sottofascicolo").Value)

                                            End If

                                        End If
                                        Dim grupp As ListViewGroup
                                        grupp = ListView1.Groups(nomecarpettasu)
                                        If grupp Is Nothing Then
                                            grupp = New ListViewGroup(nomecarpettasu, nomecarpettasu)
                                            ListView1.Groups.Add(grupp)
                                        End If
                                        ListItem.Group = grupp

                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try

                                End If
                            End If
                        Catch ex As Exception

                        End Try
                    End If


                    ' Word attachments are read by starting a Word automation instance for each
                    ' matching row.
                    If ck_doc.Checked = True Then
                        If System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".doc" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".docx" And File.Exists(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()) Then

                            Try
                                Dim objWord As New Word.Application
                                Dim objDoc As Word.Document
                                Dim objFile As Object = loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()
                                Dim strTestoDoc As String

                                ' The third argument opens the document read-only, so the stored
                                ' file is not modified by the search.
                                objDoc = objWord.Documents.Open(objFile, , True)
                                strTestoDoc = objDoc.Content.Text
                                ' Errors raised while quitting Word or closing the document are
                                ' ignored, so the text already copied into strTestoDoc is still
                                ' searched.
                                Try

                                    objWord.Quit()
                                    objDoc.Close()
                                Catch ex As Exception
                                End Try


                                ' The whole document body text is lowercased and searched for the
                                ' lowercased term.
                                risultato = strTestoDoc.ToLower.IndexOf(nomedelfile.ToLower)

                                If risultato.ToString <> -1 Then
                                    numerocontenutifile = numerocontenutifile + 1


                                    ListItem = ListView1.Items.Add("Allegato - " & rscerca.Fields("titoloallegato").Value.ToString & " " & rscerca.Fields("data").Value.ToString, categoriadoc)
                                    ListItem.SubItems.Add(rscerca.Fields("documento").Value)
                                    ListItem.SubItems.Add(rscerca.Fields("id_documento").Value)
                                    ListItem.SubItems.Add(principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value))
                                    ListItem.SubItems.Add("")
                                    ListItem.SubItems.Add("allegato")
                                    ' Word, Excel and title matches are coloured DarkViolet, while
                                    ' txt and PDF matches keep the default colour.
                                    ListItem.ForeColor = Color.DarkViolet

                                    Dim nomecarpettasu As String = ""

                                    If Len(rscerca.Fields("id_legame_memo").Value.ToString) > 0 Then
                                        nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_legame_memo").Value)
                                    Else
                                        nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value)
                                    End If
                                    If ck_dividi_categorie.Checked = True Then
                                        If rscerca.Fields("id_associato").Value > 0 Then
                                            nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottocarpetta(rscerca.Fields("id_associato").Value)

                                        End If
                                        If rscerca.Fields("id_fascicolo").Value > 0 Then
                                            nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomefascicolo(rscerca.Fields("id_fascicolo").Value)

                                        End If
                                        If rscerca.Fields("id_sottofascicolo").Value > 0 Then
                                            nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottofascicolo(rscerca.Fields("id_sottofascicolo").Value)

                                        End If

                                    End If
                                    Dim grupp As ListViewGroup
                                    grupp = ListView1.Groups(nomecarpettasu)
                                    If grupp Is Nothing Then
                                        grupp = New ListViewGroup(nomecarpettasu, nomecarpettasu)
                                        ListView1.Groups.Add(grupp)
                                    End If
                                    ListItem.Group = grupp

                                    numerofilesuldb = numerofilesuldb + 1

                                End If
                            Catch ex As Exception
                            End Try

                        End If
                    End If

                    ' Excel attachments are read through a separate hidden Excel automation
                    ' instance for each matching row.
                    If ck_excel.Checked = True Then
                        If System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".xls" Or System.IO.Path.GetExtension(rscerca.Fields("percorso_allegato").Value.ToString()).ToLower = ".xlsx" And File.Exists(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString()) Then

                            Try
                                Dim objWorddoc As Excel.Application
                                Dim objDoc As Excel.Workbook
                                Dim sheet As Excel.Worksheet
                                objWorddoc = New Excel.Application

                                ' The third argument opens the workbook read-only, and the
                                ' application is hidden before the sheet is read.
                                objDoc = objWorddoc.Workbooks.Open(loading.percorsodoc.Text & "\" & rscerca.Fields("percorso_allegato").Value.ToString(), , True)
                                objWorddoc.Visible = False
                                'Activate document
                                objDoc.Activate()
                                ' Only the first worksheet of the workbook is searched.
                                sheet = objDoc.Worksheets(1)


                                ' The last row and column of UsedRange bound the loops below,
                                ' which start at cell (1,1).
                                Dim lastRow As Integer = sheet.UsedRange.Row + sheet.UsedRange.Rows.Count - 1
                                ' For example, a UsedRange that starts at B3 and spans 4 rows and
                                ' 2 columns gives lastRow 3+4-1 = 6 and lastCol 2+2-1 = 3, so the
                                ' cells A1:C6 are read.
                                Dim lastCol As Integer = sheet.UsedRange.Column + sheet.UsedRange.Columns.Count - 1

                                ' Every cell value, empty cells included, is appended with a line
                                ' break, so a term without line breaks matches only within one
                                ' cell's text.
                                Dim strTestorec As String = ""
                                For row As Integer = 1 To lastRow
                                    For col As Integer = 1 To lastCol
                                        strTestorec = strTestorec & sheet.Cells(row, col).value & vbCrLf
                                    Next
                                Next


                                ' The joined cell text is lowercased and searched like the other
                                ' formats.
                                risultato = strTestorec.ToLower.IndexOf(nomedelfile.ToLower)

                                If risultato.ToString <> -1 Then
                                    numerocontenutifile = numerocontenutifile + 1


                                    ListItem = ListView1.Items.Add("Allegato - " & rscerca.Fields("titoloallegato").Value.ToString & " " & rscerca.Fields("data").Value.ToString, categoriadoc)
                                    ListItem.SubItems.Add(rscerca.Fields("documento").Value)
                                    ListItem.SubItems.Add(rscerca.Fields("id_documento").Value)
                                    ListItem.SubItems.Add(principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value))
                                    ListItem.SubItems.Add("")
                                    ListItem.SubItems.Add("allegato")
                                    ListItem.ForeColor = Color.DarkViolet

                                    Dim nomecarpettasu As String = ""

                                    If Len(rscerca.Fields("id_legame_memo").Value.ToString) > 0 Then
                                        nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_legame_memo").Value)
                                    Else
                                        nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value)
                                    End If
                                    If ck_dividi_categorie.Checked = True Then
                                        If rscerca.Fields("id_associato").Value > 0 Then
                                            nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottocarpetta(rscerca.Fields("id_associato").Value)

                                        End If
                                        If rscerca.Fields("id_fascicolo").Value > 0 Then
                                            nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomefascicolo(rscerca.Fields("id_fascicolo").Value)

                                        End If
                                        If rscerca.Fields("id_sottofascicolo").Value > 0 Then
                                            nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottofascicolo(rscerca.Fields("id_sottofascicolo").Value)

                                        End If

                                    End If
                                    Dim grupp As ListViewGroup
                                    grupp = ListView1.Groups(nomecarpettasu)
                                    If grupp Is Nothing Then
                                        grupp = New ListViewGroup(nomecarpettasu, nomecarpettasu)
                                        ListView1.Groups.Add(grupp)
                                    End If
                                    ListItem.Group = grupp

                                    numerofilesuldb = numerofilesuldb + 1
                                End If
                                ' The workbook is looked up by the value of the documento field
                                ' and closed without saving, then Excel is quit and the reference
                                ' dropped.
                                If Not objWorddoc Is Nothing Then
                                    objWorddoc.Workbooks(rscerca.Fields("documento").Value).Close(False, , )
                                    objWorddoc.Quit()
                                    objWorddoc = Nothing
                                End If

                                ' Collecting and waiting for finalizers twice lets the runtime
                                ' release the COM wrappers still held for the workbook, sheet and
                                ' application.
                                GC.Collect()
                                GC.WaitForPendingFinalizers()
                                GC.Collect()
                                GC.WaitForPendingFinalizers()
                            Catch ex As Exception


                            End Try
                        End If
                    End If
                Else
                    ' Title mode: only titoloallegato is tested, using the same lowercase IndexOf
                    ' and numeric comparison with -1. The file itself is never opened.
                    If rscerca.Fields("titoloallegato").Value.ToString.ToLower.IndexOf(nomedelfile.ToLower).ToString <> -1 Then

                        ListItem = ListView1.Items.Add("Allegato - " & rscerca.Fields("titoloallegato").Value.ToString & " " & rscerca.Fields("data").Value.ToString, categoriadoc)
                        ListItem.SubItems.Add(rscerca.Fields("documento").Value)
                        ListItem.SubItems.Add(rscerca.Fields("id_documento").Value)
                        ListItem.SubItems.Add(principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value))
                        ListItem.SubItems.Add("")
                        ListItem.SubItems.Add("allegato")
                        ListItem.ForeColor = Color.DarkViolet
                        Dim nomecarpettasu As String = ""

                        If Len(rscerca.Fields("id_legame_memo").Value.ToString) > 0 Then
                            nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_legame_memo").Value)
                        Else
                            nomecarpettasu = principale.restituiscinomecarpetta(rscerca.Fields("id_carpetta").Value)
                        End If
                        If ck_dividi_categorie.Checked = True Then
                            If rscerca.Fields("id_associato").Value > 0 Then
                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottocarpetta(rscerca.Fields("id_associato").Value)

                            End If
                            If rscerca.Fields("id_fascicolo").Value > 0 Then
                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomefascicolo(rscerca.Fields("id_fascicolo").Value)

                            End If
                            If rscerca.Fields("id_sottofascicolo").Value > 0 Then
                                nomecarpettasu = nomecarpettasu & " \ " & principale.restituiscinomesottofascicolo(rscerca.Fields("id_sottofascicolo").Value)

                            End If

                        End If
                        Dim grupp As ListViewGroup
                        grupp = ListView1.Groups(nomecarpettasu)
                        If grupp Is Nothing Then
                            grupp = New ListViewGroup(nomecarpettasu, nomecarpettasu)
                            ListView1.Groups.Add(grupp)
                        End If
                        ListItem.Group = grupp

                        ' Counts this title match in the local tally.
                        numerofilesuldb = numerofilesuldb + 1
                    End If
                End If


                ' Progress update. contatoredoc counts the rows that reached this point and is
                ' shown with D8 against documentitotalisuldb, so 42 appears as 00000042. The found
                ' figure reads ListView1.Items.Count, so it includes any items listed before this
                ' call.
                contatoredoc += 1

                tot_file_esaminati.Text = "File esaminati dalla ricerca ( " & contatoredoc.ToString("D8") & "/" & documentitotalisuldb.ToString("D8") & " )"
                totale_documenti_trovati.Text = "File trovati dalla ricerca ( " & ListView1.Items.Count.ToString("D8") & " )"
                loading.Pausa(900)
                ' The row advances here; evitante comes after this line, so rows the filters
                ' already advanced are not moved twice.
                rscerca.MoveNext()
evitante:
            Loop


        Catch ex As Exception

        Finally
            Try
                ' State is a bit mask, so adStateOpen is tested with And. Closing only what is
                ' open avoids errors when the query never opened, and any remaining close error is
                ' ignored.
                If (rscerca.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then rscerca.Close()
                If (cnsearch.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then cnsearch.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

End Class
