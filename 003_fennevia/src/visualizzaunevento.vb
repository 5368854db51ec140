Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Drawing.Bitmap
Imports System.Drawing


''' <summary>
''' Form that shows one record of the doc table and lets the user edit or delete it. The public
''' field page must be set before the form loads, because load, save and delete all use it to pick
''' where the record id comes from. They also use it to decide which calling list to refresh
''' afterwards.
''' </summary>
Public Class visualizzaunevento
  ''' <summary>
  ''' Counts failed attempts to open the database connection. It is never reset here, so the count
  ''' carries over between calls on the same form instance.
  ''' </summary>
  Public controlloerrore = 0
  ''' <summary>
  ''' Id of the record read by load. Delete uses this stored id instead of looking at page again.
  ''' </summary>
  Private id
  ''' <summary>
  ''' Tells the form which screen opened it. It selects both the id source and which list gets
  ''' refreshed after a save or delete.
  ''' </summary>
  Public page
  ''' <summary>
  ''' Record id used only when page is "recenti".
  ''' </summary>
  Public id_item

  Private Sub bt_chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Close()
  End Sub

  ''' <summary>
  ''' Opens a connection and reads the record chosen by page into the form controls. Any error after
  ''' the connection opens is logged and shown in the gestione_errore dialog.
  ''' </summary>
  Public Sub load()
    Try
      Dim nome As New ADODB.Connection
      Dim appoggio As New ADODB.Recordset
      ' When the connection fails, the method calls itself again until controlloerrore reaches 30.
      ' On the 30th failure it logs the error and shows it to the user. Either way the attendere
      ' window is closed and the current call exits.
      Try
        nome.ConnectionString = loading.stringa_connect_db
        nome.Open()
      Catch ex As Exception
        loading.Pausa(900000000000000000)
        controlloerrore += 1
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
        If controlloerrore < 30 Then
          load()
        End If
        Exit Sub
      End Try
      ' Picks the id source by page: "cercadoc" uses column 2 of the selected cercadoc row,
      ' "recenti" uses id_item, "stampalista" uses column 0, "lanciatodaevento" and
      ' "lista_promemoria" use values held by those modules, and any other value uses column 3 of
      ' principale's selected row. The save handler repeats this same chain, so the two must be
      ' changed together.
      If page = "cercadoc" Then

        ' CInt throws on non-numeric text, and SelectedItems(0) throws if no row is selected. Both
        ' cases land in the outer Catch.
        appoggio.Open("Select * From doc where id = " & CInt(cercadoc.ListView1.SelectedItems(0).SubItems(2).Text), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
      Else
        If page = "recenti" Then

          appoggio.Open("Select * From doc where id = " & CInt(id_item), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        ElseIf page = "stampalista" Then
          appoggio.Open("Select * From doc where id = " & CInt(stampalista.ListView1.SelectedItems(0).SubItems(0).Text), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ElseIf page = "lanciatodaevento" Then
          appoggio.Open("Select * From doc where id = " & CInt(loading.idargomentostringpromemoria), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        ElseIf page = "lista_promemoria" Then
          appoggio.Open("Select * From doc where id = " & CInt(lista_promemoria.idrichiedente), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Else
          appoggio.Open("Select * From doc where id = " & CInt(principale.ListView1.SelectedItems(0).SubItems(3).Text), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        End If
      End If
      ' The title control is only overwritten when the description is not empty, so an empty
      ' description leaves the control's existing text.
      If appoggio.Fields("descrizione").Value <> "" Then
        titolo.Text = appoggio.Fields("descrizione").Value

      End If
      ' Converts the stored due date to a short-date string before it is assigned to the date
      ' picker.
      datascadenza.Value = FormatDateTime(appoggio.Fields("datascadenza").Value.ToString, DateFormat.ShortDate)
      If appoggio.Fields("testo").Value.ToString <> "" Then
        testo.Text = appoggio.Fields("testo").Value
      End If
      id = appoggio.Fields("id").Value

      ' Errors while reading the author are ignored. In that case txt_autore keeps its previous
      ' text, and the insertion date below is still appended to it.
      Try
        If Len(appoggio.Fields("autore").Value.ToString) > 0 Then
          txt_autore.Text = "Autore : " & appoggio.Fields("autore").Value.ToString & " - "
        Else
          txt_autore.Text = "Autore : Non presente - "

        End If
      Catch ex As Exception

      End Try

      ' The resulting label reads like "Autore : Non presente - inserito in data : " followed by
      ' the insertion date in dd/MM/yyyy HH:mm form.
      txt_autore.Text += "inserito in data : " & Format(appoggio.Fields("data").Value, "dd/MM/yyyy HH:mm").ToString
      txt_data.Text = Format(CDate(appoggio.Fields("data").Value), "dd/MM/yyyy HH:mm")

      ' Fills the reminder-days list with the values 0 through 30, which is 31 items. The stored
      ' giorni_promemoria value is then shown in the combo text.
      Dim e As Integer
      e = 0


      Do
        giorni.Items.Add(e)
        e = e + 1

      Loop Until e = 31
      giorni.Text = appoggio.Fields("giorni_promemoria").Value
      appoggio.Close()
      nome.Close()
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

  Private Sub descrizione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles titolo.KeyPress
    loading.controllo_inserimento(e)


  End Sub

  Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
    If e.KeyChar = ChrW(Keys.Escape) Then
      Me.Close()
    End If

  End Sub

  ''' <summary>
  ''' Writes the edited title, text, due date and reminder days back to the same record that load
  ''' read. It then refreshes the calling list and closes the form through timer_chiudi.
  ''' </summary>
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_salva.Click
    Try
      ' Both title and text must be non-empty. Because of this, the empty-string checks below
      ' always pass on this path.
      If Len(titolo.Text) >= 1 And Len(testo.Text) >= 1 Then
        Dim nome As New ADODB.Connection
        Dim appoggio As New ADODB.Recordset


        nome.ConnectionString = loading.stringa_connect_db
        nome.Open()

        If page = "cercadoc" Then

          appoggio.Open("Select * From doc where id = " & CInt(cercadoc.ListView1.SelectedItems(0).SubItems(2).Text), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Else
          If page = "recenti" Then
            appoggio.Open("Select * From doc where id = " & CInt(id_item), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
          ElseIf page = "stampalista" Then
            appoggio.Open("Select * From doc where id = " & CInt(stampalista.ListView1.SelectedItems(0).SubItems(0).Text), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
          ElseIf page = "lanciatodaevento" Then
            appoggio.Open("Select * From doc where id = " & CInt(loading.idargomentostringpromemoria), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
          ElseIf page = "lista_promemoria" Then
            appoggio.Open("Select * From doc where id = " & CInt(lista_promemoria.idrichiedente), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
          Else
            appoggio.Open("Select * From doc where id = " & CInt(principale.ListView1.SelectedItems(0).SubItems(3).Text), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
          End If
        End If
        If titolo.Text <> "" Then
          appoggio.Fields("descrizione").Value = titolo.Text
        End If
        If testo.Text <> "" Then
          appoggio.Fields("testo").Value = testo.Text
        End If
        ' The due date is stored as a dd/MM/yyyy string, not as a date value.
        appoggio.Fields("datascadenza").Value = Format(datascadenza.Value, "dd/MM/yyyy")
        appoggio.Fields("giorni_promemoria").Value = giorni.Text
        ' Update writes the changes using the keyset cursor and optimistic lock opened above.
        appoggio.Update()
        appoggio.Close()
        nome.Close()
        ' Refreshes the caller's view: cercadoc updates column 0 of the row, "recenti" reloads
        ' principale's categories, stampalista updates column 1, and the two reminder sources
        ' update nothing. Any other page updates columns 0 and 5 of principale's row.
        If page = "cercadoc" Then
          cercadoc.ListView1.SelectedItems(0).SubItems(0).Text = titolo.Text & " " & txt_data.Text
        Else
          If page = "recenti" Then
            principale.appoggiocategoria = ""
            principale.caricacat()
            principale.nomecarpetta.Text = ""
          ElseIf page = "stampalista" Then
            stampalista.ListView1.SelectedItems(0).SubItems(1).Text = titolo.Text
          ElseIf Not (page = "lanciatodaevento" Or page = "lista_promemoria") Then
            principale.ListView1.SelectedItems(0).SubItems(0).Text = titolo.Text & " " & txt_data.Text
            principale.ListView1.SelectedItems(0).SubItems(5).Text = titolo.Text
          End If
        End If
        loading.Pausa(9000)
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Evento '" & titolo.Text & "' modificato correttamente ", True)
        principale.aggiorna_recenti.Start()
        loading.Pausa(9000)
        principale.operazioneconclusa()
        loading.Pausa(9000)
        ' The form closes when the timer ticks, after the refresh calls above have been issued.
        timer_chiudi.Start()
      Else
        msg_show.Dispose()
        msg_show.titolo.Text = "Errore."
        msg_show.testo.Text = "Verificare la corretta compilazione di tutti i campi"
        msg_show.icona = "errore"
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

  Private Sub testo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles testo.KeyPress
    loading.controllo_inserimento(e)

  End Sub

  ''' <summary>
  ''' Deletes the record loaded into this form after a permission check and a confirmation dialog.
  ''' </summary>
  Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_elimina.Click

    ' Copies the id before the dialogs run, so the delete targets the record that load read.
    Dim appid1 = id
    Try


      ' The delete is refused only when documenti_elimina is False and the user id is not
      ' "Programmatore". Either condition alone lets it proceed.
      If login.documenti_elimina = False Then
        If login.txt_idutente.Text <> "Programmatore" Then
          msg_show.Dispose()
          msg_show.titolo.Text = "Errore."
          msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
          msg_show.icona = "errore"
          msg_show.ShowDialog()
          Exit Sub
        End If
      End If

      msg_show.Dispose()
      msg_show.titolo.Text = "Elimina il file selezionato."
      msg_show.testo.Text = "Sei sicuro di voler eliminare <b>" & titolo.Text & "</b> ?!?"
      msg_show.icona = "interrogativo"
      msg_show.bt_Si.Visible = True
      msg_show.bt_no.Visible = True
      msg_show.bt_annulla.Visible = True
      msg_show.bt_annulla.Enabled = True
      msg_show.bt_ok.Visible = False
      msg_show.ShowDialog()
      ' The dialog can end with no, yes or cancel. Cancel sets neither flag, so nothing is deleted
      ' and the handler simply ends.
      If msg_show.no = 1 Then
        Exit Sub
      End If
      If msg_show.si = 1 Then
        Try

          Dim nome As New ADODB.Connection
          Dim appoggio As New ADODB.Recordset
          nome.ConnectionString = loading.stringa_connect_db
          nome.Open()

          appoggio.Open("Select * From doc where id = " & CInt(appid1), nome, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
          ' Deletes every row that matches the id, walking the recordset until EOF.
          While Not appoggio.EOF
            appoggio.Delete()
            System.Threading.Thread.Sleep(0)
            appoggio.MoveNext()
          End While

          loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Documento eliminato '" & titolo.Text & "' ", True)
          appoggio.Close()
          nome.Close()
          ' After the delete, the matching row is removed from cercadoc or stampalista,
          ' principale's categories are reloaded for "recenti", the reminder sources are left
          ' alone, and any other page removes principale's selected row.
          If page = "cercadoc" Then
            cercadoc.ListView1.SelectedItems(0).Remove()
          Else
            If page = "recenti" Then
              principale.appoggiocategoria = ""
              principale.caricacat()
              principale.nomecarpetta.Text = ""
            ElseIf page = "lanciatodaevento" Or page = "lista_promemoria" Then
            ElseIf page = "stampalista" Then
              stampalista.ListView1.SelectedItems(0).Remove()
            Else

              principale.ListView1.SelectedItems(0).Remove()
            End If
          End If
          principale.aggiorna_recenti.Start()
          principale.operazioneconclusa()
          loading.Pausa(9000)
          timer_chiudi.Start()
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


  ''' <summary>
  ''' Prepares the window, reads the record through load, then applies the theme colours and centres
  ''' the form title.
  ''' </summary>
  Private Sub visualizzaunevento_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Setting TopMost to True and then back to False brings the window to the front without
    ' keeping it above other windows.
    Me.TopMost = True
    Me.TopMost = False
    Me.Icon = principale.Icon
    SetStyle(ControlStyles.OptimizedDoubleBuffer, True)

    load()
    ' Each colour channel is the shared base value plus 35. Color.FromArgb throws if the result
    ' goes above 255, so every base value must be at most 220; for example, a base of 100 gives
    ' 135.
    Panel1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
    bt_elimina.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
    Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
    bt_salva.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
    sopra1a.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


    titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
    ' Centres the title in its parent with integer division. For example, a parent 400 wide and a
    ' label 120 wide give Left = 200 - 60 = 140.
    titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
    titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
    titolo_form.ForeColor = Color.White

  End Sub


  ''' <summary>
  ''' Stops the timer before closing, so the tick runs only once.
  ''' </summary>
  Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timer_chiudi.Tick
    timer_chiudi.Stop()
    Me.Close()
  End Sub
End Class
