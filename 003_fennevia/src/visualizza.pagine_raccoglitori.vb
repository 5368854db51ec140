' Shows the files that make up a document in lista_documenti, opens them with their associated
' application, and, in edit mode, lets the user reorder or remove entries through a context menu.
' The caption of the edit button doubles as the edit-mode flag: "Salva" means editing is active,
' and both the right-click menu and the closing prompt check for it. The filing location is chosen
' through cascading combo boxes filled from the database: caricacat fills the categories, then
' caricasottocarpette, caricafascicoli and caricasottofascicoli each read the item selected in the
' combo above, so they must run in that order. Those three loaders share the controlloerrore
' counter for failed connection attempts. The notes box has its own placeholder handling and a
' right-click menu that is rebuilt each time.
Imports System.IO
Imports ADODB
Imports System.Drawing.Text
Imports System.Runtime.InteropServices.WindowsRuntime
Imports DevComponents.AdvTree
Imports Org.BouncyCastle.Utilities
Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every close, including Me.Close from the ESC key. In edit mode it asks whether to
    ''' save, with Si, No and Annulla buttons. Outside edit mode it only hides and disposes the
    ''' form. Any exception is swallowed, and attendere is closed in Finally on every path.
    ''' </summary>
    Private Sub visualizza_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            'pulisco le istanze al form di PDFview
            If principale.verificafileprotetto(idappoggio) = True Then
                lettorepdf.Dispose()
            End If

            If edit.Text = "Salva" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Sicuro di uscire senza salvare le modifiche?!?"
                msg_show.testo.Text = "Stai per uscire senza salvare le modifiche che hai apportato al documento..." & "    " & "Vuoi salvarli ora?" & vbLf & vbLf & "Si = Salva e Chiudi" & vbLf & "No = Non Salvare e Chiudi" & vbLf & "Annulla = Continua le modifiche"
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = True
                msg_show.bt_no.Visible = True
                msg_show.bt_annulla.Visible = True
                msg_show.bt_ok.Visible = False
                ' ShowDialog blocks until the user answers. The three flags are then tested one
                ' after another. If none of them equals 1, e.Cancel stays False and the close goes
                ' ahead without the explicit Hide and Dispose.
                msg_show.ShowDialog()

                If msg_show.no = 1 Then
                    Me.Hide()
                    Me.Dispose()
                End If

                If msg_show.annulla = 1 Then
                    ' Cancelling keeps the form open with edit mode and all changes untouched.
                    e.Cancel = True
                End If

                If msg_show.si = 1 Then
                    'qui salvo le modifiche
                    edit.Text = "Modifica"
                    salvamodificheFatte()
                    Call loading.Pausa(9000)
                    edit.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_principali\edit-validated256_25237.png")

                    Me.Hide()
                    Me.Dispose()
                End If

            Else
                Me.Hide()
                Me.Dispose()
            End If

        Catch ex As Exception
        Finally
            attendere.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Because this calls Me.Close, ESC goes through visualizza_FormClosing, so unsaved edits still
    ''' get the save prompt.
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        'chiudo la schermata con il tasto ESC
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' The menu opens only for a right-click while in edit mode. Delete is enabled only when more
    ''' than one entry remains, which matches the guard in EliminaElementoToolStripMenuItem_Click,
    ''' so the list cannot be emptied from here.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles lista_documenti.MouseClick

        If e.Button = MouseButtons.Right AndAlso edit.Text = "Salva" Then
            If lista_documenti.Items.Count > 1 Then
                EliminaElementoToolStripMenuItem.Enabled = True
            Else
                EliminaElementoToolStripMenuItem.Enabled = False
            End If

            Try
                ' Only the first entry's second column is checked, and only its extension matters.
                ' The comparison is case-sensitive: "scan.pdf" gives ".pdf" and enables both PDF
                ' items, while "scan.PDF" gives ".PDF" and disables them. If the list is empty or
                ' that column is missing, the exception is swallowed and both items keep their
                ' previous Enabled state.
                If System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & lista_documenti.Items(0).SubItems(1).Text) = ".pdf" Then
                    AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Enabled = True
                    timbroProtocolloSulFileToolStripMenuItem.Enabled = True
                Else
                    AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Enabled = False
                    timbroProtocolloSulFileToolStripMenuItem.Enabled = False
                End If
            Catch ex As Exception

            End Try

            'Assegno la posizione alla ToolStrip attraverso il metodo Show
            Dim coord As New Point With {
                .X = MousePosition.X,
                .Y = MousePosition.Y
            }
            ' MousePosition is in screen coordinates, and this Show overload takes screen
            ' coordinates, so the menu appears at the cursor.
            ContextMenuStrip1.Show(coord.X, coord.Y)
        End If
    End Sub
    ''' <summary>
    ''' The first column of the selected entry holds a full file path. The file is opened only if
    ''' the path is non-empty and exists; otherwise an error message is shown. For a PDF, the path
    ''' is also stored in principale.urlanteprimapdf before opening.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_documenti.MouseDoubleClick
        'Controllo che sia premuto Sx su un elemento della ListView
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' If nothing is selected, SelectedItems(0) throws, and the exception falls to the
            ' generic branch of the Catch below.
            Try
                'Estraggo il testo del SubItem
                Dim s As String = lista_documenti.SelectedItems(0).SubItems(0).Text

                'Se la stringa non è vuota e il percorso esiste, apro il file...
                If Not String.IsNullOrEmpty(s) AndAlso System.IO.File.Exists(s) Then
                    If System.IO.Path.GetExtension(s) = ".pdf" Then
                        principale.urlanteprimapdf = s
                        ApriIndirizzo(principale.urlanteprimapdf.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
                    Else
                        ApriIndirizzo(s.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
                    End If

                Else
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul file."
                    msg_show.testo.Text = "Il file da te richiesto non risulta presente nella cartella dei documenti."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                End If
            Catch ex As Exception
                'se viene lanciata questa eccezione, allora non esiste l'associazione del file per poterlo aprire...
                If ex.Message = "Nessuna applicazione associata al file specificato per questa operazione" Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sull'associazione del file."
                    msg_show.testo.Text = "Al file non risulta associata nessuna applicazione per poterla aprire."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                Else
                    'in casi rari va benissimo qui il messaggio e il dettaglio errore
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    ' Every space is removed from the stack trace before it is displayed, the same
                    ' treatment used for the log lines in the loaders.
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                    gestione_errore.ShowDialog()
                End If

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Removes only the selected entry, and only while more than one entry remains. It then updates
    ''' the attachments button so its font is bold exactly when lista_allegati has items, the same
    ''' rule aggiornabarrasopra applies.
    ''' </summary>
    Private Sub EliminaElementoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaElementoToolStripMenuItem.Click
        'rimuovo soltanto uno (quello che è selezionato nella lista)
        If lista_documenti.Items.Count > 1 Then
            lista_documenti.SelectedItems(0).Remove()
        End If

        If lista_allegati.Items.Count > 0 Then
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Bold)
        Else
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' Moves the selected entry up one place by removing it and inserting it again. For example, an
    ''' entry at index 2 is reinserted at index 1. At index 0 the new index is -1, so nothing moves.
    ''' </summary>
    Private Sub SpostasopraToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostasopraToolStripMenuItem.Click
        Try
            ' Verifica se ci sono elementi selezionati
            If lista_documenti.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            ' Ottieni l'elemento selezionato
            Dim selectedItem As ListViewItem = lista_documenti.SelectedItems(0)

            ' Sposta l'elemento un posto più in alto
            Dim newIndex As Integer = selectedItem.Index - 1
            If newIndex >= 0 Then
                lista_documenti.Items.Remove(selectedItem)
                lista_documenti.Items.Insert(newIndex, selectedItem)
                ' The selection is cleared and set to the new index, so the moved entry stays
                ' highlighted and repeated clicks keep moving the same entry.
                lista_documenti.SelectedItems.Clear()
                lista_documenti.SelectedIndices.Add(newIndex)
                selectedItem.Focused = True
            End If
            ' Imposta il focus sulla ListView per evitare che l'utente possa procedere oltre
            lista_documenti.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Mirror of the move-up handler. With three entries and index 1 selected, newIndex is 2, which
    ''' is less than 3. After the removal two entries remain, and Insert at 2 places the entry last.
    ''' On the last entry, newIndex equals Count and nothing moves.
    ''' </summary>
    Private Sub SpostaSottoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpostaSottoToolStripMenuItem.Click
        ' Ottieni l'elemento selezionato e la sua posizione attuale

        Try
            ' Verifica se ci sono elementi selezionati
            If lista_documenti.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            ' Ottieni l'elemento selezionato
            Dim selectedItem As ListViewItem = lista_documenti.SelectedItems(0)

            ' Sposta l'elemento un posto più in basso
            Dim newIndex As Integer = selectedItem.Index + 1
            If newIndex < lista_documenti.Items.Count Then
                lista_documenti.Items.Remove(selectedItem)
                lista_documenti.Items.Insert(newIndex, selectedItem)
                lista_documenti.SelectedIndices.Clear()
                lista_documenti.SelectedIndices.Add(newIndex)
                selectedItem.Focused = True
            End If

            ' Imposta il focus sulla ListView per evitare che l'utente possa procedere oltre
            lista_documenti.Focus()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends every category except 'Eventi da ricordare' and 'Memo' to combo_carpette, sorted by
    ''' name, each wrapped with its id. The combo is not cleared first, so items are added to
    ''' whatever it already holds. It then selects the category held in appoggio_categoria.
    ''' </summary>
    Sub caricacat()
        Dim connection As ADODB.Connection = Nothing
        Dim recordset As ADODB.Recordset = Nothing
        Try
            connection = New ADODB.Connection
            recordset = New ADODB.Recordset
            Dim strsql As String
            ' apro il database ADO-------------------------------------------------------
            connection.ConnectionString = loading.stringa_connect_db
            ' User and password are passed empty, so the credentials come from
            ' loading.stringa_connect_db.
            connection.Open("", "", "", CommandTypeEnum.adCmdUnspecified)

            strsql = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"

            recordset.Open(strsql, connection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do While Not recordset.EOF
                combo_carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(recordset.Fields.Item("id").Value, recordset.Fields.Item("categorie").Value))
                recordset.MoveNext()
            Loop
            ' chiudo il database--------------------------------------------------
            recordset.Close()
            connection.Close()
            '''''''''''''''''''''fine codice ado'''''''''''''''''''''''''''''''

            'appoggio_categoria la categoria caricata dalla variabile sato ,mettila qui per la selezione del combo(elenco carpette)
            Try
                ' An empty or 'Eventi da ricordare' category selects the first item, which is the
                ' alphabetically first category. Any other value is matched through the combo's
                ' Text. If the combo is empty, SelectedIndex = 0 throws, and the inner Catch below
                ' only logs the error, with no dialog.
                If appoggio_categoria = "" Or appoggio_categoria = "Eventi da ricordare" Then
                    combo_carpette.SelectedIndex = 0
                Else
                    combo_carpette.Text = appoggio_categoria
                End If

                If appoggio_categoria = "Memo" Then
                    combo_carpette.Text = "Memo"
                End If
            Catch ex As Exception
                attendere.Close()
                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)

                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
            End Try

        Catch ex As Exception
            ' Failures while loading are both logged, as a block framed by "***" lines, and shown
            ' in gestione_errore. Failures in the selection step are only logged.
            attendere.Close()
            'in casi rari va benissimo qui il messaggio e il dettaglio errore
            'in casi rari va benissimo qui il messaggio e il dettaglio errore
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)

            'in casi rari va benissimo qui il messaggio e il dettaglio errore
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        Finally
            ' On success both objects are already closed, so the state checks skip them. After an
            ' exception, this closes whatever is still open. Errors raised while closing are
            ' ignored.
            Try
                If recordset IsNot Nothing AndAlso recordset.State = ObjectStateEnum.adStateOpen Then recordset.Close()
                If connection IsNot Nothing AndAlso connection.State = ObjectStateEnum.adStateOpen Then connection.Close()
            Catch
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' Any change of category invalidates the levels below it. So the lower combos are emptied, and
    ''' fascicoli and sottofascicoli are disabled, before the sub-folders of the selected category
    ''' are loaded.
    ''' </summary>
    Sub caricasottocarpette()
        combo_sottocarpetta.Items.Clear()

        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False
        '' preso dal modulo modifiche sottocarpeceGestite
        Dim connection As ADODB.Connection
        connection = New ADODB.Connection
        Dim recordset As ADODB.Recordset
        recordset = New ADODB.Recordset
        Dim strsql As String
        ' apro il database ADO-------------------------------------------------------

        Try
            connection.ConnectionString = loading.stringa_connect_db
            connection.Open("", "", "", CommandTypeEnum.adCmdUnspecified)
        Catch ex As Exception
            loading.Pausa(900000000000000000)

            ' The three loaders share this counter of consecutive failed connection attempts. Each
            ' failure retries by calling the same method again, and the error window appears only
            ' on the 30th failure in a row, after which the retries stop.
            controlloerrore += 1
            If controlloerrore = 30 Then
                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)

                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            ' The counter is reset together with the exit, so a later call starts a fresh run of
            ' 30 attempts.
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottocarpette()
            Exit Sub
        End Try

        ' A successful open resets the shared counter, so the 30-failure threshold counts from
        ' the last success or the last shown error.
        controlloerrore = 0


        ' This block has Finally but no Catch. A failure here, such as no category being selected,
        ' which leaves d as Nothing, reaches the caller after the recordset and connection are
        ' closed.
        Try
        Dim d As inseriscidocumenti.ExtendComboBox
        d = combo_carpette.SelectedItem

        strsql = "Select * From carpette where id_categoria=" & d.value
        recordset.Open(strsql, connection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        Do While Not recordset.EOF
            combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(recordset.Fields.Item("id").Value, recordset.Fields.Item("nomecarpetta").Value))
            recordset.MoveNext()
        Loop

        ' A keyset cursor reports the real RecordCount, so the combo is enabled only when the
        ' category has at least one carpetta.
        If recordset.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
        Else
            combo_sottocarpetta.Enabled = False
        End If
        Finally
            ' chiudo il database--------------------------------------------------
            If recordset.State = ObjectStateEnum.adStateOpen Then recordset.Close()
            connection.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Loads the fascicoli of the selected carpetta, highest id first. A blank entry with id 0
    ''' always goes at the top so that no fascicolo can be chosen. Unlike caricasottocarpette, it
    ''' does not clear combo_sottofascicoli.
    ''' </summary>
    Sub caricafascicoli()
        combo_fascicoli.Items.Clear()
        Dim connection As ADODB.Connection
        connection = New ADODB.Connection
        Dim recordset As ADODB.Recordset
        recordset = New ADODB.Recordset
        Dim strsql As String
        ' apro il database ADO-------------------------------------------------------

        Try
            connection.ConnectionString = loading.stringa_connect_db
            connection.Open("", "", "", CommandTypeEnum.adCmdUnspecified)
        Catch ex As Exception
            loading.Pausa(900000000000000000)

            controlloerrore += 1
            If controlloerrore = 30 Then
                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)

                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricafascicoli()
            Exit Sub
        End Try

        controlloerrore = 0


        Dim d As inseriscidocumenti.ExtendComboBox
        d = combo_sottocarpetta.SelectedItem

        ' CInt in the SQL converts id_associato, so it is compared as an integer with the selected
        ' carpetta's id.
        strsql = "Select * From fascicolo where cint(id_associato)=" & d.value & " ORDER BY id Desc"
        recordset.Open(strsql, connection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Do While Not recordset.EOF
            combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(recordset.Fields.Item("id").Value, recordset.Fields.Item("nomefascicolo").Value))
            recordset.MoveNext()
        Loop

        ' RecordCount counts only query rows, not the blank entry. With no fascicoli the combo
        ' holds just the blank line and stays disabled.
        If recordset.RecordCount >= 1 Then
            combo_fascicoli.Enabled = True
        Else
            combo_fascicoli.Enabled = False
        End If

        ' chiudo il database--------------------------------------------------
        recordset.Close()
        connection.Close()
    End Sub
    ''' <summary>
    ''' Loads the sottofascicoli of the selected fascicolo, highest id first, with the same blank
    ''' top entry and enabling rule as caricafascicoli. If the blank fascicolo is selected, its
    ''' value 0 is used in the query.
    ''' </summary>
    Sub caricasottofascicoli()
        combo_sottofascicoli.Items.Clear()
        Dim connection As ADODB.Connection
        connection = New ADODB.Connection
        Dim recordset As ADODB.Recordset
        recordset = New ADODB.Recordset
        Dim strsql As String
        ' apro il database ADO-------------------------------------------------------

        Try
            connection.ConnectionString = loading.stringa_connect_db
            connection.Open("", "", "", CommandTypeEnum.adCmdUnspecified)
        Catch ex As Exception
            loading.Pausa(900000000000000000)

            controlloerrore += 1
            If controlloerrore = 30 Then
                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)

                'in casi rari va benissimo qui il messaggio e il dettaglio errore
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottofascicoli()
            Exit Sub
        End Try

        controlloerrore = 0


        Dim d As inseriscidocumenti.ExtendComboBox
        d = combo_fascicoli.SelectedItem

        strsql = "Select * From sottofascicolo where id_fascicolo=" & d.value & " ORDER BY id Desc"
        recordset.Open(strsql, connection, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        Do While Not recordset.EOF
            combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(recordset.Fields.Item("id").Value, recordset.Fields.Item("nomesottofascicolo").Value))
            recordset.MoveNext()
        Loop

        If recordset.RecordCount >= 1 Then
            combo_sottofascicoli.Enabled = True
        Else
            combo_sottofascicoli.Enabled = False
        End If

        ' chiudo il database--------------------------------------------------
        recordset.Close()
        connection.Close()
    End Sub

    ''' <summary>
    ''' Builds the top strip colour from loading.coloreuno, coloredue and coloretre as red, green
    ''' and blue. Color.FromArgb throws if any converted value falls outside 0 to 255.
    ''' </summary>
    Private Sub aggiornabarrasopra()
        sopra.Height = 23
        sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))

        barra_sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        barra_sopra.ForeColor = Color.White
        If lista_allegati.Items.Count > 0 Then
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Bold)
        Else
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Regular)
        End If
    End Sub
    Private Sub AxWindowsMediaPlayer1_MediaError(sender As Object, e As AxWMPLib._WMPOCXEvents_MediaErrorEvent) Handles AxWindowsMediaPlayer1.MediaError
        Try
            ' The cast to IWMPMedia2 is what gives access to the error item. If the cast fails,
            ' the InvalidCastException branch shows a generic "Player Error" instead. Other
            ' exception types are not caught here.
            Dim pErrorMedia As WMPLib.IWMPMedia2 = DirectCast(e.pMediaObject, WMPLib.IWMPMedia2)

            Dim pErrorItem As WMPLib.IWMPErrorItem = pErrorMedia.[Error]

            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file che si sta tentando di aprire."
            ' The error code is shown in hexadecimal; for example, 255 appears as FF.
            msg_show.testo.Text = pErrorItem.errorCode.ToString("X") & " in " & pErrorMedia.sourceURL
            msg_show.icona = "errore"
            msg_show.ShowDialog()

        Catch ex As InvalidCastException
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file che si sta tentando di aprire."
            msg_show.testo.Text = "Player Error"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        End Try
    End Sub

    Private Sub RichTextBox1_LinkClicked(sender As Object, e As LinkClickedEventArgs) Handles note_file.LinkClicked
        Dim link As String = e.LinkText

        ' Any link text containing "@" is treated as a mail address and prefixed with "mailto:".
        ' Everything else is opened as given.
        If link.Contains("@") Then
            ApriIndirizzo("mailto:" & link)
        Else
            ApriIndirizzo(link)
        End If
    End Sub

    ''' <summary>
    ''' Whitespace-only text counts as empty and is replaced by placeholderText, but only while the
    ''' box is not focused, so typing is never interrupted.
    ''' </summary>
    Private Sub ShowPlaceholderText()
        If note_file.Text.Trim() = "" And Not note_file.Focused Then
            note_file.Text = placeholderText
        End If
    End Sub

    Private Sub note_file_Enter(sender As Object, e As EventArgs) Handles note_file.Enter
        ' The box is cleared on entry only when it holds exactly placeholderText, so real notes
        ' are left alone.
        If note_file.Text = placeholderText Then
            note_file.Text = ""
        End If
    End Sub

    Private Sub note_file_Leave(sender As Object, e As EventArgs) Handles note_file.Leave
        ShowPlaceholderText()
    End Sub

    ''' <summary>
    ''' Holds the last notes menu built, so it can be disposed when the next right-click builds a
    ''' new one. This keeps a single such menu alive at a time.
    ''' </summary>
    Private menuNoteCorrente As ContextMenuStrip

    ''' <summary>
    ''' A new menu is built on every right-click. Incolla is added only if the clipboard holds text
    ''' at that moment, and the menu opens at the click point relative to note_file.
    ''' </summary>
    Private Sub richTextBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles note_file.MouseDown
        If e.Button = MouseButtons.Right Then
            Dim menu As New ContextMenuStrip()
            If menuNoteCorrente IsNot Nothing Then menuNoteCorrente.Dispose()
            menuNoteCorrente = menu

            ' Crea il menu con l'opzione "Copia"
            Dim copyMenuItem As New ToolStripMenuItem("Copia")
            AddHandler copyMenuItem.Click, AddressOf CopyMenuItem_Click
            menu.Items.Add(copyMenuItem)

            ' Crea il menu con l'opzione "Incolla"
            If Clipboard.ContainsText Then
                Dim pasteMenuItem As New ToolStripMenuItem("Incolla")
                AddHandler pasteMenuItem.Click, AddressOf PasteMenuItem_Click
                menu.Items.Add(pasteMenuItem)
            End If

            ' Mostra il menu
            menu.Show(note_file, e.Location)
        End If
    End Sub

    Private Sub CopyMenuItem_Click(sender As Object, e As EventArgs)
        ' Copia il testo selezionato negli appunti

        note_file.Copy()
    End Sub

    ''' <summary>
    ''' Paste inserts at the caret and replaces any selected text.
    ''' </summary>
    Private Sub PasteMenuItem_Click(sender As Object, e As EventArgs)
        ' Incolla il testo dagli appunti nella posizione del carattere

        note_file.Paste()
    End Sub

    ''' <summary>
    ''' All of the text stays selected afterwards, because the selection is not restored.
    ''' </summary>
    Private Sub ResetTextColor()
        ' Resetta il colore di tutto il testo in nero

        note_file.SelectAll()
        note_file.SelectionColor = Color.Black
    End Sub

End Class
