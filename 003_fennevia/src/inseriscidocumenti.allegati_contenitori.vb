' Lets the document-insertion form manage attachments and the folder, subfolder and dossier lists
' that hold a document. Each attachment is copied into the folder named by loading.percorsodoc
' under a generated name, and shown in lista_allegati with its title as the row text and the
' stored file name in subitem 1. Deleting, opening and renaming rows all read that subitem or the
' row text. The create buttons open dialogs, then reload or clear the dependent combos, and the
' checkbox handlers save their state to impostazioni.ini. Most handlers end with disabilatasti to
' refresh which buttons are enabled.
Imports System.ComponentModel
Imports System.IO

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Shared entry point for adding a document: the button handler below calls it, and it hands
    ''' all the work to salvataggiodocumento.
    ''' </summary>
    Sub btaggiungifiledaimportare()
        salvataggiodocumento()
    End Sub

    Private Sub bt_aggiungi_documento_Click(sender As Object, e As EventArgs) Handles bt_aggiungi_documento.Click
        btaggiungifiledaimportare()
    End Sub

    ''' <summary>
    ''' Opens the first attachment of the selected row in lista_documenti_da_salvare, taken from
    ''' column 14. Columns 15 and 16 are used by the two handlers further down. With no row
    ''' selected, SelectedItems(0) throws and the Catch below handles it.
    ''' </summary>
    Private Sub VisualizzaAllegato1ToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Try
            ' Any stored name shorter than 4 characters counts as no attachment, so an empty cell
            ' gets the message and the method returns before ApriIndirizzo is called.
            If Len(lista_documenti_da_salvare.SelectedItems(0).SubItems(14).Text) < 4 Then

                MsgBox("Nessun allegato presente", vbInformation)
                Exit Sub

            End If

            ApriIndirizzo(loading.percorsodoc.Text + "\" + lista_documenti_da_salvare.SelectedItems(0).SubItems(14).Text) 'apre il doc
        Catch ex As Exception


            ' Error block repeated in this form: it writes a framed pair of log lines with the
            ' user name, message and stack trace (spaces removed), then shows the details in
            ' gestione_errore.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + (ex.StackTrace.Replace(" ", "")).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance first makes the next access create a fresh
            ' gestione_errore, so text from an earlier error is never shown again.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = (ex.StackTrace.Replace(" ", "")).Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Sub eliminaallegatilistview()

        ' Each selected attachment is handled on its own, so a failure on one row does not stop
        ' the rest.
        For Each item As ListViewItem In lista_allegati.SelectedItems
            Try
                ' File.Delete does not throw when the file is already gone, so the row is still
                ' removed in that case. Any exception skips item.Remove and leaves the row in
                ' place with no message.
                File.Delete(loading.percorsodoc.Text + "\" + item.SubItems(1).Text)
                loading.Alert("Allegato Eliminato.", item.Text, frmAlert.alertTypeEnum.Success)
                loading.Pausa(9000)
                item.Remove()

            Catch ex As Exception

            End Try
            ' Counter text padded to four digits: for example, 7 remaining rows give "Allegati (
            ' 0007 )".
            tot_allegati.Text = "Allegati ( " + lista_allegati.Items.Count.ToString.PadLeft(4, "0") + " )"
        Next
    End Sub
    ''' <summary>
    ''' Copies the file at nomefile into the documents folder under a new name, then adds a row to
    ''' lista_allegati. If the user cancels, no row is added; on any other failure the error is
    ''' logged and shown. The Finally block always updates the counter.
    ''' </summary>
    Sub inserisciallegato(ByVal nomefile As String, ByVal titolo As String)

        Try

            loading.Alert("Carico allegato al documento.", titolo, frmAlert.alertTypeEnum.Info)
            loading.Pausa(9000)

            Dim percorso As String = nomefile
            ' The stored name is "allegato_" followed by three Genera results of lengths 3, 8 and
            ' 10, joined with hyphens. The original file name is not kept.
            Dim nomefileallegato As String = "allegato_" + visualizza.Genera(3) + "-" + visualizza.Genera(8) + "-" + visualizza.Genera(10)


            ' Only the source extension survives, lowercased: "Report.PDF" gives a name ending in
            ' ".pdf". This extension later becomes the image-list key.
            nomefileallegato = nomefileallegato & Path.GetExtension(percorso).ToLower
            loading.Pausa(30000)
            barra_scorrevole.Visible = True
            Try
                Try

                    bt_aggiungi_documento.Enabled = False
                    loading.Pausa(900)



                    With barra_scorrevole
                        .Minimum = 0
                        .Maximum = 100
                        .Value = .Minimum
                    End With
                    ' When principale.trasfermento_file_windows is 0, the file is copied by hand
                    ' with progress shown in barra_scorrevole. Any other value uses the Windows
                    ' copy dialog instead.
                    If principale.trasfermento_file_windows = 0 Then

                        Dim streamorigine As New FileStream(percorso, FileMode.Open)
                        Dim streamdestinazione As New FileStream(loading.percorsodoc.Text + "\" + nomefileallegato, FileMode.Create)
                        Dim lunghezza As Long = streamorigine.Length
                        Dim buffer(4096) As Byte
                        ' Each pass reads up to 1024 bytes and writes exactly the count read. For
                        ' a zero-length file the loop is skipped, so the percentage division never
                        ' runs with a length of 0.
                        While streamorigine.Position < lunghezza
                            Dim byteletti As Integer = streamorigine.Read(buffer, 0, 1024)
                            streamdestinazione.Write(buffer, 0, byteletti)
                            ' Progress is the share of the source already read: 2048 of 8192 bytes
                            ' gives 25.
                            barra_scorrevole.Value = CInt(streamorigine.Position / lunghezza * 100)
                            ' DoEvents lets the form repaint the bar while the copy runs on the UI
                            ' thread.
                            Application.DoEvents()
                        End While
                        streamdestinazione.Flush()
                        streamdestinazione.Close()
                        streamorigine.Close()

                    Else


                        ' With UIOption.AllDialogs, Windows shows its own progress and
                        ' confirmation dialogs. Cancelling raises OperationCanceledException,
                        ' which the handler below catches.
                        FileIO.FileSystem.CopyFile(percorso, loading.percorsodoc.Text + "\" + nomefileallegato, FileIO.UIOption.AllDialogs)


                    End If


                Catch oce As OperationCanceledException
                    ' On cancel, the user gets an error alert and the buttons are refreshed. Exit
                    ' Sub still runs the Finally that hides the bar, and no list row is added.
                    loading.Alert("Caricamento file..", "Trasferimento annullato.", frmAlert.alertTypeEnum.Error)
                    loading.Pausa(0)
                    disabilatasti()

                    Exit Sub
                Catch ex As Exception
                    ' Other copy errors are rethrown, so the outer Catch logs and shows them after
                    ' the bar is reset.
                    Throw
                End Try

            Finally
                ' The bar is hidden and set back to zero whether the copy finished, was cancelled
                ' or failed.
                barra_scorrevole.Visible = False
                barra_scorrevole.Value = 0

            End Try
            ' Waits until the copied file is present in the documents folder before the row is
            ' built.
            While File.Exists(loading.percorsodoc.Text & "\" & nomefileallegato) = False
                loading.Pausa(900)    'FINCHE' I FILE NON SONO COPIATI ATTENDO
            End While
            Dim estensione As String = Path.GetExtension(loading.percorsodoc.Text & "\" & nomefileallegato).ToLower


            ' Icons are keyed by extension with its dot (".pdf"). The icon file is looked up
            ' without the dot, as icon\icons\pdf.png under the startup folder. Extensions with no
            ' icon file get estensionenonpresente.png.
            If mImageList.Images.ContainsKey(Path.GetExtension(loading.percorsodoc.Text & "\" & nomefileallegato).ToLower) = False Then

                If File.Exists(Application.StartupPath + "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & nomefileallegato).ToLower.Replace(".", "") & ".png") Then
                    If Not mImageList.Images.ContainsKey(estensione) Then
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & nomefileallegato).ToLower.Replace(".", "") & ".png"))
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & Path.GetExtension(loading.percorsodoc.Text & "\" & nomefileallegato).ToLower.Replace(".", "") & ".png"))
                    End If
                Else
                    If Not mImageList.Images.ContainsKey(estensione) Then
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & "estensionenonpresente.png"))
                        mImageList.Images.Add(estensione, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & "estensionenonpresente.png"))

                    End If
                End If


            End If

            ' Works out the row title: a title of one character or less is ignored, so it ends up
            ' empty.
            Dim titololista As String = ""

            If Len(titolo) > 1 Then titololista = titolo
            ' Characters such as quotes, brackets, colon, comma, semicolon, angle brackets, ?, #,
            ' *, &, $, £, ~, % and ^ are each replaced with a space. For example, "Nota: v2"
            ' becomes "Nota  v2".
            titololista = titololista.Replace("""", " ").Replace("~", " ").Replace("%", " ").Replace("^", " ").Replace("{", " ").Replace("[", " ").Replace("}", " ").Replace("]", " ").Replace(":", " ").Replace(",", " ").Replace(";", " ").Replace(">", " ").Replace("<", " ").Replace("?", " ").Replace("#", " ").Replace("*", " ").Replace("&", " ").Replace("$", " ").Replace("£", " ")
            ' An empty title falls back to the generated file name, so every row has visible text.
            If Len(titololista) < 1 Then titololista = nomefileallegato
            ' The image key is the extension registered above. Subitem 1 holds the stored file
            ' name that delete and double-click read.
            lista_allegati.Items.Add(titololista, estensione).SubItems.Add(nomefileallegato)
            While File.Exists(loading.percorsodoc.Text & "\" & nomefileallegato) = False
                loading.Pausa(900)    'FINCHE' I FILE NON SONO COPIATI ATTENDO
            End While

        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + (ex.StackTrace.Replace(" ", "")).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = (ex.StackTrace.Replace(" ", "")).Trim
            gestione_errore.ShowDialog()

        Finally
            ' Runs even after an error, so the counter always matches the current row count.
            tot_allegati.Text = "Allegati ( " + lista_allegati.Items.Count.ToString.PadLeft(4, "0") + " )"
        End Try


    End Sub
    Sub proteggifile()

        'routine non utilizzata

    End Sub

    ''' <summary>
    ''' An attachment can only be added once FileName.Text points to an existing file, meaning the
    ''' main document must be chosen first.
    ''' </summary>
    Private Sub bt_add_Click(sender As Object, e As EventArgs) Handles bt_add.Click
        If System.IO.File.Exists(FileName.Text) = False Then

            MsgBox("Prima di aggiungere un allegato devi inserire il documento", vbInformation)
            Exit Sub

        End If
        ' Disposing the default instance means add_allegati opens fresh each time instead of
        ' keeping earlier input.
        add_allegati.Dispose()
        add_allegati.ShowDialog()

    End Sub

    ''' <summary>
    ''' Any change of attachment selection refreshes which buttons are enabled.
    ''' </summary>
    Private Sub lista_allegati_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lista_allegati.SelectedIndexChanged
        disabilatasti()
    End Sub
    Private Sub VisualizzaAllegato2ToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Try
            If Len(lista_documenti_da_salvare.SelectedItems(0).SubItems(15).Text) < 4 Then

                MsgBox("Nessun allegato presente", vbInformation)
                Exit Sub

            End If

            ApriIndirizzo(loading.percorsodoc.Text + "\" + lista_documenti_da_salvare.SelectedItems(0).SubItems(15).Text) 'apre il doc

        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + (ex.StackTrace.Replace(" ", "")).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = (ex.StackTrace.Replace(" ", "")).Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Checks run in order: a title is needed unless ck_titolo is checked, and a folder is needed.
    ''' With no folder, the folder-creation dialog opens. Only when both checks pass is the file
    ''' dialog shown.
    ''' </summary>
    Private Sub ButtonItem6_Click_2(sender As Object, e As EventArgs)

        If titolo_documento.Text = "" And ck_titolo.Checked = False Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi inserire il titolo"
            msg_show.icona = "errore"
            msg_show.ShowDialog()

        ElseIf combo_carpetta.Text = "" Then

            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi creare una carpetta prima di inserire un articolo"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            crea_carpette.Dispose()
            crea_carpette.ShowDialog()

        ElseIf file_conv_pdf.ShowDialog = DialogResult.OK Then

            ' With ck_titolo checked, the title comes from the file name without its extension,
            ' with the listed characters removed rather than replaced by spaces. For example,
            ' "Fattura #12.docx" gives "Fattura 12".
            If ck_titolo.Checked = True Then titolo_documento.Text = System.IO.Path.GetFileNameWithoutExtension(file_conv_pdf.FileName).Replace("""", "").Replace("~", "").Replace("?", "").Replace("^", "").Replace("{", "").Replace("=", "").Replace("!", "").Replace("$", "").Replace("%", "").Replace("£", "").Replace("#", "").Replace("&", "")
            ' Marks that the chosen file is to go through PDF conversion; the selected path is
            ' then stored in FileName.
            attivaconversioneinpdfperalcunifile = "si"
            loading.Pausa(90)
            FileName.Text = file_conv_pdf.FileName

        End If
        ' Save is enabled only while at least one document is waiting in
        ' lista_documenti_da_salvare, whichever branch above ran.
        If lista_documenti_da_salvare.Items.Count >= 1 Then

            salva.Enabled = True

        Else

            salva.Enabled = False

        End If
        disabilatasti()
    End Sub

    Private Sub Barra_Click(sender As Object, e As EventArgs) Handles barra.Click
    End Sub
    Private Sub VisualizzaAllegato3ToolStripMenuItem_Click(sender As Object, e As EventArgs)

        Try
            If Len(lista_documenti_da_salvare.SelectedItems(0).SubItems(16).Text) < 4 Then

                MsgBox("Nessun allegato presente", vbInformation)
                Exit Sub

            End If

            ApriIndirizzo(loading.percorsodoc.Text + "\" + lista_documenti_da_salvare.SelectedItems(0).SubItems(16).Text) 'apre il doc

        Catch ex As Exception


            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + (ex.StackTrace.Replace(" ", "")).Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = (ex.StackTrace.Replace(" ", "")).Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub Bt_delete_Click(sender As Object, e As EventArgs) Handles bt_delete.Click
        eliminaallegatilistview()

    End Sub

    Private Sub bt_email_Click(sender As Object, e As EventArgs) Handles bt_email.Click

        ' Importing an email needs a folder: with none, the folder dialog opens, the folder list
        ' is reloaded and the handler stops.
        If combo_carpetta.Text = "" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi creare una carpetta prima di inserire un documento."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            crea_carpette.Dispose()
            crea_carpette.ShowDialog()
            caricacat()

            Exit Sub

        End If
        ' Switches to the documents panel before opening the Outlook import dialog in "inserisci"
        ' mode.
        ck_documenti.Checked = True
        Panel_principale.BringToFront()
        bt_opzioni.Checked = False
        aggiungi_email_entrata_outlook.Dispose()
        aggiungi_email_entrata_outlook.flag = "inserisci"
        aggiungi_email_entrata_outlook.ShowDialog()
        disabilatasti()
    End Sub


    Private Sub ButtonItem6_Click_4(sender As Object, e As EventArgs) Handles ButtonItem6.Click
        ' Sets the report flag to "si" before the save runs.
        report = "si"
        salvadocumento()
    End Sub

    ''' <summary>
    ''' Keeps the buttons in step with the auto-insert option. When checked, category reset is
    ''' turned off, the add-document buttons are disabled and the attachment buttons are enabled.
    ''' When unchecked, the reverse applies, except that bt_aggiungi_documento is left as it is.
    ''' </summary>
    Sub controllopulsanti_inserimenti_ck_inserisci()
        If ck_inserisci_salvati_auto.Checked = True Then
            flagdiresetcategoriapermultifile = "no" ' abilito la modifica della categoria sul file  - non effettua il reset categoria
            bt_aggiungi_documento.Enabled = False
            bt_documento.Enabled = False
            bt_add.Enabled = True
            bt_delete.Enabled = True
        Else
            flagdiresetcategoriapermultifile = "si" ' disabilito la modifica della categoria sul file
            bt_documento.Enabled = True
            bt_add.Enabled = False
            bt_delete.Enabled = False
        End If
    End Sub


    Private Sub AggiungiFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiFileToolStripMenuItem.Click
        If System.IO.File.Exists(FileName.Text) = False Then

            MsgBox("Prima di aggiungere un allegato devi inserire il documento", vbInformation)
            Exit Sub

        End If
        add_allegati.Dispose()
        add_allegati.ShowDialog()
        disabilatasti()
    End Sub
    Private Sub EliminaFileToolStripMenuItem_Click(sender As Object, e As EventArgs)
        eliminaallegatilistview()
    End Sub

    Private Sub ck_inserisci_salvati_auto_CheckedChanged(sender As Object, e As EventArgs) Handles ck_inserisci_salvati_auto.CheckedChanged
        controllopulsanti_inserimenti_ck_inserisci()
        ' The new state is saved under section Inserisci_Documenti, key ck_inserisci_salvati_auto,
        ' in impostazioni.ini next to the executable.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Inserisci_Documenti", "ck_inserisci_salvati_auto", ck_inserisci_salvati_auto.Checked)
        disabilatasti()
    End Sub

    Private Sub Men_allegati_edit_Opening(sender As Object, e As CancelEventArgs) Handles Men_allegati_edit.Opening

    End Sub

    ''' <summary>
    ''' Renames the selected attachment's title through titolo_allegati, which opens prefilled with
    ''' the current title. Only the row text changes; the stored file name in subitem 1 and the file
    ''' on disk stay the same.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        titolo_allegati.Dispose()
        titolo_allegati.KryptonLabel1.Text = "Inserisci il nuovo titolo:"
        titolo_allegati.nome_allegato.Text = lista_allegati.SelectedItems(0).SubItems(0).Text
        titolo_allegati.Text = "Titolo Allegato"
        titolo_allegati.txt_titolo.Text = lista_allegati.SelectedItems(0).SubItems(0).Text
        titolo_allegati.ShowDialog()
        ' The title is checked after rimuovicaratterinonvalidi has cleaned it. A result under 3
        ' characters shows an error and keeps the old title.
        If Len(loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text)) < 3 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Il titolo non soddisfa i requisiti minimi!"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        lista_allegati.SelectedItems(0).SubItems(0).Text = loading.rimuovicaratterinonvalidi(titolo_allegati.txt_titolo.Text)

    End Sub

    Private Sub ButtonItem1_Click_1(sender As Object, e As EventArgs)
        ' Only one drag_and_drop window is allowed. If one is open, this button reports an error,
        ' while bt_drag_and_drop_ closes the open window instead.
        If loading.VerificaFormAperto("drag_and_drop") = True Then
            msg_show.Dispose()

            msg_show.titolo.Text = "Non è possibile aprire la finestra."
            msg_show.testo.Text = "La finestra risulta già aperta, bisogna chiuderla per poterla riaprire !"
            msg_show.icona = "errore"
            msg_show.ShowDialog()

            Exit Sub
        End If
        ' The main form is hidden while the modeless drag_and_drop window is open. Each opening
        ' gets the current contatoreflagdrag value, and the counter is then increased.
        principale.Visible = False
        drag_and_drop.Dispose()
        drag_and_drop.test = contatoreflagdrag
        contatoreflagdrag += 1
        drag_and_drop.Show()
    End Sub

    Private Sub ck_qrcode_CheckedChanged(sender As Object, e As EventArgs) Handles ck_qrcode.CheckedChanged
        disabilatasti()
        loading.scrivi_ini(Windows.Forms.Application.StartupPath + "\impostazioni.ini", "Inserisci_Documenti", "ck_qrcode", ck_qrcode.Checked)
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub drag_and_drop_picture_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub lista_allegati_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_allegati.MouseDoubleClick
        ' Only a left double-click opens the attachment, using the stored name in subitem 1.
        ' Failures are logged but not shown to the user.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Try


                ApriIndirizzo(loading.percorsodoc.Text + "\" + lista_allegati.SelectedItems(0).SubItems(1).Text) 'apre il doc

            Catch ex As Exception


                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + (ex.StackTrace.Replace(" ", "")).Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try
        End If
    End Sub

    Private Sub lista_allegati_KeyDown(sender As Object, e As KeyEventArgs) Handles lista_allegati.KeyDown
        ' The Delete key runs the same removal as bt_delete, including deleting the files.
        If e.KeyCode = Keys.Delete Then
            eliminaallegatilistview()
        End If
    End Sub

    Private Sub bt_drag_and_drop__Click(sender As Object, e As EventArgs) Handles bt_drag_and_drop_.Click
        ' Works as a toggle: a click while drag_and_drop is open closes it, otherwise the window
        ' is opened as in ButtonItem1_Click_1.
        If loading.VerificaFormAperto("drag_and_drop") = True Then

            drag_and_drop.Close()
            Exit Sub
        End If
        principale.Visible = False
        drag_and_drop.Dispose()
        drag_and_drop.test = contatoreflagdrag
        contatoreflagdrag += 1
        drag_and_drop.Show()
    End Sub


    Private Sub ButtonItem2_Click(sender As Object, e As EventArgs) Handles bt_creacarpetta.Click ' crea carpetta
        crea_carpette.Dispose()
        crea_carpette.ShowDialog()
        ' The folder combo is emptied, then refilled by caricacat so it includes the folder just
        ' created.
        combo_carpetta.Items.Clear()
        caricacat()   ' aggiorna combo carpette
        ' The subfolder list stays as loaded for the selected folder; the dossier lists are emptied
        ' and locked until a subfolder is chosen again.
        combo_fascicoli.Items.Clear()   'resetto i combo fascicoli e il loro
        combo_fascicoli.Enabled = False
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False
    End Sub

    Private Sub bt_creasottocarpette_Click(sender As Object, e As EventArgs) Handles bt_creasottocarpette.Click


        crea_sottocarpetta.Dispose()
        crea_sottocarpetta.ShowDialog()

        ' When pagina is "piupagine", the subfolder list is not reloaded. In both cases the
        ' dossier and sub-dossier combos are emptied and locked.
        If pagina <> "piupagine" Then
            caricasottocarpette()  ' non ricarico le sottocaretella se il task parte dalla pagina più pagine.
        End If
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False
        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False
    End Sub

    Private Sub bt_creafascicoli_Click(sender As Object, e As EventArgs) Handles bt_creafascicoli.Click

        crea_fascicolo.Dispose()
        crea_fascicolo.ShowDialog()
        ' Outside "piupagine", the dossier list is reloaded and the sub-dossier combo is cleared
        ' and locked until a dossier is picked again.
        If pagina <> "piupagine" Then
            caricafascicoli() ' non ricarico se parto dalla pagina più pagine
            combo_sottofascicoli.Items.Clear()
            combo_sottofascicoli.Enabled = False
        End If


    End Sub

    Private Sub bt_crea_sottofascicolo_Click(sender As Object, e As EventArgs) Handles bt_crea_sottofascicolo.Click
        crea_sottofascicolo.Dispose()
        ' Tells the sub-dossier dialog which form opened it.
        crea_sottofascicolo.page = "form_inseriscidocumenti"
        crea_sottofascicolo.ShowDialog()
        If pagina <> "piupagine" Then
            combo_sottofascicoli.Items.Clear()
            combo_sottofascicoli.Enabled = False
            caricafascicoli()

        End If

    End Sub

    Private Sub ck_documenti_Click(sender As Object, e As EventArgs) Handles ck_documenti.Click
        ' Choosing the documents tab unchecks the options button and brings the main panel
        ' forward. The reminder tab below works the same way with its own panel.
        bt_opzioni.Checked = False
        If ck_documenti.Checked = True Then

            Panel_principale.BringToFront()

        End If
    End Sub

    Private Sub ck_promemoria_Click(sender As Object, e As EventArgs) Handles ck_promemoria.Click
        bt_opzioni.Checked = False
        If ck_promemoria.Checked = True Then

            Panel_promemoria.BringToFront()

        End If
    End Sub
    Private Sub lista_documenti_da_salvare_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lista_documenti_da_salvare.SelectedIndexChanged

    End Sub

    Private Sub ck_data_dafile_CheckedChanged(sender As Object, e As EventArgs) Handles ck_data_dafile.CheckedChanged
        ' Taking the date from the file and using the last-modified date are exclusive, so
        ' checking this box unchecks ck_ultimamodifica. Unchecking it changes nothing else, and
        ' the state is saved to impostazioni.ini.
        If ck_data_dafile.Checked = True Then ck_ultimamodifica.Checked = False

        loading.scrivi_ini(Windows.Forms.Application.StartupPath + "\impostazioni.ini", "Inserisci_Documenti", "ck_data_dafile", ck_data_dafile.Checked)
    End Sub


End Class
