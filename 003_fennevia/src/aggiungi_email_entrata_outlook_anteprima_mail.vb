Imports System.IO

''' <summary>
''' Shows a preview of the mail selected in aggiungi_email_entrata_outlook and lists its
''' attachments. On load, the mail's HTML goes into wb1, and the sixth column of the selected row is
''' split on '&amp;'. Each entry after the first that is longer than one character becomes an
''' attachment row, but only if its path stays inside the temp folder for the current address. Each
''' attachment row keeps the file path in subitem 1, which the double-click (open) and context-menu
''' (save copy) handlers read back. The borderless window is dragged through the
''' PuntoClick/XMouse/YMouse state, and Label1 archives the mail on the owner form before closing.
''' </summary>
Public Class aggiungi_email_entrata_outlook_anteprima_mail

    'variabili per lo spostamento del form
    Dim PuntoClick As Boolean
    ''' <summary>
    ''' Cursor offset from the form's left and top edges, captured on MouseDown so the grab point
    ''' stays under the pointer while dragging.
    ''' </summary>
    Dim XMouse As Integer
    Dim YMouse As Integer

    Private Sub espandi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = principale.Icon

        ' Double buffering reduces flicker while the window is redrawn during drags.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.Size = New Size(966, 763)

        wb1.DocumentText = aggiungi_email_entrata_outlook.testomailanteprima
        wb1.Size = New Size(955, 643)

        ' This needs a selected row in the owner list, otherwise SelectedItems(0) throws; a value
        ' of one character or less means there are no entries to read.
        If Len(aggiungi_email_entrata_outlook.listview1.SelectedItems(0).SubItems(5).Text) > 1 Then
            Dim nome As ArrayList = New ArrayList(aggiungi_email_entrata_outlook.listview1.SelectedItems(0).SubItems(5).Text.Split("&"c))

            ' findex mirrors the For Each position so index 0 can be skipped; for "x&a.pdf&b.txt",
            ' "x" is ignored and a.pdf and b.txt are added.
            Dim findex As Integer = 0

            For Each piece As String In nome

                If Len(nome(findex).ToString) > 1 Then
                    If findex > 0 Then

                        ' The browser shrinks to make room for lista_allegati only when entry 1
                        ' passes the length check; if entry 1 is blank but later entries exist,
                        ' the browser keeps its full height.
                        If findex = 1 Then
                            wb1.Size = New Size(955, 537)
                        End If

                        Dim cartellaallegati As String = loading.percorsodoc.Text + "\temp\" + aggiungi_email_entrata_outlook.Indirizzo
                        Dim percorsoallegato As String = cartellaallegati + "\" + nome(findex).ToString
                        ' Entries that resolve outside the address's temp folder, for example
                        ' through "..\", are silently skipped.
                        If PercorsoInCartella(cartellaallegati, percorsoallegato) Then
                            inserisciallegato(percorsoallegato, nome(findex).ToString)
                        End If
                    End If
                End If
                findex = findex + 1

            Next piece
        End If


        bt_chiudi.BackColor = Color.Transparent
        bt_chiudi.Left = bt_chiudi.Parent.Width - 8 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 7
    End Sub
    Private Shared Function PercorsoInCartella(ByVal cartella As String, ByVal percorso As String) As Boolean
        Try
            ' The base path is resolved and given exactly one trailing separator, so
            ' "C:\d\temp\abc" does not match "C:\d\temp\abcd\f.txt" by prefix alone.
            Dim basecompleta As String = Path.GetFullPath(cartella).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) + Path.DirectorySeparatorChar
            Dim completo As String = Path.GetFullPath(percorso)
            Return completo.StartsWith(basecompleta, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Any path-resolution failure, such as invalid characters, counts as outside the
            ' folder, so the attachment is not listed.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adds one row to lista_allegati with the title as text and the file path as subitem 1; the
    ''' image key is the lowercase extension, so all files of one type share an icon.
    ''' </summary>
    Sub inserisciallegato(ByVal percorsofiletemp As String, ByVal titolo As String)
        Try
            loading.Pausa(9000)
            loading.Pausa(30000)

            Dim lv As ListViewItem

            Dim estensione As String

            ' For "Report.PDF" the key is ".pdf" and the icon file looked up is
            ' icon\icons\pdf.png.
            estensione = Path.GetExtension(percorsofiletemp).ToLower

            If Not mImageList.Images.ContainsKey(Path.GetExtension(percorsofiletemp).ToLower) Then
                If File.Exists(Application.StartupPath + "\icon\icons\" + Path.GetExtension(percorsofiletemp).ToLower.Replace(".", "") + ".png") Then
                    If Not mImageList.Images.ContainsKey(estensione) Then
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" + Path.GetExtension(percorsofiletemp).ToLower.Replace(".", "") + ".png"))
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" + Path.GetExtension(percorsofiletemp).ToLower.Replace(".", "") + ".png"))
                    End If
                Else
                    If Not mImageList.Images.ContainsKey(estensione) Then
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                    End If
                End If
            End If

            lv = lista_allegati.Items.Add(titolo, estensione)
            lv.SubItems.Add(percorsofiletemp)

        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' The default instance is disposed first, so the accesses that follow work on a fresh
            ' error form.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub Form1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            PuntoClick = True
            ' Example: with the form's Left at 100 and the cursor at 130, XMouse becomes 30;
            ' moving the cursor to 200 then sets Left to 170.
            XMouse = Cursor.Position.X - Me.Left
            YMouse = Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If PuntoClick Then
            Me.Top = Cursor.Position.Y - YMouse
            Me.Left = Cursor.Position.X - XMouse
        End If
    End Sub
    Private Sub Form1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Releasing any button ends the drag.
        PuntoClick = False
    End Sub
    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        bt_chiudi.ForeColor = Color.Red
    End Sub
    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.Black
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Hiding happens after the form has already closed.
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()
    End Sub
    Private Sub wb1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wb1.DocumentCompleted

    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
    End Sub
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' The label is disabled first so a second click cannot start another archive while
        ' archiviaemail runs.
        Label1.Enabled = False
        aggiungi_email_entrata_outlook.archiviaemail()
        Me.Close()
    End Sub
    Private Sub Label4_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub lista_allegati_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lista_allegati.SelectedIndexChanged
    End Sub

    Private Sub lista_allegati_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseDoubleClick
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Try
                ' Subitem 1 holds the temp path stored by inserisciallegato; a double-click with
                ' no selected row throws and ends in the error dialog.
                If File.Exists(lista_allegati.SelectedItems(0).SubItems(1).Text) Then
                    ApriIndirizzo(lista_allegati.SelectedItems(0).SubItems(1).Text)
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try

        End If
    End Sub

    Private Sub VisualizzaLegameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaLegameToolStripMenuItem.Click
        Try
            ' The filter uses the title's extension; for "a.pdf" it becomes "Salva File
            ' (*.pdf)|*.pdf".
            SaveFileDialog1.Filter = "Salva File (*" + Path.GetExtension(lista_allegati.SelectedItems(0).SubItems(0).Text) + ")|*" + Path.GetExtension(lista_allegati.SelectedItems(0).SubItems(0).Text) & ""
            SaveFileDialog1.FileName = lista_allegati.SelectedItems(0).SubItems(1).Text
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' File.Copy is called without the overwrite flag, so an existing target raises an
                ' exception, and the catch shows the "cannot be overwritten" message.
                System.IO.File.Copy(lista_allegati.SelectedItems(0).SubItems(1).Text, SaveFileDialog1.FileName)
                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            msg_show.testo.Text = "Il file " + Path.GetFileName(SaveFileDialog1.FileName) + " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try

    End Sub

    Private Sub lista_allegati_MouseClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseClick
        Dim relPnt As Point
        If e.Button = Windows.Forms.MouseButtons.Right Then
            relPnt.X = MousePosition.X
            relPnt.Y = MousePosition.Y

            ' MousePosition is in screen coordinates, which is what this Show overload expects.
            ContextMenuStrip1.Show(relPnt.X, relPnt.Y)
        End If
    End Sub
End Class
