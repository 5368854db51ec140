' Fills the document-insert form from a QR code read off a scanned page, keeps the insert buttons
' and hint texts in step with the form state, and sets up the "Eventi da ricordare" folder used
' for deadlines. After a scan, acquisisci_final waits for the PDF, optionally calls leggi_idqrcode
' on the bitmap with the same base name, and then sets FileName. Setting FileName raises
' FileName_TextChanged, which may autosave and then calls disabilatasti. leggi_idqrcode loads one
' row of the qrcode table and copies its description, reminder, deadline, folder ids, title and
' autosave flag into the form. p_scadenza_Click locks the form to the event folder and, when the
' startup shortcut is absent, calls attivaevento, which registers or removes the event program at
' Windows startup.
Imports System.IO
Imports ADODB
Imports Microsoft.Office.Interop
Imports Bunifu.UI.WinForms
Imports Microsoft.Win32
Imports IWshRuntimeLibrary
Imports DevComponents.DotNetBar

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Takes the text after the last "=" of the decoded QR string as the row id. For example, text
    ''' ending in "id=42" gives 42, and text with no "=" is used whole.
    ''' </summary>
    Sub leggi_idqrcode(img As String)
        Try
            loading.Alert("Passo alla lettura del QRcode.", "QRcode", frmAlert.alertTypeEnum.Info)
            ' Decoded text of zero or one character counts as no QR code, and the method returns
            ' without touching the form. The reader is called again on the next use, so the image
            ' is decoded twice.
            If Len(inserisci_e_genera_qrcode.leggiqrcode(img)) > 1 Then
                Dim qr_generato() As String
                qr_generato = inserisci_e_genera_qrcode.leggiqrcode(img).split("=")
                Dim id_qrgenerato As Integer
                ' The string goes into an Integer by implicit conversion. A non-numeric tail
                ' throws, and the outer Catch reports it with a plain message box.
                id_qrgenerato = qr_generato(qr_generato.Length - 1)
                loading.Alert("ID QRcode rilevato " & id_qrgenerato, "QRcode", frmAlert.alertTypeEnum.Info)
                Dim connessione As New ADODB.Connection
                Dim cn As New ADODB.Connection
                Try
                    connessione.ConnectionString = loading.stringa_connect_db
                    connessione.Open()
                Catch ex As Exception
                    loading.Pausa(900000000000000000)
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    ' Disposing the default instance first makes VB create a fresh form on the
                    ' next access, so the dialog opens without text left over from an earlier
                    ' error.
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                    Exit Sub
                End Try
                Try
                    Dim Rs As New ADODB.Recordset
                    ' A keyset cursor with optimistic locking makes RecordCount
                    ' return the real row count. A forward-only cursor would report -1 and never
                    ' pass the zero test below.
                    Rs.Open("qrcode where id=" & id_qrgenerato, connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                    ' An unknown id shows an info box and closes the recordset and the connection
                    ' before leaving, so no field below is read from an empty recordset.
                    If Rs.RecordCount = 0 Then
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore - ID QRcode."
                        msg_show.testo.Text = "ID QRcode non presente nell'archivio.."
                        msg_show.icona = "info"
                        msg_show.ShowDialog()
                        Rs.Close()
                        connessione.Close()
                        Exit Sub
                    End If
                    ' ToString turns a database null into an empty string, so a row without
                    ' description or note clears these boxes. The reminder-days field on the next
                    ' lines is assigned without ToString.
                    note_del_documento.Text = Rs.Fields("descrizione").Value.ToString
                    testo_promemoria.Text = Rs.Fields("nota_promemoria").Value.ToString
                    giorni_prima_da_ricordare.Text = Rs.Fields("giorni_promemoria").Value
                    ' The deadline is shown as two-digit day and month, four-digit year and
                    ' 24-hour time, separated as in "dd/MM/yyyy HH:mm".
                    data_promemoria.Text = Format(Rs.Fields("datascadenza").Value, "dd/MM/yyyy HH:mm")
                    Dim myItem1 As ExtendComboBox
                    myItem1 = combo_carpetta.SelectedItem
                    Dim myItem2 As ExtendComboBox
                    myItem2 = combo_sottocarpetta.SelectedItem
                    Dim myItem3 As ExtendComboBox
                    myItem3 = combo_fascicoli.SelectedItem
                    Dim myItem4 As ExtendComboBox
                    myItem4 = combo_sottofascicoli.SelectedItem
                    Dim idcarpette_qr As Integer
                    Dim idsottocarpette_qr As Integer
                    Dim idfascicoli_qr As Integer
                    Dim idsottofascicoli_qr As Integer
                    idcarpette_qr = Rs.Fields("idcarpetta").Value
                    idsottocarpette_qr = Rs.Fields("idsottocarpetta").Value
                    idfascicoli_qr = Rs.Fields("idfascicolo").Value
                    idsottofascicoli_qr = Rs.Fields("idsottofascicolo").Value
                    loading.Pausa(200)
                    ' An id of zero or less means the row has no folder at that level, and the
                    ' combo keeps its current text. The levels are set from the outermost folder
                    ' down to the innermost sub-file.
                    If Not idcarpette_qr <= 0 Then
                        combo_carpetta.Text = principale.restituiscinomecarpetta(idcarpette_qr)
                    End If
                    loading.Pausa(200)
                    If Not idsottocarpette_qr <= 0 Then
                        combo_sottocarpetta.Text = principale.restituiscinomesottocarpetta(idsottocarpette_qr)
                    End If
                    loading.Pausa(200)
                    If Not idfascicoli_qr <= 0 Then
                        combo_fascicoli.Text = principale.restituiscinomefascicolo(idfascicoli_qr)
                    End If
                    loading.Pausa(200)
                    If Not idsottofascicoli_qr <= 0 Then
                        combo_sottofascicoli.Text = principale.restituiscinomesottofascicolo(idsottofascicoli_qr)
                    End If
                    titolo_documento.Text = Rs.Fields("titolo").Value.ToString
                    ' The checkbox is only ever checked here, when the stored value equals -1. Any
                    ' other value leaves it as it was before the QR was read.
                    If Rs.Fields("autosave").Value = "-1" Then
                        ck_inserisci_salvati_auto.Checked = True
                    End If
                    loading.Pausa(90)
                    Rs.Close()
                    connessione.Close()
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
            ' Unlike the inner handlers, this outer handler shows only a plain message box and
            ' logs, without the error dialog.
            MsgBox(ex.Message)

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
    ''' <summary>
    ''' nomeepercorso is a path without extension, used for both the ".pdf" and the ".bmp" of the
    ''' scan. risultato is the name under which the PDF is shown in FileName.
    ''' </summary>
    Sub acquisisci_final(nomeepercorso As String, risultato As String)
        Try

            Dim checkfile As Boolean = System.IO.File.Exists(nomeepercorso & ".pdf")
            ' Polls until the PDF exists, so nothing below runs before the scanned file is on
            ' disk.
            Do Until checkfile = True
                checkfile = System.IO.File.Exists(nomeepercorso & ".pdf")
            Loop
            If ck_qrcode.Checked = True Then
                ' The QR is read before FileName is set, so the autosave triggered by the FileName
                ' change already sees the title and autosave flag taken from the QR row.
                leggi_idqrcode(nomeepercorso & ".bmp")
            End If
            ' Built from the document folder, not from nomeepercorso. For example, folder "D:\Doc"
            ' and risultato "scan1" give "D:\Doc\scan1.pdf".
            FileName.Text = loading.percorsodoc.Text & "\" & risultato & ".pdf"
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
    ''' A document cannot be scanned without a folder, so an empty folder opens the folder-creation
    ''' form and reloads the folders through caricacat instead of scanning.
    ''' </summary>
    Private Sub scansioneveloce_Click(sender As Object, e As EventArgs) Handles scansioneveloce.Click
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
        If Not combo_carpetta.Text = "" Then
            ' Sets the form flag that turns on PDF conversion before the scan dialog opens.
            attivaconversioneinpdfperalcunifile = "si"
            Try
                ck_documenti.Checked = True
                Panel_principale.BringToFront()
                Me.bt_opzioni.Checked = False
                inseriscitramitenaps2.Dispose()
                inseriscitramitenaps2.ShowDialog()

            Catch ex As Exception

            End Try

        End If
        ' Runs after the modal scan dialog closes, so the buttons reflect any file the scan
        ' produced.
        disabilatasti()
    End Sub

    Private Sub FileName_TextChanged(sender As Object, e As EventArgs) Handles FileName.TextChanged
        ' Autosave needs all three: a file name, a title longer than two characters and the
        ' autosave box checked. A title "abc" passes, "ab" does not.
        If Not FileName.Text = "" _
            And Len(titolo_documento.Text) > 2 _
       AndAlso ck_inserisci_salvati_auto.Checked = True Then
            salvataggiodocumento()
        End If
        disabilatasti()
    End Sub

    Private Sub combo_carpetta_DropDownClosed(sender As Object, e As EventArgs) Handles combo_carpetta.DropDownClosed
        ' Re-evaluates the event-folder handling for the chosen folder before the buttons are
        ' refreshed.
        controlloevento()

        disabilatasti()
    End Sub

    Private Sub titolo_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles titolo_documento.KeyPress
        ' Every keystroke in the title goes through the shared input check in loading, which
        ' receives the event args and can act on the key.
        loading.controllo_inserimento(e)
    End Sub
    Private Sub titolo_documento_TextChanged(sender As Object, e As EventArgs) Handles titolo_documento.TextChanged
        disabilatasti()
    End Sub

    ''' <summary>
    ''' Central refresh of button states, hint text and checkboxes, called after every change that
    ''' matters. The hint rules leave a gap: a two-character title matches none of the three hint
    ''' tests, so the previous hint stays.
    ''' </summary>
    Sub disabilatasti()
        ' With autosave on, the insert buttons stay off unless ck_titolo is checked.
        If ck_inserisci_salvati_auto.Checked = True And
           ck_titolo.Checked = False Then
            ins_piu_doc.Enabled = False
            scansioneveloce.Enabled = False
            bt_ins_file.Enabled = False
        Else
            ins_piu_doc.Enabled = True
            scansioneveloce.Enabled = True
            bt_ins_file.Enabled = True
        End If

        If Len(titolo_documento.Text) > 2 And
           System.IO.File.Exists(FileName.Text) Then
            txt_prosegui.Text = "Per salvare il documento, aggiungerlo alla lista da salvare."
        End If
        If Len(titolo_documento.Text) > 2 And
           System.IO.File.Exists(FileName.Text) = False Then
            txt_prosegui.Text = "Si ricorda di aggiungere un file al documento da salvare."
        End If
        If Len(titolo_documento.Text) < 2 Then
            txt_prosegui.Text = "Si ricorda di aggiungere un titolo al documento da salvare."
        End If
        ' Any file name, even one that does not exist on disk, shows the delete button and the
        ' active document icon from the startup folder's icon set.
        If Not FileName.Text = "" Then
            bt_delte_doc.Visible = True
            bt_documento.Enabled = True
            bt_documento.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_principali\doc_attivo.png")
        Else
            bt_delte_doc.Visible = False
            bt_documento.Enabled = False
            bt_documento.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_principali\doc_disabilitato.png")
        End If
        If Len(titolo_documento.Text) < 1 And
           ck_inserisci_salvati_auto.Checked = True Then
            If Not ck_titolo.Checked = True Then
                ins_piu_doc.Enabled = False
                scansioneveloce.Enabled = False
                bt_ins_file.Enabled = False
            Else
                ins_piu_doc.Enabled = True
                scansioneveloce.Enabled = True
                bt_ins_file.Enabled = True
            End If
        End If

        ' Adding to the save list needs a title of at least three characters and a FileName longer
        ' than two characters. Only the length is checked here, not whether the file exists.
        If Len(titolo_documento.Text) < 3 Then
            bt_aggiungi_documento.Enabled = False
        Else
            If Len(FileName.Text) > 2 Then
                bt_aggiungi_documento.Enabled = True
            Else
                bt_aggiungi_documento.Enabled = False
            End If
        End If
        ' The event folder hides the third ribbon tab and the hint and makes the notes read-only.
        ' Other folders restore the tab and the notes, but txt_prosegui.Visible is not set back
        ' here.
        If Not combo_carpetta.Text = "Eventi da ricordare" Then
            KryptonRibbonTab3.Visible = True
            note_del_documento.ReadOnly = False
        Else
            txt_prosegui.Visible = False
            KryptonRibbonTab3.Visible = False
            note_del_documento.ReadOnly = True
        End If
        attivapromemoria()
        ' A reminder text of one character or less counts as not active.
        If Len(testo_promemoria.Text) > 1 Then
            TextBox1.Text = "Promemoria del Documento (Attivo)"

        ElseIf Len(testo_promemoria.Text) <= 1 Then
            TextBox1.Text = "Promemoria del Documento (Non Attivo)"

        End If
        ' In QR mode the autosave and title options are forced off and locked, because the QR row
        ' supplies the title and autosave flag. The button decision at the top of this method used
        ' their values from before this reset.
        If ck_qrcode.Checked = True Then
            ck_inserisci_salvati_auto.Checked = False
            ck_inserisci_salvati_auto.Enabled = False
            ck_titolo.Checked = False
            ck_titolo.Enabled = False
        Else
            ck_inserisci_salvati_auto.Enabled = True
            ck_titolo.Enabled = True
        End If
    End Sub
    Sub attivapromemoria()

    End Sub

    Private Sub creacarpetta_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Asks whether to run the event program at Windows startup and reads the dialog's si, no and
    ''' annulla flags after it closes. Yes writes 0 and No writes 1 to the avvioagenda key of the
    ''' ini file.
    ''' </summary>
    Sub attivaevento()
        Try
            DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
            msg_show.Dispose()
            msg_show.titolo.Text = "Gestione promemoria all'avvio di windows."
            msg_show.testo.Text = "Desideri attivare il programma eventi in modo da ricordarti eventuali scadenze inserite sul programma?!?" & vbNewLine &
                "Permettere al programma di avviarsi all avvio di windows?" & vbNewLine &
                "Si = Attiva" & vbNewLine &
                "No = Disattiva" & vbNewLine &
                "Annulla = Non fare niente"

            msg_show.icona = "promemoria"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            If msg_show.annulla = 1 Then
                Exit Sub
            ElseIf msg_show.si = 1 Then

                impostazioni.avvio_evento.Text = "Attivo"
                loading.scrivi_ini(principale.patch_avvioapplicazione & "\impostazioni.ini", "Generale", "avvioagenda", 0)
                ' An existing shortcut is deleted so that Save writes a fresh one pointing at
                ' evento.exe in the startup folder.
                If System.IO.File.Exists(Application.StartupPath & "\Gestione Eventi.lnk") = True Then
                    IO.File.Delete(Application.StartupPath & "\Gestione Eventi.lnk")
                End If
                Dim shell As New WshShell()
                Dim desktopFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                Dim applicationShortcut = CType(shell.CreateShortcut(Application.StartupPath & "\Gestione Eventi.lnk"), IWshShortcut)
                applicationShortcut.TargetPath = Application.StartupPath & "\evento.exe"
                applicationShortcut.WorkingDirectory = Application.StartupPath
                applicationShortcut.Save()
                ' Writing under HKEY_LOCAL_MACHINE needs administrator rights. A refused write
                ' throws and ends in the Catch below, after the ini has already been written.
                Microsoft.Win32.Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").SetValue("Agenda", Application.StartupPath & "\Gestione Eventi.lnk", RegistryValueKind.String)
                Microsoft.Win32.Registry.LocalMachine.Close()


                If System.IO.File.Exists(Application.StartupPath & "\evento.exe") = True Then
                    System.Diagnostics.Process.Start(IO.Path.Combine(Application.StartupPath, "evento.exe"))
                End If
            ElseIf msg_show.no = 1 Then
                impostazioni.avvio_evento.Text = "Non attivo"
                loading.scrivi_ini(principale.patch_avvioapplicazione & "\impostazioni.ini", "Generale", "avvioagenda", 1)
                ' DeleteValue with False does not throw when the "Agenda" value is already absent.
                Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Run").DeleteValue("Agenda", False)
                If System.IO.File.Exists(Application.StartupPath & "\Gestione Eventi.lnk") = True Then
                    IO.File.Delete(Application.StartupPath & "\Gestione Eventi.lnk")
                End If
                Dim processi() As Process
                ' Each pass kills the first "evento" process found, waits 300 ms and looks again.
                ' With two instances running, that takes two kills and a third, empty lookup.
                Do
                    processi = ProcessiPerNome("evento")
                    If processi.Length > 0 Then
                        processi(0).Kill()
                        System.Threading.Thread.Sleep(300)
                    End If
                Loop Until processi.Length = 0
                msg_show.Dispose()
                msg_show.titolo.Text = "Conferma."
                msg_show.testo.Text = "Funziona promemoria disattivato correttamente"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()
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
    Private Sub p_eventi_Click(sender As Object, e As EventArgs)
        attivaevento()
    End Sub


    ''' <summary>
    ''' A deadline can be added only while the save list is empty, so documents already queued must
    ''' be saved first.
    ''' </summary>
    Private Sub p_scadenza_Click(sender As Object, e As EventArgs) Handles p_scadenza.Click
        Try
            If lista_documenti_da_salvare.Items.Count >= 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Non è possibile inserire una scadenza!!" & vbNewLine &
                    "Per inserire una scadenza devi prima salvare il documento"

                msg_show.icona = "errore"
                msg_show.ShowDialog()
            Else
                ' The event folder goes in as the other folders do, with its id, which the
                ' sub-folder lookup and the save read from the selected item.
                Dim eventi As New ADODB.Recordset
                ' A missing "Eventi da ricordare" category leaves the recordset empty, and reading
                ' its id throws into the Catch below.
                eventi.Open("Select * From categorie where categorie='Eventi da ricordare'", loading.stringa_connect_db, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                combo_carpetta.Items.Add(New ExtendComboBox(CInt(eventi.Fields("id").Value), "Eventi da ricordare"))
                eventi.Close()
                combo_carpetta.Text = "Eventi da ricordare"
                ' Locking the combo and the folder-creation button keeps the document in the event
                ' folder until the form changes it back.
                combo_carpetta.Enabled = False
                controlloevento()
                disabilatasti()
                bt_creacarpetta.Enabled = False
                ' The shortcut's presence tells whether startup has already been set up, since
                ' attivaevento creates it on Yes and deletes it on No.
                If Not System.IO.File.Exists(Application.StartupPath & "\Gestione Eventi.lnk") Then
                    attivaevento()
                End If
            End If
            ' After the else branch the list is empty, so salva ends disabled. It is enabled only
            ' in the refusal case, where documents are waiting.
            If lista_documenti_da_salvare.Items.Count >= 1 Then
                salva.Enabled = True
            Else
                salva.Enabled = False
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
