' Lets the user merge several PDF documents of the current category into one new PDF, which is
' then saved and registered in the doc table. On load, caricacat fills ListView1, and the user
' moves items into ListView2 by double-click or drag and reorders them from the context menu.
' conta keeps the save button's counter and enabled state in step with ListView2. Both lists use
' the same item layout, and the drag handlers share the lvi field. Button1_Click passes
' ListView2's paths in display order to MergePdfFiles, adds the new record, and can delete the
' source records and files.
Imports System.Drawing
Imports System.IO
Imports System.Windows
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.ComponentModel.DataAnnotations
Imports System.Runtime.CompilerServices
Imports System.Collections.Generic


Imports System.Linq.Enumerable

Imports System.Windows.Forms
Imports Bunifu
Imports BunifuAnimatorNS
Imports System.Web
Imports System.Text

Public Class mergefile
    ''' <summary>
    ''' Clone of the item being dragged, set by whichever ItemDrag handler started the drag. The
    ''' DragDrop handlers read this field rather than e.Data, so a drop always inserts the item from
    ''' the most recent drag.
    ''' </summary>
    Dim lvi As ListViewItem


    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    ''' <summary>
    ''' Moves the first selected ListView2 item down one place and keeps it selected. Removing it
    ''' and then inserting it at its old index + 1 does this: with A,B,C and B selected, removal
    ''' leaves A,C and inserting at 2 gives A,C,B. Nothing moves when the last item is selected, and
    ''' nothing happens at all when nothing is selected. Exceptions are swallowed.
    ''' </summary>
    Private Sub sotto()
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Return
            End If
            Dim selectedItem As ListViewItem = ListView2.SelectedItems(0)
            Dim nextIndex As Integer = selectedItem.Index + 1
            If nextIndex < ListView2.Items.Count Then
                ListView2.Items.Remove(selectedItem)
                ListView2.Items.Insert(nextIndex, selectedItem)
                ' Clears the selection and selects the new index, so repeated clicks keep moving
                ' the same item.
                ListView2.SelectedIndices.Clear()
                ListView2.SelectedIndices.Add(nextIndex)
                selectedItem.Focused = True
            End If
            ListView2.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of sotto that moves the selected item up one place. With A,B,C and B selected,
    ''' removal leaves A,C and inserting at 0 gives B,A,C. The first item stays where it is.
    ''' </summary>
    Private Sub sopra1()
        Try
            If ListView2.SelectedItems.Count = 0 Then
                Return
            End If
            Dim selectedItem As ListViewItem = ListView2.SelectedItems(0)
            Dim previousIndex As Integer = selectedItem.Index - 1
            If previousIndex >= 0 Then
                ListView2.Items.Remove(selectedItem)
                ListView2.Items.Insert(previousIndex, selectedItem)
                ListView2.SelectedItems.Clear()
                ListView2.SelectedIndices.Add(previousIndex)
                selectedItem.Focused = True
            End If
            ListView2.Focus()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills ListView1 with the documents of the category held in principale.appoggiocategoria
    ''' whose id_associato and id_fascicolo are both 0. Only documents whose extension is exactly
    ''' ".pdf" are listed. The comparison is case-sensitive. Each item's text holds three lines:
    ''' description, date and size. Sub-items 1–4 hold the full path (percorsodoc + "\" + file
    ''' name), the stored file name, the record id and the crypt flag, and every other handler in
    ''' the form relies on those positions.
    ''' </summary>
    Sub caricacat()
        Dim con As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            Dim strSQL As String
            Dim filesize As Object
            Dim encryption As Object
            con = New ADODB.Connection
            rs = New ADODB.Recordset
            con.ConnectionString = loading.stringa_connect_db
            con.Open()
            strSQL = "Select * From doc where (categorie= ? and id_associato=0 and id_fascicolo=0 ) ORDER BY Descrizione Asc"

            Dim categoria As String = principale.appoggiocategoria & ""
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = con
            cmd.CommandText = strSQL
            ' The parameter size is at least 1, so an empty category still yields a valid
            ' parameter definition.
            cmd.Parameters.Append(cmd.CreateParameter("categorie", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, categoria.Length), categoria))

            rs.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While (Not rs.EOF())
                If Path.GetExtension(rs.Fields("documento").Value) = ".pdf" Then
                    ' Size text stays empty when the file is missing from the document folder.
                    filesize = ""
                    If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) Then
                        If File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) = True Then

                            Dim infofile As IO.FileInfo = My.Computer.FileSystem.GetFileInfo(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value)
                            filesize = loading.ritornadimensione(infofile.Length, 1)
                        End If
                    End If


                    ' Encrypted documents get image 2 (the lock variant) and plain ones get image
                    ' 0. Both are the ListView1 indexes.
                    If rs.Fields("crypt").Value = True Then
                        encryption = 2
                    Else
                        encryption = 0
                    End If
                    Dim lvi As ListViewItem = ListView1.Items.Add(rs.Fields("descrizione").Value & vbLf & "Data: " & rs.Fields("data").Value & vbLf & "Size: " & filesize.ToString(), encryption)

                    lvi.SubItems.Add(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value)
                    lvi.SubItems.Add(rs.Fields("documento").Value)
                    lvi.SubItems.Add(rs.Fields("id").Value)
                    lvi.SubItems.Add(rs.Fields("crypt").Value)

                End If
                rs.MoveNext()
            End While
            rs.Close()
            con.Close()
            ' Closes the waiting form, which the caller may have shown before loading.
            attendere.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message & "", True)

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)

            loading.ScriviLogErroreData("  ***  ", False)

            ' Closes whichever ADO objects are still open before showing the error, so a failed
            ' read does not leave the connection open.
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If con IsNot Nothing AndAlso con.State <> ADODB.ObjectStateEnum.adStateClosed Then con.Close()
            attendere.Close()
            ' The default form instance is disposed first, so the next access builds a fresh
            ' dialog before its texts are set.
            gestione_errore.Dispose()


            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim


            gestione_errore.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Shows "count/maximum" on the save button, using principale.dimensionimassimeunionefile as
    ''' the maximum. The button is enabled only when ListView2 holds at least two items, because a
    ''' merge needs two or more files.
    ''' </summary>
    Private Sub conta()

        Button1.Text = "&Salva - " & ListView2.Items.Count.ToString & "/" & principale.dimensionimassimeunionefile
        If ListView2.Items.Count >= 2 Then
            Button1.Enabled = True
        Else
            Button1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Starts a drag from ListView1 with a clone of the selected item. If the target reports Copy,
    ''' the original is removed. If a drop handler sets the effect to None, DoDragDrop does not
    ''' return Copy, so the source keeps its item. The count is refreshed either way.
    ''' </summary>
    Private Sub ListView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        lvi = ListView1.SelectedItems.Item(0).Clone()
        If sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem", lvi), DragDropEffects.Copy) = DragDropEffects.Copy Then
            ListView1.SelectedItems.Item(0).Remove()
        End If
        conta()

    End Sub

    Private Sub ListView2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragEnter
        ' Only the ListViewItem format is accepted, so drags from other sources show the no-drop
        ' cursor.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem") = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None

        End If
    End Sub

    ''' <summary>
    ''' Adds the dragged clone to ListView2 unless it is rejected. Items with a lock image (2 or 3)
    ''' are rejected. Items with image 0 are also rejected once ListView2 has reached the maximum
    ''' count. Setting the effect to None makes the source list keep the item. A dropped clone keeps
    ''' its original image index, unlike the double-click path, which switches it.
    ''' </summary>
    Private Sub ListView2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragDrop
        If lvi.ImageIndex = 3 Or lvi.ImageIndex = 2 Then
            e.Effect = DragDropEffects.None
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Prima di unire il documento devi togliere la password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        If lvi.ImageIndex = 0 AndAlso Not (ListView2.Items.Count < principale.dimensionimassimeunionefile) Then
            e.Effect = DragDropEffects.None
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Non puoi inserire altre pagine al documento"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        ListView2.Items.Add(lvi)

    End Sub

    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem") = True Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None

        End If
    End Sub

    ''' <summary>
    ''' Appends the dragged clone back into ListView1 without any check.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        ListView1.Items.Add(lvi)
    End Sub



    ''' <summary>
    ''' Same as ListView1_ItemDrag but for ListView2. Dropping an item back into ListView2 itself
    ''' adds the clone at the end and removes the original, so the item moves to the bottom.
    ''' </summary>
    Private Sub ListView2_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView2.ItemDrag
        lvi = ListView2.SelectedItems.Item(0).Clone()
        If sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem", lvi), DragDropEffects.Copy) = DragDropEffects.Copy Then
            ListView2.SelectedItems.Item(0).Remove()
        End If
        conta()


    End Sub


    Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then Me.Close()
    End Sub

    ''' <summary>
    ''' Both lists sort through the shared loading.ordina_listview helper when a column header is
    ''' clicked.
    ''' </summary>
    Sub ListView1ColumnClick0(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(ListView1, e)
    End Sub
    Sub ListView1ColumnClick1(sender As Object, e As ColumnClickEventArgs) Handles ListView2.ColumnClick
        loading.ordina_listview(ListView2, e)
    End Sub

    ''' <summary>
    ''' Builds one 50×50, 32-bit image list shared by both lists. Index 0 is the plain PDF icon, 1
    ''' the selected-list icon, 2 the locked icon and 3 the locked selected-list icon. The form then
    ''' loads the documents, updates the counter and styles the header. The form stays TopMost only
    ''' while loading.
    ''' </summary>
    Private Sub mergefile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = principale.Icon
        Me.TopMost = True
        Dim miaimagelist As New ImageList
        miaimagelist.ImageSize = New System.Drawing.Size(50, 50)
        miaimagelist.ColorDepth = ColorDepth.Depth32Bit
        ' Aggiungiamo le immagini all'imagelist
        miaimagelist.Images.Add(0, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\vis_pdf.png"))
        miaimagelist.Images.Add(1, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\vis_pdf+.png"))
        miaimagelist.Images.Add(2, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\vis_pdf_lock.png"))
        miaimagelist.Images.Add(3, ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\vis_pdf+_lock.png"))


        ListView2.Columns.Add("Documento finale", 400, HorizontalAlignment.Left)
        ' Zero-width second column, so only the first column is visible.
        ListView2.Columns.Add(" ", 0, HorizontalAlignment.Left)
        ' Associamo l'imagelist alla listview
        ListView1.SmallImageList = miaimagelist
        ListView2.SmallImageList = miaimagelist
        loading.Pausa(0)
        caricacat()
        conta()
        TopMost = False

        ' The guide window opens only when the guida_merge setting in impostazioni.ini is 0. CInt
        ' fails if the value is missing or not numeric.
        If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_merge")) = 0 Then
            guida_merge.Show()
        End If

        sopra.Height = 32
        sopra.BackColor = System.Drawing.Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)


        titolo_form.Font = New System.Drawing.Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title label inside its parent, using integer division.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = System.Drawing.Color.White

    End Sub

    ''' <summary>
    ''' Hides and disposes the form once it is closed, so the next use of the default instance
    ''' builds a new one. Errors are ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()

            Me.Dispose()
            Me.Close()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A right-click opens the list's context menu at the cursor's screen position.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point
            p.X = System.Windows.Forms.Control.MousePosition.X
            p.Y = System.Windows.Forms.Control.MousePosition.Y

            ContextMenuStrip1.Show(p.X, p.Y)
        End If
    End Sub

    Private Sub ListView2_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView2.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim p As Point
            p.X = System.Windows.Forms.Control.MousePosition.X
            p.Y = System.Windows.Forms.Control.MousePosition.Y

            ContextMenuStrip2.Show(p.X, p.Y)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected ListView1 item into ListView2 and switches its icon to the ListView2
    ''' variant: 1, or 3 when the crypt sub-item reads True. It refuses when ListView2 already holds
    ''' the maximum count, and it refuses locked items (images 2 or 3). All five columns are copied,
    ''' then the source item is removed. Any exception, such as a double-click with nothing
    ''' selected, is ignored.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        Try
            Dim encryption As Object
            If (ListView2.Items.Count < principale.dimensionimassimeunionefile) Then


                If ListView1.SelectedItems(0).ImageIndex = "3" Or ListView1.SelectedItems(0).ImageIndex = "2" Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Prima di unire il documento devi togliere la password"
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If
                If ListView1.SelectedItems(0).SubItems(4).Text = True Then
                    encryption = 3
                Else
                    encryption = 1
                End If
                Dim lvi As ListViewItem = ListView2.Items.Add(ListView1.SelectedItems(0).SubItems(0).Text, encryption)
                lvi.SubItems.Add(ListView1.SelectedItems(0).SubItems(1).Text)
                lvi.SubItems.Add(ListView1.SelectedItems(0).SubItems(2).Text)
                lvi.SubItems.Add(ListView1.SelectedItems(0).SubItems(3).Text)
                lvi.SubItems.Add(ListView1.SelectedItems(0).SubItems(4).Text)
                ListView1.SelectedItems(0).Remove()

            Else
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Non puoi inserire altre pagine al documento"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If

            conta()
        Catch ex As Exception


        End Try

    End Sub


    ''' <summary>
    ''' Reverse of the ListView1 double-click. The item returns to ListView1 with image 2 if its
    ''' crypt sub-item reads True, otherwise 0, and the counter is updated. There is no try block
    ''' here.
    ''' </summary>
    Private Sub ListView2_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView2.MouseDoubleClick

        Dim encryption As Object

        If ListView2.SelectedItems(0).SubItems(4).Text = True Then
            encryption = 2
        Else
            encryption = 0

        End If
        Dim lvi As ListViewItem = ListView1.Items.Add(ListView2.SelectedItems(0).SubItems(0).Text, encryption)
        lvi.SubItems.Add(ListView2.SelectedItems(0).SubItems(1).Text)
        lvi.SubItems.Add(ListView2.SelectedItems(0).SubItems(2).Text)
        lvi.SubItems.Add(ListView2.SelectedItems(0).SubItems(3).Text)
        lvi.SubItems.Add(ListView2.SelectedItems(0).SubItems(4).Text)
        ListView2.SelectedItems(0).Remove()
        conta()
    End Sub

    ''' <summary>
    ''' Stores the selected file's full path (sub-item 1) in principale.urlanteprimapdf and opens it
    ''' with ApriIndirizzo. Errors, including an empty selection, are ignored.
    ''' </summary>
    Private Sub VisualizzaAnteprimaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaAnteprimaToolStripMenuItem.Click
        Try

            principale.urlanteprimapdf = ListView1.SelectedItems(0).SubItems(1).Text

            ApriIndirizzo(principale.urlanteprimapdf.Replace("\"c, IO.Path.DirectorySeparatorChar))
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Try

            principale.urlanteprimapdf = ListView2.SelectedItems(0).SubItems(1).Text

            ApriIndirizzo(principale.urlanteprimapdf.Replace("\"c, IO.Path.DirectorySeparatorChar))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ListView2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Returns a random string of the given length made only of digits, uppercase and lowercase
    ''' letters. Next(48, 123) yields codes 48–122, and the loop redraws codes 58–64 and 91–96,
    ''' which are the symbols between 9 and A and between Z and a. The Static Random is created once
    ''' and reused across calls, so back-to-back calls do not share a seed.
    ''' </summary>
    Public Function Genera(ByVal lunghezzaPassword As Integer) As String

        Static generatore As New System.Random()
        Dim builder As New StringBuilder(lunghezzaPassword)

        For i As Integer = 1 To lunghezzaPassword

            Dim codiceAscii As Integer = generatore.Next(48, 123)

            Do While (codiceAscii > 57 And codiceAscii < 65) _
               OrElse (codiceAscii > 90 And codiceAscii < 97)

                codiceAscii = generatore.Next(48, 123)

            Loop


            builder.Append(Convert.ToChar(codiceAscii))

        Next


        Return builder.ToString()

    End Function
    ''' <summary>
    ''' Merges the given files, in array order, into outputPath. It returns True only after the
    ''' document has been closed. With fewer than two paths it writes nothing and returns False.
    ''' Each output page takes the size of its source page, including rotation. Every file's first
    ''' page also gets a Chapter numbered by the file's 1-based position, titled with the
    ''' upper-cased file name in a 1-point font. On any error it logs the error, shows the error
    ''' dialog and returns False. The output stream is always closed in Finally.
    ''' </summary>
    Public Function MergePdfFiles(ByVal pdfFiles() As String, ByVal outputPath As String) As Boolean
        Dim reader As PdfReader = Nothing
        Dim totfiles As Integer = 0
        Dim indice As Integer = 0
        Dim filePath As String = String.Empty
        Dim pdfDoc As Document = Nothing
        Dim writer As PdfWriter = Nothing
        Dim fs As FileStream = Nothing
        Dim cb As PdfContentByte = Nothing
        Dim imported As PdfImportedPage = Nothing
        Dim totPages As Integer = 0
        Dim currentPage As Integer = 0
        Dim pageRotation As Integer = 0
        Dim result As Boolean = False
        ' A 1-point font keeps the chapter title text very small on the page.
        Dim fontCapitolo As iTextSharp.text.Font = FontFactory.GetFont("Helvetica", 1.0F)
        Try
            totfiles = pdfFiles.Length

            If (totfiles > 1) Then
                filePath = pdfFiles(indice)

                ' The first reader is opened before the loop, because its first page sets the
                ' document's initial page size.
                reader = New PdfReader(filePath)
                totPages = reader.NumberOfPages
                pdfDoc = New Document(reader.GetPageSizeWithRotation(1), 18, 18, 18, 18)
                fs = New FileStream(outputPath, FileMode.Create)
                writer = PdfWriter.GetInstance(pdfDoc, fs)
                With pdfDoc
                    .AddAuthor("fenneVia")
                    .AddCreationDate()
                    .AddCreator("fenneVia")
                    .AddSubject("fenneVia")
                    .AddTitle(Path.GetFileNameWithoutExtension(outputPath))
                    .AddKeywords("Report, Unisci PDF, " & Path.GetFileName(outputPath))
                    .Open()

                    cb = writer.DirectContent

                    While indice < totfiles
                        currentPage = 0


                        While (currentPage < totPages)
                            currentPage += 1
                            ' The page size must be set before NewPage for it to apply to the new
                            ' page.
                            pdfDoc.SetPageSize(reader.GetPageSizeWithRotation(currentPage))
                            pdfDoc.NewPage()


                            If currentPage = 1 Then
                                Dim p As Paragraph = New Paragraph(Path.GetFileName(filePath).ToUpper, fontCapitolo)
                                Dim chapter As Chapter = New Chapter(p, (indice + 1))
                                pdfDoc.Add(chapter)
                            End If


                            imported = writer.GetImportedPage(reader, currentPage)
                            pageRotation = reader.GetPageRotation(currentPage)

                            ' Rotated pages are drawn with a rotation matrix. For a 612×792 page
                            ' rotated 90°, GetPageSizeWithRotation gives 792×612. The matrix
                            ' (0,-1,1,0,0,612) maps a point (x,y) to (y, 612−x), which fills the
                            ' 792×612 page. For 270° the offset moves to the width instead: (x,y)
                            ' maps to (792−y, x).
                            If pageRotation = 90 Then
                                cb.AddTemplate(imported, 0, -1.0F, 1.0F, 0, 0, reader.GetPageSizeWithRotation(currentPage).Height)
                            ElseIf pageRotation = 270 Then
                                cb.AddTemplate(imported, 0, 1.0F, -1.0F, 0, reader.GetPageSizeWithRotation(currentPage).Width, 0)
                            Else
                                cb.AddTemplate(imported, 1.0F, 0, 0, 1.0F, 0, 0)
                            End If
                        End While
                        indice += 1
                        ' Opens the next file's reader only while files remain. The outer loop
                        ' then restarts the page count at 0 for it.
                        If indice < totfiles Then
                            filePath = pdfFiles(indice)
                            reader = New PdfReader(filePath)
                            totPages = reader.NumberOfPages
                        End If
                    End While


                    pdfDoc.Close()
                    result = True

                End With

            End If

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message & "", True)

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)

            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()


            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim


            gestione_errore.ShowDialog()
        Finally
            If fs IsNot Nothing Then fs.Close()
        End Try


        Return result

    End Function

    Private Sub SopraSopraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SopraSopraToolStripMenuItem.Click
        sopra1()
    End Sub

    Private Sub SpostaSottoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaSottoToolStripMenuItem.Click
        sotto()
    End Sub


    ''' <summary>
    ''' After a Yes confirmation and a title longer than one character, merges ListView2's files
    ''' into a new randomly named PDF in the document folder. It then adds a doc record for the new
    ''' file in the current category and folder. When cancellafile is checked, it deletes each
    ''' source record and its file. Finally it refreshes the main window and closes this form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
        If DevComponents.DotNetBar.MessageBoxEx.Show("Confermi la fusione dei file in elenco in un unico file?!?" & vbCrLf & _
                             "Se non hai tolto la spunta i vecchi documenti verranno cancellati dopo essere stati uniti", "Merge file", MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then
            Dim nomedocumentoaggiungi As Object = InputBox("Inscerisci un titolo al nuovo documento", "Creazione documento")

            ' Len counts characters, so a one-character title is rejected like an empty one.
            If Len(nomedocumentoaggiungi) > 1 Then
                Dim con As ADODB.Connection = Nothing

                Try


                    attendere.Show()

                    loading.Pausa(4000)


                    ' Three 8-character alphanumeric groups joined by underscores give a
                    ' 26-character name, for example "aB3dE5fG_h7Jk9Lm_N1pQ3rS5".
                    Dim filename As String = Genera(8) & "_" & Genera(8) & "_" & Genera(8)

                    Dim percorso As String = loading.percorsodoc.Text & "\"
                    Dim fl As String = filename & ".pdf"


                    ' Requires at least two items, the same threshold conta uses to enable the
                    ' button.
                    If ListView2.Items.Count - 1 >= 1 Then

                        Dim z As Integer = 0

                        Dim files(0) As String

                        For z = 0 To ListView2.Items.Count - 1

                            ' The array grows by one slot per item and holds each item's full path
                            ' (sub-item 1) in display order, which becomes the page order of the
                            ' merged file.
                            ReDim Preserve files(z)

                            files(z) = (ListView2.Items(z).SubItems(1).Text)

                        Next

                        loading.Pausa(9000)

                        Dim fp As String = percorso & fl

                        ' On failure the waiting form closes, a message is shown and the method
                        ' returns before any database change, so no record is added and no source
                        ' is deleted.
                        If Not MergePdfFiles(files, fp) Then

                            attendere.Close()
                            msg_show.Dispose()
                            msg_show.titolo.Text = "Errore."
                            msg_show.testo.Text = "Impossibile unire i file"
                            msg_show.icona = "errore"
                            msg_show.ShowDialog()


                            Return

                        End If
                        Dim rs As ADODB.Recordset

                        con = New ADODB.Connection
                        con.ConnectionString = loading.stringa_connect_db
                        con.Open()


                        rs = New ADODB.Recordset


                        loading.Pausa(9000)

                        ' Opens the whole doc table only to append one row through AddNew/Update.
                        rs.Open("doc", con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        rs.AddNew()

                        rs.Fields("descrizione").Value = nomedocumentoaggiungi
                        rs.Fields("categorie").Value = principale.appoggiocategoria


                        ' Both dates are stored as dd/MM/yyyy text of today's date.
                        rs.Fields("data").Value = Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd/MM/yyyy")
                        rs.Fields("datascadenza").Value = Format(CDate(FormatDateTime(Now, DateFormat.ShortDate)), "dd/MM/yyyy")
                        rs.Fields("visualizza").Value = "0"
                        rs.Fields("ricorda").Value = False
                        rs.Fields("testo").Value = ""
                        ' Only the file name is stored, because caricacat rebuilds the full path
                        ' by prefixing the document folder.
                        rs.Fields("documento").Value = fl
                        ' id_associato and id_fascicolo are 0, so the new document matches
                        ' caricacat's filter and appears among the category's loose documents.
                        rs.Fields("id_associato").Value = "0"
                        rs.Fields("id_fascicolo").Value = "0"
                        rs.Fields("giorni_promemoria").Value = "4"
                        rs.Fields("id_carpetta").Value = principale.appoggio_idcarpetta
                        rs.Fields("id_sottofascicolo").Value = "0"


                        rs.Update()
                        rs.Close()
                        ' Each source's database row is deleted by its id (sub-item 3), and its
                        ' file (sub-item 1) is deleted only if it exists. Both happen after the
                        ' merged file and its record are in place.
                        If cancellafile.Checked = True Then

                            For cancello As Integer = 0 To ListView2.Items.Count - 1
                                rs.Open("Select * From doc where id = " & CInt(ListView2.Items(cancello).SubItems(3).Text), con, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                                rs.Delete()
                                rs.Close()

                                If System.IO.File.Exists(ListView2.Items(cancello).SubItems(1).Text) = True Then
                                    System.IO.File.Delete(ListView2.Items(cancello).SubItems(1).Text)
                                End If
                                loading.Pausa(9000)

                            Next

                        End If
                        con.Close()
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documenti uniti ", True)
                        loading.Pausa(9000)
                        ' Sets the main form's flag and reloads its document list before reporting
                        ' that the operation has finished.
                        principale.flag = 1
                        principale.visualizzadocumenti()
                        principale.operazioneconclusa()
                    End If
                    attendere.Close()
                    Me.Close()
                Catch ex As Exception

                    ' On error the connection is closed if open and the waiting form is closed.
                    ' The error is then logged and shown in the same way as in caricacat.
                    If con IsNot Nothing AndAlso con.State <> ADODB.ObjectStateEnum.adStateClosed Then con.Close()

                    attendere.Close()
                    loading.ScriviLogErroreData("  ***  ", False)

                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message & "", True)

                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()


                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim


                    gestione_errore.ShowDialog()
                End Try

            Else
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Devi inserire il titolo del nuovo documento"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

        End If
    End Sub
End Class
