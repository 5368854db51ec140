' Handles the document viewer's commands for attachments, scanning, favourites, notes, history,
' mail and the embedded PDF viewer. Helper forms (msg_show, titolo_allegati, inseriscitramitenaps2
' and others) are used as VB default instances. Each one is disposed, filled with values and shown
' modally, and its fields are read back once it closes. The form-level values idappoggio and
' numeroprotocollo identify the document and are passed to those dialogs. Files live under
' loading.percorsodoc.Text. Every attachment row in lista_allegati carries its stored file name, a
' status marker, size and MD5 as subitems.
Imports System.IO

Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    Private Sub agg_file_Click(sender As Object, e As EventArgs) Handles fileallegato1.Click
        ' A caption of "Modifica" means editing is not yet switched on, so attaching is refused
        ' and the handler leaves before any file dialog opens.
        If edit.Text = "Modifica" Then
            ' Disposing the default instance first makes the next access create a fresh form, so
            ' no text, icon or answer is left over from an earlier use.
            msg_show.Dispose()
            msg_show.titolo.Text = "Aggiungi un allegato al documento."
            msg_show.testo.Text = "Non puoi allegare un file al documento fin quando non attivi la funzione di <b>Modifica</b> sul documento"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        Else
            Dim InputFile As Object

            ' Several files can be picked at once; each goes through the same naming and add step
            ' in turn.
            If OpenFileALLEGATI.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Acts as a once-per-batch flag: the yes/no question is shown only for the first
                ' file, and its answer in msg_show.si applies to every later file in the same
                ' selection.
                Dim primavoltatitolo As Integer = 0

                Dim arr As New ArrayList
                For Each fls As String In OpenFileALLEGATI.FileNames
                    arr.Add(New String(fls))
                Next

                For i As Integer = 0 To arr.Count - 1

                    InputFile = arr.Item(i)

                    titoloallegato = ""

                    'per sbrogliare la situazione, direttamente alla scelta del file lo copierò con il nome del documento--dopodichè successivamente sarà possibile cambiare il nomed elfile
                    If primavoltatitolo = 0 Then
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Titolo file da Allegare."
                        msg_show.testo.Text = "Vuoi riproporre il nome del file come nome dell'allegato ?!?"
                        msg_show.icona = "interrogativo"
                        msg_show.bt_Si.Visible = True
                        msg_show.bt_no.Visible = True
                        msg_show.bt_annulla.Visible = False
                        msg_show.bt_annulla.Enabled = False
                        msg_show.bt_ok.Visible = False

                        msg_show.ShowDialog()
                        ' msg_show is not disposed again inside the loop, so its si value stays
                        ' readable for the remaining files.
                        primavoltatitolo = 1
                    End If
                    ' Builds the stored name from the document id, protocol number, two Genera
                    ' results and the lower-cased source extension. For id 12, protocol 345 and
                    ' "Scan.PDF" it reads "ID12-prot.345-allegato_", then Genera(3), "-",
                    ' Genera(6) and ".pdf". Only the "No" branch below uses this value.
                    nomeallegato = "ID" & idappoggio & "-prot." & numeroprotocollo & "-allegato_" & Genera(3) & "-" & Genera(6) & Path.GetExtension(InputFile).ToLower

                    If msg_show.si = 1 Then
                        ' On "Yes" the attachment title is the source file name without extension,
                        ' passed through loading.rimuovicaratterinonvalidi. It is left in
                        ' titolo_allegati.txt_titolo, the same field the scanner path reads as its
                        ' list title.
                        titolo_allegati.txt_titolo.Text = loading.rimuovicaratterinonvalidi(Path.GetFileNameWithoutExtension(InputFile).ToString)
                        ' This branch builds its own stored name with a single Genera(8) part and
                        ' keeps the extension's original case.
                        addallegato("ID" & idappoggio & "-prot." & numeroprotocollo & "-allegato_" & Genera(8) & Path.GetExtension(InputFile).ToString, InputFile)
                    Else
                        ' On "No" a fresh titolo_allegati dialog shows the original file name so
                        ' the user can type a title for each file before it is added.
                        titolo_allegati.Dispose()
                        titolo_allegati.nome_allegato.Text = Path.GetFileName(InputFile).ToString
                        titolo_allegati.ShowDialog()
                        addallegato(nomeallegato, InputFile)
                    End If
                Next
            End If
            ' The attachments button is bold when at least one attachment is listed. This also
            ' runs when the file dialog was cancelled, so the style always matches the list.
            If lista_allegati.Items.Count > 0 Then
                bt_allegati_men.Font = New Drawing.Font("Segoe UI; 9pt", 9, FontStyle.Bold)
            Else
                bt_allegati_men.Font = New Drawing.Font("Segoe UI; 9pt", 9, FontStyle.Regular)

            End If
        End If
    End Sub
    Private Sub agg_file_scanner_Click(sender As Object, e As EventArgs) Handles agg_file_scanner.Click
        If edit.Text = "Modifica" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Aggiungi un allegato al documento."
            msg_show.testo.Text = "Non puoi allegare un file al documento fin quando non attivi la funzione di <b>Modifica</b> sul documento"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        Else
            ' The scanning form gets the document id and protocol, and the page value
            ' "visualizzaacquisisciallegato" selects its attachment mode. After it closes,
            ' nomefileacquisito holds the acquired file's name, or stays empty if nothing was
            ' acquired.
            inseriscitramitenaps2.Dispose()
            inseriscitramitenaps2.passaidappoggiovisualizza = idappoggio
            inseriscitramitenaps2.passanumeroprotocollo = numeroprotocollo
            inseriscitramitenaps2.page = "visualizzaacquisisciallegato"
            inseriscitramitenaps2.ShowDialog()

            If Len(inseriscitramitenaps2.nomefileacquisito) >= 1 Then
                Dim chiave As String = "pdf"

                ' Scanned attachments are always shown with the "pdf" icon. The key is added once
                ' to the shared image list in principale, loaded from the icons folder when that
                ' png exists, otherwise from the generic "estensionenonpresente" image.
                If principale.mImageList.Images.ContainsKey(chiave) = False Then
                    'controllo se presente da file
                    If File.Exists(Application.StartupPath & "\icon\icons\" & chiave & ".png") = True Then
                        If principale.mImageList.Images.ContainsKey(chiave) = False Then
                            principale.mImageList.Images.Add(chiave, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & chiave.ToLower().Replace(".", "") & ".png"))
                        End If
                    Else
                        If principale.mImageList.Images.ContainsKey(chiave) = False Then
                            principale.mImageList.Images.Add(chiave, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                        End If
                    End If
                End If

                Dim nomeallegatoscanner = ""
                ' The title comes from titolo_allegati.txt_titolo, which the scanning step may
                ' have filled.
                nomeallegatoscanner = titolo_allegati.txt_titolo.Text
                ' Replaces a fixed set of punctuation characters (quotes, brackets, braces, colon,
                ' comma, semicolon, angle brackets and similar symbols, plus the pound sign) with
                ' spaces, so the title holds none of them.
                nomeallegatoscanner = nomeallegatoscanner.Replace(Chr(34), " ").Replace(Chr(126), " ").Replace(Chr(37), " ").Replace(Chr(94), " ").Replace(Chr(123), " ").Replace(Chr(91), " ").Replace(Chr(125), " ").Replace(Chr(93), " ").Replace(Chr(58), " ").Replace(Chr(44), " ").Replace(Chr(59), " ").Replace(Chr(62), " ").Replace(Chr(60), " ").Replace(Chr(63), " ").Replace(Chr(35), " ").Replace(Chr(42), " ").Replace(Chr(38), " ").Replace(Chr(36), " ").Replace(ChrW(163), " ")
                ' A title shorter than two characters is replaced by the acquired file name
                ' without extension. For example, a title "A" becomes "scan01" for "scan01.pdf".
                If Len(nomeallegatoscanner) < 2 Then
                    nomeallegatoscanner = Path.GetFileNameWithoutExtension(inseriscitramitenaps2.nomefileacquisito).ToString
                End If
                ' Subitem order is stored file name, the "add" marker, size, an empty column and
                ' MD5. Other code that reads these rows depends on this order.
                listaallegati = lista_allegati.Items.Add(nomeallegatoscanner, chiave)
                listaallegati.SubItems.Add(inseriscitramitenaps2.nomefileacquisito)
                listaallegati.SubItems.Add("add")
                ' If the size or hash lookup throws, an empty string is added instead, so later
                ' columns keep their positions.
                Try
                    listaallegati.SubItems.Add(restituiscidimensionefile(loading.percorsodoc.Text & "\" & inseriscitramitenaps2.nomefileacquisito))
                Catch ex As Exception
                    listaallegati.SubItems.Add("")
                End Try
                listaallegati.SubItems.Add("")
                Try
                    listaallegati.SubItems.Add(principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & inseriscitramitenaps2.nomefileacquisito))
                Catch ex As Exception
                    listaallegati.SubItems.Add("")
                End Try

                ' The count is zero-padded to four digits: seven attachments give "Allegati ( 0007
                ' )".
                bt_allegati_men.Text = "Allegati ( " & lista_allegati.Items.Count.ToString.PadLeft(4, "0") & " )"
                'verifica allegati per evidenziare i files allegati
                If lista_allegati.Items.Count > 0 Then
                    bt_allegati_men.Font = New Drawing.Font("Segoe UI; 9pt", 9, FontStyle.Bold)
                Else
                    bt_allegati_men.Font = New Drawing.Font("Segoe UI; 9pt", 9, FontStyle.Regular)
                End If
                ' Clears the shared title and acquired name so the next scan does not reuse them.
                titolo_allegati.txt_titolo.Text = ""
                inseriscitramitenaps2.nomefileacquisito = ""
            End If
        End If
    End Sub
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles bt_email_inviate.Click
        gestione_mail.Dispose()
        ' principale.nomeallegatomail is set before the mail form opens. The form opens on its
        ' second tab with SuperTabItem5 disabled and receives this document's id.
        principale.nomeallegatomail = "vuota.pdf"
        gestione_mail.tabella.SelectedTabIndex = 1
        gestione_mail.SuperTabItem5.Enabled = False
        gestione_mail.id_visualizzadoc = idappoggio
        gestione_mail.ShowDialog()
    End Sub

    Private Sub bt_cronologia_Click(sender As Object, e As EventArgs) Handles bt_cronologia.Click
        ' Access is granted when the user's visualizza_cronologia permission converts to True, or
        ' when the user id text is exactly "Programmatore".
        If Not CBool(login.visualizza_cronologia) AndAlso login.txt_idutente.Text <> "Programmatore" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        Else
            ' The history form is told it was opened from "visualizza" and which document to show.
            visualizza_cronologia.Dispose()
            visualizza_cronologia.page = "visualizza"
            visualizza_cronologia.idappoggio = idappoggio
            visualizza_cronologia.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Opens an enlarged editor for the notes, seeded with the current title and notes.
    ''' </summary>
    Private Sub Button2_Click_2(sender As Object, e As EventArgs) Handles bt_espa.Click
        visualizza_espandi.Dispose()
        visualizza_espandi.page = "visualizza"
        visualizza_espandi.titolo.Text = titolo.Text
        visualizza_espandi.note_file.Text = note_file.Text
        ' The notes are read-only there unless editing is active (caption not "Modifica").
        If edit.Text = "Modifica" Then
            visualizza_espandi.note_file.ReadOnly = True
        Else
            visualizza_espandi.note_file.ReadOnly = False
        End If
        visualizza_espandi.ShowDialog()
        ' Copies the text back after the dialog closes. In read-only mode the text comes back
        ' unchanged.
        note_file.Text = visualizza_espandi.note_file.Text
    End Sub

    Private Sub lista_documenti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lista_documenti.SelectedIndexChanged
    End Sub

    Private Sub bt_allegati_men_Click(sender As Object, e As EventArgs) Handles bt_allegati_men.Click
    End Sub

    Private Sub verifica_Tick(sender As Object, e As EventArgs) Handles verifica.Tick
        ' Stopping the timer first means the three checks run once for each Start, not on every
        ' interval.
        verifica.Stop()
        verificaemailinviate(idappoggio)
        verificamodifiche(idappoggio)
        verificapreferiti(idappoggio)
    End Sub


    Private Sub nav_profile_Click(sender As Object, e As EventArgs) Handles nav_profile.Click

    End Sub

    Private Sub ImprimiProtocolloSulFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles timbroProtocolloSulFileToolStripMenuItem.Click
        ' Only sets the flag and announces that the stamping is scheduled; the protocol is stamped
        ' elsewhere when the flag is read.
        imprimiprotocollosulfile = "si"
        loading.Alert("IMPRIMO PROTOCOLLO.", "Operazione pianificata.", frmAlert.alertTypeEnum.Info)

    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs)
        Try
            ' Opens the first subitem of the first document row. An empty list throws here and
            ' ends in the catch block.
            ApriIndirizzo(lista_documenti.Items(0).SubItems(0).Text)
        Catch ex As Exception
            ' Errors are logged between "***" marker lines with the current user, the message and
            ' the stack trace with spaces removed. The wait form is then closed and the same
            ' details are shown in gestione_errore.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub Button2_Click_3(sender As Object, e As EventArgs) Handles Button2.Click
        ' Rotate the current page clockwise 
        lettorepdf.Renderer.RotateRight()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Rotate the current page anti-clockwise 
        lettorepdf.Renderer.RotateLeft()

    End Sub

    Private Sub KryptonRadioButton4_CheckedChanged(sender As Object, e As EventArgs)
        lettorepdf.ZoomMode = PdfiumViewer.PdfViewerZoomMode.FitWidth
    End Sub

    Private Sub KryptonRadioButton3_CheckedChanged(sender As Object, e As EventArgs)
        ' Enable FitHeight mode 
        lettorepdf.ZoomMode = PdfiumViewer.PdfViewerZoomMode.FitHeight
    End Sub

    Private Sub KryptonRadioButton2_CheckedChanged_1(sender As Object, e As EventArgs)
        ' Enable FitBest mode 
        lettorepdf.ZoomMode = PdfiumViewer.PdfViewerZoomMode.FitBest
    End Sub

    Private Sub KryptonRadioButton5_CheckedChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Using printDialog = New PrintDialog()
            ' The print document is created from the loaded PDF with the viewer's default print
            ' mode. Both objects are disposed when the handler ends.
            Using document = lettorepdf.Document.CreatePrintDocument(lettorepdf.DefaultPrintMode)
                printDialog.AllowSomePages = True
                printDialog.Document = document
                printDialog.UseEXDialog = True
                ' The selectable range starts at every page, 1 to PageCount, so an unchanged
                ' dialog prints the whole document.
                printDialog.Document.PrinterSettings.FromPage = 1
                printDialog.Document.PrinterSettings.ToPage = lettorepdf.Document.PageCount

                ' The viewer's default printer is preselected only when one is set.
                If lettorepdf.DefaultPrinter IsNot Nothing Then
                    printDialog.Document.PrinterSettings.PrinterName = lettorepdf.DefaultPrinter
                End If

                If printDialog.ShowDialog(Me.FindForm()) = DialogResult.OK Then
                    Try
                        ' Printing happens only if the chosen first page exists. A range starting
                        ' at page 9 of a 5-page document prints nothing.
                        If printDialog.Document.PrinterSettings.FromPage <= lettorepdf.Document.PageCount Then
                            printDialog.Document.Print()
                        End If
                    Catch ex As Exception
                        ' Print failures go to segnala_errore and do not leave the handler.
                        segnala_errore(ex)
                    End Try
                End If
            End Using
        End Using
    End Sub

    Private Sub AcquisisciDaScannerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AcquisisciDaScannerToolStripMenuItem.Click
        If edit.Text = "Modifica" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Aggiungi un allegato al documento."
            msg_show.testo.Text = "Non puoi allegare un file al documento fin quando non attivi la funzione di <b>Modifica</b> sul documento"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        Else
            ' Same scanner hand-off as for attachments, but in "visualizzaacquisisci" mode the
            ' acquired file replaces the main document.
            inseriscitramitenaps2.Dispose()
            inseriscitramitenaps2.passaidappoggiovisualizza = idappoggio
            inseriscitramitenaps2.passanumeroprotocollo = numeroprotocollo
            inseriscitramitenaps2.page = "visualizzaacquisisci"
            inseriscitramitenaps2.ShowDialog()

            If Len(inseriscitramitenaps2.nomefileacquisito) >= 1 Then

                ' Assumes one row is selected in lista_documenti; it is removed before the new one
                ' is added.
                lista_documenti.SelectedItems(0).Remove()
                Dim item As ListViewItem
                ' Document rows differ from attachment rows: the text is the full path, and the
                ' subitems are file name, document id, size and MD5.
                item = lista_documenti.Items.Add(loading.percorsodoc.Text & "\" & inseriscitramitenaps2.nomefileacquisito, 0)
                item.SubItems.Add(inseriscitramitenaps2.nomefileacquisito)
#Disable Warning BC42016 ' Conversione implicita da "Object" a "String".
                item.SubItems.Add(idappoggio)
#Enable Warning BC42016 ' Conversione implicita da "Object" a "String".

                Try
                    ' As with attachments, a failed size or hash lookup adds an empty string so
                    ' column positions stay aligned.
                    item.SubItems.Add(restituiscidimensionefile(loading.percorsodoc.Text & "\" & inseriscitramitenaps2.nomefileacquisito).ToString)
                Catch ex As Exception
                    item.SubItems.Add("")
                End Try
                Try
                    item.SubItems.Add(principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & inseriscitramitenaps2.nomefileacquisito).ToString)
                Catch ex As Exception
                    item.SubItems.Add("")
                End Try

                ' Restyles the attachments button from the attachment count even though this
                ' handler changes only the document list.
                If lista_allegati.Items.Count > 0 Then
                    bt_allegati_men.Font = New Drawing.Font("Segoe UI; 9pt", 9, FontStyle.Bold)
                Else
                    bt_allegati_men.Font = New Drawing.Font("Segoe UI; 9pt", 9, FontStyle.Regular)
                End If
                ' Cleared so a later scan starts with no acquired name.
                inseriscitramitenaps2.nomefileacquisito = ""
            End If
        End If
    End Sub

    Private Sub pannello_toolbox_pdf_Paint(sender As Object, e As PaintEventArgs) Handles pannello_toolbox_pdf.Paint

    End Sub

    Private Sub copyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles copyToolStripMenuItem.Click
        ' Copia la testo selezionato nel clipboard 
        lettorepdf.Renderer.CopySelection()

    End Sub

    Private Sub selectAllToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles selectAllToolStripMenuItem.Click
        ' Seleziona tutto il testo 
        lettorepdf.Renderer.SelectAll()
    End Sub

    Private Sub pannel_dati_MouseEnter(sender As Object, e As EventArgs) Handles pannel_dati.MouseEnter
        If pannello_strumenti_img.Visible = True Then
            pannello_strumenti_img.Visible = False
        End If
    End Sub

    Private Sub KryptonRadioButton7_CheckedChanged(sender As Object, e As EventArgs) Handles KryptonRadioButton7.CheckedChanged
        ' Enable FitWidth mode 
        lettorepdf.ZoomMode = PdfiumViewer.PdfViewerZoomMode.FitWidth
    End Sub

    Private Sub KryptonRadioButton6_CheckedChanged(sender As Object, e As EventArgs) Handles KryptonRadioButton6.CheckedChanged
        ' Enable FitHeight mode 
        lettorepdf.ZoomMode = PdfiumViewer.PdfViewerZoomMode.FitHeight
    End Sub

    Private Sub KryptonRadioButton5_CheckedChanged_1(sender As Object, e As EventArgs) Handles KryptonRadioButton5.CheckedChanged
        ' Enable FitBest mode 
        lettorepdf.ZoomMode = PdfiumViewer.PdfViewerZoomMode.FitBest
    End Sub

    Private Sub Button1_Click_3(sender As Object, e As EventArgs) Handles Button1.Click
        ' The renderer is cast to the PdfiumViewer panning/zooming control to reach its zoom
        ' methods. Zooming out below uses the same cast.
        DirectCast(lettorepdf.Renderer, PdfiumViewer.PanningZoomingScrollControl).ZoomIn()
    End Sub

    Private Sub ck_preferiti_CheckedChanged(sender As Object, e As EventArgs) Handles ck_preferiti.CheckedChanged

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DirectCast(lettorepdf.Renderer, PdfiumViewer.PanningZoomingScrollControl).ZoomOut()
    End Sub

    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            ' Ctrl+C copies the viewer's text selection from anywhere on the form. Any error
            ' raised while copying is ignored.
            If e.Control AndAlso e.KeyCode = Keys.C Then
                lettorepdf.Renderer.CopySelection()
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub lettorepdf_MouseClick(sender As Object, e As MouseEventArgs) Handles lettorepdf.MouseClick
        If e.Button = MouseButtons.Right Then
            Dim pt As Point
            ' MousePosition gives screen coordinates, which is what Show(x, y) expects, so the
            ' menu opens at the cursor.
            pt.X = MousePosition.X
            pt.Y = MousePosition.Y
            pdfViewerContextMenu.Show(pt.X, pt.Y)
        End If
    End Sub

    Private Sub ck_preferiti_MouseClick(sender As Object, e As MouseEventArgs) Handles ck_preferiti.MouseClick
    End Sub

    Private Sub ck_preferiti_Click(sender As Object, e As EventArgs) Handles ck_preferiti.Click
        ' Toggles the favourite row for this document in the preferiti table; the click has
        ' already flipped the checkbox state.
        Dim daverificare As Boolean = ck_preferiti.Checked

        Dim db As New ADODB.Connection
        db.ConnectionString = loading.stringa_connect_db
        db.Open()
        Dim cmd_documento As New ADODB.Recordset

        Try
            ' The id is converted with CInt, so only an integer is placed in the query. The keyset
            ' cursor makes RecordCount return the real row count.
            cmd_documento.Open("Select * From preferiti where id_documento =" & CInt(idappoggio), db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' If a row exists it is deleted whatever the checkbox now shows, and the tooltip goes
            ' back to the "add" wording.
            If cmd_documento.RecordCount >= 1 Then
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " ha eliminato dai preferiti il documento  '" & titolo.Text & "' ", True)
                cmd_documento.Delete()
                BunifuToolTip1.SetToolTip(ck_preferiti, "Aggiungi il documento nella lista dei preferiti")

            Else
                ' A new row holding the id and the current time is added only when the box is
                ' checked; otherwise nothing is written.
                If ck_preferiti.Checked = True Then
                    cmd_documento.AddNew()
                    cmd_documento.Fields("id_documento").Value = idappoggio
                    cmd_documento.Fields("data").Value = Now()
                    cmd_documento.Update()
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " ha aggiunto ai preferiti il documento  '" & titolo.Text & "' ", True)
                    BunifuToolTip1.SetToolTip(ck_preferiti, "Documento aggiunto ai preferiti in data " & Format(Now(), "dd/MM/yyyy HH:mm"))
                End If
            End If

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        Finally
            ' The recordset is closed only if it actually opened, and the connection is always
            ' closed, even after an error.
            If (cmd_documento.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then
                cmd_documento.Close()
            End If
            db.Close()
        End Try
        ' An open favourites list is refreshed by starting its timer, and principale is notified
        ' that the operation finished.
        If principale.VerificaFormAperto("lista_preferiti") = True Then
            lista_preferiti.Timer1.Start()
        End If
        principale.operazioneconclusa()
    End Sub


End Class
