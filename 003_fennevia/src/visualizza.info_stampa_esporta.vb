' Fills the document viewer from the database and lets the user print or export a file. caricainfo
' uses the shared page value to decide which opener form supplies the id. It then reads one row
' from doc, or from doc_logmodifiche for the history view, and fills the title, top bar, dates,
' flags, notes and file list. Next it reuses the same connection and recordset to look up the
' folder, subfolder, dossier and sub-dossier names. The print and export handlers act on the file
' named by principale.nomeallegatomail under loading.percorsodoc, and errors go to the log and to
' a modal form.
Imports System.IO
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports System.Threading

Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs page to be set and the opener's ListView to have a selected row, otherwise
    ''' SelectedItems(0) throws into the outer Catch. The shared controlloerrore counter carries the
    ''' connection retry count across the recursive calls.
    ''' </summary>
    Sub caricainfo()
        Dim contatore As Integer = 0
        Dim elencoitem As ListViewItem
        ' Cleared first so each call, including every retry, shows only the current document.
        lista_documenti.Items.Clear()
        Dim cn As New ADODB.Connection
        'Verifico la connessione al database
        Try
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
        Catch ex As Exception
            ' Each failed open waits through loading.Pausa with this value before the failure is
            ' counted.
            loading.Pausa(900000000000000000L)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                ' Disposing the default form instance makes the next access build a new one, so
                ' text and state left from an earlier error are not shown again.
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            ' Each failed open raises controlloerrore and calls caricainfo again from the top.
            ' Only the 30th failure is logged and shown to the user, and it stops the retries.
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricainfo()
            Exit Sub
        End Try
        Dim RS As New ADODB.Recordset
        Try
            ' Each page value names the opener form and the column holding the id, for example
            ' column 3 of principale for "principale.". The recent, organigramma and cronologia
            ' cases read a stored field instead, and a value matching no case leaves idappoggio as
            ' it was.
            Select Case page
                Case "cercadoc"
                    idappoggio = cercadoc.ListView1.SelectedItems(0).SubItems(2).Text
                Case "principale."
                    idappoggio = principale.ListView1.SelectedItems(0).SubItems(3).Text
                Case "piupagine"
                    idappoggio = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(5).Text
                Case "fascicoli"
                    idappoggio = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(5).Text
                Case "sottofascicoli"
                    idappoggio = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(5).Text
                Case "stampalista"
                    idappoggio = stampalista.ListView1.SelectedItems(0).SubItems(0).Text
                Case "lista_preferiti"
                    idappoggio = lista_preferiti.ListView1.SelectedItems(0).SubItems(0).Text
                Case "verifica_mancanza_documenti"
                    idappoggio = verifica_mancanza_documenti.listview1.SelectedItems(0).SubItems(0).Text
                Case "legame_email"
                    ' Column 7 holds pipe-separated text, and only the part before the first "|"
                    ' is used, so "125|abc" gives the id "125".
                    Dim specificha As String() = aggiungi_email_entrata_outlook.listview1.SelectedItems.Item(0).SubItems(7).Text.Split("|")
                    idappoggio = specificha(0).ToString
                Case "recent"
                    idappoggio = principale.idrecente
                Case "organigramma"
                    idappoggio = organigramma.idfile
                Case "organigrammaAllegato"
                    idappoggio = organigramma.idfile
                Case "cronologia"
                    idappoggio = idcronologia
            End Select

            ' The history view filters doc_logmodifiche by id_doc and pastes the id in as text.
            ' The other views pass it through CInt, which throws on non-numeric text and lands in
            ' the outer Catch.
            If page = "cronologia" Then
                RS.Open("Select * From doc_logmodifiche where id_doc=" & idappoggio, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                RS.Open("Select * From doc where id=" & CInt(idappoggio), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End If

            ' A temporary caption, replaced by titolo.Text once every lookup has succeeded.
            Me.Text = " " & RS.Fields("categorie").Value & " - " & RS.Fields("descrizione").Value
            ' If autore cannot be read, the empty Catch leaves barra_sopra unchanged and loading
            ' goes on.
            Try
                If Len(RS.Fields("autore").Value.ToString) > 0 Then
                    barra_sopra.Text = " ( Autore : " & RS.Fields("autore").Value.ToString & " )  -  "
                Else
                    barra_sopra.Text = ""
                End If

            Catch ex As Exception

            End Try
            ' Number and year are joined with "_", so number 42 and year 7 give "42_7", while the
            ' top bar shows the same pair as "42/7".
            numeroprotocollo = RS.Fields("numeroprotocollo").Value.ToString & "_" & RS.Fields("annoprotocollo").Value.ToString
            Dim tipodoc As String = ""
            Try
                ' If doc_entrata cannot be compared, tipodoc stays empty and the bar shows "(  )".
                If RS.Fields("doc_entrata").Value = True Then
                    tipodoc = "Entrata"
                Else
                    tipodoc = "Uscita"
                End If
            Catch ex As Exception

            End Try
            ' Appended with +=, so the author part set above stays in front.
            barra_sopra.Text += "( " & tipodoc & " )" & " - " & "( ID : " & RS.Fields("id").Value & " )" & " - " & "( Numero di Protocollo : " & RS.Fields("numeroprotocollo").Value.ToString & "/" & RS.Fields("annoprotocollo").Value.ToString & " ) "

            data.Value = RS.Fields("data").Value
            datascadenza.Value = RS.Fields("datascadenza").Value


            'gestione data inserimento
            Dim datainserimento As String = ""
            Try
                ' When the insertion date equals the literal compared here, the document date is
                ' shown instead. A read failure sets an empty string.
                If RS.Fields("data_inserimento").Value = "01/01/2000 00:00" Then
                    datainserimento = RS.Fields("data").Value
                Else
                    datainserimento = RS.Fields("data_inserimento").Value
                End If
            Catch ex As Exception
                datainserimento = ""
            End Try
            DateTimePicker_Inserimento.Value = datainserimento
            'fine gestione


            titolo.Text = RS.Fields("descrizione").Value.ToString
            ' Compared as text, so only the exact string "False" counts as off, and any other
            ' value, including an empty one, shows the reminder as active.
            If RS.Fields("ricorda").Value.ToString = "False" Then
                allarme.Text = "Non attiva"
                PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana1.png")
            Else
                allarme.Text = "Attiva"
                PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana.png")
            End If

            note_file.Text = RS.Fields("nota_file").Value.ToString
            giorni.Text = RS.Fields("giorni_promemoria").Value.ToString
            ck_rilievo.Checked = RS.Fields("in_rilievo").Value
            ' lista_documenti
            Dim numeroimg As String = 0
            If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value) Then

                ' When the file exists, numeroimg becomes its lowercased extension with the dot,
                ' such as ".pdf", and serves as the ImageList key. The icon file is looked up
                ' without the dot, as "pdf.png". A missing file keeps the key "0" with the generic
                ' icon.
                If File.Exists(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value) Then
                    numeroimg = Path.GetExtension(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value).ToLower
                    If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(RS.Fields("documento").Value).ToLower.Replace(".", "") & ".png") Then
                        ' The ImageList belongs to principale and is shared, so the check adds
                        ' each extension's icon under its key only once across documents.
                        If Not principale.mImageList.Images.ContainsKey(numeroimg) Then
                            principale.mImageList.Images.Add(numeroimg, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(RS.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                            principale.mImageList.Images.Add(numeroimg, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(RS.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))

                        End If
                    Else
                        If Not principale.mImageList.Images.ContainsKey(numeroimg) Then
                            principale.mImageList.Images.Add(numeroimg, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                        End If
                    End If

                Else
                    If Not principale.mImageList.Images.ContainsKey(numeroimg) Then
                        principale.mImageList.Images.Add(numeroimg, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                    End If
                End If
            Else
                If Not principale.mImageList.Images.ContainsKey(numeroimg) Then
                    principale.mImageList.Images.Add(numeroimg, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                End If
            End If

            ' Item text is the full path, and the subitems that follow are the file name, id, size
            ' and MD5, in that order.
            elencoitem = lista_documenti.Items.Add(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value.ToString, numeroimg)
            elencoitem.SubItems.Add(RS.Fields("documento").Value.ToString)
            elencoitem.SubItems.Add(RS.Fields("id").Value.ToString)
            ' The associated id is stored on the form before caricaallegati is given the document
            ' id. The attachment count read after the Try depends on lista_allegati.
            idassociato = RS.Fields("id_associato").Value.ToString
            caricaallegati(RS.Fields("id").Value.ToString)

            'RICERCO GLI ID
            Dim id_carpetta As String = RS.Fields("id_carpetta").Value.ToString
            Dim id_associato As String = RS.Fields("id_associato").Value.ToString
            Dim id_fascicolo As String = RS.Fields("id_fascicolo").Value.ToString
            Dim id_sottofascicolo As String = RS.Fields("id_sottofascicolo").Value.ToString


            Try
                ' When errorerilevatosuldocumento is 1, or the size lookup throws, an empty
                ' subitem is still added. This keeps the MD5 value in the column after the size.
                If errorerilevatosuldocumento = 1 Then
                    elencoitem.SubItems.Add("")
                Else
                    elencoitem.SubItems.Add(restituiscidimensionefile(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value).ToString)
                End If
            Catch ex As Exception
                elencoitem.SubItems.Add("")
            End Try
            elencoitem.SubItems.Add(RS.Fields("documento_md5").Value.ToString)
            testo.Text = RS.Fields("testo").Value.ToString
            RS.Close()

            loading.Pausa(200)

            ' The category name is always looked up. An empty or non-numeric id_carpetta makes
            ' CInt throw into the outer Catch, whose message points the user to the categories.
            RS.Open("Select * From categorie where id=" & CInt(id_carpetta), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            combo_carpette.Text = RS.Fields("categorie").Value.ToString
            RS.Close()
            ' The String id is converted to a number for the comparison, so a zero id skips the
            ' subfolder lookup and leaves the combo text as it was.
            If id_associato > 0 Then
                RS.Open("Select * From carpette where id=" & CInt(id_associato), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                combo_sottocarpetta.Text = RS.Fields("nomecarpetta").Value.ToString
                RS.Close()
            End If

            ' The classification combos are shown read-only and are disabled even when their
            ' lookup was skipped.
            combo_sottocarpetta.Enabled = False

            If id_fascicolo > 0 Then
                RS.Open("Select * From fascicolo where id=" & CInt(id_fascicolo), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                combo_fascicoli.Text = RS.Fields("nomefascicolo").Value.ToString
                RS.Close()
            End If

            combo_fascicoli.Enabled = False
            If id_sottofascicolo > 0 Then
                RS.Open("Select * From sottofascicolo where id=" & CInt(id_sottofascicolo), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                combo_sottofascicoli.Text = RS.Fields("nomesottofascicolo").Value.ToString
                RS.Close()
            End If


            combo_sottofascicoli.Enabled = False

            ' The final caption is the description alone, replacing the category and description
            ' set earlier.
            Me.Text = titolo.Text
            aggiornabarrasopra()
        Catch ex As Exception
            ' Any failure in the Try ends here with a generic missing-information message.
            ' Controls filled before the failing step keep their values, and the code after the
            ' Try still runs.
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente:  " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore riscontrato."
            msg_show.testo.Text = "Una o più informazione del documento mancante, si consiglia di verificare le categorie."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        End Try

        If lista_allegati.Items.Count > 0 Then
            ' A bold attachments button signals that the document has attachments.
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Bold)
        Else
            bt_allegati_men.Font = New Font("Segoe UI; 9pt", 9, FontStyle.Regular)
        End If

        ' The verifica timer is started whether or not loading succeeded.
        verifica.Start()

        If lista_documenti.Items.Count > 0 Then
            ' Only the first row, the main document, gets white text.
            lista_documenti.Items(0).SubItems(0).ForeColor = Color.White
        End If



        ' When opened for an attachment from organigramma, this switches to the attachment panel
        ' and selects the row whose column 4 matches organigramma.idallegato. After a pause it
        ' opens organigramma.percorsofile if that file exists, and it stops at the first match.
        If page = "organigrammaAllegato" Then
            pannel_Allegati.BringToFront()
            bt_allegati_men.Checked = True
            For n As Integer = 0 To lista_allegati.Items.Count - 1
                If lista_allegati.Items.Item(n).SubItems(4).Text = organigramma.idallegato Then
                    lista_allegati.Items(n).Selected = True
                    lista_allegati.Items(n).Focused = True
                    loading.Pausa(900)
                    If File.Exists(organigramma.percorsofile) Then
                        ApriIndirizzo(organigramma.percorsofile)
                    End If
                    Exit For
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Prints through the Windows shell "PrintTo" verb, so the result depends on the program
    ''' registered for the file type. The print is logged before the dialog opens, so a cancelled
    ''' dialog is logged too.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles stampa.Click

        Try
            Dim p As New Process
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documento '" & principale.nomeallegatomail & "' stampato ", True)
            Dim pDialog As New PrintDialog
            Dim pDialogResult As DialogResult = pDialog.ShowDialog
            Dim myPrinter As String = ""
            ' Read whatever the dialog result, but used only after OK.
            myPrinter = pDialog.PrinterSettings.PrinterName

            If pDialogResult = Windows.Forms.DialogResult.OK Then
                Dim proc As New Process
                Dim psi As ProcessStartInfo = New ProcessStartInfo
                psi.FileName = loading.percorsodoc.Text & "\" & principale.nomeallegatomail
                psi.Verb = "PrintTo"
                ' Quotes keep a printer name containing spaces as a single argument.
                psi.Arguments = Chr(34) & myPrinter & Chr(34)
                psi.WindowStyle = ProcessWindowStyle.Hidden
                psi.UseShellExecute = True
                psi.CreateNoWindow = True
                proc.StartInfo = psi
                ' The process is configured here but not started. StampaFile receives it and does
                ' the start.
                StampaFile(proc)
                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Exports by copying the stored file to a location the user picks, defaulting to the document
    ''' title as the file name.
    ''' </summary>
    Private Sub exprort_Click(sender As Object, e As EventArgs) Handles exprort.Click
        Try
            ' The filter comes from the file's extension. For a .pdf it gives "Salva File
            ' (*.pdf)|*.pdf".
            SaveFileDialog1.Filter = "Salva File (*" & Path.GetExtension(loading.percorsodoc.Text & "\" & principale.nomeallegatomail) & ")|*" & Path.GetExtension(loading.percorsodoc.Text & "\" & principale.nomeallegatomail) & ""
            SaveFileDialog1.FileName = titolo.Text
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' AllDialogs shows the Windows copy progress and overwrite prompts. A cancel in
                ' them raises OperationCanceledException under the default cancel option, so it
                ' reaches the Catch as well.
                Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & principale.nomeallegatomail, SaveFileDialog1.FileName.ToString, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
                principale.operazioneconclusa()
            End If

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' The Catch always shows the overwrite message with the chosen file name. The
            ' autoclose icon and contatorechiusura of 10 tell msg_show how to close itself.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore sul file."
            msg_show.testo.Text = "Il file " & Path.GetFileName(SaveFileDialog1.FileName) & " non puo' essere sovrascritto, cambiare nome."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
        End Try
    End Sub


End Class
