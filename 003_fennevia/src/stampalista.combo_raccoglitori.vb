' Fills a chain of combo boxes from the database: combo_categorie with categories, then
' combo_sottocarpetta, combo_fascicoli and combo_sottofascicoli, each queried by the id held in
' the ExtendComboBox selected one level up. Each of these three lower loaders opens its own ADODB
' connection with loading.stringa_connect_db and puts a blank entry with id 0 ahead of the rows,
' so a level must be loaded and selected before the level below it can load. They share the
' controlloerrore counter for their recursive retry when the connection fails to open. The
' selection handlers copy the chosen ids into principale's flag fields. The attiva_ toggle
' handlers keep the three switches nested, so a lower one is on only while the ones above it are.
Imports ADODB
Partial Public Class stampalista
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the plain string "Tutte le carpette" first, then one ExtendComboBox (id, categorie) per
    ''' category in name order, then picks the starting text from principale.appoggiocategoria. The
    ''' list is not cleared first.
    ''' </summary>
    Public Sub caricacat()
        loading.Pausa(4000)
        Try
            Dim CN As New ADODB.Connection
            Dim SC As New ADODB.Recordset
            CN.ConnectionString = loading.stringa_connect_db
            CN.Open()


            Dim sql As String
            combo_categorie.Items.Add("Tutte le carpette")

            sql = "Select * From categorie ORDER BY categorie Asc"
            SC.Open(sql, CN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not SC.EOF
                Dim item As New inseriscidocumenti.ExtendComboBox(SC.Fields("id").Value, SC.Fields("categorie").Value)
                combo_categorie.Items.Add(item)
                SC.MoveNext()
            End While
            SC.Close()
            CN.Close()
            Try
                ' An empty value and "Eventi da ricordare" both fall back to the catch-all entry;
                ' any other value is set as the combo text.
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    combo_categorie.Text = "Tutte le carpette"
                Else
                    combo_categorie.Text = principale.appoggiocategoria
                End If

            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default instance first makes the next reference to gestione_errore
            ' create a fresh form, so the message and trace land in a new dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Toggles between maximized and normal, then centres titolo_form in its parent using integer
    ''' division, for example a parent width of 800 and a title width of 200 give Left = 400 - 100 =
    ''' 300.
    ''' </summary>
    Private Sub stampalista_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        titolo_form.Left = Me.titolo_form.Parent.Width \ 2 - Me.titolo_form.Width \ 2
    End Sub

    ''' <summary>
    ''' Any exception while closing attendere or disposing this form is swallowed, so closing always
    ''' completes quietly.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            attendere.Close()
            Me.Hide()
            Me.Dispose()
            Me.Close()
        Catch ex As Exception

        End Try

    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Close()
        End If
    End Sub

    Public Sub caricasottocarpette()
        combo_sottocarpetta.Items.Clear()
        combo_fascicoli.Items.Clear()
        combo_fascicoli.Enabled = False

        ' The text is read after the lists are cleared; more than two characters selects
        ' "carpetta", while the blank entry " " (length 1) or empty text gives "sottocarpetta".
        If Len(combo_sottocarpetta.Text) > 2 Then
            categoriadovecarcare = "carpetta"
        Else
            categoriadovecarcare = "sottocarpetta"

        End If
        Dim CN As New ADODB.Connection
        Dim SC As New ADODB.Recordset
        Try
            CN.ConnectionString = loading.stringa_connect_db
            CN.Open()
        Catch ex As Exception
            ' When the connection fails, this loader waits, counts the failure and then calls
            ' itself again. On the 30th failure in a row the error is logged and shown, and the
            ' retries stop.
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            ' Resetting at 30 lets a later call start counting afresh instead of stopping at once.
            attendere.Close()
            If controlloerrore >= 30 Then
                controlloerrore = 0
                Exit Sub
            End If
            caricasottocarpette()
            Exit Sub
        End Try
        ' A successful open clears the counter that all three loaders share, so failures count
        ' toward 30 only until one of them connects.
        controlloerrore = 0

        Dim sql As String
        ' Requires a real category to be selected: the "Tutte le carpette" entry added by
        ' caricacat is a plain string, not an ExtendComboBox.
        Dim Cella As inseriscidocumenti.ExtendComboBox = combo_categorie.SelectedItem

        sql = "Select * From carpette where id_categoria=" & Cella.Value
        SC.Open(sql, CN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ' The blank entry with id 0 stands for "no folder" and is always at index 0.
        combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))

        While Not SC.EOF

            Dim item As New inseriscidocumenti.ExtendComboBox(SC.Fields("id").Value, SC.Fields("nomecarpetta").Value)
            combo_sottocarpetta.Items.Add(item)
            SC.MoveNext()
        End While
        ' RecordCount counts only the query rows, not the blank entry, so the combo is enabled and
        ' coloured light blue only when the category has at least one folder.
        If SC.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True : combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightSkyBlue
        Else
            combo_sottocarpetta.Enabled = False : combo_sottocarpetta.StateCommon.ComboBox.Back.Color1 = Color.LightGray
        End If
        SC.Close()
        CN.Close()

        ' Because the blank entry is always added, this test always holds and the blank entry ends
        ' up selected.
        If combo_sottocarpetta.Items.Count > 0 Then
            combo_sottocarpetta.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads the entries for the folder selected in combo_sottocarpetta, newest id first. Unlike
    ''' the other two loaders it leaves the selection unset, so the caller chooses the entry.
    ''' </summary>
    Public Sub caricafascicoli()
        combo_fascicoli.Items.Clear()
        Dim CN As New ADODB.Connection
        Dim SC As New ADODB.Recordset
        Try
            CN.ConnectionString = loading.stringa_connect_db
            CN.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then
                controlloerrore = 0
                Exit Sub
            End If
            caricafascicoli()
            Exit Sub
        End Try
        controlloerrore = 0

        Dim sql As String
        Dim Cella As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem

        ' cint converts the stored id_associato to an integer before comparing it with the folder
        ' id.
        sql = "Select * From fascicolo where cint(id_associato)=" & Cella.Value & " ORDER BY id Desc"
        SC.Open(sql, CN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        combo_fascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        While Not SC.EOF

            Dim item As New inseriscidocumenti.ExtendComboBox(SC.Fields("id").Value, SC.Fields("nomefascicolo").Value)
            combo_fascicoli.Items.Add(item)
            SC.MoveNext()
        End While
        If SC.RecordCount >= 1 Then
            combo_fascicoli.Enabled = True : combo_fascicoli.StateCommon.ComboBox.Back.Color1 = Color.LightCyan
        Else
            combo_fascicoli.Enabled = False : combo_fascicoli.StateCommon.ComboBox.Back.Color1 = Color.LightYellow
        End If
        SC.Close()
        CN.Close()
    End Sub


    ''' <summary>
    ''' Same pattern, keyed by the id selected in combo_fascicoli; rows come out by descending id
    ''' and the blank entry is selected at the end.
    ''' </summary>
    Public Sub caricasottofascicoli()
        combo_sottofascicoli.Items.Clear()
        Dim CN As New ADODB.Connection
        Dim SC As New ADODB.Recordset
        Try
            CN.ConnectionString = loading.stringa_connect_db
            CN.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore >= 30 Then
                controlloerrore = 0
                Exit Sub
            End If
            caricasottofascicoli()
            Exit Sub
        End Try
        controlloerrore = 0

        Dim sql As String
        Dim Cella As inseriscidocumenti.ExtendComboBox = combo_fascicoli.SelectedItem

        sql = "Select * From sottofascicolo where id_fascicolo=" & Cella.Value & " ORDER BY id Desc"
        SC.Open(sql, CN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        combo_sottofascicoli.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        While Not SC.EOF

            Dim item As New inseriscidocumenti.ExtendComboBox(SC.Fields("id").Value, SC.Fields("nomesottofascicolo").Value)
            combo_sottofascicoli.Items.Add(item)
            SC.MoveNext()
        End While

        If SC.RecordCount >= 1 Then
            combo_sottofascicoli.Enabled = True : combo_sottofascicoli.StateCommon.ComboBox.Back.Color1 = Color.LightCyan
        Else
            combo_sottofascicoli.Enabled = False : combo_sottofascicoli.StateCommon.ComboBox.Back.Color1 = Color.LightYellow
        End If
        SC.Close()
        CN.Close()
        If combo_sottofascicoli.Items.Count > 0 Then
            combo_sottofascicoli.SelectedIndex = 0
        End If
    End Sub


    ''' <summary>
    ''' The blank entry clears both flags to "0" and empties and disables the lower combo; any real
    ''' entry stores its id and reloads the lower level.
    ''' </summary>
    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged

        If combo_fascicoli.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"

        Else
            Dim Cella As inseriscidocumenti.ExtendComboBox = combo_fascicoli.SelectedItem
            principale.flag_aggiungifascicolo_idassociato = Cella.Value
            caricasottofascicoli()
            If combo_sottofascicoli.Items.Count > 0 Then
                combo_sottofascicoli.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        ' Text shorter than two characters counts as no selection: the blank " " entry, but also
        ' any one-character name.
        If Len(combo_sottofascicoli.Text) < 2 Then
            principale.flag_aggiungisottofascicolo_idassociato = "0"
        Else


            Dim Cella As inseriscidocumenti.ExtendComboBox = combo_sottofascicoli.SelectedItem
            principale.flag_aggiungisottofascicolo_idassociato = Cella.Value

        End If

    End Sub

    ''' <summary>
    ''' Turning the top switch off turns both lower switches off.
    ''' </summary>
    Private Sub avvio_evento_ValueChanged(sender As Object, e As EventArgs) Handles attiva_sottocarpetta.ValueChanged
        If Not attiva_sottocarpetta.Value Then attiva_fascicoli.Value = False : attiva_sottofascicoli.Value = False
    End Sub

    ''' <summary>
    ''' Turning the lowest switch on also forces the two switches above it on.
    ''' </summary>
    Private Sub attiva_sottofascicoli_ValueChanged(sender As Object, e As EventArgs) Handles attiva_sottofascicoli.ValueChanged
        If attiva_sottofascicoli.Value Then attiva_fascicoli.Value = True : attiva_sottofascicoli.Value = True : attiva_sottocarpetta.Value = True
    End Sub

    ''' <summary>
    ''' Turning this switch on requires the level above; turning it off drops the level below.
    ''' </summary>
    Private Sub attiva_fascicoli_ValueChanged(sender As Object, e As EventArgs) Handles attiva_fascicoli.ValueChanged
        If attiva_fascicoli.Value Then
            attiva_sottocarpetta.Value = True
        ElseIf Not attiva_fascicoli.Value Then
            attiva_sottofascicoli.Value = False
        End If
    End Sub

End Class
