' Handles the document and folder actions of the main form's list view. These are deleting one
' document, deleting a folder with everything linked to it, and sending a document to a cloud
' folder, along with a few ribbon commands. Each deletion follows the same pattern: a permission
' check against login, a confirmation through the shared msg_show dialog read back from its si and
' no fields, ADODB recordsets deleted row by row, file removal under loading.percorsodoc, and log
' lines through loading.ScriviLogErroreData. eliminadocumento reports its outcome to the menu
' handlers only through the shared flagdocumentoeliminato field, which they read and reset after
' the call.
Imports System.IO
Imports System.Threading
Imports DevComponents.DotNetBar

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Deletes the doc row with the given id and its file, attachments and favourites entry, after
    ''' a permission check and a confirmation. The result is left in flagdocumentoeliminato rather
    ''' than returned, so callers must read it right after the call.
    ''' </summary>
    Public Sub eliminadocumento(ByVal id As Integer, ByVal nomedocumento As String)
        Try
            ' The check is passed when login grants document deletion or the user id text is
            ' either of the two named roles. Otherwise the flag is cleared so the caller keeps the
            ' list row.
            If login.documenti_elimina = False Then
                If login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    flagdocumentoeliminato = False
                    Exit Sub
                End If
            End If

            ' Disposing the default-form instance first means the next access builds a fresh
            ' msg_show, so buttons and answers left from an earlier use do not carry over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina il file selezionato."
            msg_show.testo.Text = "Sei sicuro di voler eliminare '" & nomedocumento & "' ?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' A no answer clears the flag. Closing with neither answer, as with the cancel button,
            ' skips both branches and only starts aggiorna_recenti.
            If msg_show.no = 1 Then
                flagdocumentoeliminato = False
                Exit Sub
            End If
            If msg_show.si = 1 Then
                Dim Conn As New ADODB.Connection
                Conn.ConnectionString = loading.stringa_connect_db
                Conn.Open()
                Dim rs As New ADODB.Recordset
                Try

                    ' The change log call and the pause both run before the recordset is opened,
                    ' with the id passed through unchanged.
                    salvalogmodifica(id, "si")
                    loading.Pausa(9000)

                    ' The query filters on the id column, and the dynamic cursor with optimistic
                    ' locking lets rs.Delete remove each matched row in place.
                    rs.Open("Select * From doc where id = " & id, Conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs.EOF = False
                        ' A row whose file name is Vuota.pdf keeps its file on disk, but the
                        ' record itself is still deleted below. A failed file delete is ignored,
                        ' so the database row goes anyway.
                        If Not rs.Fields("documento").Value = "Vuota.pdf" Then
                            Dim percorrdoc As String = loading.percorsodoc.Text & "\" & rs.Fields("documento").Value

                            Try
                                If File.Exists(percorrdoc) = True Then
                                    File.Delete(percorrdoc)
                                End If
                            Catch ex As Exception

                            End Try

                        End If

                        loading.Alert("Elimino il documento e lo sposto nel cestino.", rs.Fields("descrizione").Value, frmAlert.alertTypeEnum.Info)

                        ' Two log lines are written per row: one for the deletion and one for the
                        ' favourites removal that verificapreferitiedelimina performs after the
                        ' loop.
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Documento eliminato '" & rs.Fields("descrizione").Value & "' ", True)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & " elimino dai preferiti il documento  '" & rs.Fields("descrizione").Value & "' ", True)
                        Try
                            ' Attachments are removed using the row's own id field. An error there
                            ' is ignored so that the document row is still deleted.
                            elmina_allegati_documento(rs.Fields("id").Value)
                        Catch ex As Exception

                        End Try

                        ' 1 is the ADO value for deleting only the current record; MoveNext then
                        ' steps past it.
                        rs.Delete(1)


                        Thread.Sleep(0)
                        rs.MoveNext()
                    Loop
                    ' Runs once, with the id passed in, after the matching rows have been
                    ' processed.
                    verificapreferitiedelimina(id)
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                Finally
                    ' Closes the recordset and connection and sets the flag to True once the user
                    ' has confirmed. The callers use that flag to drop the list row.
                    rs.Close()
                    Conn.Close()
                    flagdocumentoeliminato = True
                End Try
            End If

            aggiorna_recenti.Start()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' Needs a selected row. Column 3 holds the document id, converted to Integer on the call, and
    ''' column 5 holds the name shown in the confirmation. The list stays disabled during the call
    ''' so the selection cannot change before the row is removed.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ListView1.Enabled = False

        eliminadocumento(ListView1.SelectedItems(0).SubItems(3).Text, ListView1.SelectedItems(0).SubItems(5).Text)
        ' Resetting the flag after use keeps a later call from seeing a stale True.
        If flagdocumentoeliminato = True Then
            ListView1.SelectedItems.Item(0).Remove()
            flagdocumentoeliminato = False
        End If

        ListView1.Enabled = True
    End Sub

    Private Sub condividisuDropBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles condividisuDropBoxToolStripMenuItem.Click
        ' Sends the selected document, identified by column 3, to the Dropbox folder path stored
        ' on the loading form. The other cloud handlers differ only in which path they pass.
        condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(3).Text, loading.percorsodropbox.Text, "si")
    End Sub

    Private Sub OneDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OneDriveToolStripMenuItem.Click
        condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(3).Text, loading.percorso_onedrive.Text, "si")
    End Sub

    Private Sub GoogleDriveToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles GoogleDriveToolStripMenuItem1.Click
        condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(3).Text, loading.percorso_googledrive.Text, "si")
    End Sub

    ''' <summary>
    ''' Same steps as ToolStripMenuItem1_Click, reached from a different menu entry.
    ''' </summary>
    Private Sub EliminaEventoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaEventoToolStripMenuItem.Click
        ListView1.Enabled = False

        eliminadocumento(ListView1.SelectedItems(0).SubItems(3).Text, ListView1.SelectedItems(0).SubItems(5).Text)
        If flagdocumentoeliminato = True Then
            ListView1.SelectedItems.Item(0).Remove()
            flagdocumentoeliminato = False
        End If

        ListView1.Enabled = True
    End Sub

    Private Sub AggiungiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiUnDocumentoToolStripMenuItem.Click

        ' inseriscidocumenti reads its context from shared fields set here. Column 3 becomes the
        ' category, column 1 the associated folder id, and the item's own text the subfolder
        ' value. flagfascicoli is emptied and pagina is set to the multi-page mode string before
        ' the modal show.
        inseriscidocumenti.Dispose()
        appoggiocategoria = ListView1.SelectedItems(0).SubItems(3).Text
        flag_aggiungicarpetta_idassociato = ListView1.SelectedItems(0).SubItems(1).Text
        inseriscidocumenti.flagsottocarpette = ListView1.SelectedItems(0).SubItems(0).Text
        inseriscidocumenti.flagfascicoli = ""
        inseriscidocumenti.pagina = "piupagine"
        inseriscidocumenti.ShowDialog()
    End Sub

    Private Sub RinominaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RinominaCarpettaToolStripMenuItem.Click
        Try
            ' Dispose first so the rename dialog opens as a fresh instance.
            modifica_sottocarpetta.Dispose()
            modifica_sottocarpetta.ShowDialog()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a folder and, in order, its fascicolo, sottofascicolo and doc rows plus the doc
    ''' files, all keyed on column 1 of the selected row. It then removes the list row and
    ''' refreshes.
    ''' </summary>
    Private Sub EliminaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaCarpettaToolStripMenuItem.Click
        Dim fileName As String = ListView1.SelectedItems(0).Text

        ' Same gate as document deletion, but on the raccoglitori_elimina permission. A denied
        ' user leaves without any dialog besides the error message.
        If login.raccoglitori_elimina = False Then
            If login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

        End If

        Try
            MessageBoxEx.EnableGlass = False

            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina il file selezionato?"
            msg_show.testo.Text = "Sei sicuro di voler eliminare la sottocarpetta <b>" & ListView1.SelectedItems(0).Text & "</b> con tutti i suoi documenti ?!?"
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
            If msg_show.si = 1 Then
                Try
                    Dim Connection = New ADODB.Connection
                    Connection.ConnectionString = loading.stringa_connect_db
                    Try
                        ' If opening fails, the error is logged and shown but execution continues.
                        ' The first rs.Open then fails on the closed connection and lands in the
                        ' catch below.
                        Connection.Open()
                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        MessageBox.Show("Errore : " & ex.Message)
                    End Try

                    Dim rs As New ADODB.Recordset

                    ' CInt is applied on both sides so the id column compares as an integer. The
                    ' folder row goes first, then the linked tables, all through the same
                    ' connection and a reused recordset object.
                    rs.Open("Select * From carpette where CInt(id) = " & CInt(ListView1.SelectedItems(0).SubItems(1).Text), Connection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    rs.Delete(1)
                    rs.Close()

                    ' Each fascicolo linked by id_associato is logged by name and then deleted.
                    rs.Open("Select * From fascicolo where CInt(id_associato) = " & CInt(ListView1.SelectedItems(0).SubItems(1).Text), Connection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs.EOF = False
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Fascicolo eliminato '" & rs.Fields("nomefascicolo").Value & "' ", True)
                        rs.Delete(1)
                        rs.MoveNext()
                    Loop
                    rs.Close()

                    ' Sottofascicolo rows are matched on id_sottocarpetta against the same folder
                    ' id used for the other tables.
                    rs.Open("Select * From sottofascicolo where CInt(id_sottocarpetta) = " & CInt(ListView1.SelectedItems(0).SubItems(1).Text), Connection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs.EOF = False
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Sottofascicolo eliminato '" & rs.Fields("nomesottofascicolo").Value & "' ", True)
                        rs.Delete(1)
                        rs.MoveNext()
                    Loop
                    rs.Close()

                    Thread.Sleep(0)
                    ' Doc rows linked by id_associato to the same folder id, each with its file
                    ' removed before the record.
                    rs.Open("Select * From doc where CInt(id_associato)  = " & CInt(ListView1.SelectedItems(0).SubItems(1).Text), Connection, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs.EOF = False
                        Try
                            Try
                                If File.Exists(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value) = True Then
                                    ' Here files go to the recycle bin through
                                    ' My.Computer.FileSystem, with no Vuota.pdf exception. Only
                                    ' error dialogs appear, and a cancelled dialog throws, which
                                    ' the empty catch absorbs so the record is still deleted.
                                    My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & rs.Fields("documento").Value, FileIO.UIOption.OnlyErrorDialogs,
                                   FileIO.RecycleOption.SendToRecycleBin, FileIO.UICancelOption.ThrowException)
                                End If

                            Catch ex As Exception

                            End Try

                        Finally
                            ' Placed in Finally, so the file name is logged whether or not the
                            ' delete worked.
                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Documento eliminato '" & rs.Fields("documento").Value & "' ", True)
                        End Try
                        rs.Delete(1)
                        rs.MoveNext()
                    Loop
                    rs.Close()

                    ' Logs the folder id from column 1, not its displayed name. The list row is
                    ' removed only after every table has been processed.
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Carpetta eliminata '" & ListView1.SelectedItems(0).SubItems(1).Text & "' ", True)
                    ListView1.SelectedItems.Item(0).Remove()

                    Thread.Sleep(0)
                    Connection.Close()

                    aggiorna_recenti.Start()

                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()

                End Try

            End If

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' After confirmation, launches compatta.exe from the startup folder, waits, and then launches
    ''' chiusura_programma.exe.
    ''' </summary>
    Private Sub ButtonItem6_Click(sender As Object, e As EventArgs) Handles bt_compatta_db.Click
        msg_show.Dispose()
        msg_show.titolo.Text = "Compatta il database."
        msg_show.testo.Text = "Sicuro di voler effettuare la compattazione degli archivi?"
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
        If msg_show.si = 1 Then
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Compattazione Database ", True)
            Process.Start(IO.Path.Combine(Application.StartupPath, "compatta.exe"))
            Try
                ' controllochiusura is set to saltacontrollo before the wait and the launch of the
                ' closing program. Errors in these steps are only logged, with no dialog.
                controllochiusura = "saltacontrollo"
                loading.Pausa(9000)
                Process.Start(IO.Path.Combine(Application.StartupPath, "chiusura_programma.exe"))
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try
        End If
    End Sub

    Private Sub ButtonItem1_Click(sender As Object, e As EventArgs) Handles ButtonItem1.Click
        ' Opens a fixed web address through ApriIndirizzo.
        ApriIndirizzo("https://social.example/pagina-ufficiale/")
    End Sub

    Private Sub ButtonItem57_Click(sender As Object, e As EventArgs)
        ' Has no Handles clause; opens the address held in urldonazione.
        ApriIndirizzo(urldonazione)
    End Sub

    Private Sub ButtonItem4_Click(sender As Object, e As EventArgs) Handles b_attiva.Click
        ' Dispose first so the activation dialog opens as a fresh instance.
        attiva.Dispose()
        attiva.ShowDialog()
    End Sub

    Private Sub CloudPersonalizzatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloudPersonalizzatoToolStripMenuItem.Click
        ' Same as the other cloud handlers, using the custom cloud path.
        condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(3).Text, loading.percorso_personalizzato.Text, "si")

    End Sub


    Private Sub CambiaIPercorsiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CambiaIPercorsiToolStripMenuItem.Click
        ' Both menu entries open the settings dialog with ck_cloud already checked, after Dispose
        ' gives a fresh instance.
        impostazioni.Dispose()
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        impostazioni.Dispose()
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()

    End Sub


    ''' <summary>
    ''' Has no Handles clause. Logs the start, then launches backup_manuale.exe from the startup
    ''' folder without waiting for it.
    ''' </summary>
    Private Sub ButtonItem6_Click_1(sender As Object, e As EventArgs)
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Avviato Backup Manuale ", True)
        System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "backup_manuale.exe"))
    End Sub


End Class
