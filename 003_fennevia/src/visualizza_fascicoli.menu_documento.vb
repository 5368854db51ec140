' Handles clicks on a list of documents and the context-menu commands for the selected row:
' opening, printing, mailing, cloud sharing, exporting, splitting, password protection, deletion
' and unlinking. Every handler reads the first selected row of ListView1 by column: column 1 is
' the file name, 2 a type code, 3 the type text or a linked id, 5 the document id and 6 the title.
' Work is passed to other forms by setting fields on their default instances and then showing
' them. Each of those forms is disposed first, so a fresh instance receives the new values. The
' ADODB handlers open their own connection and close it after use.
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Printing
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports iTextSharp.text.pdf
Imports System.Data.SqlClient
Imports System.Web
Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rows whose column 2 reads "6000" behave differently from ordinary documents. A left click
    ''' opens the row and any other button shows a context menu at the cursor. If no row is
    ''' selected, SelectedItems(0) throws, and the Catch below logs the error.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseClick
        Try


            If ListView1.SelectedItems(0).SubItems(2).Text <> "6000" Then
                If e.Button = MouseButtons.Left Then
                    ' A left click on a Memo row opens visualizzamemo. For any other type, the
                    ' file name is first stored in principale.nomeallegatomail and then visualizza
                    ' is opened.
                    If ListView1.SelectedItems(0).SubItems(3).Text <> "Memo" Then
                        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
                        Dim form1 As New visualizza
                        form1.MdiParent = Me.MdiParent
                        form1.page = "fascicoli"
                        form1.Show()
                    Else
                        Dim form1 As New visualizzamemo
                        form1.MdiParent = Me.MdiParent
                        form1.page = "vis_fascicolo"
                        form1.Show()
                    End If
                Else
                    If ListView1.SelectedItems(0).SubItems(3).Text = "Memo" Then

                        ' MousePosition is in screen coordinates, which is what
                        ' ContextMenuStrip.Show(x, y) expects, so the menu appears under the
                        ' pointer.
                        Dim pos As Point
                        pos.X = MousePosition.X
                        pos.Y = MousePosition.Y
                        men_memo.Show(pos.X, pos.Y)
                        ' ckpreferiti is called with the document id from column 5 and its result
                        ' is compared as the string "True". The same menu item switches its text
                        ' between adding and removing, so one item covers both actions.
                        If principale.ckpreferiti(ListView1.SelectedItems(0).SubItems(5).Text) = "True" Then
                            AggiungiAPreferitiToolStripMenuItem1.Checked = True
                            AggiungiAPreferitiToolStripMenuItem1.CheckState = CheckState.Checked
                            AggiungiAPreferitiToolStripMenuItem1.Text = "Elimina dai Preferiti"
                        Else
                            AggiungiAPreferitiToolStripMenuItem1.Checked = False
                            AggiungiAPreferitiToolStripMenuItem1.Text = "Aggiungi a Preferiti"
                        End If

                    Else

                        Dim pos As Point
                        pos.X = MousePosition.X
                        pos.Y = MousePosition.Y
                        menu_documento.Show(pos.X, pos.Y)
                        If principale.ckpreferiti(ListView1.SelectedItems(0).SubItems(5).Text) = "True" Then
                            AggiungiAPreferitiToolStripMenuItem.Checked = True
                            AggiungiAPreferitiToolStripMenuItem.CheckState = CheckState.Checked
                            AggiungiAPreferitiToolStripMenuItem.Text = "Elimina dai Preferiti"
                        Else
                            AggiungiAPreferitiToolStripMenuItem.Checked = False
                            AggiungiAPreferitiToolStripMenuItem.Text = "Aggiungi a Preferiti"
                        End If
                        ' Split and protection are enabled only for a lower-cased extension of
                        ' ".pdf". For example, "Atto.PDF" gives ".pdf" and enables them,
                        ' "nota.docx" disables them, and a name with no extension gives an empty
                        ' extension and disables them.
                        If System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text).ToLower <> ".pdf" Then
                            DividiUnDocumentoToolStripMenuItem.Enabled = False
                            ProtezionePdfToolStripMenuItem.Enabled = False
                        Else
                            DividiUnDocumentoToolStripMenuItem.Enabled = True
                            ProtezionePdfToolStripMenuItem.Enabled = True
                        End If

                    End If
                End If
            Else
                If e.Button = MouseButtons.Left Then
                    ' For these rows, column 3 is copied into
                    ' principale.flag_aggiungisottofascicolo_idassociato. Dispose then Show makes
                    ' the default instance be recreated before it is displayed.
                    principale.flag_aggiungisottofascicolo_idassociato = ListView1.SelectedItems(0).SubItems(3).Text
                    visualizza_sottofascicoli.Dispose()
                    visualizza_sottofascicoli.Show()
                Else
                    Dim pos As Point
                    pos.X = MousePosition.X
                    pos.Y = MousePosition.Y
                    menu_sottofascicolo.Show(pos.X, pos.Y)

                End If
            End If

        Catch ex As Exception
            ' Errors are written as a block: a marker line, the message, the stack trace with all
            ' spaces removed, and a closing marker.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the document-insert dialog pre-filled with this form's id_sottocarpetta,
    ''' nomesottocarpette and nomefascicolo, with both combo boxes enabled. The values are assigned
    ''' after Dispose so they land on the new instance that ShowDialog then displays modally.
    ''' </summary>
    Private Sub aggiungi_Click(sender As System.Object, e As System.EventArgs) Handles aggiungi.Click
        Try

            inseriscidocumenti.Dispose()
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = nomefascicolo
            inseriscidocumenti.pagina = "fascicoli"

            inseriscidocumenti.combo_sottocarpetta.Enabled = True
            inseriscidocumenti.combo_fascicoli.Enabled = True

            inseriscidocumenti.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Click


        ' The full path is the text of loading.percorsodoc, a backslash and the file name.
        ' ApriIndirizzo receives that path.
        ApriIndirizzo(loading.percorsodoc.Text + "\" + ListView1.SelectedItems(0).SubItems(1).Text)

    End Sub

    ''' <summary>
    ''' Prints through the shell "PrintTo" verb, so the application associated with the file does
    ''' the printing to the chosen printer. StampaFile receives the configured process. The log line
    ''' and operazioneconclusa come after the If, so they run whether or not the dialog returned OK.
    ''' </summary>
    Private Sub StampaImmediataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Try
            Dim pd As New PrintDialog
            Dim dr As DialogResult
            dr = pd.ShowDialog()
            Dim stampante As String

            stampante = pd.PrinterSettings.PrinterName
            If dr = DialogResult.OK Then

                Dim myprocess As New Process
                myprocess.StartInfo.FileName = loading.percorsodoc.Text + "\" + ListView1.SelectedItems(0).SubItems(1).Text
                myprocess.StartInfo.Verb = "PrintTo"
                ' The printer name is wrapped in quotes so names with spaces stay one argument.
                ' For example, HP Ufficio is passed as "HP Ufficio".
                myprocess.StartInfo.Arguments = """" & stampante & """"

                myprocess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                myprocess.StartInfo.UseShellExecute = True
                myprocess.StartInfo.CreateNoWindow = True
                StampaFile(myprocess)


            End If
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documento '" & ListView1.SelectedItems(0).SubItems(1).Text & "' stampato ", True)
            principale.operazioneconclusa()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' After logging, gestione_errore shows the message and the same space-stripped stack
            ' trace.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' The file name goes to principale.nomeallegatomail, the title in column 6 becomes
    ''' gestione_mail.oggetto, and the id in column 5 becomes gestione_mail.iddi.
    ''' </summary>
    Private Sub InviaFilePerEmailToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InviaFilePerEmailToolStripMenuItem.Click
        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
        gestione_mail.Dispose()
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(6).Text
        gestione_mail.iddi = ListView1.SelectedItems(0).SubItems(5).Text
        gestione_mail.ShowDialog()
    End Sub

    ''' <summary>
    ''' The four cloud handlers differ only in the destination folder text they take from loading.
    ''' Each one passes the id from column 5 and the fixed third argument "si".
    ''' </summary>
    Private Sub condividiconDropBoxToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles condividiconDropBoxToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorsodropbox.Text, "si")
    End Sub

    Private Sub OneDriveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OneDriveToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorso_onedrive.Text, "si")
    End Sub

    Private Sub GoogleDriveToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GoogleDriveToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorso_googledrive.Text, "si")
    End Sub

    Private Sub CloudPersonalizzatoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloudPersonalizzatoToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorso_personalizzato.Text, "si")
    End Sub


    ''' <summary>
    ''' Opens the settings form with ck_cloud already checked.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem2.Click
        impostazioni.Dispose()
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()
    End Sub

    Private Sub DividiUnDocumentoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DividiUnDocumentoToolStripMenuItem.Click
        ' ImageIndex is compared with the string "1" through implicit conversion. Rows showing
        ' image 1 get an error message and are not split.
        If ListView1.SelectedItems(0).ImageIndex = "1" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Prima di dividere il documento devi togliere la password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        ' split_pdf receives the document id from column 5. When its modal dialog closes,
        ' contatore() runs to refresh this form.
        split_pdf.Dispose()
        split_pdf.page = "fascicoli"
        split_pdf.id_doc = ListView1.SelectedItems(0).SubItems(5).Text
        split_pdf.ShowDialog()
        contatore()

    End Sub

    Private Sub EsportazioneFilesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EsportazioneFilesToolStripMenuItem.Click
        Try

            principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
            ' The filter keeps only the current extension, e.g. for "a.pdf" it becomes "Salva File
            ' (*.pdf)|*.pdf".
            SaveFileDialog1.Filter = "Salva File (*" & System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ")|*" & System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ""

            ' The title in column 6 is suggested as the target name. CopyFile with AllDialogs
            ' shows the Windows progress and overwrite dialogs. Cancelling one of them raises an
            ' exception, which ends in the Catch below.
            SaveFileDialog1.FileName = ListView1.SelectedItems(0).SubItems(6).Text
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

                FileIO.FileSystem.CopyFile(loading.percorsodoc.Text + "\" + principale.nomeallegatomail, SaveFileDialog1.FileName, FileIO.UIOption.AllDialogs)
                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Any exception from the export, whatever its cause, is reported to the user with the
            ' same "cannot be overwritten" message.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            msg_show.testo.Text = "Il file " + System.IO.Path.GetFileName(SaveFileDialog1.FileName) + " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The list is disabled while principale.eliminadocumento runs, so it accepts no clicks,
        ' and it is enabled again on both outcomes. The row is removed only when the call sets
        ' principale.flagdocumentoeliminato. The flag is then reset to False so the next delete
        ' starts clear.
        ListView1.Enabled = False
        principale.eliminadocumento(ListView1.SelectedItems(0).SubItems(5).Text, ListView1.SelectedItems(0).SubItems(6).Text)

        If principale.flagdocumentoeliminato = True Then

            ListView1.SelectedItems(0).Remove()
            principale.flagdocumentoeliminato = False
            contatore()
            loading.Pausa(90)
            principale.operazioneconclusa()

        End If
        ListView1.Enabled = True
    End Sub

    ''' <summary>
    ''' The three protection commands share proteggipdf_edit or proteggipdf and differ only in flag:
    ''' "inserisci", "modifica" or "eliminapsw". The visualizza default instance is disposed before
    ''' the dialog opens.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "fascicoli"
        proteggipdf.flag = "inserisci"
        proteggipdf.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click


        proteggipdf_edit.Dispose()
        visualizza.Dispose()
        proteggipdf_edit.page = "fascicoli"
        proteggipdf_edit.flag = "modifica"
        proteggipdf_edit.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click

        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "fascicoli"
        proteggipdf.flag = "eliminapsw"
        proteggipdf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Prepares password removal by loading the stored protection value of the doc row whose
    ''' documento equals the file name. The value is decrypted with loading.Decrypt and placed in
    ''' txt_password before the dialog is shown.
    ''' </summary>
    Private Sub sproteggi_doc_Click(sender As System.Object, e As System.EventArgs) Handles sproteggi_doc.Click

        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "fascicoli"
        proteggipdf.flag = "eliminapsw"
        Dim myconnection As ADODB.Connection
        Dim rs As ADODB.Recordset
        Dim stringa As String

        myconnection = New ADODB.Connection
        myconnection.ConnectionString = loading.stringa_connect_db
        myconnection.Open()
        rs = New ADODB.Recordset
        ' Apostrophes are doubled so the name stays inside the SQL literal. For example,
        ' l'atto.pdf becomes 'l''atto.pdf'.
        stringa = "Select * From doc where documento='" & ListView1.SelectedItems(0).SubItems(1).Text.Replace("'", "''") & "'"
        rs.Open(stringa, myconnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        proteggipdf.txt_password.Text = loading.Decrypt(rs.Fields("protezione").Value)
        rs.Close()
        myconnection.Close()

        proteggipdf.ShowDialog()


    End Sub

    ''' <summary>
    ''' Asks for confirmation and then sets id_fascicolo to "0" on the doc row whose id is in column
    ''' 5. Answering no exits early. Annulla sets neither no nor si as checked here, so nothing is
    ''' changed. A non-numeric id makes CInt throw into the outer Catch.
    ''' </summary>
    Private Sub DissociaDocumentoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs)
        Try
            msg_show.Dispose()
            msg_show.titolo.Text = "' " + ListView1.SelectedItems(0).SubItems(6).Text + " '"
            msg_show.testo.Text = "Sei sicuro di voler disassociare il Documento dal fascicolo e spostarlo nelle sottocarpetta?!?"
            msg_show.icona = "interrogativo"

            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()

            If msg_show.no = 1 Then
                Exit Sub

            ElseIf msg_show.si = 1 Then

                Dim myconnection As ADODB.Connection
                Dim myRecordset As ADODB.Recordset


                myconnection = New ADODB.Connection
                myconnection.ConnectionString = loading.stringa_connect_db
                ' A failed Open only shows the error dialog and execution continues. The recordset
                ' Open that follows then fails on the unopened connection, and the outer Catch
                ' handles that error.
                Try
                    myconnection.Open()
                Catch ex As Exception

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()

                End Try
                myRecordset = New ADODB.Recordset
                ' The keyset cursor with optimistic locking lets the row be edited in place.
                ' Update writes the new id_fascicolo back.
                myRecordset.Open("Select * From doc where id = " & CInt(ListView1.SelectedItems(0).SubItems(5).Text), myconnection, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                myRecordset.Fields("id_fascicolo").Value = "0"
                myRecordset.Update()
                msg_show.Dispose()
                msg_show.titolo.Text = ListView1.SelectedItems(0).SubItems(6).Text
                msg_show.testo.Text = "Il documento è stato disassociato correttamente e verrà visualizzato nella sottocarpetta principale."
                msg_show.icona = "conferma"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()

                ' After the confirmation dialog closes, the visualizza_sottocarpette document list
                ' is reloaded and attendere is closed. The row is then removed here and the
                ' counter refreshed before the recordset and connection are closed.
                visualizza_sottocarpette.caricadocumenti()
                attendere.Close()

                ListView1.SelectedItems(0).Remove()
                principale.operazioneconclusa()
                contatore()
                myRecordset.Close()
                myconnection.Close()

            End If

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

End Class
