' Context-menu and button handlers for the sub-file list (ListView1) of this form. They unlink or
' delete documents and sub-files through ADO recordsets, open the dialogs that create, rename,
' move, convert or share a sub-file, and build a memo PDF to send by mail. The handlers read row
' values from fixed SubItems columns of the selected row. Columns 3, 5 and 6 carry the ids and
' title the database calls use. Confirmations go through the shared msg_show dialog and its si/no
' flags. Failures are written with loading.ScriviLogErroreData and shown in gestione_errore. Most
' handlers end by calling contatore or principale.operazioneconclusa after the list changes.
Imports System.Drawing.Text
Imports System.IO

Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Within this file the value is only read, by AggiungiUnDocumentoToolStripMenuItem_Click,
    ''' which hands it to principale.flag_aggiungicarpetta_idassociato.
    ''' </summary>
    Public idappoggio As Object
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs)
        Try
            ' Disposing first means the next accesses reach a fresh default instance of the
            ' dialog, so the si/no flags left by an earlier answer do not carry over into this
            ' question.
            msg_show.Dispose()
            msg_show.titolo.Text = "' " & ListView1.SelectedItems(0).SubItems(6).Text & " '"
            msg_show.testo.Text = "Sei sicuro di voler disassociare il Documento dal fascicolo e spostarlo nelle carpetta?!?"
            msg_show.icona = "interrogativo"

            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()

            ' Choosing annulla sets neither flag, so control skips both branches and reaches the
            ' Exit Sub after them.
            If (msg_show.no = 1) Then
                Exit Sub
            End If

            If (msg_show.si = 1) Then
                Dim cn As New ADODB.Connection
                cn.ConnectionString = loading.stringa_connect_db
                Try
                    ' A failed open is only shown here and execution goes on, so the rs.Open below
                    ' then throws and lands in the outer Catch, where it is logged.
                    cn.Open()
                Catch exstr As Exception
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = exstr.Message
                    gestione_errore.testo1.Text = exstr.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try
                Dim rs As ADODB.Recordset
                rs = New ADODB.Recordset
                Try
                ' The ADO keyset cursor and optimistic lock give the updatable recordset the field
                ' writes below need. SubItems(5) holds the document id. Non-numeric text makes CInt
                ' throw into the outer Catch.
                rs.Open("Select * From doc where id = " & CInt(ListView1.SelectedItems(0).SubItems(5).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                ' Zeroing both link columns detaches the document from its file, and this single
                ' Update is the whole database change.
                rs.Fields("id_fascicolo").Value = "0"
                rs.Fields("id_associato").Value = "0"
                rs.Update()
                msg_show.Dispose()
                msg_show.titolo.Text = ListView1.SelectedItems(0).SubItems(6).Text
                msg_show.testo.Text = "Il documento è stato disassociato correttamente e verrà visualizzato nella carpetta principale."
                msg_show.icona = "conferma"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()

                ' The row's column 3 is read here, before the row is removed below, because after
                ' Remove SelectedItems(0) no longer refers to this document.
                principale.appoggiocategoria = ListView1.SelectedItems(0).SubItems(3).Text
                principale.flag = 1
                principale.visualizzadocumenti()
                attendere.Close()

                ListView1.SelectedItems(0).Remove()

                principale.operazioneconclusa()
                contatore()

                Finally
                    ' The Finally closes only what is still open, so it covers both the normal
                    ' path and an exception thrown after the connection opened.
                    If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                    If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
                End Try
            End If
            Exit Sub
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub

    Private Sub KryptonLabel1_MouseClick(sender As Object, e As MouseEventArgs) Handles KryptonLabel1.MouseClick
        ' The filter is reset to the range from 01/01/2000 to today, with both sort lists at their
        ' first entry and the highlight box cleared.
        ordina_data_da.Value = Format(CDate("01/01/2000"), "dd/MM/yyyy")
        ordina_data_a.Value = Format(Now(), "dd/MM/yyyy")
        ordinamento1.SelectedIndex = 0
        ordinamento.SelectedIndex = 0
        ck_rilievo.Checked = False
        ' With both indices just set to 0, these checks leave principale.ordinaper as
        ' "descrizione" and ordinaper1 as "Asc" before the reload.
        If ordinamento.SelectedIndex = 0 Then
            principale.ordinaper = "descrizione"

        End If
        If ordinamento.SelectedIndex = 1 Then
            principale.ordinaper = "data"

        End If
        If ordinamento.SelectedIndex = 2 Then
            principale.ordinaper = "datascadenza"

        End If

        If ordinamento1.SelectedIndex = 0 Then
            principale.ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            principale.ordinaper1 = "Desc"
        End If

        BunifuTextBox1.Text = ""
        ' The search box is emptied before the reload, so caricadocumenti runs with only the reset
        ' filters.
        caricadocumenti()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub EliminaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaCarpettaToolStripMenuItem.Click
        Dim cat As String
        cat = ListView1.SelectedItems(0).Text
        ' Permission is refused only when raccoglitori_elimina is False and the user id is neither
        ' "Programmatore" nor "Partner", so those two ids always pass.
        If login.raccoglitori_elimina = False And login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        Try
            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina il sottofascicolo selezionato?"
            ' The sub-file name is wrapped in <b> tags inside the dialog text.
            msg_show.testo.Text = "Sei sicuro di voler eliminare il sottofascicolo con tutti i suoi documenti  <b>" & ListView1.SelectedItems(0).Text & "</b>  dal database?!?"

            msg_show.icona = "interrogativo"

            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()

            If (msg_show.no = 1) Then
                Exit Sub
            End If

            If (msg_show.si = 1) Then
                Try
                    Dim cn As New ADODB.Connection
                    cn.ConnectionString = loading.stringa_connect_db
                    Try
                        ' An open failure is logged and shown, but execution continues, and the
                        ' following rs.Open then throws into the Catch that shows gestione_errore.
                        cn.Open()
                    Catch exstr As Exception
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & exstr.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & exstr.StackTrace.Replace(" ", "").Trim, True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        MessageBox.Show("Errore : " + exstr.Message)
                    End Try
                    Dim rs As New ADODB.Recordset
                    Try
                    ' The sub-file row, chosen by the id in column 3, is deleted first. Its
                    ' documents are removed afterwards, so if the loop below fails, the sub-file
                    ' row is already gone.
                    rs.Open("Select * From sottofascicolo where CInt(id) = " & CInt(ListView1.SelectedItems(0).SubItems(3).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Delete()
                    rs.Close()

                    System.Threading.Thread.Sleep(0)
                    ' Each doc row whose id_sottofascicolo equals the same column 3 id is visited.
                    ' The recordset is reopened on the same connection after the first Close.
                    rs.Open("Select * From doc where CInt(id_sottofascicolo)  = " & CInt(ListView1.SelectedItems(0).SubItems(3).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                    ' For each document, the stored file under percorsodoc is sent to the Recycle
                    ' Bin when present, the deletion is logged, attachments are removed, and then
                    ' the row is deleted before moving on.
                    While rs.EOF = False
                        If File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) Then
                            ' UICancelOption.ThrowException turns a cancelled or failed recycle
                            ' into an exception, which ends the loop and leaves the later
                            ' documents in place.
                            My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
                        End If

                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documento eliminato '" & rs.Fields("documento").Value & "' ", True)

                        'se ci sono allegati del doc lo cancella
                        Try
                            principale.elmina_allegati_documento(CInt(rs.Fields("id").Value))
                        Catch ex As Exception

                        End Try

                        rs.Delete()
                        rs.MoveNext()
                    End While

                    rs.Close()

                    ' The log line reads column 1 of the row before the row is removed from the
                    ' list.
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Fascicolo con tutti i documenti eliminati '" & ListView1.SelectedItems(0).SubItems(1).Text & "' ", True)
                    ListView1.SelectedItems(0).Remove()

                    System.Threading.Thread.Sleep(0)
                    ' The connection is closed here, and the Finally checks State, so it does not
                    ' close it a second time.
                    cn.Close()
                    principale.operazioneconclusa()
                    Finally
                        If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
                        If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
                    End Try
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try
            End If
            ' This runs after a successful delete, after an inner failure that was already
            ' reported, and after annulla, but not after a "no" answer.
            contatore()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' The creation dialog is opened in its "aggiungisottofascicolo" mode, and contatore runs
        ' after it closes.
        crea_sottofascicolo.Dispose()
        crea_sottofascicolo.page = "aggiungisottofascicolo"
        crea_sottofascicolo.ShowDialog()
        contatore()
    End Sub

    Private Sub AggiungiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiUnDocumentoToolStripMenuItem.Click
        Try
            inseriscidocumenti.Dispose()
            principale.flag_aggiungicarpetta_idassociato = idappoggio

            ' The folder name comes from visualizza_sottocarpette and its selected row, and the
            ' sub-file name comes from this list. If either list has no selection, indexing throws
            ' and only the message box is shown.
            inseriscidocumenti.flagsottocarpette = visualizza_sottocarpette.nomesottocarpette
            inseriscidocumenti.flagfascicoli = visualizza_sottocarpette.ListView1.SelectedItems(0).Text
            inseriscidocumenti.flagsottofascicoli = ListView1.SelectedItems(0).Text
            inseriscidocumenti.pagina = "sottofascicoli"
            inseriscidocumenti.ShowDialog()
            contatore()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub RinominaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RinominaCarpettaToolStripMenuItem.Click
        modifica_sottofasciloli.Dispose()
        modifica_sottofasciloli.ShowDialog()

    End Sub

    Private Sub SpostaInUnaltraCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaInUnaltraCarpettaToolStripMenuItem.Click
        ' contatore runs after the move dialog closes, whatever the user did in it.
        sposta_sottofascicolo_di_fascicolo.Dispose()
        sposta_sottofascicolo_di_fascicolo.ShowDialog()
        contatore()
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        inseriscimemo.Dispose()
        ' Both page fields are set to "vis_fascicolo" before the modal dialog. The list and
        ' contatore are refreshed afterwards.
        inseriscimemo.page = "vis_fascicolo"
        inseriscimemo.pagecontrollosottocarpetta = "vis_fascicolo"
        inseriscimemo.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        Dim nome As String
        Try
            ' Old stampa.pdf and temp\memo.pdf are sent to the Recycle Bin first. Any failure here
            ' is ignored, and the mail step still runs.
            If System.IO.File.Exists(loading.percorsodoc.Text & "\" & "stampa.pdf") = True Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & "stampa.pdf",
                FileIO.UIOption.OnlyErrorDialogs,
                FileIO.RecycleOption.SendToRecycleBin,
                FileIO.UICancelOption.ThrowException)
            End If
            If System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & "memo.pdf") = True Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\temp\" & "memo.pdf",
                FileIO.UIOption.OnlyErrorDialogs,
                FileIO.RecycleOption.SendToRecycleBin,
                FileIO.UICancelOption.ThrowException)
            End If


        Catch ex As Exception

        End Try

        ' The attachment name starts as column 1 of the row and is replaced with the final file
        ' name once the PDF has been moved.
        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_fascicolo"
        visualizzamemo.Show()


        gestione_mail.Dispose()


        ' Slashes and colons in the current timestamp become underscores, so the text is usable in
        ' a file name.
        nome = "memo_stampa_" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"
        ' The viewer is shown non-modally so creahtml can run on it, and loading.Pausa(9000) gives
        ' it time before the result is checked.
        visualizzamemo.creahtml(nome)
        loading.Pausa(9000)
        gestione_mail.Dispose()
        ' creahtml has already reported a failed PDF: there is nothing to send.
        visualizzamemo.Close()
        ' The expected output is temp\ plus nome with ".pdf" appended, so for nome
        ' "memo_stampa_T.pdf" the file checked is "memo_stampa_T.pdf.pdf".
        If System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nome & ".pdf") = False Then Exit Sub


        Dim nomerif As Object
        ' For document id 42 with protocol number 7, the name becomes
        ' memo_id_42-proto_7_<year>-<timestamp>.pdf, where year comes from ritornaannoprotocollo.
        nomerif = "memo_id_" & ListView1.SelectedItems(0).SubItems(5).Text & "-proto_" & principale.ritornanumeroprotocollo(CInt(ListView1.SelectedItems(0).SubItems(5).Text)) & "_" & principale.ritornaannoprotocollo(CInt(ListView1.SelectedItems(0).SubItems(5).Text)) & "-" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"
        Try
            ' A failed move is reported and the mail is not prepared, because the renamed file
            ' would never appear for the wait below.
            System.IO.File.Move(loading.percorsodoc.Text & "\temp\" & nome & ".pdf", loading.percorsodoc.Text & "\" & nomerif)
        Catch ex As Exception
            segnala_errore(ex)
            Exit Sub
        End Try
        ' Polls with no delay and no limit until the moved file is visible in percorsodoc.
        Do

        Loop Until (System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomerif) = True)

        principale.nomeallegatomail = nomerif
        ' The mail subject is the title in column 6, and the body text is taken from
        ' ritornanotefile for the document id in column 5.
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(6).Text
        gestione_mail.iddi = CInt(ListView1.SelectedItems(0).SubItems(5).Text)
        gestione_mail.testo.Text = principale.ritornanotefile(CInt(ListView1.SelectedItems(0).SubItems(5).Text))

        gestione_mail.ShowDialog()

    End Sub

    Private Sub StampaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StampaToolStripMenuItem.Click
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_fascicolo"
        ' Setting estraiunastampa to "stampa" before the modal dialog opens puts the memo viewer
        ' in its print mode.
        visualizzamemo.estraiunastampa = "stampa"
        visualizzamemo.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' The list is disabled so the selection cannot change while eliminadocumento works on the
        ' id in column 5 and the title in column 6.
        ListView1.Enabled = False
        principale.eliminadocumento(CInt(ListView1.SelectedItems(0).SubItems(5).Text), ListView1.SelectedItems(0).SubItems(6).Text)
        ' The row is removed only when eliminadocumento has set flagdocumentoeliminato. The flag
        ' is reset at once, so the next deletion starts from False.
        If principale.flagdocumentoeliminato = True Then
            ListView1.SelectedItems(0).Remove()
            principale.flagdocumentoeliminato = False
            contatore()
            loading.Pausa(90)
            principale.operazioneconclusa()
        End If
        ListView1.Enabled = True
    End Sub

    Private Sub bt_ingrandisciform_Click(sender As Object, e As EventArgs)
        ' Toggles between maximized and normal. Any other state, including minimized, goes to
        ' maximized.
        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        Else
            WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub ToolStripMenuItem10_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        converti_sottofascicolo_in_fascicolo.Dispose()
        converti_sottofascicolo_in_fascicolo.ShowDialog()
    End Sub

    Private Sub DropBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DropBoxToolStripMenuItem.Click
        ' The four cloud items make the same call with the column 3 sub-file id and
        ' "sottofascicoli". They differ only in the target path taken from loading.
        principale.condividicarpettesucloud(CInt(ListView1.SelectedItems(0).SubItems(3).Text), "sottofascicoli", loading.percorsodropbox.Text)
    End Sub

    Private Sub OneDriveToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles OneDriveToolStripMenuItem1.Click
        principale.condividicarpettesucloud(CInt(ListView1.SelectedItems(0).SubItems(3).Text), "sottofascicoli", loading.percorso_onedrive.Text)
    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        principale.condividicarpettesucloud(CInt(ListView1.SelectedItems(0).SubItems(3).Text), "sottofascicoli", loading.percorso_googledrive.Text)
    End Sub

    Private Sub CloudPersonalizzatoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CloudPersonalizzatoToolStripMenuItem1.Click
        principale.condividicarpettesucloud(CInt(ListView1.SelectedItems(0).SubItems(3).Text), "sottofascicoli", loading.percorso_personalizzato.Text)
    End Sub

    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        impostazioni.Dispose()
        ' The settings dialog opens with ck_cloud already checked.
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()
    End Sub

    Private Sub sopra_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles sopra.MouseDoubleClick
        ' Double-clicking the top bar toggles maximized and normal in the same way as
        ' bt_ingrandisciform_Click.
        If WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
        Else
            WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub NuovoDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub NuovaMemoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
End Class
