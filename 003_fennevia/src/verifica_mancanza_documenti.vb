' Lists the documents and attachments recorded in the Access database whose files are not present
' in the documents folder, and exports that list as a PDF report. On load the form builds nine
' list columns and calls caricadadb. That method reads the document and attachment rows, marks
' whether each file exists, drops the rows whose file was found, and turns folder ids into names.
' Button1 then has creadocumento write stampa.pdf from the remaining rows and passes the path to
' ApriIndirizzo. The subitem order of listview1 is the contract shared by loading, filtering and
' printing, and both the database path and the documents folder are read from text boxes on the
' loading form.
Imports System.Text.RegularExpressions
Imports ADODB
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports System.IO

Public Class verifica_mancanza_documenti

    Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape is compared as a character because KeyPressEventArgs carries a Char, not a Keys
        ' value.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Fills listview1 with one row per document and one per attachment, and keeps only the rows
    ''' whose file is missing. Each row's subitems are: 0 id, 1 description, 2 category, 3 to 5 the
    ''' folder ids (later names), 6 date, 7 file name relative to the documents folder, and 8 the
    ''' hidden "si"/"no" result.
    ''' </summary>
    Sub caricadadb()

        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset

        Try
            attendere.Show()

            cn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & loading.percorsodatabase.Text & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER"
            cn.Open()

            ' Memo and Eventi da ricordare entries are excluded here and again in the attachment
            ' query, so they are never checked for a file.
            Dim sql = "Select * From doc where not categorie= 'Memo' and not categorie= 'Eventi da ricordare' ORDER BY documento ASC"
            rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            While rs.EOF <> True

                ' Items.Add puts the id into SubItems(0), so every later Add lands at the next
                ' index; reordering these lines would shift every index used below and in
                ' creadocumento.
                Dim ss As ListViewItem = listview1.Items.Add(rs.Fields("id").Value, 0)
                ss.SubItems.Add(rs.Fields("descrizione").Value)
                ss.SubItems.Add(rs.Fields("categorie").Value)
                ss.SubItems.Add(rs.Fields("id_associato").Value)
                ss.SubItems.Add(rs.Fields("id_fascicolo").Value)
                ss.SubItems.Add(rs.Fields("id_sottofascicolo").Value)
                ss.SubItems.Add(rs.Fields("data").Value)
                ss.SubItems.Add(rs.Fields("documento").Value)
                ' Placeholder for subitem 8, which the existence check fills in; without it,
                ' setting SubItems(8).Text would be out of range.
                ss.SubItems.Add("")
                rs.MoveNext()

            End While
            rs.Close()

            ' An inner join, so only documents that have attachments produce rows here; a document
            ' with two attachments gets two extra rows, each carrying the same doc id but a
            ' different file path.
            sql = "Select * From allegati INNER JOIN doc ON allegati.id_documento=doc.id where not categorie= 'Memo' and not categorie= 'Eventi da ricordare' ORDER BY percorso_allegato ASC"
            rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
            While rs.EOF <> True
                ' The id is read as doc.id because the join returns columns from both tables.
                Dim ss As ListViewItem = listview1.Items.Add(rs.Fields("doc.id").Value, 0)
                ss.SubItems.Add(rs.Fields("descrizione").Value)
                ss.SubItems.Add(rs.Fields("categorie").Value)
                ss.SubItems.Add(rs.Fields("id_associato").Value)
                ss.SubItems.Add(rs.Fields("id_fascicolo").Value)
                ss.SubItems.Add(rs.Fields("id_sottofascicolo").Value)
                ss.SubItems.Add(rs.Fields("data").Value)
                ss.SubItems.Add(rs.Fields("percorso_allegato").Value)
                ss.SubItems.Add("")
                rs.MoveNext()
            End While
            rs.Close()

            ' This inner handler logs a failed file check separately and leaves through Exit Sub,
            ' which still runs the outer Finally and closes the recordset and connection.
            Try
                For i = 0 To listview1.Items.Count - 1

                    loading.Pausa(9000)

                    ' The stored name is appended to the folder with a backslash, so a value that
                    ' already starts with a backslash, or an empty one, produces a different path
                    ' from the one intended.
                    If System.IO.File.Exists(loading.percorsodoc.Text & "\" & listview1.Items(i).SubItems(7).Text) Then
                        listview1.Items(i).SubItems(8).Text = "si"
                    Else
                        listview1.Items(i).SubItems(8).Text = "no"
                    End If
                Next
            Catch ex As Exception
                attendere.Close()
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                loading.ScriviLogErroreData("  *** Verifica documenti mancanti ", False)
                loading.ScriviLogErroreData("  - Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", String.Empty).Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                Exit Sub
            End Try

            ' indice follows the current position while items are removed, and gg only counts one
            ' pass per original row. Example with results si, no, si: row 0 is removed and indice
            ' goes back to 0; the "no" row now at 0 is kept and indice becomes 1; the last "si",
            ' now at 1, is removed; one "no" row remains.
            Dim indice As Integer = 0
            For gg = 0 To listview1.Items.Count - 1
                If listview1.Items(indice).SubItems(8).Text = "si" Then
                    listview1.Items(indice).Remove()
                    ' Stepping back makes the next pass re-read this slot, which now holds the
                    ' item that followed the removed one.
                    indice = indice - 1
                End If
                indice = indice + 1
            Next


            For i = 0 To listview1.Items.Count - 1
                ' The ids are resolved only after filtering, so queries run just for the missing
                ' rows. Each pass replaces the id with a name, so these loops must run once; a
                ' second CInt on a name would throw. An id of 0 means no folder and becomes blank;
                ' an id whose row no longer exists keeps its number.
                If Not CInt(listview1.Items(i).SubItems(3).Text) = 0 Then
                    loading.Pausa(1)
                    sql = "Select * From carpette where id=" & CInt(listview1.Items(i).SubItems(3).Text)
                    rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rs.EOF Then listview1.Items(i).SubItems(3).Text = rs.Fields("nomecarpetta").Value
                    rs.Close()
                Else
                    listview1.Items(i).SubItems(3).Text = ""
                End If
            Next

            ' This loop does the same lookup for subitem 4 against the fascicolo table. Like the
            ' carpette loop it reuses rs and closes it after every single-row query, because rs
            ' must be closed before it can be opened again.
            For i = 0 To listview1.Items.Count - 1
                If Not CInt(listview1.Items(i).SubItems(4).Text) = 0 Then
                    loading.Pausa(1)
                    sql = "Select * From fascicolo where id=" & CInt(listview1.Items(i).SubItems(4).Text)
                    rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rs.EOF Then listview1.Items(i).SubItems(4).Text = rs.Fields("nomefascicolo").Value
                    rs.Close()

                Else
                    listview1.Items(i).SubItems(4).Text = ""
                End If
            Next

            ' This is the same pattern for subitem 5 against sottofascicolo; a blank or
            ' non-numeric id makes CInt throw, and the outer handler catches it.
            For i = 0 To listview1.Items.Count - 1
                If Not CInt(listview1.Items(i).SubItems(5).Text) = 0 Then
                    loading.Pausa(1)
                    sql = "Select * From sottofascicolo where id=" & CInt(listview1.Items(i).SubItems(5).Text)
                    rs.Open(sql, cn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockOptimistic)
                    If Not rs.EOF Then listview1.Items(i).SubItems(5).Text = rs.Fields("nomesottofascicolo").Value
                    rs.Close()
                Else
                    listview1.Items(i).SubItems(5).Text = ""
                End If
            Next

            cn.Close()

            ' The count is taken after filtering, so it shows only the rows whose file is missing.
            totale.Text = "Documenti mancanti nella cartella ( " & listview1.Items.Count & " )"

            attendere.Close()

        Catch ex As Exception
            attendere.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            loading.ScriviLogErroreData("  *** Documenti mancanti ", False)
            loading.ScriviLogErroreData("  - Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", String.Empty).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        Finally
            ' Closes the recordset and connection only when they are still open, which covers any
            ' exception raised between Open and the normal Close calls.
            If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
            If cn.State <> ObjectStateEnum.adStateClosed Then cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes stampa.pdf in the documents folder: a logo, title lines and the total, followed by
    ''' one eight-cell table row per list row, using subitems 0 to 7. The hidden result column is
    ''' left out. Errors are shown and logged here rather than passed to the caller.
    ''' </summary>
    Sub creadocumento()

        attendere.Show()
        loading.Pausa(9000)

        Try
            ' The old report goes to the recycle bin; any failure is swallowed because
            ' FileMode.Create below overwrites the file in any case.
            If System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
        Catch ex As Exception

        End Try

        loading.Pausa(9000)

        Dim pagina As Document = Nothing
        Dim stream As FileStream = Nothing

        Try

            ' There are eight columns, so the eight header cells form exactly one row, and each
            ' list item must add exactly eight cells to keep later rows aligned.
            Dim tabella As PdfPTable = New PdfPTable(8)
            tabella.WidthPercentage = 100

            ' The widths are relative: they sum to 12000, so the number column takes 800/12000,
            ' about 6.7 percent of the page width, and the description takes about 21.7 percent.
            Dim w As Single() = {800.0F, 2600.0F, 1600.0F, 1600.0F, 1600.0F, 1600.0F, 1200.0F, 1200.0F}
            tabella.SetWidths(w)
            tabella.HorizontalAlignment = Element.ALIGN_CENTER

            Dim font As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Arial", 8, iTextSharp.text.Font.BOLD)
            tabella.AddCell(New Phrase("N.Doc", font))
            tabella.AddCell(New Phrase("Nome Documento", font))
            tabella.AddCell(New Phrase("Carpetta", font))
            tabella.AddCell(New Phrase("Sotto Carpetta", font))
            tabella.AddCell(New Phrase("Fascicolo", font))
            tabella.AddCell(New Phrase("Sotto Fascicolo", font))
            tabella.AddCell(New Phrase("Data", font))
            tabella.AddCell(New Phrase("Nome File", font))

            Dim font7 As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Arial", 7, iTextSharp.text.Font.NORMAL)

            For livellouno = 0 To Me.listview1.Items.Count - 1
                Dim prelevascritta As String = Me.listview1.Items(livellouno).SubItems(1).Text
                ' Angle brackets are stripped from the description before it goes into the cell.
                ' Both patterns are literal characters, so only those two characters are removed.
                prelevascritta = Regex.Replace(prelevascritta, "<", "").ToString
                prelevascritta = Regex.Replace(prelevascritta, ">", "").ToString
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(0).Text, font7))
                tabella.AddCell(New Phrase(prelevascritta, font7))
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(2).Text, font7))
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(3).Text, font7))
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(4).Text, font7))
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(5).Text, font7))
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(6).Text, font7))
                tabella.AddCell(New Phrase(Me.listview1.Items(livellouno).SubItems(7).Text, font7))
            Next

            ' These margins are in points, 100 left and right and 25 top and bottom, so the table
            ' fills the narrower text area because WidthPercentage is 100.
            pagina = New Document(PageSize.A4, 100.0F, 100.0F, 25.0F, 25.0F)

            ' FileShare.None keeps the file exclusive while it is being written, so the stream
            ' must be closed before anything else can open the report.
            stream = New FileStream(loading.percorsodoc.Text & "\stampa.pdf", FileMode.Create, FileAccess.Write, FileShare.None)
            PdfWriter.GetInstance(pagina, stream)

            pagina.Open()

            ' add a image
            Dim jpg As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Application.StartupPath & "\icon\icone_grandi\icon_fennevia.png")
            jpg.Alignment = Element.ALIGN_CENTER
            pagina.Add(jpg)

            Dim p As New iTextSharp.text.Paragraph("REPORT DOCUMENTI MANCANTI")
            p.Alignment = Element.ALIGN_CENTER
            pagina.Add(p)

            Dim p1 As New iTextSharp.text.Paragraph("Fennevia Software Documentale")
            p1.Alignment = Element.ALIGN_CENTER
            p1.Font.Size = 7
            pagina.Add(p1)

            ' This total is the filtered row count, so it matches the form's totale label.
            Dim p2 As New iTextSharp.text.Paragraph("Documenti Totali : " & Me.listview1.Items.Count)
            p2.Alignment = Element.ALIGN_CENTER
            p2.Font.Size = 7
            pagina.Add(p2)

            Dim p3 As New iTextSharp.text.Paragraph(FormatDateTime(Now, DateFormat.ShortDate))
            p3.Alignment = Element.ALIGN_CENTER
            p3.Font.Size = 5
            pagina.Add(p3)

            pagina.Add(Chunk.NEWLINE)
            pagina.Add(tabella)
            pagina.Close()
            ' The PDF library leaves the file stream open on Close, and stampa.pdf stayed locked.
            stream.Close()

            'attende lo stato di esistenza del file fino a validazione
            Do Until System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf")
            Loop

            loading.Pausa(9000)
        Catch ex As Exception
            attendere.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            loading.ScriviLogErroreData("  *** Documenti Mancanti ", False)
            loading.ScriviLogErroreData("  - Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", String.Empty).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        Finally
            ' Runs only when an exception stopped the document before its normal Close; errors
            ' from a second Close are ignored so that the stream can still be released.
            If pagina IsNot Nothing AndAlso pagina.IsOpen() Then
                Try
                    pagina.Close()
                Catch
                End Try
            End If
            ' Releasing the stream here frees stampa.pdf on the error path; after the normal Close
            ' it has no further effect.
            If stream IsNot Nothing Then stream.Dispose()
            attendere.Close()
        End Try

    End Sub

    Private Sub visualizza_fascicoli_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' The title is centred horizontally only after the state change, using integer division:
        ' with a parent 800 wide and a title 200 wide, Left becomes 400 - 100 = 300.
        Me.titolo_form.Left = (Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2)
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Errors from hiding a form that is already closed are ignored.
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub


    Private Sub verifica_documenti_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Aggiunge colonne al ListView
        listview1.Columns.Add("N°", 50, HorizontalAlignment.Center)
        listview1.Columns.Add("Titolo del documento  (Click per ordinare)", 270, HorizontalAlignment.Left)
        listview1.Columns.Add("Carpetta principale", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Sotto Carpetta", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Fascicolo", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Sotto Fascicolo", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Data Inserimento", 102, HorizontalAlignment.Center)
        listview1.Columns.Add("Nome File", 300, HorizontalAlignment.Center)
        listview1.Columns.Add("Esito", 0, HorizontalAlignment.Center)

        ' The list is filled before the old report is removed, and before the colours and title
        ' layout below are applied.
        caricadadb()

        loading.Pausa(9000)

        Try

            If System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If

        Catch ex As Exception

        End Try

        ' Each theme component is raised by 35. Color.FromArgb throws if a result exceeds 255, so
        ' the base colours from loading must stay at or below 220 for this Load to finish.
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        Button1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Me.titolo_form.Left = (Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2)
        ' The title is centred both ways inside its parent here, while the double-click handler
        ' recentres only the horizontal position.
        Me.titolo_form.Top = (Me.titolo_form.Parent.Height \ 2) - (Me.titolo_form.Height \ 2)
        Me.titolo_form.ForeColor = Color.White

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub bt_ingrandisciform_Click(sender As Object, e As EventArgs)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' creadocumento handles its own errors, so the path is passed on whether or not generation
        ' succeeded. This handler only covers failures raised by ApriIndirizzo.
        creadocumento()
        Try
            ApriIndirizzo(loading.percorsodoc.Text & "\stampa.pdf")
        Catch ex As Exception
            attendere.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            loading.ScriviLogErroreData("  *** Documenti Mancanti ", False)
            loading.ScriviLogErroreData("  - Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", String.Empty).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    Private Sub GroupBox3_Enter(sender As Object, e As EventArgs) Handles GroupBox3.Enter

    End Sub

    Private Sub Listview1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listview1.SelectedIndexChanged

    End Sub

    Private Sub listview1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles listview1.MouseDoubleClick

        ' Opens a new visualizza window under the same MDI parent, and identifies this form to it
        ' only through the page string.
        Dim visualizza = New visualizza()
        visualizza.MdiParent = Me.MdiParent
        visualizza.page = "verifica_mancanza_documenti"
        visualizza.Show()

    End Sub

    Private Sub sopra_MouseClick(sender As Object, e As MouseEventArgs)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub listview1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles listview1.ColumnClick
        ' Sorting is delegated to loading.ordina_listview together with the clicked column.
        loading.ordina_listview(listview1, e)
    End Sub

End Class
