' Handles events on the main ribbon form; most handlers open another form and some set fields on
' it first. Two routines work on the database through the ADODB connection string in loading.
' Deleting an incoming-mail entry reads the highest numero_protocollo and goes on only if the
' selected row has that number, then asks for confirmation through msg_show. aggiungiapreferiti
' adds a document's row to preferiti or removes it. Both routines log errors through
' loading.ScriviLogErroreData and show them in gestione_errore. The delete handler then starts
' aggiorna_recenti, a timer that stops itself on its first tick and refreshes the view once.
Imports System.Threading
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports WMPLib
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports zxing
Imports ADODB
Imports DevComponents.DotNetBar
Imports Bunifu.UI.WinForms.BunifuAnimatorNS

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm


    ''' <summary>
    ''' Chooses the activation dialog from the partner string: only the exact value "si" opens
    ''' attiva_Partner, and any other value, including an empty one, opens attiva.
    ''' </summary>
    Private Sub bt_attivazione_Click(sender As Object, e As EventArgs) Handles bt_attivazione.Click

        If partner = "si" Then
            ' Disposing the VB default instance first makes the next reference build a new form,
            ' so each dialog opens fresh without state from its last use. The same pattern recurs
            ' throughout this class.
            attiva_Partner.Dispose()
            attiva_Partner.ShowDialog()
        Else
            attiva.Dispose()
            attiva.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Opens menu_mail in edit mode for the selected row, passing the first column's text as
    ''' idmodifica. It needs a selected row, because SelectedItems(0) throws when nothing is
    ''' selected.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem12.Click
        ' menù contestuale
        'apri il documento

        menu_mail.Dispose()
        ' page and idmodifica are set after Dispose on purpose, because values set before it would
        ' belong to the discarded instance.
        menu_mail.page = "modifica"
        menu_mail.idmodifica = ListView1.SelectedItems(0).Text
        menu_mail.ShowDialog()

    End Sub
    ''' <summary>
    ''' Deletes an incoming-mail record, but only the most recent one, so protocol numbers stay
    ''' progressive with no gaps.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem13.Click
        ' elimina
        Dim connessione1 As New ADODB.Connection
        Dim recordset1 As New ADODB.Recordset
        Try

            ''''imposta connessione
            connessione1.ConnectionString = loading.stringa_connect_db
            connessione1.Open()

            Dim strsqlverifica As String
            ' The descending order with TOP 1 returns only the row with the highest protocol
            ' number. On an empty table the Fields read fails, and control goes to the Catch
            ' block.
            strsqlverifica = "Select TOP 1 * From protocollo_email_entrata ORDER BY numero_protocollo DESC"
            recordset1.Open(strsqlverifica, connessione1, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Dim numeroProtocollo As Object = recordset1.Fields("numero_protocollo").Value
            recordset1.Close()
            connessione1.Close()
            ' The check compares the selected row's first column with the highest number. For
            ' example, if the newest entry is 42 and row 41 is selected, the warning is shown and
            ' nothing is deleted, while row 42 goes on to the confirmation step.
            If Not (ListView1.SelectedItems(0).Text = numeroProtocollo) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nell'eliminazione della mail"
                msg_show.testo.Text = "L'e-mail sono archiviate in numero progressivo e quindi non è possibile eliminare un' e-mail con numerazione antecedente all'ultima." & vbLf & vbLf & "Se desideri però variare il contenuto della mail puoi farlo dal tasto modifica."
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()
                Exit Sub
            End If
            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina E-mail?"
            msg_show.testo.Text = "Sei sicuro di voler eliminare l'email  <b>" + ListView1.SelectedItems(0).Text + "</b> dal database?!?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' An answer of no = 1 does nothing, and any answer other than si = 1 also leaves, so
            ' only an explicit yes deletes.
            If Not (msg_show.no = 1) Then

                If Not (msg_show.si = 1) Then
                    Exit Sub
                Else
                    ' The same connection object, closed after the check, is reopened for the
                    ' delete.
                    connessione1.ConnectionString = loading.stringa_connect_db
                    connessione1.Open()
                    ' CLng converts the selected text to a number before it goes into the SQL, so
                    ' non-numeric text throws and reaches the Catch block. The keyset, optimistic
                    ' cursor allows Delete on the current row.
                    recordset1.Open("Select * From protocollo_email_entrata where numero_protocollo = " + CLng(ListView1.SelectedItems(0).Text).ToString(), connessione1, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                    recordset1.Delete(ADODB.AffectEnum.adAffectCurrent)
                    recordset1.Close()
                    connessione1.Close()
                    ' Reloads the document list so the deleted entry disappears.
                    visualizzadocumenti()
                End If
            End If
        Catch ex As Exception

            ' Closes the connection only if it is still open, since the error may come before or
            ' after Open.
            If connessione1.State <> ObjectStateEnum.adStateClosed Then connessione1.Close()
            attendere.Close()
            ' Logs four lines: a separator, the message, the stack trace with its spaces removed,
            ' and another separator. The separators pass False as the second argument and the
            ' content lines pass True.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
        ' Runs after success, refusal or error alike, starting the timer whose tick refreshes
        ' recent items and totals.
        aggiorna_recenti.Start()
    End Sub

    Private Sub ButtonItem4_Click_1(sender As Object, e As EventArgs) Handles bt_add_email.Click
        aggiungi_email_entrata_outlook.Dispose()
        aggiungi_email_entrata_outlook.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sorting is handed to loading.ordina_listview together with the clicked column.
    ''' </summary>
    Public Sub ListView1ColumnClick0(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(ListView1, e)


    End Sub

    Private Sub ButtonItem5_Click(sender As Object, e As EventArgs) Handles Bt_add_rubrica.Click
        rubrica_telefonica.Dispose()
        ' flag is set after Dispose so that the new rubrica_telefonica instance receives it. The
        ' form is shown modeless.
        rubrica_telefonica.flag = "1"
        rubrica_telefonica.Show()
    End Sub

    ''' <summary>
    ''' Opens gestione_mail on its second tab with SuperTabItem5 disabled, after setting the shared
    ''' nomeallegatomail to "vuota.pdf".
    ''' </summary>
    Private Sub ButtonItem6_Click_2(sender As Object, e As EventArgs)
        gestione_mail.Dispose()
        nomeallegatomail = "vuota.pdf"
        gestione_mail.tabella.SelectedTabIndex = 1
        gestione_mail.SuperTabItem5.Enabled = False
        gestione_mail.ShowDialog()
    End Sub

    ''' <summary>
    ''' Logs the request, then starts ripristinabackup.exe from the application folder with
    ''' id_installazione as its argument. Any failure, such as a missing executable, goes to
    ''' segnala_errore.
    ''' </summary>
    Private Sub ButtonItem59_Click_1(sender As Object, e As EventArgs) Handles bt_ripristino_cancella_back.Click
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
        Try


            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Avviato modulo ripristino backup ", True)
            Dim myProcess As Process = Process.Start(IO.Path.Combine(Application.StartupPath, "ripristinabackup.exe"), loading.id_installazione)
            ' Pauses through loading.Pausa after starting the process; the handler does not wait
            ' for the process to end.
            loading.Pausa(9000)

        Catch ex As Exception
            segnala_errore(ex)
        End Try

    End Sub

    Private Sub ButtonItem7_Click(sender As Object, e As EventArgs) Handles bt_gestione_password.Click
        Archivio_Password.Dispose()
        Archivio_Password.Show()
    End Sub
    ''' <summary>
    ''' A right click on an empty part of the list shows men_listview at the cursor. MousePosition
    ''' is in screen coordinates, which is what Show(x, y) on a context menu expects. Right clicks
    ''' on an item are not handled here.
    ''' </summary>
    Private Sub txtIDOrdineAperto_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        'mouse sulla lista
        Dim items As ListViewItem = ListView1.GetItemAt(e.X, e.Y)
        If e.Button = MouseButtons.Right AndAlso items Is Nothing Then
            Dim punto As New Point()
            punto.X = MousePosition.X
            punto.Y = MousePosition.Y
            men_listview.Show(punto.X, punto.Y)
        End If
    End Sub


    ''' <summary>
    ''' The three password_carpetta handlers differ only in the page string they set, which selects
    ''' add, modify or delete.
    ''' </summary>
    Private Sub AggiungiPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiPasswordToolStripMenuItem.Click
        password_carpetta.Dispose()
        password_carpetta.page = "aggiungipassword"
        password_carpetta.ShowDialog()
    End Sub

    Private Sub ModificaPasswordToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ModificaPasswordToolStripMenuItem1.Click
        password_carpetta.Dispose()
        password_carpetta.page = "modificiapassword"
        password_carpetta.ShowDialog()
    End Sub

    Private Sub EliminaPasswordToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EliminaPasswordToolStripMenuItem1.Click
        password_carpetta.Dispose()
        password_carpetta.page = "eliminapassword"
        password_carpetta.ShowDialog()
    End Sub
    Private Sub bt_add_sottocarpette_Click_1(sender As Object, e As EventArgs)
        crea_sottocarpetta.Dispose()
        crea_sottocarpetta.ShowDialog()

    End Sub
    Private Sub aggiungi_carpette_Click_1(sender As Object, e As EventArgs)

        crea_carpette.Dispose()
        crea_carpette.ShowDialog()
    End Sub
    Private Sub bt_sottofascicolo_Click(sender As Object, e As EventArgs)
        crea_sottofascicolo.Dispose()
        crea_sottofascicolo.ShowDialog()

    End Sub

    Private Sub ButtonItem8_Click(sender As Object, e As EventArgs) Handles bt_statistiche.Click
        statistiche.Dispose()
        statistiche.ShowDialog()

    End Sub

    Private Sub ButtonItem66_Click_1(sender As Object, e As EventArgs) Handles bt_stampante.Click
        stampalista.Dispose()
        stampalista.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each creation button for folders, subfolders, files and subfiles opens a new instance of its
    ''' dialog.
    ''' </summary>
    Private Sub ButtonItem56_Click_2(sender As Object, e As EventArgs) Handles bt_aggiungi_carpette.Click
        crea_carpette.Dispose()
        crea_carpette.ShowDialog()
    End Sub

    Private Sub ButtonItem63_Click_1(sender As Object, e As EventArgs) Handles bt_aggiungi_sottocarpette.Click
        crea_sottocarpetta.Dispose()
        crea_sottocarpetta.ShowDialog()
    End Sub

    Private Sub ButtonItem64_Click_1(sender As Object, e As EventArgs) Handles bt_aggiungi_fascicolo.Click
        crea_fascicolo.Dispose()
        crea_fascicolo.ShowDialog()
    End Sub

    Private Sub ButtonItem65_Click_1(sender As Object, e As EventArgs) Handles bt_aggiungi_sottofascicolo.Click
        crea_sottofascicolo.Dispose()
        crea_sottofascicolo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Without archive-password rights, and unless the user id is "Programmatore", shows an error
    ''' and closes this form. Otherwise it does nothing more.
    ''' </summary>
    Private Sub bt_gestione_utenti_Click(sender As Object, e As EventArgs)
        If login.accesso_archivio_password = False Then
            If login.txt_idutente.Text <> "Programmatore" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()
            End If
        End If

    End Sub

    Private Sub ButtonItem6_Click_3(sender As Object, e As EventArgs) Handles bt_gestione_utenti.Click
        gestione_utenti.Dispose()
        gestione_utenti.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows the current time in 24-hour dd/MM/yyyy HH:mm:ss format. Exceptions are swallowed, so
    ''' the clock timer is never interrupted.
    ''' </summary>
    Private Sub aggiorna_orario_Tick(sender As Object, e As EventArgs) Handles aggiorna_orario.Tick
        Try
            ora_attuale.Text = DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss")
        Catch ex As Exception

        End Try


    End Sub

    Private Sub ButtonItem64_Click_2(sender As Object, e As EventArgs)
        anteprima_inser_proto.ShowDialog()
    End Sub

    Private Sub ButtonItem65_Click_2(sender As Object, e As EventArgs)
        attiva.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        attiva.ShowDialog()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub Button3_Click_2(sender As Object, e As EventArgs) Handles Button3.Click
        azzerapara(1)
    End Sub

    Private Sub GestisciGruppiToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Opens group management in "contenitori" mode for the group name held in appoggionomegruppo.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = appoggionomegruppo
        gestione_gruppi.ShowDialog()
    End Sub

    Private Sub ck_rilievo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_rilievo.CheckedChanged

    End Sub

    Private Sub ordinamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ordinamento.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Opens the active reminders as a modal dialog. The bt_prome handler below opens the same list
    ''' modeless.
    ''' </summary>
    Private Sub ButtonItem65_Click_3(sender As Object, e As EventArgs)
        lista_promemoria.Dispose()
        lista_promemoria.page = "attivi"
        lista_promemoria.ShowDialog()
    End Sub

    Private Sub ButtonItem64_Click_3(sender As Object, e As EventArgs) Handles ButtonItem64.Click

        guida_categorie.Dispose()
        guida_categorie.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens visualizzamemo with estraiunastampa set to "pdf" before it is shown.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem11.Click
        visualizzamemo.Dispose()
        visualizzamemo.estraiunastampa = "pdf"
        visualizzamemo.ShowDialog()
    End Sub

    Private Sub Button4_Click_1(sender As Object, e As EventArgs)
        test.ShowDialog()
    End Sub

    Private Sub Button4_Click_2(sender As Object, e As EventArgs)

    End Sub

    Private Sub ButtonItem3_Click(sender As Object, e As EventArgs) Handles ButtonItem3.Click
        gestione_qrcode.Dispose()
        gestione_qrcode.Show()
    End Sub

    Private Sub ButtonItem2_Click_1(sender As Object, e As EventArgs) Handles ButtonItem2.Click
        lista_preferiti.Dispose()
        lista_preferiti.Show()
    End Sub

    Private Sub Button4_Click_3(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Turns favourite status on or off for a document id: if a preferiti row for the id exists it
    ''' is deleted, otherwise a new row is added with the current timestamp. For example, calling
    ''' this twice with id 15 adds the row and then removes it.
    ''' </summary>
    Public Sub aggiungiapreferiti(iddi As Integer)
        Dim connessione As New ADODB.Connection
        connessione.ConnectionString = loading.stringa_connect_db
        ' The connection is opened before the Try, so a failure to open goes to the caller instead
        ' of the error dialog.
        connessione.Open()

        Dim recordset As New ADODB.Recordset
        Try
            ' A keyset cursor is used because it gives a real RecordCount, which the existence
            ' check relies on; a forward-only cursor would report -1.
            recordset.Open("Select * From preferiti where id_documento =" & iddi, connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If recordset.RecordCount > 0 Then
                loading.Alert("Documento eliminato dai preferiti.", " ID " & iddi, frmAlert.alertTypeEnum.Success)
                loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + " ha eliminato dai preferiti il documento  ID '" & iddi & "' ", True)
                ' Deletes only the current row, which is the first match for the id.
                recordset.Delete(ADODB.AffectEnum.adAffectCurrent)

            Else
                recordset.AddNew()
                recordset.Fields("id_documento").Value = iddi
                recordset.Fields("data").Value = Now

                ' Update writes the new row with id_documento and data set.
                recordset.Update()
                loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + " ha aggiunto ai preferiti il documento  '" & iddi & "' ", True)
                loading.Alert("Documento aggiunto ai preferiti.", " ID " & iddi, frmAlert.alertTypeEnum.Success)

            End If


        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Closes the recordset only if it is open, because the failure may come before Open
            ' succeeded. The connection is always closed.
            If recordset.State <> ObjectStateEnum.adStateClosed Then recordset.Close()
            connessione.Close()

        End Try
        ' If VerificaFormAperto reports the favourites list as open, starting its Timer1 lets it
        ' pick up the change.
        If VerificaFormAperto("lista_preferiti") Then
            lista_preferiti.Timer1.Start()
        End If

    End Sub

    Private Sub AggiungiAPreferitiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem.Click


        ' The fourth column holds the document id. It is converted to Integer when passed, so
        ' non-numeric text throws here, before the method's own error handling. Both favourites
        ' menu items run the same code.
        aggiungiapreferiti(ListView1.SelectedItems(0).SubItems(3).Text)
    End Sub

    Private Sub ToolStripMenuItem15_Click(sender As Object, e As EventArgs) Handles AggiungiAPreferitiToolStripMenuItem1.Click
        aggiungiapreferiti(ListView1.SelectedItems(0).SubItems(3).Text)
    End Sub

    Private Sub Button4_Click_4(sender As Object, e As EventArgs)
        attiva_Partner.Dispose()
        attiva_Partner.ShowDialog()

    End Sub

    Private Sub SpostaDiCategoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaDiCategoriaToolStripMenuItem.Click


        sposta_documento_categoria.Dispose()
        ' Passes the document id from the fourth column and marks "principale" as the calling
        ' page.
        sposta_documento_categoria.iddocumento = ListView1.SelectedItems(0).SubItems(3).Text
        sposta_documento_categoria.page = "principale"
        sposta_documento_categoria.ShowDialog()
        ' The list is reloaded with flag = 1 only when the dialog sets aggionaform to "si", so
        ' cancelling the move costs no reload.
        If sposta_documento_categoria.aggionaform = "si" Then

            flag = 1
            visualizzadocumenti()
        End If


    End Sub

    ''' <summary>
    ''' Delegates to the move menu item through PerformClick, so both entries share one path.
    ''' </summary>
    Private Sub ToolStripMenuItem15_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem15.Click
        SpostaDiCategoriaToolStripMenuItem.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens the list of reminders that are not active.
    ''' </summary>
    Private Sub ButtonItem66_Click_2(sender As Object, e As EventArgs)
        lista_promemoria.Dispose()
        lista_promemoria.page = "nonattivi"
        lista_promemoria.ShowDialog()
    End Sub

    Private Sub bar1_Paint(sender As Object, e As PaintEventArgs) Handles bar1.Paint

    End Sub

    Private Sub ApplicationButton1_Click(sender As Object, e As EventArgs) Handles ApplicationButton1.Click

    End Sub

    ''' <summary>
    ''' Allows the change history only with the visualizza_cronologia right or for the
    ''' "Programmatore" user id. Otherwise it shows an error and leaves without opening the form.
    ''' </summary>
    Private Sub ButtonItem67_Click_1(sender As Object, e As EventArgs) Handles bt_cronologia_doc.Click
        If login.visualizza_cronologia = False Then
            If login.txt_idutente.Text <> "Programmatore" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

        End If
        cronologia_modifiche_doc.Dispose()
        cronologia_modifiche_doc.ShowDialog()
    End Sub

    Private Sub bt_prome_Click(sender As Object, e As EventArgs) Handles bt_prome.Click
        lista_promemoria.Dispose()
        lista_promemoria.page = "attivi"
        lista_promemoria.Show()
    End Sub

    ''' <summary>
    ''' Stopping the timer first makes each Start produce exactly one refresh. The refresh then
    ''' updates recent items, totals, category counters and sizes, in that order.
    ''' </summary>
    Private Sub aggiorna_recenti_Tick(sender As Object, e As EventArgs) Handles aggiorna_recenti.Tick
        aggiorna_recenti.Stop()
        recenti()
        calcolatotale()
        aggiornatotalecontatorecategorie()
        dimensioni()

    End Sub
End Class
