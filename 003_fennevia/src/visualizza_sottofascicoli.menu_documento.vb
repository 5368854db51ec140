' Handles the document list of a sub-dossier view: a left click opens the selected file in a
' viewer or memo window, and a right click shows a context menu whose actions work on that same
' selected row. Every handler reads the row through ListView1.SelectedItems(0), with the file name
' in sub-item 1, the type in sub-item 3, the numeric id in sub-item 5 and the title in sub-item 6.
' Other forms are used through their VB default instances: a handler disposes the instance, sets
' its fields on the fresh one that the next access creates, then calls ShowDialog. Data passes to
' other forms through shared members such as principale.nomeallegatomail. Handlers that change the
' list call contatore once the modal dialog returns.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports Guna.UI.WinForms
Imports System.IO.Compression
Imports PdfSharp.Pdf
Imports PdfSharp.Pdf.IO
Imports ADODB
Imports PdfiumViewer
Imports Saraff.Twain
Imports Bunifu.UI.WinForms

Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        Try
            ' If no item is selected, SelectedItems(0) throws and the Catch below only logs the
            ' error, so the click does nothing visible.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' The file name is stored before the branch so that both the file viewer and the
                ' memo viewer can read it from principale.
                principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
                ' Sub-item 3 holds the document type, and the exact, case-sensitive text "Memo"
                ' sends the row to the memo viewer instead of the file viewer.
                If ListView1.SelectedItems(0).SubItems(3).Text <> "Memo" Then
                    principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
                    ' The viewer opens without ShowDialog as a child of the same MDI parent, so
                    ' this form stays usable while it is open.
                    Dim _Visualizza As New visualizza With {.MdiParent = MdiParent, .page = "sottofascicoli"}
                    _Visualizza.Show()
                Else
                    Dim _visualizzamemo As New visualizzamemo With {.MdiParent = MdiParent, .page = "vis_sottofascicolo"}
                    _visualizzamemo.Show()
                End If
            Else
                If ListView1.SelectedItems(0).SubItems(3).Text = "Memo" Then
                    ' Control.MousePosition is in screen coordinates, which is what
                    ' ContextMenuStrip.Show(x, y) expects, so the menu appears at the cursor.
                    Dim MyPosition As New Point
                    MyPosition.X = Control.MousePosition.X
                    MyPosition.Y = Control.MousePosition.Y
                    men_memo.Show(MyPosition.X, MyPosition.Y)
                    ' ckpreferiti is called with the numeric id from sub-item 5 and returns a
                    ' string compared with "True". One menu item toggles between adding and
                    ' removing the favourite. A non-numeric id makes CInt throw into the Catch.
                    If principale.ckpreferiti(CInt(ListView1.SelectedItems(0).SubItems(5).Text)) = "True" Then
                        AggiungiAPreferitiToolStripMenuItem1.Checked = True
                        AggiungiAPreferitiToolStripMenuItem1.CheckState = CheckState.Checked
                        AggiungiAPreferitiToolStripMenuItem1.Text = "Elimina dai Preferiti"
                    Else
                        ' Setting Checked to False also sets CheckState to Unchecked, so that line
                        ' alone is enough on this path.
                        AggiungiAPreferitiToolStripMenuItem1.Checked = False
                        AggiungiAPreferitiToolStripMenuItem1.Text = "Aggiungi a Preferiti"
                    End If
                Else
                    Dim MyPosition As New Point
                    MyPosition.X = Control.MousePosition.X
                    MyPosition.Y = Control.MousePosition.Y
                    menu_documento.Show(MyPosition.X, MyPosition.Y)
                    If principale.ckpreferiti(CInt(ListView1.SelectedItems(0).SubItems(5).Text)) = "True" Then
                        AggiungiAPreferitiToolStripMenuItem.Checked = True
                        AggiungiAPreferitiToolStripMenuItem.CheckState = CheckState.Checked
                        AggiungiAPreferitiToolStripMenuItem.Text = "Elimina dai Preferiti"
                    Else
                        AggiungiAPreferitiToolStripMenuItem.Checked = False
                        AggiungiAPreferitiToolStripMenuItem.Text = "Aggiungi a Preferiti"
                    End If
                    Dim ext As String
                    ' The extension is lowercased before the comparison, so "atto.PDF" gives
                    ' ".pdf" and enables split and protection. A name without an extension gives
                    ' an empty string and disables both items.
                    ext = Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text)
                    If ext.ToLower <> ".pdf" Then
                        DividiUnDocumentoToolStripMenuItem.Enabled = False
                        ProtezionePdfToolStripMenuItem.Enabled = False
                    Else
                        DividiUnDocumentoToolStripMenuItem.Enabled = True
                        ProtezionePdfToolStripMenuItem.Enabled = True
                    End If
                End If
            End If
        Catch ex As Exception
            ' Each error is framed by two separator lines written with False, with the message and
            ' stack trace written with True between them. Replace strips every space from the
            ' trace.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    Private Sub aggiungi_Click(sender As Object, e As EventArgs) Handles aggiungi.Click
        Try
            ' Disposing first ensures that the fields below are set on a new insert form rather
            ' than on one left over from an earlier use. The current sub-folder id and the folder,
            ' dossier and sub-dossier names preselect where the new document goes.
            inseriscidocumenti.Dispose()
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = nomefascicolo
            inseriscidocumenti.flagsottofascicoli = nomesottofascicolo
            inseriscidocumenti.combo_sottocarpetta.Enabled = True
            inseriscidocumenti.combo_fascicoli.Enabled = True
            inseriscidocumenti.combo_sottofascicoli.Enabled = True
            inseriscidocumenti.pagina = "sottofascicoli"
            ' ShowDialog blocks until the insert form closes, so contatore counts the list after
            ' any new document is in place.
            inseriscidocumenti.ShowDialog()
            Call contatore()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Click
        ' The full path is built as the document folder from loading plus "\" plus the stored file
        ' name in sub-item 1.
        ApriIndirizzo(loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text)
    End Sub

    Private Sub StampaImmediataToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try

            ' The printer name is read from the dialog's settings. Printing only starts when the
            ' user confirms with OK.
            Dim printDialog1 As New PrintDialog
            Dim imp As DialogResult = printDialog1.ShowDialog
            Dim nomeStampante As String = printDialog1.PrinterSettings.PrinterName
            If imp = DialogResult.OK Then
                ' Start a process to print a file.
                Dim myProcess As New Process
                myProcess.StartInfo.FileName = loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text
                myProcess.StartInfo.Verb = "PrintTo"
                ' The PrintTo verb takes the printer name as its argument. The surrounding quotes
                ' keep a name such as "HP Ufficio 2" as a single argument.
                myProcess.StartInfo.Arguments = """" & nomeStampante & """"
                myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                myProcess.StartInfo.UseShellExecute = True
                myProcess.StartInfo.CreateNoWindow = True
                StampaFile(myProcess)
            End If
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documento '" & ListView1.SelectedItems(0).SubItems(1).Text & "' stampato ", True)
            principale.operazioneconclusa()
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

    ''' <summary>
    ''' The mail form gets the title as the subject and the numeric id. The attachment name travels
    ''' through principale.nomeallegatomail, set just before.
    ''' </summary>
    Private Sub InviaFilePerEmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InviaFilePerEmailToolStripMenuItem.Click
        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
        gestione_mail.Dispose()
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(6).Text
        gestione_mail.iddi = CInt(ListView1.SelectedItems(0).SubItems(5).Text)
        gestione_mail.ShowDialog()
    End Sub

    Private Sub condividiconDropBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles condividiconDropBoxToolStripMenuItem.Click
        ' The four cloud handlers differ only in the destination folder taken from loading. Each
        ' passes the row id and the same "si" flag to condivididocumentosucloud.
        principale.condivididocumentosucloud(CInt(ListView1.SelectedItems(0).SubItems(5).Text), loading.percorsodropbox.Text, "si")
    End Sub

    Private Sub OneDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OneDriveToolStripMenuItem.Click
        principale.condivididocumentosucloud(CInt(ListView1.SelectedItems(0).SubItems(5).Text), loading.percorso_onedrive.Text, "si")
    End Sub

    Private Sub GoogleDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GoogleDriveToolStripMenuItem.Click
        principale.condivididocumentosucloud(CInt(ListView1.SelectedItems(0).SubItems(5).Text), loading.percorso_googledrive.Text, "si")
    End Sub

    Private Sub CloudPersonalizzatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloudPersonalizzatoToolStripMenuItem.Click
        principale.condivididocumentosucloud(CInt(ListView1.SelectedItems(0).SubItems(5).Text), loading.percorso_personalizzato.Text, "si")
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        ' The settings form is recreated and opened with the cloud check box already ticked.
        impostazioni.Dispose()
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()
    End Sub

    Private Sub DividiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DividiUnDocumentoToolStripMenuItem.Click
        ' ImageIndex 1 marks a password-protected document, and splitting is refused until the
        ' password is removed. The string "1" is converted for the numeric comparison.
        If ListView1.SelectedItems(0).ImageIndex = "1" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Prima di dividere il documento devi togliere la password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If


        split_pdf.Dispose()
        split_pdf.page = "sottofascicoli"
        ' The split form receives the id as text. contatore runs after the modal dialog to reflect
        ' any new parts.
        split_pdf.id_doc = ListView1.SelectedItems(0).SubItems(5).Text
        split_pdf.ShowDialog()
        contatore()
    End Sub

    Private Sub EsportazioneFilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsportazioneFilesToolStripMenuItem.Click
        Try
            principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
            ' The filter offers only the file's own extension, so for "scan.pdf" it becomes "Salva
            ' File (*.pdf)|*.pdf". The suggested name is the title from sub-item 6, not the stored
            ' file name.
            SaveFileDialog1.Filter = "Salva File (*" & System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ")|*" & System.IO.Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ""
            SaveFileDialog1.FileName = ListView1.SelectedItems(0).SubItems(6).Text
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' With UIOption.AllDialogs, Windows shows its own progress and overwrite prompts.
                ' Cancelling one raises an exception, which the Catch below turns into the
                ' overwrite message like any other copy failure.
                Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & principale.nomeallegatomail, SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            msg_show.testo.Text = "Il file " & Path.GetFileName(SaveFileDialog1.FileName) & " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' The list is disabled while eliminadocumento runs so that no other row can be clicked
        ' mid-deletion.
        ListView1.Enabled = False
        principale.eliminadocumento(CInt(ListView1.SelectedItems(0).SubItems(5).Text), ListView1.SelectedItems(0).SubItems(6).Text)
        ' The row is removed only when principale reports a successful deletion through
        ' flagdocumentoeliminato. The flag is then reset so the next deletion starts from False.
        If principale.flagdocumentoeliminato Then
            ListView1.SelectedItems(0).Remove()
            principale.flagdocumentoeliminato = False
            contatore()
            loading.Pausa(90)
            principale.operazioneconclusa()
        End If
        ListView1.Enabled = True
    End Sub


    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        ' The three protection handlers close any open viewer, then open a protection form with a
        ' flag that selects the action: "inserisci" to add, "modifica" to change, or "eliminapsw"
        ' to remove a password.
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "sottofascicoli"
        proteggipdf.flag = "inserisci"
        proteggipdf.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        proteggipdf_edit.Dispose()
        visualizza.Dispose()
        proteggipdf_edit.page = "sottofascicoli"
        proteggipdf_edit.flag = "modifica"
        proteggipdf_edit.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "sottofascicoli"
        proteggipdf.flag = "eliminapsw"
        proteggipdf.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the password-removal dialog with the current password already filled in, read from the
    ''' doc row whose documento column matches the file name.
    ''' </summary>
    Private Sub sproteggi_doc_Click(sender As Object, e As EventArgs) Handles sproteggi_doc.Click
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "sottofascicoli"
        proteggipdf.flag = "eliminapsw"
        Dim conn = New ADODB.Connection
        Dim rec = New ADODB.Recordset

        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()
        Dim nomeDocumento As String = ListView1.SelectedItems(0).SubItems(1).Text
        Dim cmd As New ADODB.Command
        cmd.ActiveConnection = conn
        cmd.CommandText = "Select * From doc where documento=?"
        ' The parameter size is the name's length but never less than 1, so an empty name still
        ' gives a valid size for the adVarWChar parameter.
        cmd.Parameters.Append(cmd.CreateParameter("documento", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, nomeDocumento.Length), nomeDocumento))
        rec.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' The protezione column is stored encrypted and is passed through loading.Decrypt before
        ' it is shown.
        proteggipdf.txt_password.Text = loading.Decrypt(rec.Fields("protezione").Value)

        ' The recordset and connection are closed before the modal dialog opens, so no connection
        ' stays open while the user works in it.
        rec.Close()
        conn.Close()
        proteggipdf.ShowDialog()
    End Sub


    ''' <summary>
    ''' Moves the document out of the sub-dossier into its sub-folder after a Sì/No/Annulla
    ''' confirmation. Annulla leaves both si and no unset, so nothing changes.
    ''' </summary>
    Private Sub DissociaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try

            msg_show.Dispose()

            msg_show.titolo.Text = "' " & ListView1.SelectedItems(0).SubItems(6).Text & " '"
            msg_show.testo.Text = "Sei sicuro di voler disassociare il Documento dal sottofascicolo e spostarlo nelle sottocarpetta?!?"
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
                Dim conn = New ADODB.Connection
                conn.ConnectionString = loading.stringa_connect_db
                Try
                    conn.Open()

                Catch ex As Exception
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try

                Dim rec3 = New ADODB.Recordset

                ' The id passes through CInt before being concatenated into the SQL, so only a
                ' number reaches the query.
                rec3.Open("Select * From doc where id = " & CInt(ListView1.SelectedItems(0).SubItems(5).Text), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                ' Only the dossier and sub-dossier ids are zeroed. id_associato is kept, so the
                ' document stays attached to its sub-folder.
                rec3.Fields("id_fascicolo").Value = "0"
                rec3.Fields("id_sottofascicolo").Value = "0"

                rec3.Update()

                msg_show.Dispose()
                ' The title is read from the selected row before that row is removed further down.
                msg_show.titolo.Text = ListView1.SelectedItems(0).SubItems(6).Text
                msg_show.testo.Text = "Il documento è stato disassociato correttamente e verrà visualizzato nella sottocarpetta principale."
                msg_show.icona = "conferma"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()


                ' The sub-folder view reloads its documents so the moved file appears there. The
                ' row then leaves this list and contatore recounts it.
                Call visualizza_sottocarpette.caricadocumenti()
                attendere.Close()
                ListView1.SelectedItems(0).Remove()
                principale.operazioneconclusa()
                contatore()
                rec3.Close()
                conn.Close()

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

    ''' <summary>
    ''' Works like the handler above, but also zeroes id_associato, so the document is detached from
    ''' the sub-folder as well and shows at the top folder level.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs)
        Try
            msg_show.Dispose()

            msg_show.titolo.Text = "' " & ListView1.SelectedItems(0).SubItems(6).Text & " '"
            msg_show.testo.Text = "Sei sicuro di voler disassociare il Documento dal sottofascicolo e spostarlo nelle carpetta?!?"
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
                Dim conn = New ADODB.Connection
                conn.ConnectionString = loading.stringa_connect_db
                Try
                    conn.Open()

                Catch ex As Exception
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try

                Dim rec3 = New ADODB.Recordset

                ' The id comes from sub-item 5 through CInt. keyset/optimistic opens the row so it
                ' can be changed and saved with Update.
                rec3.Open("Select * From doc where id = " & CInt(ListView1.SelectedItems(0).SubItems(5).Text), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                rec3.Fields("id_sottofascicolo").Value = "0"
                rec3.Fields("id_fascicolo").Value = "0"
                rec3.Fields("id_associato").Value = "0"

                rec3.Update()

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

                ' appoggiocategoria and flag are set on principale before visualizzadocumenti, so
                ' the main window reloads the folder list with the category held by this form.
                principale.appoggiocategoria = appoggio_categoria
                principale.flag = 1
                principale.visualizzadocumenti()
                attendere.Close()
                ListView1.SelectedItems(0).Remove()
                principale.operazioneconclusa()
                contatore()
                rec3.Close()
                conn.Close()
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

    Private Sub ordinamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ordinamento.SelectedIndexChanged

    End Sub

End Class
