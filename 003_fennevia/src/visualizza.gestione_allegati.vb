' Manages the attachment list of the document viewer form: adding files, renaming, saving copies,
' opening and deleting them, plus a few navigation and document-level handlers. A new attachment
' is copied into the folder held in loading.percorsodoc under a generated name, then appended to
' lista_allegati in state "add" with a blank id. Renaming a stored row marks it "edit". Deleting a
' stored row removes the matching allegati records through ADODB, after a permission check and a
' confirmation. Code that writes list rows must keep the column order given on the delete handler,
' because the state and id columns separate rows only in the list from rows in the database.
Imports System.IO
Imports System.Threading

Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected attachment. List columns are 0 title, 1 stored file name under
    ''' percorsodoc, 2 state ("add", "edit" or other), 3 size, 4 allegati.id (blank on rows
    ''' added in this session), 5 MD5.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles bt_del_allegato.Click
        ' The outer Try has an empty Catch, so an exception raised while logging or showing
        ' gestione_errore is dropped. Control still reaches the caption refresh at the end.
        Try
            Try
                ' With no row selected, SelectedItems(0) throws here and the empty Catch swallows
                ' it. The next SelectedItems(0) access then throws again and ends in the middle
                ' Catch, which logs and shows the error.
                Try
                    ' Rows in state "add" exist only in the list and the attachment folder. They
                    ' are dropped without a permission check or a confirmation, and this branch
                    ' touches neither the database nor the file on disk.
                    If lista_allegati.SelectedItems(0).SubItems(2).Text = "add" Then
                        lista_allegati.SelectedItems(0).Remove()
                        principale.operazioneconclusa()

                        Exit Sub
                    End If
                Catch ex As Exception

                End Try


                ' Deleting a stored row requires login.documenti_elimina. A user whose
                ' txt_idutente text is exactly "Programmatore" passes even when the flag is False.
                If login.documenti_elimina = False Then
                    If login.txt_idutente.Text <> "Programmatore" Then
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore."
                        msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                        msg_show.icona = "errore"
                        msg_show.ShowDialog()

                        Exit Sub
                    End If
                End If

                ' Disposing the default msg_show instance makes the next access create a fresh
                ' form, so no labels, buttons or answers carry over from an earlier use.
                msg_show.Dispose()
                msg_show.titolo.Text = "Elimina il file selezionato."
                msg_show.testo.Text = "Sei sicuro di voler eliminare " & lista_allegati.SelectedItems(0).SubItems(0).Text & " dal database?!?"
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = True
                msg_show.bt_no.Visible = True
                msg_show.bt_annulla.Visible = True
                msg_show.bt_annulla.Enabled = True
                msg_show.bt_ok.Visible = False
                msg_show.ShowDialog()
                ' The dialog reports the choice through its no, annulla and si fields. Anything
                ' other than si = 1 leaves without deleting.
                If msg_show.no = 1 Then
                    Exit Sub
                Else
                    If msg_show.annulla = 1 Then
                        Exit Sub
                    Else
                        If msg_show.si = 1 Then
                            Dim cn As ADODB.Connection = Nothing
                            Dim Rst As ADODB.RecordsetClass = Nothing
                            Try
                                cn = New ADODB.ConnectionClass
                                cn.ConnectionString = loading.stringa_connect_db
                                cn.Open()
                                ' Records are matched by the stored file name in column 1, not by
                                ' the id in column 4. Every allegati record with that
                                ' percorso_allegato is deleted.
                                Dim percorsoDaEliminare As String = lista_allegati.SelectedItems(0).SubItems(1).Text
                                Dim cmd As New ADODB.Command
                                cmd.ActiveConnection = cn
                                cmd.CommandText = "Select * From allegati where percorso_allegato = ?"
                                ' The parameter size is the name's length, raised to 1 so that an
                                ' empty name still gives a valid adVarWChar size.
                                cmd.Parameters.Append(cmd.CreateParameter("percorso_allegato", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(1, Len(percorsoDaEliminare)), percorsoDaEliminare))
                                Rst = New ADODB.RecordsetClass
                                ' A keyset cursor with optimistic locking gives an updatable
                                ' recordset, so Delete can act on each row in place.
                                Rst.Open(cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                                Do While Rst.EOF = False
                                    ' Delete(1) is adAffectCurrent and removes only the current
                                    ' record. MoveNext then advances until EOF is reached.
                                    Rst.Delete(1)
                                    Thread.Sleep(0)
                                    Rst.MoveNext()
                                Loop
                                ' The log line is written after the loop, so it also appears when
                                ' no record matched.
                                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Allegato eliminato '" & lista_allegati.SelectedItems(0).SubItems(1).Text & "' ", True)

                                ' The list row is removed only after the database loop has
                                ' finished. If it throws, the Catch below leaves the row in place.
                                lista_allegati.SelectedItems(0).Remove()


                                Rst.Close()
                                cn.Close()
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
                            Finally
                                ' Finally closes whatever an exception left open. The State checks
                                ' skip objects that the normal path has already closed.
                                If Rst IsNot Nothing AndAlso Rst.State <> ADODB.ObjectStateEnum.adStateClosed Then Rst.Close()
                                If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
                            End Try
                        End If
                    End If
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
        Catch ex As Exception

        End Try

        ' The caption shows the row count zero-padded to four digits, so 7 rows give "Allegati (
        ' 0007 )". Bold marks a non-empty list.
        bt_allegati_men.Text = "Allegati ( " & lista_allegati.Items.Count.ToString.PadLeft(4, "0") & " )"
        If lista_allegati.Items.Count > 0 Then
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Bold)
        Else
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Regular)
        End If
    End Sub

    Private Sub AlertClicked(alertId As Long)

    End Sub
    Private Sub bt_abbassa_Click(sender As Object, e As EventArgs)
        WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' The all-files filter is set on dlgapri before importafilesenzamodificarlo is called.
    ''' </summary>
    Private Sub ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportaQualsiasiFileSenzaCambiareIlFormatoOriginaleToolStripMenuItem.Click
        dlgapri.Filter = "Apri File (*.*)|*.*"
        importafilesenzamodificarlo()
    End Sub
    Private Sub ButtonX1_Click_1(sender As Object, e As EventArgs) Handles ButtonX1.Click

        ' The preview image and, if visible, the media player are disposed before
        ' principale.eliminadocumento runs. They stay disposed even when flagdocumentoeliminato
        ' remains False afterwards.
        If Not anteprima_img Is Nothing Then
            anteprima_img.Dispose()
            anteprima_img = Nothing


        End If

        If AxWindowsMediaPlayer1.Visible = True Then
            AxWindowsMediaPlayer1.Dispose()
        End If

        principale.eliminadocumento(idappoggio, titolo.Text)
        ' principale.eliminadocumento reports success through flagdocumentoeliminato. The flag is
        ' reset here so it does not carry over to the next deletion.
        If principale.flagdocumentoeliminato = True Then


            edit.Text = "Modifica"
            principale.flagdocumentoeliminato = False
            aggiornoicampi()

            principale.operazioneconclusa()
            ' The form closes only after loading.Pausa(9000) returns.
            loading.Pausa(9000)
            Me.Close()


        End If
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub
    ''' <summary>
    ''' The new row in lista_documenti holds linksupporto in column 0, then nomesupporto, an empty
    ''' column, the size and the MD5. A row is added only when linksupporto is non-empty after the
    ''' dialog closes.
    ''' </summary>
    Private Sub AggiungiUnaPaginaAlDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Click
        inseriscipiudocumenti.Dispose()
        inseriscipiudocumenti.page = "visualizza_add_page"
        inseriscipiudocumenti.ShowDialog()
        If Len(inseriscipiudocumenti.linksupporto) > 0 Then

            Dim x As ListViewItem = lista_documenti.Items.Add(inseriscipiudocumenti.linksupporto, 0)
            x.SubItems.Add(inseriscipiudocumenti.nomesupporto)
            x.SubItems.Add("")
            ' If the size or the MD5 fails, an empty string is added instead, so the row keeps the
            ' same column count.
            Try
                x.SubItems.Add(restituiscidimensionefile(inseriscipiudocumenti.linksupporto).ToString)
            Catch ex As Exception
                x.SubItems.Add("")
            End Try
            Try
                x.SubItems.Add(principale.CreateMD5StringFromFile(inseriscipiudocumenti.linksupporto).ToString)
            Catch ex As Exception
                x.SubItems.Add("")
            End Try
            loading.Alert("Aggiunto il documento.", "Aggiunto alla lista dei documenti caricati", frmAlert.alertTypeEnum.Success)


        End If
    End Sub
    ''' <summary>
    ''' Expects titolo_allegati to have just been shown, because its txt_titolo supplies the row
    ''' title. nomeallegato is the name the file receives inside percorsodoc, and percorsofile is
    ''' the source path.
    ''' </summary>
    Public Sub addallegato(nomeallegato As String, percorsofile As String)
        Try
            Dim estensione As String

            loading.Pausa(9000)
            loading.Alert("Carico allegato al documento.", percorsofile, frmAlert.alertTypeEnum.Success)
            Try
                Me.ProgressBar1.Visible = True
                loading.Pausa(900)

                With Me.ProgressBar1
                    .Minimum = 0
                    .Maximum = 100
                    .Value = .Minimum
                End With


                ' A trasfermento_file_windows value of 0 selects the chunked copy that drives
                ' ProgressBar1. Any other value uses the FileIO copy with the Windows progress
                ' dialog.
                If principale.trasfermento_file_windows = 0 Then

                    Using org As New FileStream(percorsofile, FileMode.Open, FileAccess.Read)
                    ' FileMode.Create overwrites any existing file with the same name in
                    ' percorsodoc.
                    Using dist As New FileStream(loading.percorsodoc.Text & "\" & nomeallegato, FileMode.Create)

                    ' The loop runs while Position < Length, so len is at least 1 inside it
                    ' and the percentage never divides by zero. For a 10,240-byte file len is
                    ' 10,240, and after the first 1,024-byte read the bar shows 1024 / 10240 *
                    ' 100, that is 10.
                    Dim len As Long = org.Length
                    Dim buffer(4096) As Byte, nChunkLen As Integer

                    While org.Position < len
                        ' Read can return fewer than 1024 bytes. Write uses the count actually
                        ' read, so the last short chunk is copied exactly.
                        nChunkLen = org.Read(buffer, 0, 1024)
                        dist.Write(buffer, 0, nChunkLen)
                        ProgressBar1.Value = CInt(org.Position / len * 100)
                        ' DoEvents lets the bar repaint between chunks. It also lets other UI
                        ' events on this form run during the copy.
                        Application.DoEvents()
                    End While
                    dist.Flush()
                    dist.Close()
                    org.Close()
                    End Using
                    End Using

                Else


                    ' With UIOption.AllDialogs, cancelling the Windows dialog raises
                    ' OperationCanceledException. The Catch below exits the method without adding
                    ' a row.
                    FileIO.FileSystem.CopyFile(percorsofile, loading.percorsodoc.Text & "\" & nomeallegato, FileIO.UIOption.AllDialogs)


                End If

            Catch ex As OperationCanceledException
                Exit Sub
            Catch ex As Exception
                ' Other exceptions go to the outer Catch, which logs and shows them. The Finally
                ' below hides and resets the bar first.
                Throw
            Finally
                Me.ProgressBar1.Visible = False
                Me.ProgressBar1.Value = 0
            End Try
            ' The method re-checks after each loading.Pausa(900) and does not continue until the
            ' destination file is visible.
            While Not File.Exists(loading.percorsodoc.Text & "\" & nomeallegato)
                loading.Pausa(900)
            End While

            loading.Alert("File caricato correttamente.", Path.GetFileNameWithoutExtension(percorsofile).ToString, frmAlert.alertTypeEnum.Success)
            '--icona
            estensione = Path.GetExtension(loading.percorsodoc.Text & "\" & nomeallegato).ToLower
            If principale.mImageList.Images.ContainsKey(Path.GetExtension(loading.percorsodoc.Text & "\" & nomeallegato).ToString) = False Then
                ' The icon is loaded from icon\icons\<extension without dot>.png under the startup
                ' folder, for example pdf.png. When that file is absent, estensionenonpresente.png
                ' is used instead. Either way an extension gets one image entry.
                If System.IO.File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & nomeallegato).ToLower.Replace(".", "") & ".png") Then
                    If principale.mImageList.Images.ContainsKey(estensione) = False Then
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & nomeallegato).ToLower.Replace(".", "") & ".png"))
                    End If
                Else
                    If principale.mImageList.Images.ContainsKey(estensione) = False Then
                        principale.mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                    End If

                End If
            End If

            Dim titolodapassare As String
            titolodapassare = ""
            titolodapassare = titolo_allegati.txt_titolo.Text
            ' Each listed character in the title is replaced by a space, so "Fattura: 2/3" becomes
            ' "Fattura  2/3".
            titolodapassare = titolodapassare.Replace(Chr(34), " ").Replace("~", " ").Replace("%", " ").Replace("^", " ").Replace("{", " ").Replace("[", " ").Replace("}", " ").Replace("]", " ").Replace(":", " ").Replace(",", " ").Replace(";", " ").Replace(">", " ").Replace("<", " ").Replace("?", " ").Replace("#", " ").Replace("*", " ").Replace("&", " ").Replace("$", " ").Replace("£", " ")
            ' A cleaned title under 2 characters falls back to the source file name without its
            ' extension. Spaces count toward the length, so a title of two replaced characters is
            ' kept.
            If Len(titolodapassare) < 2 Then
                titolodapassare = Path.GetFileNameWithoutExtension(percorsofile).ToString

            End If
            ' listaallegati, a form field, holds the row just added. Its subitems follow the
            ' delete handler's layout: stored name, "add", size, a blank id, then the MD5.
            listaallegati = lista_allegati.Items.Add(titolodapassare, estensione)
            listaallegati.SubItems.Add(nomeallegato)
            listaallegati.SubItems.Add("add")


            Try
                ' On a failure the subitem is an empty string, so the blank id still lands in
                ' column 4.
                listaallegati.SubItems.Add(restituiscidimensionefile(loading.percorsodoc.Text & "\" & nomeallegato))
            Catch ex As Exception
                listaallegati.SubItems.Add("")
            End Try
            listaallegati.SubItems.Add("")

            Try
                listaallegati.SubItems.Add(principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & nomeallegato))
            Catch ex As Exception
                listaallegati.SubItems.Add("")
            End Try


            ' The title box is cleared so the next attachment does not reuse this title.
            titolo_allegati.txt_titolo.Text = ""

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

        ' The caption is refreshed after errors handled by the outer Catch. It is not refreshed
        ' after a cancelled copy, which leaves through the Exit Sub above.
        bt_allegati_men.Text = "Allegati ( " & lista_allegati.Items.Count.ToString.PadLeft(4, "0") & " )"

    End Sub

    '-----------------------------cambio pagine sulla sinistra -------------------------------
    Private Sub nav_settings_CheckedChanged(sender As Object, e As EventArgs) Handles nav_dati_doc.CheckedChanged
        If nav_dati_doc.Checked = True Then
            pannel_dati.BringToFront()

        End If
    End Sub
    Private Sub bt_allegati_mens_CheckedChanged(sender As Object, e As EventArgs) Handles bt_allegati_men.CheckedChanged
        If bt_allegati_men.Checked = True Then
            pannel_Allegati.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' men_allegati appears at the screen cursor only on a right-click over empty space in the
    ''' list. A right-click on a row does not open it here.
    ''' </summary>
    Private Sub lista_allegati_MouseDown(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseDown
        Try
            Dim selectedItem As ListViewItem = Me.lista_allegati.GetItemAt(e.X, e.Y)

            If e.Button = MouseButtons.Right Then
                If selectedItem Is Nothing = True Then
                    Dim ptScrPos As Point
                    ptScrPos.X = Control.MousePosition.X
                    ptScrPos.Y = Control.MousePosition.Y
                    men_allegati.Show(ptScrPos.X, ptScrPos.Y)
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SalvaAllegatoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaAllegatoToolStripMenuItem.Click
        Try
            ' The filter uses the stored file's extension. ".pdf" gives "Salva File allegato
            ' (*.pdf)|*.pdf". The default file name is the row's title.
            SaveFileDialog1.Filter = "Salva File allegato (*" & Path.GetExtension(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).SubItems(1).Text) & ")|*" & Path.GetExtension(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).SubItems(1).Text) & ""
            SaveFileDialog1.FileName = lista_allegati.SelectedItems(0).SubItems(0).Text
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' The source is percorsodoc plus the stored name from column 1. Cancelling the
                ' Windows copy dialog raises OperationCanceledException, which the Catch below
                ' logs and shows like any other error.
                FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).SubItems(1).Text, SaveFileDialog1.FileName.ToString, FileIO.UIOption.AllDialogs)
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
    ''' <summary>
    ''' Playback stops before the first lista_documenti row is opened, whose column 0 holds the
    ''' document path. With an empty list, Items(0) throws, and the Catch also closes attendere.
    ''' </summary>
    Private Sub bt_full_screen_Click(sender As Object, e As EventArgs) Handles bt_apri_file.Click
        Try
            If AxWindowsMediaPlayer1.Visible = True Then
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
            End If
            ' Backslashes are mapped to the platform separator, which leaves the path unchanged on
            ' Windows.
            ApriIndirizzo(lista_documenti.Items(0).SubItems(0).Text.Replace("\"c, IO.Path.DirectorySeparatorChar))
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            attendere.Close()
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Attaching is allowed only while the edit button's text is not "Modifica".
    ''' </summary>
    Private Sub AggiungiFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiFileToolStripMenuItem.Click
        If edit.Text = "Modifica" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Aggiungi un allegato al documento."
            msg_show.testo.Text = "Non puoi allegare un file al documento fin quando non attivi la funzione di <b>Modifica</b> sul documento"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        If OpenFileALLEGATI.ShowDialog() = DialogResult.OK Then
            Dim percorsofile As String = OpenFileALLEGATI.FileName
            ' The stored name is "ID", then idappoggio, then three Genera parts, with the
            ' lower-case extension appended. Id 42 with "Report.PDF" gives a name of the form
            ' ID42-allegato_…-…-….pdf.
            Dim nomeallegato = ("ID" & idappoggio & "-allegato_" & Genera(3) & "-" & Genera(8) & "-" & Genera(10))
            nomeallegato = nomeallegato + Path.GetExtension(percorsofile).ToLower
            titolo_allegati.Dispose()
            titolo_allegati.nome_allegato.Text = Path.GetFileName(nomeallegato)
            ' addallegato runs after the modal dialog closes, whatever button closed it, and reads
            ' the title from titolo_allegati.txt_titolo.
            titolo_allegati.ShowDialog()
            addallegato(nomeallegato, percorsofile)
        End If
    End Sub

    ''' <summary>
    ''' Renames the selected attachment's title and leaves the stored file name in column 1
    ''' untouched.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        titolo_allegati.Dispose()
        titolo_allegati.KryptonLabel1.Text = "Inserisci il nuovo titolo:"
        titolo_allegati.nome_allegato.Text = lista_allegati.SelectedItems(0).SubItems(0).Text
        titolo_allegati.Text = "Titolo Allegato"
        titolo_allegati.txt_titolo.Text = Path.GetFileNameWithoutExtension(lista_allegati.SelectedItems(0).SubItems(0).Text)
        titolo_allegati.ShowDialog()
        ' The cleaned title must be at least 3 characters, stricter than the 2-character fallback
        ' in addallegato. A shorter title leaves the row unchanged.
        If Len(loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text)) < 3 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Il titolo non soddisfa i requisiti minimi!"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        lista_allegati.SelectedItems(0).SubItems(0).Text = loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text)
        ' A row still in "add" keeps that state, so deletion and anything else reading column 2
        ' still treat it as new. Any other row becomes "edit".
        If lista_allegati.SelectedItems(0).SubItems(2).Text <> "add" Then
            lista_allegati.SelectedItems(0).SubItems(2).Text = "edit"
        End If
    End Sub

    Private Sub nav_profile_CheckedChanged(sender As Object, e As EventArgs) Handles nav_profile.CheckedChanged
        If nav_profile.Checked = True Then
            panel_promemoria.BringToFront()

        End If
    End Sub
    Private Sub lista_allegati_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseDoubleClick
        If e.Button = MouseButtons.Left Then
            Try
                ' The file opens only if it exists in percorsodoc. A double-click with no
                ' selection throws, and the Catch only logs it, without showing a dialog.
                If String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).SubItems(1).Text) = False AndAlso System.IO.File.Exists(loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).SubItems(1).Text) = True Then
                    ApriIndirizzo((loading.percorsodoc.Text & "\" & lista_allegati.SelectedItems(0).SubItems(1).Text).Replace("\"c, IO.Path.DirectorySeparatorChar))
                End If
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try
        End If

    End Sub

End Class
