Imports ADODB

''' <summary>
''' Form for listing, creating, editing and deleting rows of the utenti table. Selecting a row in
''' lv_utenti loads it into the fields and sets id_selezionato. Save and delete then act on that id,
''' and pulisci_campi puts the form back into new-user mode.
''' </summary>
Public Class gestione_utenti
    ''' <summary>
    ''' Colonne dei diritti della tabella utenti (create da loading.passi_avvio.vb al passo 28), nello stesso
    ''' ordine delle caselle del form e dell'array diritti di salva_utente.
    ''' </summary>
    Public Shared ReadOnly colonne_diritti As String() = {
        "raccoglitori_inserisci", "raccoglitori_modifica", "raccoglitori_elimina",
        "documenti_inserisci", "documenti_modifica", "documenti_elimina",
        "accessogestioneutenti", "accesso_archivio_password", "accesso_rubrica",
        "modifica_impostazioni", "visualizza_log", "accesso_applicativo_promemoria"}

    ' id dell'utente selezionato nella lista; 0 = nuovo utente.
    Private id_selezionato As Integer = 0

    ''' <summary>
    ''' Builds a fresh array on each call. Position i pairs with colonne_diritti(i), so adding a
    ''' right means extending both arrays in the same place, or loading and saving will write the
    ''' wrong columns.
    ''' </summary>
    Private Function caselle_diritti() As CheckBox()
        Return New CheckBox() {
            ck_raccoglitori_inserisci, ck_raccoglitori_modifica, ck_raccoglitori_elimina,
            ck_documenti_inserisci, ck_documenti_modifica, ck_documenti_elimina,
            ck_accessogestioneutenti, ck_accesso_archivio_password, ck_accesso_rubrica,
            ck_modifica_impostazioni, ck_visualizza_log, ck_accesso_applicativo_promemoria}
    End Function

    ''' <summary>
    ''' Closes the form when the typed character is Escape (ChrW(27)).
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Turns a database Null into an empty string, so list cells and text boxes never receive
    ''' DBNull.
    ''' </summary>
    Private Shared Function testo_campo(ByVal valore As Object) As String
        If valore Is Nothing OrElse IsDBNull(valore) Then Return ""
        Return valore.ToString
    End Function

    ''' <summary>
    ''' Reads a right column as Boolean. Null gives False. CBool also accepts numeric text, so "1"
    ''' gives True and "0" gives False. Text that cannot be converted throws and is also read as
    ''' False.
    ''' </summary>
    Private Shared Function diritto(ByVal valore As Object) As Boolean
        Try
            If valore Is Nothing OrElse IsDBNull(valore) Then Return False
            Return CBool(valore.ToString)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes the message and the stack trace, with the logged-in user id, between two marker lines
    ''' in the error log, then shows them in the detail dialog. Disposing the default instance first
    ''' makes that dialog start fresh each time.
    ''' </summary>
    Private Sub scrivi_errore(ByVal ex As Exception)
        loading.ScriviLogErroreData("  ***  ", False)
        loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore : " & ex.Message, True)
        loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
        loading.ScriviLogErroreData("  ***  ", False)
        gestione_errore.Dispose()
        gestione_errore.testo.Text = ex.Message
        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
        gestione_errore.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows a single error message in the shared message dialog, rebuilt from a disposed default
    ''' instance so no buttons or text carry over from an earlier use.
    ''' </summary>
    Private Sub mostra_errore(ByVal messaggio As String)
        msg_show.Dispose()
        msg_show.titolo.Text = "Errore."
        msg_show.testo.Text = messaggio
        msg_show.icona = "errore"
        msg_show.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns a parameterised lookup by id bound to cn. The caller must pass an open connection
    ''' and opens the recordset on this command itself.
    ''' </summary>
    Private Function comando_per_id(ByVal cn As ADODB.Connection, ByVal id As Integer) As ADODB.Command
        Dim query As New ADODB.Command
        query.ActiveConnection = cn
        query.CommandText = "Select * From utenti Where id=?"
        query.Parameters.Append(query.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, id))
        Return query
    End Function

    ''' <summary>
    ''' The permission check comes before any database access. Exit Sub stops the list from loading
    ''' once Close has been requested.
    ''' </summary>
    Private Sub gestione_utenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = loading.Icon
        If login.accessogestioneutenti = False Then
            mostra_errore("L'utente non ha i permessi per accedere a questa funzione.")
            Me.Close()
            Exit Sub
        End If
        ' A failure while loading is logged and shown, but the form stays open with whatever was
        ' loaded.
        Try
            carica_utenti()
            pulisci_campi()
        Catch ex As Exception
            scrivi_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Riempie la lista con le righe della tabella utenti; l'id va nella colonna nascosta.
    ''' </summary>
    Public Sub carica_utenti()
        ' Clearing first keeps the reloads after save and delete from duplicating rows.
        lv_utenti.Items.Clear()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        ' The connection is opened outside the Try, so only an already open connection reaches the
        ' Finally that closes it.
        cn.Open()
        Try
            rs.Open("Select * From utenti ORDER BY nomeutente Asc", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do Until rs.EOF = True
                ' Column order is username, nome, cognome, email, then id at SubItems index 4,
                ' which lv_utenti_SelectedIndexChanged reads back.
                Dim mitem As ListViewItem = lv_utenti.Items.Add(testo_campo(rs.Fields("nomeutente").Value))
                mitem.SubItems.Add(testo_campo(rs.Fields("nome").Value))
                mitem.SubItems.Add(testo_campo(rs.Fields("cognome").Value))
                mitem.SubItems.Add(testo_campo(rs.Fields("email_untente").Value))
                mitem.SubItems.Add(testo_campo(rs.Fields("id").Value))
                rs.MoveNext()
            Loop
            rs.Close()
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Salva un utente: id = 0 lo aggiunge, altrimenti modifica la riga con quell'id. La password
    ''' è salvata come SHA1(MD5(password)), come l'Amministratore creato all'avvio; in modifica una
    ''' password vuota lascia quella attuale. diritti segue l'ordine di colonne_diritti.
    ''' Restituisce "" se l'utente è stato salvato, altrimenti il motivo.
    ''' </summary>
    Public Function salva_utente(ByVal id As Integer, ByVal nomeutente As String, ByVal password As String,
                                 ByVal nome As String, ByVal cognome As String, ByVal email As String,
                                 ByVal diritti As Boolean()) As String
        ' Only the username is trimmed, and the trimmed value is what gets checked and stored.
        nomeutente = Trim(nomeutente)
        If Len(nomeutente) < 1 Then Return "Inserire il nome utente."
        ' A new user (id 0) always needs at least 3 characters. For an edit, an empty password
        ' passes, but 1 or 2 characters fail. For example, id 5 with "" passes, id 5 with "ab"
        ' fails, and id 0 with "" fails.
        If (id = 0 Or Len(password) > 0) And Len(password) < 3 Then Return "La password è troppo corta."
        ' Rejects a rights array whose length differs from the 12 columns, before any connection
        ' is opened.
        If diritti Is Nothing OrElse diritti.Length <> colonne_diritti.Length Then Return "Diritti non validi."

        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            ' Il nome utente deve essere unico.
            Dim query As New ADODB.Command
            query.ActiveConnection = cn
            query.CommandText = "Select * From utenti Where nomeutente=?"
            query.Parameters.Append(query.CreateParameter("nomeutente", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, nomeutente))
            ' A keyset cursor with optimistic locking, so this same recordset can take AddNew for
            ' a new user.
            rs.Open(query, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do Until rs.EOF = True
                ' A match with the same id is the user keeping their own name. For a new user,
                ' every match whose id is not 0 is a conflict.
                If CInt(rs.Fields("id").Value) <> id Then
                    rs.Close()
                    ' Returning inside the Try still runs the Finally, so the connection is
                    ' closed.
                    Return "Esiste già un utente con questo nome."
                End If
                rs.MoveNext()
            Loop

            If id = 0 Then
                ' Il recordset della ricerca è vuoto: la nuova riga si aggiunge lì.
                rs.AddNew()
                rs.Fields("datacreazione").Value = Now
            Else
                ' For an edit, the search recordset is replaced by the row with that id, which is
                ' the one updated below.
                rs.Close()
                rs.Open(comando_per_id(cn, id), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                ' Covers a row deleted after the list was loaded.
                If rs.EOF = True Then
                    rs.Close()
                    Return "L'utente non esiste più."
                End If
            End If

            rs.Fields("nomeutente").Value = nomeutente
            ' With an empty password on an edit, the column is left untouched. For a new user, the
            ' check above guarantees a password is set.
            If Len(password) > 0 Then rs.Fields("password_utente").Value = loading.SHA1(loading.MD5(password))
            rs.Fields("nome").Value = nome
            rs.Fields("cognome").Value = cognome
            rs.Fields("email_untente").Value = email
            ' Writes each right to its column by index, in the order of colonne_diritti.
            For i As Integer = 0 To colonne_diritti.Length - 1
                rs.Fields(colonne_diritti(i)).Value = diritti(i)
            Next
            ' Update commits either the new row from AddNew or the changes to the existing row.
            rs.Update()
            rs.Close()
        Finally
            cn.Close()
        End Try

        ' Logging and the list reload happen only after a successful Update and after the
        ' connection is closed.
        If id = 0 Then
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Creato l'utente " & nomeutente, True)
        Else
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Modificato l'utente " & nomeutente, True)
        End If
        carica_utenti()
        Return ""
    End Function

    ''' <summary>
    ''' Elimina l'utente con quell'id; l'utente con cui si è entrati non può essere eliminato.
    ''' Restituisce "" se l'utente è stato eliminato, altrimenti il motivo.
    ''' </summary>
    Public Function elimina_utente(ByVal id As Integer) As String
        ' nomeutente is assigned before the only path that reaches the log line below.
        Dim nomeutente As String
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            rs.Open(comando_per_id(cn, id), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF = True Then
                rs.Close()
                Return "L'utente non esiste più."
            End If
            nomeutente = testo_campo(rs.Fields("nomeutente").Value)
            ' The stored username is compared as plain text with the login's user id. A user who
            ' differs only in that text can be deleted.
            If nomeutente = login.txt_idutente.Text Then
                rs.Close()
                Return "Non è possibile eliminare l'utente con cui si è effettuato l'accesso."
            End If
            ' Deletes only the current row, the one found by id.
            rs.Delete(AffectEnum.adAffectCurrent)
            rs.Close()
        Finally
            cn.Close()
        End Try
        ' Logs the deletion with the name read from the row, then reloads the list.
        loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Eliminato l'utente " & nomeutente, True)
        carica_utenti()
        Return ""
    End Function

    ''' <summary>
    ''' Puts the form in new-user mode. id_selezionato = 0 makes the next save insert, and delete
    ''' stays disabled until a row is selected.
    ''' </summary>
    Private Sub pulisci_campi()
        id_selezionato = 0
        txt_nomeutente.Text = ""
        txt_nome.Text = ""
        txt_cognome.Text = ""
        txt_email.Text = ""
        txt_password.Text = ""
        txt_ripeti_password.Text = ""
        For Each casella As CheckBox In caselle_diritti()
            casella.Checked = False
        Next
        bt_elimina.Enabled = False
        ' Any selection-change event this raises stops at the zero-count check in
        ' lv_utenti_SelectedIndexChanged.
        lv_utenti.SelectedItems.Clear()
    End Sub

    Private Sub lv_utenti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lv_utenti.SelectedIndexChanged
        ' Deselecting leaves the fields and id_selezionato as they were.
        If lv_utenti.SelectedItems.Count = 0 Then Exit Sub
        Try
            ' The id comes from the hidden column filled by carica_utenti. Text that is not a
            ' number throws and goes to scrivi_errore.
            Dim id As Integer = CInt(lv_utenti.SelectedItems(0).SubItems(4).Text)
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            rs.Open(comando_per_id(cn, id), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' If the row no longer exists, the fields and id_selezionato keep their previous
            ' values.
            If rs.EOF = False Then
                id_selezionato = id
                txt_nomeutente.Text = testo_campo(rs.Fields("nomeutente").Value)
                txt_nome.Text = testo_campo(rs.Fields("nome").Value)
                txt_cognome.Text = testo_campo(rs.Fields("cognome").Value)
                txt_email.Text = testo_campo(rs.Fields("email_untente").Value)
                ' The password boxes are emptied so that saving without typing keeps the stored
                ' password.
                txt_password.Text = ""
                txt_ripeti_password.Text = ""
                Dim caselle As CheckBox() = caselle_diritti()
                For i As Integer = 0 To colonne_diritti.Length - 1
                    caselle(i).Checked = diritto(rs.Fields(colonne_diritti(i)).Value)
                Next
                bt_elimina.Enabled = True
            End If
            rs.Close()
            cn.Close()
        Catch ex As Exception
            scrivi_errore(ex)
        End Try
    End Sub

    Private Sub bt_nuovo_Click(sender As Object, e As EventArgs) Handles bt_nuovo.Click
        pulisci_campi()
        txt_nomeutente.Focus()
    End Sub

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        ' Two empty boxes are equal. An edit then keeps the password, while a new user is rejected
        ' by salva_utente.
        If txt_password.Text <> txt_ripeti_password.Text Then
            mostra_errore("Le password non coincidono.")
            Exit Sub
        End If
        Try
            ' Copies the checkbox states by index into an array sized from colonne_diritti, the
            ' layout salva_utente expects.
            Dim diritti(colonne_diritti.Length - 1) As Boolean
            Dim caselle As CheckBox() = caselle_diritti()
            For i As Integer = 0 To caselle.Length - 1
                diritti(i) = caselle(i).Checked
            Next
            Dim esito As String = salva_utente(id_selezionato, txt_nomeutente.Text, txt_password.Text, txt_nome.Text, txt_cognome.Text, txt_email.Text, diritti)
            ' salva_utente returns "" on success; any other text is the reason it failed, shown as
            ' is.
            If esito <> "" Then
                mostra_errore(esito)
                Exit Sub
            End If
            ' Trim matches the name in the alert to the one salva_utente stored.
            loading.Alert("Utente salvato.", Trim(txt_nomeutente.Text), frmAlert.alertTypeEnum.Success)
            pulisci_campi()
        Catch ex As Exception
            scrivi_errore(ex)
        End Try
    End Sub

    Private Sub bt_elimina_Click(sender As Object, e As EventArgs) Handles bt_elimina.Click
        ' Nothing to delete while in new-user mode.
        If id_selezionato = 0 Then Exit Sub
        ' Confirmation uses the Yes/No buttons of the shared dialog, with OK hidden.
        msg_show.Dispose()
        msg_show.titolo.Text = "Elimina utente."
        msg_show.testo.Text = "Sicuro di voler eliminare l'utente <b>" & txt_nomeutente.Text & "</b> ?"
        msg_show.icona = "esclamativo"
        msg_show.bt_Si.Visible = True
        msg_show.bt_no.Visible = True
        msg_show.bt_ok.Visible = False
        msg_show.ShowDialog()
        ' Only si = 1 (Yes) goes on; any other value, including closing the dialog, cancels.
        If msg_show.si <> 1 Then Exit Sub
        Try
            Dim esito As String = elimina_utente(id_selezionato)
            If esito <> "" Then
                mostra_errore(esito)
                Exit Sub
            End If
            ' txt_nomeutente still holds the deleted name here, because pulisci_campi runs after
            ' the alert.
            loading.Alert("Utente eliminato.", txt_nomeutente.Text, frmAlert.alertTypeEnum.Success)
            pulisci_campi()
        Catch ex As Exception
            scrivi_errore(ex)
        End Try
    End Sub
End Class
