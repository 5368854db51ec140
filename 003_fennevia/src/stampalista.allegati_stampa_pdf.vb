' Lists a document's attachments in ListView1 and exports the list's rows to stampa.html or
' stampa.pdf in the folder held in loading.percorsodoc.Text; three combo handlers reset or refill
' the filters. caricaallegati appends one goldenrod row per allegati record under a given group.
' It writes sub-items in a fixed order that both exports read back by index: 0 number, 1 title, 2
' to 5 the folder levels, 6 the document date, 9 the insertion date and 10 the protocol. creahtml
' and creadocumento each show attendere first, send any exception to loading.ScriviLogErroreData
' and the gestione_errore dialog, and close attendere in their Finally block.
Imports iTextSharp
Imports ADODB
Imports System.IO
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class stampalista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one row per allegati record whose id_documento equals id. Each row is labelled with id
    ''' padded to five digits (42 becomes 00042), so an attachment row carries its parent document's
    ''' number, not one of its own. Sub-items: 1 the title after **Allegato**, 7 file, 10 numprot,
    ''' 11 iddicarpetta, all others empty. Errors are not caught and reach the caller.
    ''' </summary>
    Sub caricaallegati(id As Integer, numprot As String, Gruppo As ListViewGroup, iddicarpetta As Integer, file As String)
        Dim connessione As New ADODB.Connection
        Dim rs_allegato As New ADODB.Recordset
        Dim query As String
        connessione.ConnectionString = loading.stringa_connect_db
        ' The connection opens before Try, so a failed Open propagates without reaching the
        ' Finally; once it is open, the Finally closes it.
        connessione.Open()
        Try
        query = "Select * From allegati where id_documento =" & id

        rs_allegato.Open(query, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Do While Not rs_allegato.EOF
            Dim itemx As ListViewItem
            Dim estensione As String
            ' The key is the stored path's extension in lower case, so report.PDF gives .pdf; the
            ' row uses the same key as its image, so every attachment with one extension shares
            ' one image.
            estensione = Path.GetExtension(loading.percorsodoc.Text & "\" & rs_allegato.Fields("percorso_allegato").Value.ToString).ToLower
            ' An icon is loaded only the first time an extension is met; later rows reuse the
            ' entry already in principale.mImageList.
            If principale.mImageList.Images.ContainsKey(Path.GetExtension(loading.percorsodoc.Text & "\" & rs_allegato.Fields("percorso_allegato").Value.ToString)) = False Then
                ' The icon is looked up under the program folder as icon\icons\ plus the extension
                ' without its dot plus .png, so .pdf looks for pdf.png.
                If System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & rs_allegato.Fields("percorso_allegato").Value.ToString).ToLower.Replace(".", "") & ".png") = True Then
                    If principale.mImageList.Images.ContainsKey(estensione) = False Then
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & rs_allegato.Fields("percorso_allegato").Value.ToString).ToLower.Replace(".", "") & ".png"))
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & rs_allegato.Fields("percorso_allegato").Value.ToString).ToLower.Replace(".", "") & ".png"))
                    End If
                Else
                    ' With no matching icon, estensionenonpresente.png is registered under the
                    ' extension's key, so the row still gets an image.
                    If principale.mImageList.Images.ContainsKey(estensione) = False Then
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                    End If
                End If
            End If
            itemx = ListView1.Items.Add(id.ToString("D5"), estensione)
            itemx.SubItems.Add("**Allegato** " & rs_allegato.Fields("titoloallegato").Value.ToString)
            itemx.SubItems.Add("")
            itemx.SubItems.Add("")
            itemx.SubItems.Add("")
            itemx.SubItems.Add("")
            itemx.SubItems.Add("")
            itemx.SubItems.Add(file)
            itemx.SubItems.Add("")
            itemx.SubItems.Add("")
            itemx.SubItems.Add(numprot)
            itemx.SubItems.Add(iddicarpetta)
            itemx.Group = Gruppo
            ' Colours every sub-item across the list's columns so attachment rows stand out in
            ' goldenrod.
            For indexSubitems As Integer = 0 To ListView1.Columns.Count - 1
                itemx.SubItems(indexSubitems).BackColor = Color.Goldenrod
            Next
            rs_allegato.MoveNext()
        Loop
        Finally
            ' The recordset is closed only if open, because the query may have failed before
            ' opening it, and ADO raises an error on closing a closed recordset.
            If rs_allegato.State = ADODB.ObjectStateEnum.adStateOpen Then rs_allegato.Close()
            connessione.Close()
        End Try
    End Sub

    ''' <summary>
    ''' This handler and the next only call ordinevisualizzazione, so a change in either combo takes
    ''' the same path.
    ''' </summary>
    Private Sub ordinaper_SelectedIndexChanged(sender As Object, e As EventArgs)
        ordinevisualizzazione()
    End Sub

    Private Sub ordinedivisualizzazione_SelectedIndexChanged(sender As Object, e As EventArgs)
        ordinevisualizzazione()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_categorie.SelectedIndexChanged
        ' For either placeholder entry, the three dependent combos are emptied and the two
        ' fascicolo combos disabled, while combo_sottocarpetta stays enabled; any other text
        ' reloads the sub-folders.
        If combo_categorie.Text = "Seleziona una Categoria" Or combo_categorie.Text = "Tutte le carpette" Then
            combo_sottocarpetta.Items.Clear()
            combo_fascicoli.Items.Clear()
            combo_fascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            combo_sottofascicoli.Enabled = False
            Exit Sub
        End If
        caricasottocarpette()
    End Sub
    ''' <summary>
    ''' Writes a header block and one seven-cell row per ListView1 item to stampa.html, first
    ''' removing any earlier stampa.html and stampa.pdf.
    ''' </summary>
    Public Sub creahtml()
        attendere.Show()
        loading.Pausa(4000)
        Try
            If File.Exists(loading.percorsodoc.Text & "\stampa.html") Then
                ' The file goes to the recycle bin; with ThrowException, a user cancel raises an
                ' exception that the Catch below logs and shows, and no HTML is written.
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.html", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            If File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            Dim strDrive As String

            strDrive = Application.StartupPath.Substring(0, 3)
            Dim words1() As String = strDrive.Split(New Char() {"\"c})
            ' File.Create replaces any file still present, and Encoding.UTF8 makes the writer put
            ' a byte-order mark before the markup.
            Dim writer As New StreamWriter(File.Create(loading.percorsodoc.Text & "\stampa.html"), System.Text.Encoding.UTF8)
            writer.WriteLine("<html>")
            writer.WriteLine("<body><div align='center'><table border='0' width='43%' cellspacing='0' cellpadding='0' height='343'><tr><td height='65'><p align='center' style='margin-top: 0; margin-bottom: 0'><b>")
            ' The header shows the executable's file version, the count in totale_item and today's
            ' date in the system short format.
            writer.WriteLine("<font size='6'>Report Documenti</font></b></p><p style='margin-top: 0; margin-bottom: 0' align='center'>Fennevia Software Documentale<p style='margin-top: 0; margin-bottom: 0' align='center'>Versione " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            writer.WriteLine("</p><center>Documenti totali : " & totale_item.Text & "</center><p style='margin-top: 0; margin-bottom: 0' align='center'>" & FormatDateTime(Now, DateFormat.ShortDate))
            writer.WriteLine("</td></tr><tr><td><div align='center'><table border='1' width='708' style='border-collapse: collapse' bordercolor='#808080' height='56'>")
            ' A heading row of seven columns, then a blank six-cell row that separates headings
            ' from data.
            writer.WriteLine("<tr>")
            writer.WriteLine("<td height='32' width='100' bgcolor='#E2E2E2'><p style='margin-top: 0; margin-bottom: 0' align='center'><p align='center'><b>N.Doc</b></td><td height='32' width='287'><p align='left'><b>&nbsp;Titolo documento</b></td>")
            writer.WriteLine("<td height='32' width='151' bgcolor='#F0F8FF'><p align='center'><b>&nbsp;Carpetta</b></td>")
            writer.WriteLine("<td height='32' width='151' bgcolor='#F0F4CF'><p align='center'><b>&nbsp;Sotto Carpetta</b></td>")
            writer.WriteLine("<td height='32' width='151' bgcolor='#F0F4BF'><p align='center'><b>&nbsp;Fascicolo</b></td>")
            writer.WriteLine("<td height='32' width='151' bgcolor='#F0F4BF'><p align='center'><b>&nbsp;Sotto Fascicolo</b></td>")
            writer.WriteLine("<td height='32' width='111' bgcolor='#E2E2E2'><p align='center'><b>&nbsp;Data</b></td>")
            writer.WriteLine("</tr><tr>")
            writer.WriteLine("<td width='100' bgcolor='#E2E2E2' height='24'>&nbsp;</td>")
            writer.WriteLine("<td width='254' height='24'>&nbsp;</td>")
            writer.WriteLine("<td width='151' height='24' bgcolor='#F0F8FF'>&nbsp;</td>")
            writer.WriteLine("<td width='151' height='24' bgcolor='#F0F4CF'>&nbsp;</td>")
            writer.WriteLine("<td width='151' height='24' bgcolor='#F0F4BF'>&nbsp;</td>")
            writer.WriteLine("<td width='111' height='24' bgcolor='#E2E2E2'>&nbsp;</td>")
            writer.WriteLine("</tr>")
            For i As Integer = 0 To ListView1.Items.Count - 1
                Dim titolodoc As String = ListView1.Items(i).SubItems(1).Text
                ' Angle brackets are stripped from the title only, so a<b>c prints as abc and
                ' cannot open a tag; the other cells are written unchanged.
                titolodoc = Regex.Replace(titolodoc, "<", "")
                titolodoc = Regex.Replace(titolodoc, ">", "")
                writer.WriteLine("<tr>")
                ' Sub-items 0 to 6 fill the seven columns in order; an attachment row shows its
                ' padded number, its **Allegato** title and five empty cells.
                writer.WriteLine("<td width='100' bgcolor='#E2E2E2' height='24'><p align='center'><p align='center'>" & ListView1.Items(i).SubItems(0).Text & "</td>")
                writer.WriteLine("<td width='254' height='24'>" & titolodoc & "</td>")
                writer.WriteLine("<td width='151' height='24' bgcolor='#F0F8FF'><p align='center'>" & ListView1.Items(i).SubItems(2).Text & "</td>")
                writer.WriteLine("<td width='151' height='24' bgcolor='#F0F4CF'><p align='center'>" & ListView1.Items(i).SubItems(3).Text & "</td>")
                writer.WriteLine("<td width='151' height='24' bgcolor='#F0F4BF'><p align='center'>" & ListView1.Items(i).SubItems(4).Text & "</td>")
                writer.WriteLine("<td width='111' height='24' bgcolor='#E2E2E2'><p align='center'>" & ListView1.Items(i).SubItems(5).Text & "</td>")
                writer.WriteLine("<td width='111' height='24' bgcolor='#E2E2E2'><p align='center'>" & ListView1.Items(i).SubItems(6).Text & "</td>")
                writer.WriteLine("</tr>")
            Next
            writer.WriteLine("<tr>")
            writer.WriteLine("</table></div></td></tr></table></div><br>")
            writer.WriteLine("</body></html>")
            writer.Flush()
            ' Closing the writer releases stampa.html before the existence wait and the two
            ' loading.Pausa calls that follow.
            writer.Close()
            Do Until File.Exists(loading.percorsodoc.Text & "\stampa.html")
            Loop
            loading.Pausa(900)
            loading.Pausa(9000)

        Catch ex As Exception
            ' Two separator lines frame the message and the stack trace with its spaces removed,
            ' each tagged with principale.label_txt_user.Text; the same text then fills
            ' gestione_errore's two boxes and the dialog is shown modally.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Runs on both success and failure, so attendere closes either way.
            attendere.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Builds an eight-column table from ListView1, then writes stampa.pdf on A4 with the logo, a
    ''' centred header block and the table.
    ''' </summary>
    Public Sub creadocumento()
        attendere.Show()
        Try
            ' Any failure here, a cancel included, is ignored; FileMode.Create below replaces the
            ' file anyway if it still exists and is not locked.
            If File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
        Catch ex As Exception
        End Try
        loading.Pausa(9000)
        Try
            Dim pdftable As New iTextSharp.text.pdf.PdfPTable(8)
            ' At 130% the table is wider than the text area: A4 is 595 points wide, less 200 of
            ' margins leaves 395, and 130% of that is 513.5, so the centred table reaches about 59
            ' points into each side margin.
            pdftable.WidthPercentage = 130
            ' Relative widths summing to 10300: N.Doc gets about 5.8%, each of the five middle
            ' columns about 15.5% and each date column about 8.3%.
            Dim fl As Single() = New Single() {600, 1600, 1600, 1600, 1600, 1600, 850, 850}
            pdftable.SetWidths(fl)
            ' ALIGN_CENTER centers the table, as it centers the image and paragraphs below.
            pdftable.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
            Dim fontcolonna As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Arial", 8, iTextSharp.text.Font.BOLD)
            ' Cells fill the table row by row, eight to a row. These headings make the first row
            ' and each loop pass adds exactly eight, so one cell more or less would shift every
            ' later value into the wrong column.
            pdftable.AddCell(New iTextSharp.text.Phrase("N.Doc", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Nome Documento", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Carpetta", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Sottocarpetta", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Fascicolo", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Sottofascicolo", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Data Doc.", fontcolonna))
            pdftable.AddCell(New iTextSharp.text.Phrase("Data Ins.", fontcolonna))
            pdftable.SpacingAfter = 10
            Dim fontriga As iTextSharp.text.Font = iTextSharp.text.FontFactory.GetFont("Arial", 7, iTextSharp.text.Font.NORMAL)
            fontriga.Color = iTextSharp.text.BaseColor.DarkGray
            For i As Integer = 0 To ListView1.Items.Count - 1
                Dim titolodoc As String = ListView1.Items(i).SubItems(1).Text
                titolodoc = Regex.Replace(titolodoc, "<", "")
                titolodoc = Regex.Replace(titolodoc, ">", "")
                ' Joins number and protocol, so item 00042 with sub-item 10 set to 123 prints
                ' 00042 - prot.123. The last cell reads sub-item 9 and skips 7 and 8, so
                ' attachment rows show an empty insertion date.
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(0).Text & " - prot." & ListView1.Items(i).SubItems(10).Text, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(titolodoc, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(2).Text, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(3).Text, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(4).Text, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(5).Text, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(6).Text, fontriga))
                pdftable.AddCell(New iTextSharp.text.Phrase(ListView1.Items(i).SubItems(9).Text, fontriga))
            Next
            ' A4 with 100-point left and right margins and 25-point top and bottom ones.
            Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 100.0F, 100.0F, 25.0F, 25.0F)
            Dim bwriter As iTextSharp.text.pdf.PdfWriter
            ' FileShare.None keeps other processes from opening stampa.pdf while it is written.
            Dim fstream As New FileStream(loading.percorsodoc.Text & "\stampa.pdf", System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.None)
            Try
            ' GetInstance ties doc to the stream and must precede doc.Open; everything added after
            ' Open goes into the file in order.
            bwriter = iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fstream)
            doc.Open()

            Dim img As iTextSharp.text.Image
            ' The logo is the program's own, as in the other list exports: the remote one of the
            ' vendor's site can't be reached, and the export stopped on it.
            img = iTextSharp.text.Image.GetInstance(Application.StartupPath & "\icon\icone_grandi\icon_fennevia.png")
            img.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            ' Drawn at half its original size, centred above the title.
            img.ScalePercent(50)
            doc.Add(img)


            ' The title keeps the paragraph's default font size, while the lines below are set to
            ' 7 and the date to 5.
            Dim titolo As New iTextSharp.text.Paragraph("REPORT DOCUMENTI")
            titolo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            doc.Add(titolo)
            Dim sottotitolo As New iTextSharp.text.Paragraph("Fennevia Software Documentale")
            sottotitolo.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            sottotitolo.Font.Size = 7
            doc.Add(sottotitolo)
            Dim versionedoc As New iTextSharp.text.Paragraph("Versione " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            versionedoc.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            versionedoc.Font.Size = 7
            doc.Add(versionedoc)
            Dim totale_doc As New iTextSharp.text.Paragraph("Documenti Totali : " & totale_item.Text)
            totale_doc.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            totale_doc.Font.Size = 7
            doc.Add(totale_doc)
            Dim dataoggi As New iTextSharp.text.Paragraph(FormatDateTime(Now, DateFormat.ShortDate))
            dataoggi.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            dataoggi.Font.Size = 5
            doc.Add(dataoggi)
            ' A blank line between the header block and the table.
            doc.Add(iTextSharp.text.Chunk.NEWLINE)
            doc.Add(pdftable)
            ' A normal Close finishes the PDF, so the Finally below finds doc closed and only
            ' closes the stream.
            doc.Close()
            Finally
                ' If an exception left the document open, it is closed here and any error from
                ' that close is swallowed, so the stream still closes and the first exception
                ' reaches the outer Catch.
                If doc.IsOpen() Then
                    Try
                        doc.Close()
                    Catch
                    End Try
                End If
                fstream.Close()
            End Try
            ' The PDF library leaves the file stream open on Close, so the copy, the mail or the
            ' next export would find stampa.pdf locked.
            fstream.Close()
            ' Waits until stampa.pdf is visible, then makes one more loading.Pausa call.
            Do Until File.Exists(loading.percorsodoc.Text & "\stampa.pdf")
            Loop
            loading.Pausa(9000)
        Catch ex As Exception
            ' The same logging and error dialog as in creahtml.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            attendere.Close()
        End Try
    End Sub

End Class
