' Handles the menus, buttons and search box of the visualizza_sottofascicoli form, which lists the
' documents and memos of one sottofascicolo. The actions are: resetting the filters, detaching a
' document back to its fascicolo, e-mailing a memo as PDF, printing, deleting, moving, adding to
' favourites and creating desktop shortcuts. Most actions read the selected ListView1 row, where
' sub-item 5 holds the document id and sub-item 6 its title. They pass these values to the default
' instance of another form, disposing it first so it opens with fresh state. After a change,
' caricadocumenti reloads the list and contatore refreshes the count. The search text and search
' field are copied to the other list forms and to cercadoc so they stay in step.
Imports System.IO
Imports System.Drawing.Printing
Imports IWshRuntimeLibrary
Imports File = System.IO.File

Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets every filter to its default and reloads. The date range runs from 01/01/2000 to
    ''' today, the highlight filter is cleared and both sort combos go back to index 0.
    ''' </summary>
    Private Sub KryptonLabel1_MouseClick(sender As Object, e As MouseEventArgs) Handles KryptonLabel1.MouseClick
        ordina_data_da.Value = (Format(CDate("01/01/2000"), "dd/MM/yyyy"))
        ordina_data_a.Value = (Format(Now, "dd/MM/yyyy"))
        ordinamento1.SelectedIndex = 0
        ordinamento.SelectedIndex = 0
        ' Setting Checked in code does not raise Click, so the ck_rilievo_Click reload does not
        ' run here. caricadocumenti at the end is the only reload.
        ck_rilievo.Checked = False
        ' Both indexes were just set to 0, so only the first branch of each group fires: ordinaper
        ' becomes "descrizione" and ordinaper1 becomes "Asc".
        If (ordinamento.SelectedIndex = 0) Then
            principale.ordinaper = "descrizione"
        End If
        If (ordinamento.SelectedIndex = 1) Then
            principale.ordinaper = "data"
        End If
        If (ordinamento.SelectedIndex = 2) Then
            principale.ordinaper = "datascadenza"
        End If
        If (ordinamento1.SelectedIndex = 0) Then
            principale.ordinaper1 = "Asc"
        End If
        If (ordinamento1.SelectedIndex = 1) Then
            principale.ordinaper1 = "Desc"
        End If
        BunifuTextBox1.Text = ""
        caricadocumenti()
    End Sub

    Private Sub KryptonLabel1_Paint(sender As Object, e As PaintEventArgs) Handles KryptonLabel1.Paint

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged


    End Sub

    ''' <summary>
    ''' Moves the selected document out of the sottofascicolo and into its fascicolo, after a
    ''' Yes/No/Cancel confirmation.
    ''' </summary>
    Private Sub ToolStripMenuItem7_Click(sender As Object, e As EventArgs)
        Try




            ' Once the default form instance is disposed, the next access creates a new one, so no
            ' button state or answer carries over from an earlier dialog.
            msg_show.Dispose()
            msg_show.titolo.Text = "' " & ListView1.SelectedItems(0).SubItems(6).Text & " '"
            msg_show.testo.Text = "Sei sicuro di voler disassociare il Documento dal sottofascicolo e spostarlo nel fascicolo?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' Only si = 1 goes on to the update. Cancel, which sets neither flag, falls through
            ' and does nothing.
            If msg_show.no = 1 Then
                Exit Sub
            End If

            If msg_show.si = 1 Then
                Dim connessione2 As New ADODB.Connection
                connessione2.ConnectionString = loading.stringa_connect_db

                Try
                    connessione2.Open()

                Catch ex As Exception
                    ' A failed connection is reported here and the method returns before any
                    ' recordset is opened.
                    gestione_errore.Dispose()


                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                    Exit Sub

                End Try
                Dim rs2 As New ADODB.Recordset
                Try
                ' The keyset cursor and optimistic lock allow the row to be updated in place. CInt
                ' throws if the id text is not numeric.
                rs2.Open("Select * From doc where id = " & CInt(ListView1.SelectedItems(0).SubItems(5).Text), connessione2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)



                ' Setting id_sottofascicolo to "0" is what detaches the row. From then on the
                ' fascicolo view lists it, as the confirmation text states.
                rs2("id_sottofascicolo").Value = "0"

                rs2.Update()

                msg_show.Dispose()
                msg_show.titolo.Text = ListView1.SelectedItems(0).SubItems(6).Text
                msg_show.testo.Text = "Il documento è stato disassociato correttamente e verrà visualizzato nel fascicolo."
                msg_show.icona = "conferma"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()

                ' Reloads the parent fascicolo form so the detached document appears there without
                ' a manual refresh.
                visualizza_fascicoli.caricadocumenti()
                attendere.Close()
                ' The row is removed before contatore runs, so the count already leaves it out.
                ListView1.SelectedItems(0).Remove()
                principale.operazioneconclusa()
                contatore()
                ' These closes run on success. Finally closes only what is still open, which
                ' covers an exception thrown after rs2.Open. That exception has no Catch here, so
                ' it then goes on to the outer handler.
                rs2.Close()
                connessione2.Close()
                Finally
                    If rs2.State <> ADODB.ObjectStateEnum.adStateClosed Then rs2.Close()
                    If connessione2.State <> ADODB.ObjectStateEnum.adStateClosed Then connessione2.Close()
                End Try

            End If


        Catch ex As Exception

            ' Writes a framed block to the error log: the user name with the message, then the
            ' stack trace with spaces removed. After that it shows the same details in the error
            ' dialog.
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


    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        inseriscimemo.Dispose()
        inseriscimemo.page = "vis_sottofascicolo"
        inseriscimemo.pagecontrollosottocarpetta = "vis_sottofascicolo"
        inseriscimemo.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    ''' <summary>
    ''' Turns the selected memo into a PDF, renames it after its id and protocol, and opens the mail
    ''' form with it attached.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem8.Click
        Try
            ' Clears earlier print outputs by sending them to the Recycle Bin. Any failure here,
            ' such as a locked file, is swallowed so it does not stop the mail.
            If File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            If File.Exists(loading.percorsodoc.Text & "\temp\memo.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\temp\memo.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
        Catch ex As Exception

        End Try
        ' Sets the attachment name to sub-item 1 for now. It is replaced at the end with the name
        ' of the moved PDF.
        principale.nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text

        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_sottofascicolo"
        ' visualizzamemo is shown non-modally so creahtml can run on it while this method goes on.
        visualizzamemo.Show()

        gestione_mail.Dispose()
        Dim htmlverifica As String
        ' The temporary name embeds the current time, with "/" and ":" replaced by "_" because
        ' they cannot appear in a file name.
        htmlverifica = "memo_stampa_" & (Now.ToString).Replace("/", "_").Replace(":", "_") & ".pdf"
        visualizzamemo.creahtml(htmlverifica)
        ' Waits fixed time for the PDF to be produced before the form is closed and the file
        ' checked.
        loading.Pausa(9000)
        gestione_mail.Dispose()
        ' creahtml's output gets ".pdf" appended to a name that already ends in ".pdf". A failed
        ' PDF has already been reported by creahtml: there is nothing to send.
        visualizzamemo.Close()
        If Not File.Exists(loading.percorsodoc.Text & "\temp\" & htmlverifica & ".pdf") Then Exit Sub
        ' The final name combines the document id, its protocol number and year, and a timestamp
        ' built the same way as the temporary name, so repeated sends give distinct files.
        Dim nomefilecopiato = "memo_id_" & ListView1.SelectedItems(0).SubItems(5).Text & "-proto_" & principale.ritornanumeroprotocollo(ListView1.SelectedItems(0).SubItems(5).Text) & "_" & principale.ritornaannoprotocollo(ListView1.SelectedItems(0).SubItems(5).Text) & "-" & (Now.ToString).Replace("/", "_").Replace(":", "_") & ".pdf"
        Try
            ' A failed move shows the message and stops; otherwise the loop below waits for the destination file.
            System.IO.File.Move(loading.percorsodoc.Text & "\temp\" & htmlverifica & ".pdf", loading.percorsodoc.Text & "\" & nomefilecopiato)

        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        Do Until File.Exists(loading.percorsodoc.Text & "\" & nomefilecopiato)
        Loop
        ' The attachment is the renamed file in the document folder, not the temporary one.
        principale.nomeallegatomail = nomefilecopiato
        gestione_mail.iddi = ListView1.SelectedItems(0).SubItems(5).Text
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(6).Text
        ' The mail body starts from the notes stored for this document id.
        gestione_mail.testo.Text = principale.ritornanotefile(ListView1.SelectedItems(0).SubItems(5).Text)
        gestione_mail.ShowDialog()
    End Sub

    ''' <summary>
    ''' estraiunastampa is read by visualizzamemo to choose its output. This entry asks for "stampa"
    ''' and ToolStripMenuItem11 asks for "pdf".
    ''' </summary>
    Private Sub StampaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StampaToolStripMenuItem.Click
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_sottofascicolo"
        visualizzamemo.estraiunastampa = "stampa"
        visualizzamemo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Deletes the selected document through principale. The list is disabled during the call so
    ''' the selection cannot change before the row is removed.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem9.Click
        ListView1.Enabled = False
        principale.eliminadocumento(ListView1.SelectedItems(0).SubItems(5).Text, ListView1.SelectedItems(0).SubItems(6).Text)
        ' principale.eliminadocumento sets flagdocumentoeliminato only when the delete went ahead.
        ' It is reset right away so the next delete starts from False.
        If principale.flagdocumentoeliminato = True Then
            ListView1.SelectedItems(0).Remove()
            principale.flagdocumentoeliminato = False
            contatore()
            loading.Pausa(90)
            principale.operazioneconclusa()
        End If

        ' Re-enabled whether or not the document was deleted.
        ListView1.Enabled = True
    End Sub

    Private Sub txt_titolo_TextChanged(sender As Object, e As EventArgs) Handles txt_titolo.TextChanged

    End Sub

    ''' <summary>
    ''' Toggles between maximised and normal size.
    ''' </summary>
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

    Private Sub Txt_memo_Click(sender As Object, e As EventArgs) Handles txt_memo.Click

    End Sub

    Private Sub Txt_Doc_Click(sender As Object, e As EventArgs) Handles txt_Doc.Click

    End Sub

    ''' <summary>
    ''' Opens converti_sottofascicolo_in_fascicolo as a fresh modal dialog.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As Object, e As EventArgs)
        converti_sottofascicolo_in_fascicolo.Dispose()
        converti_sottofascicolo_in_fascicolo.ShowDialog()
    End Sub

    Private Sub NuovoDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub NuovaMemoToolStripMenuItem_Click(sender As Object, e As EventArgs)




    End Sub

    ''' <summary>
    ''' Creates a desktop .lnk named after the document title that starts fennevia.exe with the
    ''' document id. Any failure, including a title that cannot be used as a file name, ends in the
    ''' message box.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        Try
            Dim WshShell As IWshRuntimeLibrary.WshShell
            WshShell = New IWshRuntimeLibrary.WshShell
            Dim Scorciatoia As IWshRuntimeLibrary.IWshShortcut

            'Creo lo shortcut sul Desktop
            Scorciatoia = WshShell.CreateShortcut(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & ListView1.SelectedItems(0).SubItems(6).Text & ".lnk")

            'Indico il percosso che deve raggiungere
            Scorciatoia.TargetPath = Application.StartupPath & "\" & "fennevia.exe"

            'Imposto lo stile della finestra su 1 (Normal)
            Scorciatoia.WindowStyle = 1

            'Indico eventuali paramentri da passare al componente
            Scorciatoia.Arguments = "-scorciatoia_documento:" & "|" & ListView1.SelectedItems(0).SubItems(5).Text

            'Indico la cartella di lavoro
            Scorciatoia.WorkingDirectory = Application.StartupPath

            'Inserisco l'icona all'interno dello Shortcut

            Scorciatoia.IconLocation = Application.StartupPath & "\" & "icon\icone_principali\icon_scorciatoia_docu.ico"

            'Salvo l'oggetto cosi modificato nel Deskt
            Scorciatoia.Save()
            ' Only reached after Save succeeded.
            principale.operazioneconclusa()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the advanced search modally, pre-filled with this form's place in the hierarchy. The
    ''' combos are set from the top level down, with a pause after each: carpetta, sottocarpetta,
    ''' fascicolo, then sottofascicolo.
    ''' </summary>
    Private Sub bt_ricerca_avanzata_Click(sender As Object, e As EventArgs) Handles bt_ricerca_avanzata.Click
        cercadoc.Dispose()
        ' caricacarpette fills the top-level list before its text is set.
        cercadoc.caricacarpette()
        cercadoc.combo_carpette.Text = appoggio_categoria
        loading.Pausa(90)
        cercadoc.combo_sottocarpetta.Text = nomesottocarpette
        loading.Pausa(90)
        cercadoc.combo_fascicoli.Text = nomefascicolo
        loading.Pausa(90)
        cercadoc.combo_sottofascicoli.Text = nomesottofascicolo


        cercadoc.ShowDialog()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the search box runs the same pre-fill as the advanced search button, but
    ''' opens cercadoc non-modally.
    ''' </summary>
    Private Sub text_cerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles text_cerca.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            cercadoc.Dispose()
            cercadoc.caricacarpette()
            cercadoc.combo_carpette.Text = appoggio_categoria
            loading.Pausa(90)
            cercadoc.combo_sottocarpetta.Text = nomesottocarpette
            loading.Pausa(90)
            cercadoc.combo_fascicoli.Text = nomefascicolo
            loading.Pausa(90)
            cercadoc.combo_sottofascicoli.Text = nomesottofascicolo
            loading.Pausa(90)

            ' Tells cercadoc the search was started from a list form rather than from its own
            ' dialog.
            cercadoc.flagricercalanciatadalformprincipale = 1
            cercadoc.Show()
        End If
    End Sub

    ''' <summary>
    ''' Copies each keystroke to the search boxes of principale, visualizza_sottocarpette,
    ''' visualizza_fascicoli and cercadoc, so every form holds the same search text.
    ''' </summary>
    Private Sub text_cerca_TextChanged(sender As Object, e As EventArgs) Handles text_cerca.TextChanged
        principale.text_cerca.Text = text_cerca.Text
        visualizza_sottocarpette.text_cerca.Text = text_cerca.Text
        visualizza_fascicoli.text_cerca.Text = text_cerca.Text
        cercadoc.textcerca.Text = text_cerca.Text
    End Sub

    Private Sub CreaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Copies the chosen search field to the matching combos on the other forms, in the same way as
    ''' text_cerca.
    ''' </summary>
    Private Sub cercaper_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cercaper.SelectedIndexChanged
        principale.cercaper.Text = cercaper.Text
        visualizza_fascicoli.cercaper.Text = cercaper.Text
        visualizza_sottocarpette.cercaper.Text = cercaper.Text
        cercadoc.cercaper.Text = cercaper.Text
    End Sub

    Private Sub KryptonPanel8_Paint(sender As Object, e As PaintEventArgs) Handles KryptonPanel8.Paint

    End Sub

    Private Sub BunifuTextBox1_TextChanged(sender As Object, e As EventArgs) Handles BunifuTextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Same flow as ButtonX2: opens a fresh memo editor for this sottofascicolo, then reloads the
    ''' list and count.
    ''' </summary>
    Private Sub NuovaMemoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NuovaMemoToolStripMenuItem1.Click
        inseriscimemo.Dispose()
        inseriscimemo.page = "vis_sottofascicolo"
        inseriscimemo.pagecontrollosottocarpetta = "vis_sottofascicolo"
        inseriscimemo.ShowDialog()
        caricadocumenti()
        contatore()
    End Sub

    ''' <summary>
    ''' Passes the current hierarchy to the insert form: the sottocarpetta id goes through
    ''' principale and the names through the flag fields.
    ''' </summary>
    Private Sub NuovoDocumentoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NuovoDocumentoToolStripMenuItem1.Click
        Try
            inseriscidocumenti.Dispose()
            principale.flag_aggiungicarpetta_idassociato = id_sottocarpetta
            inseriscidocumenti.flagsottocarpette = nomesottocarpette
            inseriscidocumenti.flagfascicoli = nomefascicolo
            inseriscidocumenti.flagsottofascicoli = nomesottofascicolo
            inseriscidocumenti.pagina = "sottofascicoli"
            inseriscidocumenti.ShowDialog()
            contatore()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ck_rilievo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_rilievo.CheckedChanged


    End Sub

    ''' <summary>
    ''' The reload is tied to Click so that it follows a user toggle only, not a change to Checked
    ''' made in code.
    ''' </summary>
    Private Sub ck_rilievo_Click(sender As Object, e As EventArgs) Handles ck_rilievo.Click
        caricadocumenti()
    End Sub

    Private Sub KryptonLabel1_Click(sender As Object, e As EventArgs) Handles KryptonLabel1.Click

    End Sub

    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        visualizzamemo.Dispose()
        visualizzamemo.page = "vis_sottofascicolo"
        visualizzamemo.estraiunastampa = "pdf"
        visualizzamemo.ShowDialog()

    End Sub

    ''' <summary>
    ''' The same favourites call as AggiungiAPreferitiToolStripMenuItem1. Both need a selected row.
    ''' </summary>
    Private Sub AggiungiAPreferitiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem.Click
        principale.aggiungiapreferiti(ListView1.SelectedItems(0).SubItems(5).Text)
    End Sub

    Private Sub ToolStripSeparator44_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub CondividiConToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CondividiConToolStripMenuItem.Click

    End Sub

    Private Sub AggiungiAPreferitiToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem1.Click
        principale.aggiungiapreferiti(ListView1.SelectedItems(0).SubItems(5).Text)
    End Sub

    ''' <summary>
    ''' Runs ToolStripMenuItem16's handler so both menu entries share one move path.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        ToolStripMenuItem16.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the move dialog for the selected document id.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        sposta_documento_categoria.Dispose()
        sposta_documento_categoria.iddocumento = ListView1.SelectedItems(0).SubItems(5).Text
        sposta_documento_categoria.page = "sottofascicoli"

        sposta_documento_categoria.ShowDialog()


        ' The list is reloaded only when the dialog reports "si", that is, when it changed
        ' something.
        If sposta_documento_categoria.aggionaform = "si" Then
            caricadocumenti()
            contatore()
        End If


    End Sub


End Class
