' Handles the closing of the document-insertion form and fills a chain of database-backed combo
' boxes, each level filtered by the item selected one level above: combo_carpetta, then
' combo_sottocarpetta, then combo_fascicoli, then combo_sottofascicoli. When the user closes the
' form, FormClosing checks flagchiusura and the list of unsaved documents, asks whether to save,
' discard or keep working, and releases the drag_and_drop form on every path that is not
' cancelled. The three loaders share the controlloerrore counter. On a failed connection they call
' themselves again, and the 30th consecutive failure is logged and shown. Each loader ends by
' calling disabilatasti, so the button state follows the newly loaded lists.
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Net.Mail
Imports System.Security
Imports System.Security.Cryptography
Imports ADODB

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' Starts from the base parameters and ORs in one extra class-style bit, so every style
            ' already set by the base form is kept.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Runs controlloevento before disabilatasti, so the button state is computed after the event
    ''' check.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        controlloevento()
        disabilatasti()
    End Sub
    Private Sub inseriscidocumenti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            principale.chiudiattendere()
            ' With flagchiusura "0" the user may still be asked about unsaved documents. Any other
            ' value closes straight away through the Else branch.
            If flagchiusura = "0" Then
                If lista_documenti_da_salvare.Items.Count >= 1 Then
                    ' Only a non-empty lista_documenti_da_salvare triggers the Yes/No/Cancel
                    ' dialog. An empty list goes straight to releasing drag_and_drop.
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Salva i documenti appena caricati."
                    msg_show.testo.Text = "Hai degli elementi non salvati." & vbLf & "Vuoi salvarli ora?" & vbLf & vbLf & "Si = Salva e Chiudi" & vbLf & "No = Non Salvare e Chiudi" & vbLf & "Annulla = Continua ad inserire"
                    msg_show.icona = "interrogativo"
                    msg_show.bt_Si.Visible = True
                    msg_show.bt_no.Visible = True
                    msg_show.bt_annulla.Visible = True
                    msg_show.bt_ok.Visible = False
                    msg_show.ShowDialog()
                    If msg_show.no = 1 Then
                        ' Setting the flag before Me.Close() matters because Close raises
                        ' FormClosing again, and that second pass must take the Else branch
                        ' instead of asking a second time.
                        flagchiusura = "1"
                        principale.flag_aggiungicarpetta_idassociato = 0
                        Me.rilasciadraganddrop()
                        Me.Hide()
                        Me.Close()
                        Me.Dispose()
                    End If
                    If msg_show.annulla = 1 Then
                        ' Cancelling keeps the form open. Exit Sub still runs the Finally block,
                        ' so attendere is closed and aggiorna_recenti is started even here.
                        e.Cancel = True
                        Exit Sub
                    End If
                    If msg_show.si = 1 Then
                        Me.rilasciadraganddrop()
                        ' Drag and drop is released before salvadocumento runs, and the form is
                        ' hidden and disposed only after the pause that follows the save.
                        Call salvadocumento()
                        loading.Pausa(900000)
                        Me.Hide()
                        Me.Dispose()
                    End If
                End If
                ' Reached after any dialog answer except Cancel, and also when nothing was
                ' pending, so drag_and_drop is closed on every non-cancelled path.
                Call Me.rilasciadraganddrop()
            Else
                Call Me.rilasciadraganddrop()
                principale.flag_aggiungicarpetta_idassociato = 0
                Me.Hide()
                Me.Dispose()
            End If
        Catch ex As Exception
        Finally
            ' Runs whether the branches completed, exited early or threw. The empty Catch swallows
            ' errors from the closing logic, but this cleanup still happens.
            attendere.Close()
            principale.aggiorna_recenti.Start()
        End Try

    End Sub

    Sub rilasciadraganddrop()
        drag_and_drop.Close()
    End Sub
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Closing here goes through FormClosing, so Escape gets the same unsaved-documents prompt
        ' as any other close.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()

        End If
    End Sub
    Sub caricasottocarpette()
        ' A new top-level choice invalidates all three lower levels, so each is cleared and
        ' disabled before the subfolders are reloaded.
        combo_sottocarpetta.Items.Clear()
        combo_sottocarpetta.Enabled = False
        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim itemcategoria As ExtendComboBox
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            ' controlloerrore is one field shared by all three loaders. A failure in one loader
            ' therefore counts toward the limit of another until some successful connection resets
            ' it.
            controlloerrore = controlloerrore + 1
            ' The error is logged and shown when the count reaches 30, and retrying stops there.
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            ' The method calls itself to retry, so each failure adds one stack frame. The 30th
            ' failure resets the count and ends the retries.
            If controlloerrore < 30 Then Call caricasottocarpette() Else controlloerrore = 0
            Exit Sub
        End Try
        ' A successful connection resets the counter, so later failures start counting from zero
        ' again.
        controlloerrore = 0
        ' Requires a selected item in combo_carpetta. With no selection, itemcategoria is Nothing,
        ' and reading Value throws to the caller outside any Try.
        itemcategoria = DirectCast(combo_carpetta.SelectedItem, ExtendComboBox)
        strSQL = "Select * From carpette where id_categoria=" & itemcategoria.Value
        rs.Open(strSQL, connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        ' Index 0 is always a blank entry with id 0. For example, three matching rows give four
        ' items and enable the combo, while no rows leave only the blank entry and disable it.
        combo_sottocarpetta.Items.Add(New ExtendComboBox(0, " "))
        Do Until rs.EOF
            combo_sottocarpetta.Items.Add(New ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomecarpetta").Value.ToString))
            rs.MoveNext()
        Loop
        If rs.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
        Else
            combo_sottocarpetta.Enabled = False
        End If
        rs.Close()
        connessione.Close()
        disabilatasti()
    End Sub

    Sub caricafascicoli()
        ' Only this combo is cleared here. combo_sottofascicoli keeps its items until
        ' caricasottofascicoli runs.
        combo_fascicoli.Items.Clear()
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim itemcategoria As ExtendComboBox
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore < 30 Then Call caricafascicoli() Else controlloerrore = 0
            Exit Sub
        End Try
        controlloerrore = 0
        Try
            itemcategoria = DirectCast(combo_sottocarpetta.SelectedItem, ExtendComboBox)
            ' The query compares cint(id_associato) with the selected subfolder's id and sorts by
            ' id descending, so the highest ids come first, after the blank entry.
            strSQL = "Select * From fascicolo where cint(id_associato)=" & itemcategoria.Value & " ORDER BY id Desc"
            rs.Open(strSQL, connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            combo_fascicoli.Items.Add(New ExtendComboBox(0, " "))
            Do Until rs.EOF
                combo_fascicoli.Items.Add(New ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomefascicolo").Value.ToString))
                rs.MoveNext()
            Loop
            If rs.RecordCount >= 1 Then
                combo_fascicoli.Enabled = True
            Else
                combo_fascicoli.Enabled = False
            End If
            rs.Close()
        Catch ex As Exception

        End Try
        connessione.Close()
        disabilatasti()
    End Sub

    Sub caricasottofascicoli()
        combo_sottofascicoli.Items.Clear()
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim strSQL As String
        Dim itemcategoria As ExtendComboBox
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore = controlloerrore + 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore < 30 Then Call caricasottofascicoli() Else controlloerrore = 0
            Exit Sub
        End Try
        controlloerrore = 0
        ' Requires a selected dossier. Unlike caricafascicoli, a query error here is not caught
        ' and goes to the caller with the connection still open.
        itemcategoria = DirectCast(combo_fascicoli.SelectedItem, ExtendComboBox)
        strSQL = "Select * From sottofascicolo where id_fascicolo=" & itemcategoria.Value & " ORDER BY id Desc"
        rs.Open(strSQL, connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        combo_sottofascicoli.Items.Add(New ExtendComboBox(0, " "))
        Do Until rs.EOF
            combo_sottofascicoli.Items.Add(New ExtendComboBox(rs.Fields("id").Value, rs.Fields("nomesottofascicolo").Value.ToString))
            rs.MoveNext()
        Loop
        ' Same rule as the other loaders: the combo is enabled only when at least one sub-dossier
        ' row exists besides the blank entry.
        If rs.RecordCount >= 1 Then
            combo_sottofascicoli.Enabled = True
        Else
            combo_sottofascicoli.Enabled = False
        End If
        rs.Close()
        connessione.Close()
        disabilatasti()
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Any exception raised by disposing the form after it has closed is ignored.
            Me.Dispose()
        Catch ex As Exception

        End Try
    End Sub
End Class
