' Menu, mouse and button handlers here act on the first selected row of ListView1, reading its
' columns by index: SubItems 3 holds a case file id, 5 a document id, 6 its subject. They pass
' these to ADO queries, to other forms, or to helpers on principale and loading. Deleting a case
' file cascades by hand on one connection: documents and their files first, then subfolder rows,
' then the case file row. Most handlers dispose a form's default instance before setting its
' fields, and several call contatore once the dialog closes.
Imports System.ComponentModel
Imports System.IO
Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

#Region "ELIMINA DOCUMENTI"
    ''' <summary>
    ''' Item(0) assumes a selected row and is read outside the Try, so an empty selection is not
    ''' handled by this method's Catch blocks.
    ''' </summary>
    Private Sub EliminaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaCarpettaToolStripMenuItem.Click
        Dim nomedocumento As String = ListView1.SelectedItems.Item(0).Text

        ' When the delete flag is False, the user is blocked unless the id text is exactly
        ' Programmatore or Partner. Either of those names passes no matter what the flag says.
        If login.raccoglitori_elimina = False Then
            If login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
                ' Disposing msg_show first means the next reference gets a new default instance.
                ' Its labels and button visibility therefore start clean before the error is
                ' shown.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
        End If

        Try

            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
            ' The dialog offers Si, No and Annulla. Only si = 1 deletes. No returns before
            ' contatore. Any answer that sets neither flag skips the deletion but still reaches
            ' contatore.
            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina il fascicolo selezionato?"
            msg_show.testo.Text = "Sei sicuro di voler eliminare il fascicolo con tutti i suoi documenti " & " <b>" & ListView1.SelectedItems.Item(0).Text & "</b>  dal database?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            If msg_show.no = 1 Then
                Exit Sub

            End If


            ' From here on nothing runs in a transaction. Rows deleted before an error stay
            ' deleted.
            If msg_show.si = 1 Then
                Dim Connection As New ADODB.Connection()
                Try

                    Connection.ConnectionString = loading.stringa_connect_db
                    Try
                        ' On failure the message is shown and the deletion stops here.
                        Connection.Open()
                    Catch ex As Exception

                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        MessageBox.Show("Errore : " & ex.Message)
                        Exit Sub
                    End Try
                    'attraverso l'ado recordset apro la connessione verso una determinata tabella
                    Dim Recordset As New ADODB.Recordset()
                    ' ADO's keyset cursor and optimistic locking are what the Delete calls need. The
                    ' case file row goes last, so it is removed only after its documents and
                    ' subfolders are gone.

                    System.Threading.Thread.Sleep(0)

                    ' Both sides are converted with CInt. The SubItems(3) text must parse as an
                    ' integer, or the Catch below takes over before anything is deleted. For an id
                    ' text of "42", every doc row whose id_fascicolo converts to 42 is visited.
                    Recordset.Open("Select * From doc where CInt(id_fascicolo)  = " & CInt(ListView1.SelectedItems.Item(0).SubItems(3).Text), Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                    'passo al prossimo record del documento sempre se questo non è a fine file del recordset
                    While Recordset.EOF = False
                        'elimino il documento fisicamente
                        If System.IO.File.Exists(loading.percorsodoc.Text & "\" & Recordset.Fields("documento").Value) = True Then


                            ' The file goes to the Recycle Bin. With ThrowException, a cancelled
                            ' or failed delete throws to the Catch below, so this row's record is
                            ' kept while earlier rows are already gone.
                            My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & Recordset.Fields("documento").Value, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)

                        End If
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Documento eliminato " & "'" & Recordset.Fields("documento").Value & "' ", True)
                        ' Attachment cleanup for this document id is best effort. Any error is
                        ' swallowed so the row is still deleted.
                        Try
                            principale.elmina_allegati_documento(Recordset.Fields("id").Value)
                        Catch ex As Exception

                        End Try

                        ' After Delete the cursor stays on the removed record, so MoveNext is what
                        ' advances the loop toward EOF.
                        Recordset.Delete()
                        Recordset.MoveNext()
                    End While
                    Recordset.Close()
                    ' Subfolder rows are removed with no file handling. Here the id column is
                    ' compared without CInt.
                    Recordset.Open("Select * From sottofascicolo where id_fascicolo=" & CInt(ListView1.SelectedItems.Item(0).SubItems(3).Text), Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    While Recordset.EOF = False
                        Recordset.Delete()

                        Recordset.MoveNext()
                    End While
                    Recordset.Close()
                    ' The id is converted as in the doc query. Delete acts on the current record
                    ' only, which is the first row matching that id.
                    Recordset.Open("Select * From fascicolo where CInt(id) = " & CInt(ListView1.SelectedItems.Item(0).SubItems(3).Text), Connection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Recordset.Delete()
                    Recordset.Close()

                    ' The log takes the name from SubItems(1) before Remove below drops the row
                    ' from the selection.
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Fascicolo con tutti i documenti eliminati " & "'" & ListView1.SelectedItems.Item(0).SubItems(1).Text & "' ", True)

                    ' The list row is removed only after all three tables are processed without
                    ' error, so on failure the row stays visible.
                    ListView1.SelectedItems.Item(0).Remove()
                    System.Threading.Thread.Sleep(0)
                    'chiudo la connessione
                    Connection.Close()
                    ' operazioneconclusa is reached only on the success path.
                    principale.operazioneconclusa()
                Catch ex As Exception
                    ' The connection is closed only if it is still open. This Catch does not exit,
                    ' so contatore still runs after an error here.
                    If Connection.State <> ADODB.ObjectStateEnum.adStateClosed Then Connection.Close()
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()

                End Try
            End If
            ' The counts refresh after a completed or failed deletion and after a non-Si answer.
            ' No and a failed Open both exit before this line.
            contatore()
        Catch ex As Exception
            ' This Catch covers failures in the dialogs and in contatore. The delete itself has
            ' its own handler above.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Disposing first gives a new instance of the rename form. contatore runs only after the modal
    ''' dialog closes.
    ''' </summary>
    Private Sub RinominaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RinominaCarpettaToolStripMenuItem.Click
        modifica_fasciloli.Dispose()
        modifica_fasciloli.ShowDialog()
        contatore()
    End Sub
    Private Sub SpostaInUnaltraCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaInUnaltraCarpettaToolStripMenuItem.Click

        sposta_fascicolo_di_sottocarpetta.Dispose()
        sposta_fascicolo_di_sottocarpetta.ShowDialog()
        contatore()
    End Sub
    Private Sub AggiungiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiUnDocumentoToolStripMenuItem.Click
        Try
            inseriscidocumenti.Dispose()
            ' The insert form's context is set after Dispose, so the values land on the new
            ' instance that ShowDialog opens: the current subfolder id and name, plus the selected
            ' case file text.
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = ListView1.SelectedItems.Item(0).Text
            inseriscidocumenti.pagina = "fascicoli"

            inseriscidocumenti.ShowDialog()
            contatore()
        Catch ex As Exception
            ' Any error, including an empty selection, ends as a plain message box and contatore
            ' is skipped.
            MsgBox(ex.Message)

        End Try

    End Sub

    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem7.Click
        converti_fascicolo_in_sottocarpetta.Dispose()
        converti_fascicolo_in_sottocarpetta.ShowDialog()
        contatore()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click

    End Sub
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles sproteggi_doc.Click

    End Sub
    Private Sub ToolStripMenuItem6_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click

        Try
            ' Any stampa.pdf left in the document folder is recycled first. Errors here are
            ' ignored so the memo export goes on.
            If System.IO.File.Exists(loading.percorsodoc.Text & "\" & "stampa" & ".pdf") = True Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & "stampa" & ".pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
        Catch ex As Exception

        End Try
        ' The attachment name starts as the selected row's SubItems(1). It is replaced by the
        ' final PDF name once the PDF exists.
        principale.nomeallegatomail = ListView1.SelectedItems.Item(0).SubItems(1).Text
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_sottocarpette"
        visualizzamemo.Show()
        gestione_mail.Dispose()
        ' The temp name is built from the current time text with slashes and colons turned into
        ' underscores, so it is a valid file name.
        Dim html_pdf = "memo_stampa_" & Now.ToString().Replace("/", "_").Replace(":", "_") & ".pdf"
        ' creahtml runs on the memo form shown just above. The fixed Pausa(9000) wait comes before
        ' that form is closed and the temp PDF is checked.
        visualizzamemo.creahtml(html_pdf)
        loading.Pausa(9000)
        gestione_mail.Dispose()
        ' The temp file name is html_pdf with a second ".pdf" appended. creahtml has already
        ' reported a failed PDF: there is nothing to send.
        visualizzamemo.Close()
        If Not System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & html_pdf & ".pdf") Then Exit Sub
        ' The final name joins the document id from SubItems(5), its protocol number and year
        ' looked up through principale, and a time stamp. Sends of one memo in different seconds
        ' therefore get distinct files.
        Dim nomefile = "memo_id_" & ListView1.SelectedItems.Item(0).SubItems(5).Text & "-proto_" & principale.ritornanumeroprotocollo(ListView1.SelectedItems.Item(0).SubItems(5).Text) & "_" & principale.ritornaannoprotocollo(ListView1.SelectedItems.Item(0).SubItems(5).Text) & "-" & Now.ToString().Replace("/", "_").Replace(":", "_") & ".pdf"
        Try
            ' Moving the file renames it and takes it out of the temp folder in one step. An error
            ' is shown and the mail form is never opened.
            System.IO.File.Move(loading.percorsodoc.Text & "\temp\" & html_pdf & ".pdf", loading.percorsodoc.Text & "\" & nomefile)
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ' A failed Move ends the handler above, so this waits until the renamed file exists.
        Do Until System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomefile)
        Loop
        ' The mail form gets the renamed PDF as its attachment, the subject from SubItems(6), the
        ' document id, and note text fetched for that id.
        principale.nomeallegatomail = nomefile
        gestione_mail.oggetto = ListView1.SelectedItems.Item(0).SubItems(6).Text
        gestione_mail.iddi = ListView1.SelectedItems.Item(0).SubItems(5).Text
        gestione_mail.testo.Text = principale.ritornanotefile(ListView1.SelectedItems.Item(0).SubItems(5).Text)
        gestione_mail.ShowDialog()
    End Sub
    ''' <summary>
    ''' Unlike the mail path, the memo form opens modally here with estraiunastampa set, and no temp
    ''' PDF is handled in this method.
    ''' </summary>
    Private Sub StampaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StampaToolStripMenuItem.Click

        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_sottocarpette"
        visualizzamemo.estraiunastampa = "stampa"
        visualizzamemo.ShowDialog()

    End Sub
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        ' The list is disabled while principale.eliminadocumento runs. The row is removed only if
        ' that call set flagdocumentoeliminato, and the flag is reset to False for the next
        ' deletion.
        ListView1.Enabled = False
        principale.eliminadocumento(ListView1.SelectedItems.Item(0).SubItems(5).Text, ListView1.SelectedItems.Item(0).SubItems(6).Text)
        If principale.flagdocumentoeliminato Then
            ListView1.SelectedItems.Item(0).Remove()
            principale.flagdocumentoeliminato = False
            contatore()
            loading.Pausa(90)
            principale.operazioneconclusa()

        End If
        ' The list is re-enabled on both outcomes. An exception from eliminadocumento would leave
        ' it disabled, since nothing catches it here.
        ListView1.Enabled = True
    End Sub
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click

        ' Both page fields name this form before the memo dialog opens. When it closes,
        ' caricadocumenti reloads the list and contatore refreshes the counts.
        inseriscimemo.Dispose()
        inseriscimemo.page = "vis_sottocarpette"
        inseriscimemo.pagecontrollosottocarpetta = "vis_sottocarpette"
        inseriscimemo.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub
    Private Sub PictureBox3_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub KryptonLabel1_MouseClick(sender As Object, e As MouseEventArgs) Handles KryptonLabel1.MouseClick
        ' Format with dd/MM/yyyy followed by CDate drops the time of day. The range runs from the
        ' fixed start to today.
        ordina_data_da.Value = CDate(Format(CDate("01/01/2000"), "dd/MM/yyyy"))
        ordina_data_a.Value = CDate(Format(Now, "dd/MM/yyyy"))
        ordinamento1.SelectedIndex = 0
        ordinamento.SelectedIndex = 0
        ck_rilievo.Checked = False
        ' Both combos were just set to index 0, so these lines always give descrizione and Asc.
        ' The mapping is index 0, 1, 2 to descrizione, data, datascadenza, and 0, 1 to Asc, Desc.
        If ordinamento.SelectedIndex = 0 Then principale.ordinaper = "descrizione"
        If ordinamento.SelectedIndex = 1 Then principale.ordinaper = "data"
        If ordinamento.SelectedIndex = 2 Then principale.ordinaper = "datascadenza"

        If ordinamento1.SelectedIndex = 0 Then principale.ordinaper1 = "Asc"
        If ordinamento1.SelectedIndex = 1 Then principale.ordinaper1 = "Desc"
        BunifuTextBox1.Text = ""

        ' The list is reloaded with the reset sort fields and an empty filter text.
        caricadocumenti()
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub
    Private Sub bt_ingrandisciform_Click(sender As Object, e As EventArgs)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub
    Private Sub bt_abbassa_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Bt_add_sottofascicolo_Click(sender As Object, e As EventArgs)
        crea_sottofascicolo.Dispose()
        principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
        crea_sottofascicolo.page = "aggiungisottofascicolo"
        crea_sottofascicolo.ShowDialog()
        contatore()
    End Sub
    Private Sub CondividisuDropBoxToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles condividisuDropBoxToolStripMenuItem.Click

        ' The four cloud handlers differ only in the destination path taken from loading. Each
        ' passes the selected case file id from SubItems(3) with the kind fascicoli.
        principale.condividicarpettesucloud(ListView1.SelectedItems.Item(0).SubItems(3).Text, "fascicoli", loading.percorsodropbox.Text)

    End Sub


    Private Sub CondividisuonedriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles condividisuonedriveToolStripMenuItem.Click

        principale.condividicarpettesucloud(ListView1.SelectedItems.Item(0).SubItems(3).Text, "fascicoli", loading.percorso_onedrive.Text)

    End Sub
    Private Sub GoogleDriveToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GoogleDriveToolStripMenuItem1.Click

        principale.condividicarpettesucloud(ListView1.SelectedItems.Item(0).SubItems(3).Text, "fascicoli", loading.percorso_googledrive.Text)

    End Sub
    Private Sub CondividisupersonalizzatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles condividisupersonalizzatoToolStripMenuItem.Click

        principale.condividicarpettesucloud(ListView1.SelectedItems.Item(0).SubItems(3).Text, "fascicoli", loading.percorso_personalizzato.Text)


    End Sub
    Private Sub CambiaIPercorsiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiaIPercorsiToolStripMenuItem.Click

        impostazioni.Dispose()
        ' The cloud checkbox is ticked on the new settings instance before it is shown modally.
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()


    End Sub
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        ' GetItemAt takes client coordinates. Show is given the screen cursor position from
        ' MousePosition.
        Dim item As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
        ' Only a right click on empty space opens men_listview. A click on a row does nothing in
        ' this handler.
        If e.Button = MouseButtons.Right AndAlso item Is Nothing Then

            Dim p As Point = New Point()
            p.X = MousePosition.X
            p.Y = MousePosition.Y
            men_listview.Show(p.X, p.Y)


        End If
    End Sub
    Private Sub NuovoDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub NuovaMemoToolStripMenuItem_Click(sender As Object, e As EventArgs)


    End Sub
    Private Sub CreaFascicoloToolStripMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub CreaSottofascicoloToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs)
        Try
            Dim WshShell = New IWshRuntimeLibrary.WshShell()
            Dim shortcut As IWshRuntimeLibrary.IWshShortcut

            shortcut = WshShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) _
                                               & "\" + ListView1.SelectedItems.Item(0).SubItems(0).Text + ".lnk")

            'path eseguibile
            shortcut.TargetPath = Application.StartupPath & "\" & "fennevia.exe"
            shortcut.WindowStyle = 1
            shortcut.Arguments = "-scorciatoia:|" & principale.appoggio_idcarpetta & "|" & id_sottocarpetta & "|" & ListView1.SelectedItems.Item(0).SubItems(1).Text & "|0|"
            shortcut.WorkingDirectory = Application.StartupPath
            shortcut.IconLocation = Application.StartupPath & "\icon\icone_principali\icon_scorciatoia.ico"


            shortcut.Save()
            principale.operazioneconclusa()
        Catch ex As Exception

        End Try


    End Sub
    Private Sub ToolStripMenuItem10_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem10.Click
        Try
            Dim WshShell = New IWshRuntimeLibrary.WshShell()
            Dim shortcut As IWshRuntimeLibrary.IWshShortcut

            ' The desktop shortcut is named after SubItems(6) and launches fennevia.exe from the
            ' startup folder.
            shortcut = WshShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) _
                                               & "\" + ListView1.SelectedItems.Item(0).SubItems(6).Text + ".lnk")

            'path eseguibile
            shortcut.TargetPath = Application.StartupPath & "\" & "fennevia.exe"
            shortcut.WindowStyle = 1
            ' The argument is -scorciatoia_documento:| followed directly by the document id from
            ' SubItems(5), with no trailing separator.
            shortcut.Arguments = "-scorciatoia_documento:|" & ListView1.SelectedItems.Item(0).SubItems(5).Text & ""
            shortcut.WorkingDirectory = Application.StartupPath
            shortcut.IconLocation = Application.StartupPath & "\icon\icone_principali\icon_scorciatoia_docu.ico"


            shortcut.Save()
            principale.operazioneconclusa()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub menu_documento_Opening(sender As Object, e As CancelEventArgs) Handles menu_documento.Opening

    End Sub

#Region "apri altro form di ricerca "

    Private Sub bt_ricerca_avanzata_Click(sender As Object, e As EventArgs) Handles bt_ricerca_avanzata.Click
        ' The search form is recreated and its folders are loaded. Then the folder combo is set by
        ' text before the subfolder combo, with Pausa calls between steps, and the form is shown
        ' modally.
        cercadoc.Dispose()
        cercadoc.caricacarpette()
        loading.Pausa(90)
        cercadoc.combo_carpette.Text = appoggio_categoria
        loading.Pausa(190)
        cercadoc.combo_sottocarpetta.Text = nomesottocarpette
        loading.Pausa(190)
        loading.Pausa(190)
        cercadoc.ShowDialog()
    End Sub
    Private Sub text_cerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles text_cerca.KeyPress
        ' Enter fills the same fields as the advanced search button. It also sets
        ' flagricercalanciatadalformprincipale to 1 and opens the form without blocking this one.
        If e.KeyChar = Microsoft.VisualBasic.vbCr Then
            cercadoc.Dispose()
            cercadoc.caricacarpette()
            loading.Pausa(90)
            cercadoc.combo_carpette.Text = appoggio_categoria
            loading.Pausa(190)
            cercadoc.combo_sottocarpetta.Text = nomesottocarpette
            loading.Pausa(190)
            cercadoc.flagricercalanciatadalformprincipale = 1
            loading.Pausa(190)
            cercadoc.Show()
        End If
    End Sub
#End Region

End Class
