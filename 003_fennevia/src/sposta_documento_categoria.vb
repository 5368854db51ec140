''' <summary>
''' Moves one document, identified by iddocumento, to another category and, optionally, to a
''' subfolder, fascicolo and sottofascicolo. On load the form checks edit permission and looks up
''' the Memo category id. It then fills the category combo and starts the carica_doc timer, whose
''' tick reads the document's current placement into the combos. Each combo's selection change
''' reloads the level below it from the database, so the four combos form a cascade that is filled
''' top-down. Button1 writes the chosen ids back to the doc row, logs the move, sets aggionaform to
''' "si" and closes the form.
''' </summary>
Public Class sposta_documento_categoria
    Public page As String
    Public iddocumento As Integer
    Public appoggio_categoria
    ''' <summary>
    ''' Id of the category named 'Memo', found in Load. Button1 stores it in id_carpetta for
    ''' memo-type documents.
    ''' </summary>
    Dim idmemo As Integer

    ''' <summary>
    ''' Holds "no" after Load and becomes "si" only after Button1 has saved the move.
    ''' </summary>
    Public aggionaform As String = ""
    ''' <summary>
    ''' Failure counter shared by the loaders' connection retries. A successful open in
    ''' caricasottocarpette, caricafascicoli or caricasottofascicoli resets it to 0.
    ''' </summary>
    Dim controlloerrore = 0

    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Closing only hides the form, and any exception raised while hiding is swallowed.
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub carpette_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpette.SelectedIndexChanged
        ' Picking a category reloads its subfolders, which also empties and disables the fascicolo
        ' and sottofascicolo combos.
        caricasottocarpette()
    End Sub


    Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        ' A single-space text counts as no selection. Both lower levels are cleared and disabled,
        ' so their SelectedItem is Nothing and Button1 saves 0 for them.
        If combo_sottocarpetta.Text = " " Then
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
        Else
            Dim item_combofascicoli As inseriscidocumenti.ExtendComboBox = DirectCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
            caricafascicoli()
        End If
    End Sub

    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        If combo_fascicoli.Text = " " Then
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
        Else
            Dim item As inseriscidocumenti.ExtendComboBox = DirectCast(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
            ' The chosen fascicolo id is also published to
            ' principale.flag_aggiungifascicolo_idassociato, state that lives outside this form.
            principale.flag_aggiungifascicolo_idassociato = item.Value
            caricasottofascicoli()
        End If
    End Sub

    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        ' The blank entry leaves the shared flag unchanged, while any other entry publishes its
        ' id.
        If combo_sottofascicoli.Text = " " Then
        Else
            Dim item As inseriscidocumenti.ExtendComboBox = DirectCast(combo_sottofascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
            principale.flag_aggiungisottofascicolo_idassociato = item.Value
        End If
    End Sub

    ''' <summary>
    ''' Fills the category combo with every category except 'Eventi da ricordare' and 'Memo', in
    ''' ascending name order. It then starts carica_doc, so caricainfodoc runs on a later timer
    ''' tick.
    ''' </summary>
    Sub caricacat()
        Try
            Dim connessione As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()

            Dim sql As String

            sql = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

            While rs.EOF <> True
                combo_carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(
                    CInt(rs.Fields("id").Value),
                    CStr(rs.Fields("categorie").Value)))
                rs.MoveNext()
            End While
            rs.Close()
            connessione.Close()
            Try
                ' Starting the timer only after the loop means its tick always finds the category
                ' list already filled.
                carica_doc.Start()
            Catch ex As Exception
                ' A failure to start the timer is only logged, and the category list stays usable.
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
        Catch ex As Exception
            attendere.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default dialog instance first makes the next reference build a fresh
            ' form, so the texts set below land on a new dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the subfolders (carpette) of the selected category and resets both lower levels,
    ''' since their contents depend on the subfolder choice. Once connected, it reads the selected
    ''' item of combo_carpette to build the query.
    ''' </summary>
    Sub caricasottocarpette()
        combo_sottocarpetta.Items.Clear()
        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            ' A failed open retries by calling itself. controlloerrore counts consecutive failures
            ' across all four loaders, and the error dialog appears only when the count reaches
            ' exactly 30, after which the retries stop.
            loading.Pausa(9 * 100000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then controlloerrore = 0 : Exit Sub
            caricasottocarpette()
            Exit Sub
        End Try
        ' A successful open clears the shared counter, so a later failure in any loader starts
        ' counting again from 1.
        controlloerrore = 0
        Dim item_combosottocarpette As inseriscidocumenti.ExtendComboBox = DirectCast(combo_carpette.SelectedItem, inseriscidocumenti.ExtendComboBox)
        Dim sql As String
        sql = "Select * From carpette where id_categoria=" & item_combosottocarpette.Value
        rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        While rs.EOF <> True
            combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(
                CInt(rs.Fields("id").Value),
                CStr(rs.Fields("nomecarpetta").Value)))
            rs.MoveNext()
        End While
        ' The combo is enabled only when the recordset reports at least one row. Otherwise no
        ' subfolder can be picked, and Button1 stores 0 for it.
        If rs.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
        Else
            combo_sottocarpetta.Enabled = False
        End If
        rs.Close()
        connessione.Close()
    End Sub

    ''' <summary>
    ''' Loads the fascicoli whose id_associato, cast to integer in the SQL, equals the selected
    ''' subfolder id, with the newest id first. A blank entry with Value 0 is always added first.
    ''' </summary>
    Sub caricafascicoli()
        combo_fascicoli.Items.Clear()
        combo_sottofascicoli.Items.Clear()
        combo_sottofascicoli.Enabled = False
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            loading.Pausa(9 * 100000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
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
        Dim item_combofascicoli As inseriscidocumenti.ExtendComboBox = DirectCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
        Dim sql As String
        sql = "Select * From fascicolo where cint(id_associato)=" & item_combofascicoli.Value & " ORDER BY id Desc"
        rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        ' The blank entry lets the user clear the fascicolo. Its text " " is what
        ' combo_fascicoli_SelectedIndexChanged tests for.
        combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(
            0,
            " "))
        While rs.EOF <> True
            combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(
                CInt(rs.Fields("id").Value),
                CStr(rs.Fields("nomefascicolo").Value)))
            rs.MoveNext()
        End While
        ' Enabling depends only on real rows. With none, the combo holds just the blank entry and
        ' stays disabled.
        If rs.RecordCount >= 1 Then
            combo_fascicoli.Enabled = True
        Else
            combo_fascicoli.Enabled = False
        End If
        rs.Close()
        connessione.Close()
    End Sub

    ''' <summary>
    ''' Same pattern one level down: the sottofascicoli of the selected fascicolo, newest first,
    ''' behind a leading blank entry of Value 0. It leaves the upper combos alone, so reselecting a
    ''' fascicolo keeps the subfolder choice.
    ''' </summary>
    Sub caricasottofascicoli()
        combo_sottofascicoli.Items.Clear()
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            loading.Pausa(9 * 100000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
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
        Dim item_combofascicoli As inseriscidocumenti.ExtendComboBox = DirectCast(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
        Dim sql As String
        sql = "Select * From sottofascicolo where id_fascicolo=" & item_combofascicoli.Value & " ORDER BY id Desc"
        rs.Open(sql, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(
            0,
            " "))
        While rs.EOF <> True
            combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(
                CInt(rs.Fields("id").Value),
                CStr(rs.Fields("nomesottofascicolo").Value)))
            rs.MoveNext()
        End While
        If rs.RecordCount >= 1 Then
            combo_sottofascicoli.Enabled = True
        Else
            combo_sottofascicoli.Enabled = False
        End If
        rs.Close()
        connessione.Close()
    End Sub

    Private Sub sposta_documento_categoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Access requires documenti_modifica unless the login id is "Programmatore" or "Partner".
        ' Without it, the form shows an error and closes before any database work.
        If Not login.documenti_modifica _
            AndAlso (login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner") Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Toggling TopMost brings the form to the front without leaving it pinned above other
        ' windows.
        Me.TopMost = True
        Me.TopMost = False

        Me.Icon = principale.Icon

        loading.Pausa(0 * 10000000000)
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        rs.Open("Select * From categorie where categorie='Memo'", connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' If several rows are named 'Memo', idmemo ends with the last one's id. If there are none,
        ' it stays 0.
        While rs.EOF <> True
            idmemo = CInt(rs.Fields("id").Value)
            rs.Update()
            rs.MoveNext()
        End While
        rs.Close()
        connessione.Close()
        ' caricacat runs after idmemo is known and starts the timer that loads the document's
        ' current placement.
        caricacat()
        ' The header uses the theme color lightened by 35 on each channel.
        sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centers the title in its parent with integer division. For example, a parent width of
        ' 400 and a title width of 120 give Left = 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
        aggionaform = "no"
    End Sub

    ''' <summary>
    ''' Shows where the document currently sits by setting the text of each combo from the doc row.
    ''' Unlike the loaders, a failed connection here is counted and can show the error dialog, but
    ''' is not retried.
    ''' </summary>
    Sub caricainfodoc()
        Dim connessione As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
        Catch ex As Exception
            loading.Pausa(9 * 100000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            Exit Sub
        End Try

        rs.Open("Select * From doc where id=" & iddocumento, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        loading.Pausa(10)
        Dim categoria As Integer
        ' For 'Eventi da ricordare' and 'Memo' documents, the shown category comes from
        ' id_legame_memo, because Button1 keeps id_carpetta pointing at the Memo category for
        ' them. Other documents use id_carpetta.
        If (rs.Fields("categorie").Value = "Eventi da ricordare" Or rs.Fields("categorie").Value = "Memo") Then
            categoria = rs.Fields("id_legame_memo").Value.ToString
        Else
            categoria = rs.Fields("id_carpetta").Value.ToString
        End If

        nome_documento.Text = rs.Fields("descrizione").Value.ToString()

        Dim id_associato As String = rs.Fields("id_associato").Value.ToString()
        Dim id_fascicolo As String = rs.Fields("id_fascicolo").Value.ToString()
        Dim id_sottofascicolo As String = rs.Fields("id_sottofascicolo").Value.ToString()
        rs.Close()

        rs.Open("Select * From categorie where id=" & categoria, connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        ' The levels are set top-down, matching the cascade in which each lower list is filled
        ' from the one above it.
        combo_carpette.Text = rs.Fields("categorie").Value.ToString()
        rs.Close()

        ' An id of 0 means the level is unset, since Button1 writes 0 when nothing is chosen, and
        ' the combo text is then left as it is. The string ids are compared as numbers.
        If id_associato > 0 Then
            rs.Open("Select * From carpette where id=" & CInt(id_associato), connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            combo_sottocarpetta.Text = rs.Fields("nomecarpetta").Value.ToString()
            rs.Close()
        End If

        If id_fascicolo > 0 Then
            rs.Open("Select * From fascicolo where id=" & CInt(id_fascicolo), connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            combo_fascicoli.Text = rs.Fields("nomefascicolo").Value.ToString()
            rs.Close()
        End If

        If id_sottofascicolo > 0 Then
            rs.Open("Select * From sottofascicolo where id=" & CInt(id_sottofascicolo), connessione, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            combo_sottofascicoli.Text = rs.Fields("nomesottofascicolo").Value.ToString()
            rs.Close()
        End If
        connessione.Close()
    End Sub

    ''' <summary>
    ''' Saves the new placement to the doc row. Memo-type documents keep id_carpetta = idmemo and
    ''' get the chosen category in id_legame_memo and legame_memo, with categorie unchanged. Other
    ''' documents have id_carpetta and categorie replaced.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rs As New ADODB.Recordset
        Dim conn As New ADODB.Connection
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()

        rs.Open("Select * From doc where id = " & iddocumento, conn, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)

        Dim item3 As inseriscidocumenti.ExtendComboBox = DirectCast(combo_carpette.SelectedItem, inseriscidocumenti.ExtendComboBox)
        If (rs.Fields("categorie").Value = "Eventi da ricordare" Or rs.Fields("categorie").Value = "Memo") Then
            rs.Fields("id_carpetta").Value = idmemo
            rs.Fields("id_legame_memo").Value = item3.Value
            rs.Fields("legame_memo").Value = combo_carpette.Text
        Else
            rs.Fields("id_carpetta").Value = item3.Value
            rs.Fields("categorie").Value = combo_carpette.Text
        End If
        Dim log As String = combo_carpette.Text
        '**************************************************
        Dim item4 As inseriscidocumenti.ExtendComboBox = DirectCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
        ' An empty selection makes item4 Nothing, so reading Value throws, and the catch stores 0
        ' and leaves that level out of the log. Example: category 'A', subfolder 'B', no fascicolo
        ' or sottofascicolo gives the log 'A|B' and ids of 0 for the last two levels.
        Try
            rs.Fields("id_associato").Value = item4.Value
            log = log + "|" + combo_sottocarpetta.Text
        Catch ex As Exception
            rs.Fields("id_associato").Value = 0
        End Try
        '**************************************************
        Dim item5 As inseriscidocumenti.ExtendComboBox = DirectCast(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
        ' Picking the blank fascicolo entry raises no exception. It stores Value 0 but still
        ' appends "| " to the log.
        Try
            rs.Fields("id_fascicolo").Value = item5.Value
            log = log + "|" + combo_fascicoli.Text
        Catch ex As Exception
            rs.Fields("id_fascicolo").Value = 0
        End Try
        '**************************************************
        Dim item6 As inseriscidocumenti.ExtendComboBox = DirectCast(combo_sottofascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
        Try
            rs.Fields("id_sottofascicolo").Value = item6.Value
            log = log + "|" + combo_sottofascicoli.Text
        Catch ex As Exception
            rs.Fields("id_sottofascicolo").Value = 0
        End Try
        '**************************************************

        rs.Update()
        ' The move is recorded through the same logging call used for errors, with the path built
        ' above.
        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + _
            "  Documento '" + nome_documento.Text + "' spostato in '" + log + "' ", True)
        rs.Close()
        conn.Close()
        ' aggionaform becomes "si" only on this path, after Update has gone through.
        aggionaform = "si"
        principale.operazioneconclusa()
        loading.Pausa(9000)
        Me.Close()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles carica_doc.Tick
        ' Stopping first turns the timer into a one-shot, so caricainfodoc runs once for each
        ' start made by caricacat.
        carica_doc.Stop()
        caricainfodoc()
    End Sub
End Class
