' Handles the document list of a subfolder view and the actions on its rows: opening, deleting,
' dissociating, mailing, exporting, printing, sharing to cloud folders, PDF protection and
' splitting. Each handler reads fields of the selected ListView1 row: column 1 is the stored file
' name, 3 holds either "Memo" or an associated id, 5 is the document id and 6 the title. State
' passes to other parts of the program through shared fields on principale, chiefly
' nomeallegatomail, which the row click sets and the export and mail actions later read. Helper
' forms such as msg_show, gestione_errore and proteggipdf are used through their default
' instances. Each is disposed first, so the next access builds a fresh form before its fields are
' set and it is shown.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports ADODB
Imports DevComponents.DotNetBar
Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks one of three branches from the selected row: fascicolo rows (column 2 equal to
    ''' "6000"), memo rows and ordinary documents. A left click opens the item and a right click
    ''' shows the matching context menu. If no row is selected, SelectedItems(0) throws and the
    ''' exception is only logged.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        Try

            If ListView1.SelectedItems(0).SubItems(2).Text <> "6000" Then
                If e.Button = MouseButtons.Left Then
                    If ListView1.SelectedItems(0).SubItems(3).Text <> "Memo" Then
                        ToolStripButton2.Enabled = True
                        ToolStripButton3.Enabled = True
                        ToolStripButton4.Enabled = True
                        ' Remembers the file name so that the export, mail and save buttons
                        ' enabled just above work on this document.
                        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
                        Dim formvisualizzadocumento As New visualizza
                        formvisualizzadocumento.MdiParent = Me.MdiParent
                        ' The "piupagine" page value tells the viewer which form opened it; the
                        ' other handlers here pass the same value to proteggipdf and split_pdf.
                        formvisualizzadocumento.page = "piupagine"
                        formvisualizzadocumento.Show()
                    Else
                        Dim formvisualizzamemo As New visualizzamemo
                        formvisualizzamemo.MdiParent = Me.MdiParent
                        formvisualizzamemo.page = "vis_sottocarpette"
                        formvisualizzamemo.Show()
                        Exit Sub

                    End If

                Else
                    If ListView1.SelectedItems(0).SubItems(3).Text <> "Memo" Then
                        Dim posizione_mouse As New Point
                        posizione_mouse.X = MousePosition.X
                        posizione_mouse.Y = MousePosition.Y
                        ' The menu opens at the screen cursor position before its items are
                        ' updated, so the checks and labels below change while the menu is already
                        ' visible.
                        menu_documento.Show(posizione_mouse.X, posizione_mouse.Y)
                        ' ckpreferiti is given the document id and returns a string, so favourite
                        ' status is the text "True". The same item toggles between adding and
                        ' removing, and its label follows that state.
                        If principale.ckpreferiti(ListView1.SelectedItems(0).SubItems(5).Text) = "True" Then
                            AggiungiAPreferitiToolStripMenuItem.Checked = True
                            AggiungiAPreferitiToolStripMenuItem.CheckState = CheckState.Checked
                            AggiungiAPreferitiToolStripMenuItem.Text = "Elimina dai Preferiti"
                        Else
                            AggiungiAPreferitiToolStripMenuItem.Checked = False
                            AggiungiAPreferitiToolStripMenuItem.Text = "Aggiungi a Preferiti"

                        End If

                        ' The extension is lowercased so that "Report.PDF" yields ".pdf" and
                        ' enables the split and PDF protection items, while ".docx" disables them.
                        Dim estensione As String = Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text).ToLower
                        If estensione = ".pdf" Then
                            DividiUnDocumentoToolStripMenuItem.Enabled = True
                            ProtezionePdfToolStripMenuItem.Enabled = True
                        Else
                            DividiUnDocumentoToolStripMenuItem.Enabled = False
                            ProtezionePdfToolStripMenuItem.Enabled = False
                        End If

                    Else
                        Dim posizione_mouse As New Point




                        posizione_mouse.X = MousePosition.X
                        posizione_mouse.Y = MousePosition.Y
                        men_memo.Show(posizione_mouse.X, posizione_mouse.Y)
                        If principale.ckpreferiti(ListView1.SelectedItems(0).SubItems(5).Text) = "True" Then
                            AggiungiAPreferitiToolStripMenuItem1.Checked = True
                            AggiungiAPreferitiToolStripMenuItem1.CheckState = CheckState.Checked
                            AggiungiAPreferitiToolStripMenuItem1.Text = "Elimina dai Preferiti"
                        Else
                            AggiungiAPreferitiToolStripMenuItem1.Checked = False
                            AggiungiAPreferitiToolStripMenuItem1.Text = "Aggiungi a Preferiti"

                        End If
                        ' ImageIndex.ToString is compared with numbers, so an index of 45 or 46
                        ' turns off the split and protection items and every other index turns
                        ' them on.
                        If ListView1.SelectedItems(0).ImageIndex.ToString = 45 Or ListView1.SelectedItems(0).ImageIndex.ToString = 46 Then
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
                    ' For fascicolo rows, column 3 carries the id that visualizza_fascicoli reads
                    ' from this shared field. The form is disposed and shown again so it opens
                    ' fresh with that id.
                    principale.flag_aggiungifascicolo_idassociato = ListView1.SelectedItems(0).SubItems(3).Text
                    visualizza_fascicoli.Dispose()
                    visualizza_fascicoli.Show()
                Else

                    Dim posizione_mouse As New Point
                    posizione_mouse.X = MousePosition.X
                    posizione_mouse.Y = MousePosition.Y
                    menu_fascicolo.Show(posizione_mouse.X, posizione_mouse.Y)


                End If
            End If
        Catch ex As Exception
            ' Errors are written as a block: a "***" separator, the user and message, the stack
            ' trace with spaces removed, then a closing separator.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        End Try
    End Sub
    ''' <summary>
    ''' The list is disabled while the deletion runs so no other row action can start.
    ''' eliminadocumento takes the document id and title, and reports success only through
    ''' flagdocumentoeliminato.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ListView1.Enabled = False
        principale.eliminadocumento(ListView1.SelectedItems(0).SubItems(5).Text, ListView1.SelectedItems(0).SubItems(6).Text)
        If principale.flagdocumentoeliminato Then
            ' The row is removed only after a confirmed deletion. The flag is then reset so the
            ' next deletion starts from False, and contatore refreshes the count.
            ListView1.SelectedItems(0).Remove()
            principale.flagdocumentoeliminato = False
            contatore()
            loading.Pausa(90)
            principale.operazioneconclusa()
        End If
        ListView1.Enabled = True


    End Sub
    ''' <summary>
    ''' Sets id_associato to "0" on the document's record after the user confirms, moving it out of
    ''' this subfolder.
    ''' </summary>
    Private Sub DissociaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Dim documento As String = ListView1.SelectedItems(0).SubItems(1).Text
        Dim reparto_id As String = ListView1.SelectedItems(0).SubItems(3).Text

        Dim id_file As String = ListView1.SelectedItems(0).SubItems(3).Text
        Try
            MessageBoxEx.EnableGlass = False

            msg_show.Dispose()
            msg_show.titolo.Text = "' " & ListView1.SelectedItems(0).SubItems(6).Text & " '"
            msg_show.testo.Text = "Sei sicuro di voler disassociare il Documento dalla sottocarpetta ?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' Only si = 1 goes on to change the database. A "no" exits at once, and any other
            ' outcome skips the block with nothing changed.
            If msg_show.no = 1 Then Exit Sub
            If msg_show.si = 1 Then
                Dim connessione_db As New ADODB.Connection
                connessione_db.ConnectionString = loading.stringa_connect_db
                Try
                    ' A failed open shows the error dialog, but execution continues. The query
                    ' that follows then fails and lands in the outer Catch.
                    connessione_db.Open()
                Catch ex As Exception
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try

                Dim tabella_doc As New ADODB.Recordset
                Dim comando_doc As New ADODB.Command
                comando_doc.ActiveConnection = connessione_db
                comando_doc.CommandText = "Select * From doc where documento = ?"
                ' ADO needs a parameter size of at least 1, so Math.Max keeps an empty name valid.
                ' For "a.pdf" the size is 5, and for "" it is 1.
                comando_doc.Parameters.Append(comando_doc.CreateParameter("documento", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(documento)), documento))
                tabella_doc.Open(comando_doc, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
                ' Only the recordset's current row, the first record matching the file name, is
                ' updated.
                tabella_doc.Fields("id_associato").Value = "0"
                tabella_doc.Update()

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


                ' Column 3 is handed to principale together with flag = 1 before
                ' visualizzadocumenti, so the main view reloads for that value.
                principale.appoggiocategoria = ListView1.SelectedItems(0).SubItems(3).Text
                principale.flag = 1
                principale.visualizzadocumenti()
                attendere.Close()
                principale.operazioneconclusa()
                contatore()

                tabella_doc.Close()
                connessione_db.Close()
                ' This form closes after the refresh, once the recordset and connection are
                ' closed.
                Me.Close()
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
    Private Sub ModificaPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub InviaFilePerEmailToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InviaFilePerEmailToolStripMenuItem.Click
        ' The attachment name, subject (title) and document id are set on a fresh gestione_mail
        ' before it opens as a modal dialog.
        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text
        gestione_mail.Dispose()
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(6).Text
        gestione_mail.iddi = ListView1.SelectedItems(0).SubItems(5).Text
        gestione_mail.ShowDialog()
    End Sub
    Private Sub EsportazioneFilesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsportazioneFilesToolStripMenuItem.Click
        Try
            ' The filter is built from the file's extension, e.g. "scan.docx" gives "Salva File
            ' (*.docx)|*.docx".
            SaveFileDialog1.Filter = "Salva File (*" & Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ")|*" & Path.GetExtension(ListView1.SelectedItems(0).SubItems(1).Text) & ""
            ' The title in column 6 is offered as the default save name. The extension comes from
            ' the filter built just above.
            SaveFileDialog1.FileName = ListView1.SelectedItems(0).SubItems(6).Text


            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The source is the shared nomeallegatomail, set by the last left click or mail
                ' action, not necessarily the selected row. With AllDialogs, a cancel at the
                ' overwrite or progress prompt throws, and the Catch below reports the target as
                ' not overwritable.
                FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & principale.nomeallegatomail, SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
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
            ' The "autoclose" icon goes with contatorechiusura, so this notice runs on its own
            ' close counter instead of waiting for buttons.
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Opens the mail form without setting subject or id, so it relies on whatever the shared
    ''' fields already hold.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        gestione_mail.Dispose()
        gestione_mail.ShowDialog()


    End Sub
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            ' The save dialog offers only PDF targets, and the copy reads the shared
            ' nomeallegatomail file from the documents folder.
            SaveFileDialog1.Filter = "Pdf Files (*.pdf*)|*.pdf"
            SaveFileDialog1.FileName = principale.nomeallegatomail
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & principale.nomeallegatomail, SaveFileDialog1.FileName, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
                principale.operazioneconclusa()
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
    Private Sub EliminaPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub condividiconDropBoxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles condividiconDropBoxToolStripMenuItem.Click

        ' Each cloud item calls the same routine with the document id, a different destination
        ' folder read from loading, and "si".
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorsodropbox.Text, "si")
    End Sub
    Private Sub OneDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OneDriveToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorso_onedrive.Text, "si")
    End Sub
    Private Sub StampaImmediataToolStripMenuItem_Click(sender As Object, e As EventArgs)
        Try
            Dim dialog As PrintDialog = New PrintDialog
            Dim result As DialogResult = dialog.ShowDialog
            ' The printer name is read from the dialog's settings and is used only when the user
            ' confirms.
            Dim nome_stampante As String = dialog.PrinterSettings.PrinterName
            If result = Windows.Forms.DialogResult.OK Then
                Dim stampareporcesso As New System.Diagnostics.Process
                stampareporcesso.StartInfo.FileName = loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text
                ' The shell "PrintTo" verb passes the file to its associated program. The printer
                ' name is quoted so names with spaces stay one argument.
                stampareporcesso.StartInfo.Verb = "PrintTo"
                stampareporcesso.StartInfo.Arguments = """" & nome_stampante & """"
                stampareporcesso.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                stampareporcesso.StartInfo.UseShellExecute = True
                stampareporcesso.StartInfo.CreateNoWindow = True
                StampaFile(stampareporcesso)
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
    Private Sub VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Click
        ' Opens the stored file with the program Windows associates with its extension.
        ApriIndirizzo(loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text)
    End Sub
    Private Sub CloudPersonalizzatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CloudPersonalizzatoToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorso_personalizzato.Text, "si")
    End Sub
    Private Sub GoogleDriveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GoogleDriveToolStripMenuItem.Click
        principale.condivididocumentosucloud(ListView1.SelectedItems(0).SubItems(5).Text, loading.percorso_googledrive.Text, "si")
    End Sub
    ''' <summary>
    ''' Opens the settings dialog with its cloud option already checked.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        impostazioni.Dispose()
        impostazioni.ck_cloud.Checked = True
        impostazioni.ShowDialog()
    End Sub
    Private Sub sproteggi_doc_Click(sender As Object, e As EventArgs)
    End Sub
    ''' <summary>
    ''' The three password actions reuse the proteggipdf forms and differ only in the flag they
    ''' pass: "inserisci" adds a password, "modifica" uses the edit form and "eliminapsw" removes
    ''' one. visualizza is disposed first so it does not stay open while the file is changed.
    ''' </summary>
    Private Sub ToolStripMenuItem3z_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "piupagine"
        proteggipdf.flag = "inserisci"
        proteggipdf.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        proteggipdf_edit.Dispose()
        visualizza.Dispose()
        proteggipdf_edit.page = "piupagine"
        proteggipdf_edit.flag = "modifica"
        proteggipdf_edit.ShowDialog()
    End Sub
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "piupagine"
        proteggipdf.flag = "eliminapsw"
        proteggipdf.ShowDialog()
    End Sub
    ''' <summary>
    ''' Looks up the document by file name and decrypts its stored "protezione" value into the
    ''' password box before showing proteggipdf in removal mode. Unlike the other handlers, a
    ''' database error here is not caught.
    ''' </summary>
    Private Sub ToolStripMenuItemz6_Click(sender As Object, e As EventArgs) Handles sproteggi_doc.Click
        proteggipdf.Dispose()
        visualizza.Dispose()
        proteggipdf.page = "piupagine"
        proteggipdf.flag = "eliminapsw"
        Dim connessionedb As New ADODB.Connection
        Dim tabellapswvisualizza As New ADODB.Recordset
        connessionedb.ConnectionString = loading.stringa_connect_db
        connessionedb.Open()
        Dim nome_documento As String = ListView1.SelectedItems(0).SubItems(1).Text
        Dim comando_psw As New ADODB.Command
        comando_psw.ActiveConnection = connessionedb
        comando_psw.CommandText = "Select * From doc where documento=?"
        comando_psw.Parameters.Append(comando_psw.CreateParameter("documento", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(nome_documento)), nome_documento))
        tabellapswvisualizza.Open(comando_psw, , ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        proteggipdf.txt_password.Text = loading.Decrypt(tabellapswvisualizza.Fields("protezione").Value)
        tabellapswvisualizza.Close()
        connessionedb.Close()
        proteggipdf.ShowDialog()
    End Sub
    Private Sub DividiUnDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DividiUnDocumentoToolStripMenuItem.Click
        ' A row showing image index 1 is treated as password-protected and blocked from splitting,
        ' as the message says.
        If ListView1.SelectedItems(0).ImageIndex = "1" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Prima di dividere il documento devi togliere la password"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        Else
            split_pdf.Dispose()
            split_pdf.page = "piupagine"
            ' split_pdf receives the document id from column 5 of the selected row.
            split_pdf.id_doc = ListView1.SelectedItems(0).SubItems(5).Text
            split_pdf.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Passes this subfolder's id and name to the insert form, with the fascicolo and sub-fascicolo
    ''' flags set to 0. contatore runs after the modal dialog closes, so the count includes any
    ''' documents just added.
    ''' </summary>
    Private Sub aggiungi_Click(sender As Object, e As EventArgs) Handles aggiungi.Click
        Try
            inseriscidocumenti.Dispose()
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = 0
            inseriscidocumenti.flagsottofascicoli = 0
            inseriscidocumenti.pagina = "piupagine"
            inseriscidocumenti.ShowDialog()
            contatore()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub PanelEx3_Click(sender As Object, e As EventArgs) Handles PanelEx3.Click

    End Sub

    ''' <summary>
    ''' Sets the parent id to this subfolder, then opens the fascicolo creation form in
    ''' "crea_fascicoli" mode. The count is refreshed once the dialog closes.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        crea_fascicolo.Dispose()
        crea_fascicolo.page = "crea_fascicoli"
        principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
        crea_fascicolo.ShowDialog()
        contatore()
    End Sub
End Class
