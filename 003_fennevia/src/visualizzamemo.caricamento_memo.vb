' Loads one memo record over ADODB and fills the form's controls: title, text, notes, due date,
' protocol number, category, highlight flag and reminder days, plus the linked subfolder, file and
' subfile lookups. Which record is read depends on `page`, which names the form that opened this
' one; under "cronologia" the row comes from the change log table instead of doc. The Load handler
' sets up the window, calls load(), removes a leftover print PDF and makes the panel read-only in
' history mode. The remaining methods each open and close their own connection: two show or hide a
' button by checking for matching rows, and one adds or deletes a favourites row.
Imports System.IO
Imports ADODB
Imports System.Windows.Forms
Imports System.Drawing
Imports DevComponents
Imports System.Threading
Imports System.ComponentModel
Imports Microsoft
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports AxWMPLib
Imports System.Web

Partial Public Class visualizzamemo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the record id, reads that row and copies its fields into the controls. Any exception
    ''' raised after the connection has opened is written to the log as four lines and shown in the
    ''' gestione_errore dialog. An empty result shows a not-found message and closes the form.
    ''' </summary>
    Private Sub load()
        Dim c As New Connection
        Dim rs As New Recordset
        Try

            ' Each failed open closes the wait form and calls load() again, until the 30th failure
            ' in a row shows the error dialog and stops the retries.
            Try : c.ConnectionString = loading.stringa_connect_db : c.Open() : Catch ex As Exception
                loading.Pausa(900000000000000000) : controlloerrore += 1
                If controlloerrore = 30 Then
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    ' The default instance is disposed first, so the next access builds a new
                    ' dialog to fill and show.
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End If
                ' In a single-line If both statements after Then are conditional: on the 30th
                ' failure the counter returns to 0 and the method returns without retrying; below
                ' 30, execution goes on to the recursive call.
                attendere.Close() : If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
                load() : Exit Sub
            End Try
            ' Loaded only once the connection has opened: caricacat's own retries share and reset
            ' controlloerrore, so before the open they would keep the count above from reaching 30.
            caricacat()

            ' Every branch except "recenti" reads the id from another form, and "recenti" leaves
            ' id_item as it was. Most branches read a column of the first selected ListView item,
            ' so that list must still have a selection; the column differs per list, e.g. 5 for
            ' the folder views, 0 for stampalista and the favourites list, 3 for the main list and
            ' 2 for search.
            If page <> "cercadoc" Then
                If page = "organigramma" Then
                    id_item = organigramma.idfile
                ElseIf page = "recenti" Then
                ElseIf page = "vis_sottocarpette" Then
                    id_item = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(5).Text
                ElseIf page = "vis_fascicolo" Then
                    id_item = visualizza_fascicoli.ListView1.SelectedItems(0).SubItems(5).Text
                ElseIf page = "vis_sottofascicolo" Then
                    id_item = visualizza_sottofascicoli.ListView1.SelectedItems(0).SubItems(5).Text
                ElseIf page = "stampalista" Then
                    id_item = stampalista.ListView1.SelectedItems(0).SubItems(0).Text
                ElseIf page = "scorciatoia_documento_memo" Then
                    id_item = principale.appoggio_idcarpetta
                ElseIf page = "lista_promemoria" Then
                    id_item = lista_promemoria.idrichiedente
                ElseIf page = "cronologia" Then
                    id_item = idcronologia
                ElseIf page = "lista_preferiti" Then
                    id_item = lista_preferiti.ListView1.SelectedItems(0).SubItems(0).Text
                Else
                    id_item = principale.ListView1.SelectedItems(0).SubItems(3).Text
                End If
            Else
                id_item = cercadoc.ListView1.SelectedItems(0).SubItems(2).Text
            End If

            ' In history mode id_item is matched against doc_logmodifiche.id_doc; otherwise it is
            ' matched against the doc primary key. It is concatenated unquoted, so it must be
            ' numeric for the query to parse.
            If page = "cronologia" Then
                rs.Open("Select * From doc_logmodifiche where id_doc = " & id_item, c, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                rs.Open("Select * From doc where id = " & id_item, c, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            End If

            ' A keyset cursor reports a real RecordCount, so zero here means no row matched.
            If rs.RecordCount = 0 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La memo che stai cercando non è stata trovata." & Chr(10) & "La memo è stata eliminata o spostata."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                rs.Close()
                c.Close()
                Close()
                Exit Sub
            End If

            ' Description, text and notes are copied only when non-empty, so otherwise the
            ' controls keep what they already held.
            If Not rs.Fields("descrizione").Value = "" Then
                titolo.Text = rs.Fields("descrizione").Value
            End If

            If rs.Fields("testo").Value.ToString <> "" Then
                testo.Text = rs.Fields("testo").Value
            End If

            If rs.Fields("nota_file").Value.ToString <> "" Then
                note_file.Text = rs.Fields("nota_file").Value
            End If

            txt_data.Value = rs.Fields("datascadenza").Value
            ' Joins number and year with an underscore, e.g. 12 and 24 give "12_24". The file name
            ' below uses this form, while the display line further down uses a slash.
            numprotocollo = rs.Fields("numeroprotocollo").Value.ToString & "_" & rs.Fields("annoprotocollo").Value.ToString
            ' id_allegato is the fetched row's own id; under "cronologia" that is the log row's
            ' id, not id_item. The favourites toggle uses this value.
            id_allegato = rs.Fields("id").Value
            combo_carpetta.Text = rs.Fields("legame_memo").Value.ToString
            ricordamicat = rs.Fields("legame_memo").Value.ToString

            ck_rilievo.Checked = rs.Fields("in_rilievo").Value

            ' E.g. id 57 with protocol "12_24" gives "memo_id_57-proto_12_24.pdf".
            Me.nomefilefinale = "memo_id_" & id_allegato & "-proto_" & numprotocollo & ".pdf"

            ' The 31 choices 0 through 30 are added before the stored reminder value is written
            ' into the combo's text.
            For index As Integer = 0 To 30
                giorni.Items.Add(index)
            Next

            giorni.Text = rs.Fields("giorni_promemoria").Value


            ' Each lookup has its own Try, so a null or non-numeric id that makes CInt fail skips
            ' only that lookup and the rest of the load continues.
            Try : cercasottocarpetta(CInt(rs.Fields("id_associato").Value)) : Catch ex As Exception : End Try
            loading.Pausa(900)
            Try : cercafascicolo(CInt(rs.Fields("id_fascicolo").Value)) : Catch ex As Exception : End Try
            loading.Pausa(900)
            Try : cercasottofascicolo(CInt(rs.Fields("id_sottofascicolo").Value)) : Catch ex As Exception : End Try

            Try
                If Len(rs.Fields("autore").Value.ToString) > 0 Then
                    txt_autore.Text = "Autore : " & rs.Fields("autore").Value.ToString
                Else
                    txt_autore.Text = "Autore : Non presente "
                End If
            Catch ex As Exception
            End Try

            ' E.g. "Numero di Protocollo : 12/24", using a slash where numprotocollo uses an
            ' underscore.
            txt_autore_data_prot.Text = "Inserito in data : " & Format(rs.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm") & " - Numero di Protocollo : " & rs.Fields("numeroprotocollo").Value.ToString & "/" & rs.Fields("annoprotocollo").Value.ToString

            rs.Close()
            c.Close()

            ' The verifica timer starts only after the record has been read and the connection
            ' closed.
            verifica.Start()

            ' estraiunastampa, set before the form is shown, triggers an automatic export:
            ' PerformClick runs the same handler as a user click, now with the controls filled.
            If Me.estraiunastampa = "pdf" Then
                Me.Button3.PerformClick()
            End If

            If Me.estraiunastampa = "stampa" Then
                Me.ButtonX1.PerformClick()
            End If

        Catch ex As Exception
            ' An error can occur before or after rs.Open, so only whatever is still open is
            ' closed.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            If c.State = ObjectStateEnum.adStateOpen Then c.Close()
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
    ''' Shows bt_cronologia only if doc_logmodifiche has a row whose id matches. Because rows are
    ''' sorted by data_modifica DESC, the first row gives the latest date and author for the
    ''' tooltip. Errors are swallowed without logging or a dialog.
    ''' </summary>
    Sub verificamodifiche(id As Integer)
        Dim c As New Connection
        Try
            c.ConnectionString = loading.stringa_connect_db : c.Open()
            Dim rs As New Recordset
            rs.Open("Select * From doc_logmodifiche where id=" & id & " ORDER BY data_modifica DESC", c, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Try
                If rs.RecordCount >= 1 Then
                    Me.bt_cronologia.Visible = True
                    Try
                        Me.BunifuToolTip1.SetToolTip(Me.bt_cronologia, "Ultima modifica " & Format(rs.Fields("data_modifica").Value, "dd/MM/yyyy HH:mm") & " da " & rs.Fields("autore_modifica").Value.ToString)
                    Catch ex As Exception
                    End Try
                Else
                    Me.bt_cronologia.Visible = False
                End If
            Catch ex As Exception
            End Try
            rs.Close()
            c.Close()
        Catch ex As Exception
            If c.State = ObjectStateEnum.adStateOpen Then c.Close()
        End Try
    End Sub

    Private Sub titolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles titolo.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    ''' <summary>
    ''' Disposing on close means the default instance is rebuilt the next time the form is opened.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try : Me.Hide() : Me.Dispose() : Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Same pattern as verificamodifiche, but against send_mail.id_documento and without a tooltip.
    ''' </summary>
    Sub verificaemailinviate(id As Integer)
        Dim c As New Connection
        Try
            c.ConnectionString = loading.stringa_connect_db : c.Open()
            Dim rs As New Recordset
            rs.Open("Select * From send_mail where id_documento =" & id, c, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Try
                If rs.RecordCount >= 1 Then
                    Me.bt_email_inviate.Visible = True
                Else
                    Me.bt_email_inviate.Visible = False
                End If
            Catch ex As Exception
            End Try
            rs.Close()
            c.Close()
        Catch ex As Exception
            If c.State = ObjectStateEnum.adStateOpen Then c.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The action depends on whether a preferiti row exists for id_allegato, not on the checkbox
    ''' value read below: an existing row is deleted, otherwise one is added with the current time.
    ''' </summary>
    Private Sub ck_preferiti_Click(sender As Object, e As EventArgs) Handles ck_preferiti.Click

        Dim ckpreferiti As Boolean
        ckpreferiti = Me.ck_preferiti.Checked

        Dim c As New Connection
        c.ConnectionString = loading.stringa_connect_db : c.Open()
        Dim rs As New Recordset

        Try
            rs.Open("Select * From preferiti where id_documento =" & CInt(Me.id_allegato), c, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.RecordCount >= 1 Then
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " ha eliminato dai preferiti il documento  '" & Me.titolo.Text & "' ", True)
                ' Delete removes only the current record, the first match; any further rows for
                ' the same document remain.
                rs.Delete()
                Me.BunifuToolTip1.SetToolTip(Me.ck_preferiti, "Aggiungi il documento nella lista dei preferiti")
            Else
                rs.AddNew()
                rs.Fields("id_documento").Value = Me.id_allegato
                rs.Fields("data").Value = Now
                rs.Update()
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " ha aggiunto ai preferiti il documento  '" & Me.titolo.Text & "' ", True)
                Me.BunifuToolTip1.SetToolTip(Me.ck_preferiti, "Documento aggiunto ai preferiti in data " & Format(Now, "dd/MM/yyyy HH:mm"))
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
        Finally
            ' Runs after an add, a delete or a failure alike; the recordset is closed only if it
            ' got opened.
            If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
            c.Close()
        End Try

        ' Starts lista_preferiti's Timer1 if that form is open; this also happens after an error.
        If principale.VerificaFormAperto("lista_preferiti") = True Then
            lista_preferiti.Timer1.Start()
        End If
        principale.operazioneconclusa()
    End Sub

    ''' <summary>
    ''' TopMost stays on while the form is set up and is turned off at the end. load() runs before
    ''' the page check, so the history-mode lock is applied after the fields are filled.
    ''' </summary>
    Private Sub visualizzamemo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.TopMost = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ShowPlaceholderText()
        Me.Icon = principale.Icon
        ' Removes " - v." followed by the executable's file version from the window title.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        SidePanel_button.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Me.note_file.ReadOnly = False
        Me.note_file.ShortcutsEnabled = True
        loading.Pausa(0)
        Me.txt_data.Value = Date.Now
        Me.txt_data.Format = DateTimePickerFormat.Custom
        Me.txt_data.CustomFormat = "dd/MM/yyyy HH:mm"

        load()

        Try
            ' Deletes any stampa.pdf left in the document folder; a failure here is ignored.
            If IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") Then
                IO.File.Delete(loading.percorsodoc.Text & "\stampa.pdf")
            End If
        Catch ex As Exception
        End Try

        If page = "cronologia" Then
            Me.PanelEx1.Enabled = False
            Me.note_file.ReadOnly = True
        End If
        ' Each theme component is raised by 35, e.g. 40,60,80 becomes 75,95,115. Color.FromArgb
        ' accepts at most 255, so each component must be 220 or less.
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ' Integer division centres the label in its parent, e.g. a parent 400 wide and a label 120
        ' wide give Left 140.
        Me.titolo_form.Left = (Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2)
        Me.titolo_form.Top = (Me.titolo_form.Parent.Height \ 2) - (Me.titolo_form.Height \ 2)
        Me.titolo_form.ForeColor = Color.White
        Me.TopMost = False
    End Sub
End Class
