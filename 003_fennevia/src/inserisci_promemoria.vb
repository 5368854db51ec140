Imports ADODB

''' <summary>
''' Crea un promemoria: una riga di doc nella categoria "Eventi da ricordare" con titolo, testo,
''' data della ricorrenza e giorni di preavviso, come la leggono visualizzaunevento e
''' lista_promemoria.
''' </summary>
Public Class inserisci_promemoria

    ''' <summary>
    ''' Sets up the form before it is shown. If the user lacks permission it closes here. Otherwise
    ''' it fills the preavviso list, sets a default date and colours and centres the header.
    ''' </summary>
    Private Sub inserisci_promemoria_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Switching TopMost on and then off raises the form above other windows without leaving it
        ' pinned on top.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' Come inseriscimemo: senza il permesso di inserimento il form si chiude subito.
        If login.documenti_inserisci = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            ' Disposing the default instance first means the next access builds a fresh message
            ' form, so no text or icon is left over from an earlier message.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            ' Exit Sub after Close stops the list, date and header from being set up on a form
            ' that is closing.
            Me.Close()
            Exit Sub
        End If

        ' The items run from 0 to 30, so each index equals its value and SelectedIndex 4 selects 4
        ' days of notice.
        For g As Integer = 0 To 30
            giorni.Items.Add(g)
        Next
        giorni.SelectedIndex = 4
        datascadenza.Value = Now

        Try
            ' If the colour values from loading cannot be converted, or fall outside 0-255, the
            ' exception is ignored and the header keeps its designer colour.
            sopra.BackColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        Catch ex As Exception
        End Try
        ' Integer division centres the title in its parent. A parent 400 wide and a title 120 wide
        ' give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
    End Sub

    Private Sub titolo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles titolo.KeyPress
        ' The title and the text go through the same keystroke filter in loading.
        loading.controllo_inserimento(e)
    End Sub

    Private Sub testo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub bt_annulla_Click(sender As Object, e As EventArgs) Handles bt_annulla.Click
        Me.Close()
    End Sub

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        ' Il promemoria si attiva solo con una descrizione, come nell'inserimento documenti.
        If Len(Trim(titolo.Text)) < 1 Or Len(Trim(testo.Text)) < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Verificare la corretta compilazione di tutti i campi"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        Try
            ' CInt runs before the call. If giorni holds text it cannot convert, the handler below
            ' catches the error and no row is written.
            salvapromemoria(titolo.Text, testo.Text, datascadenza.Value, CInt(giorni.Text))

            loading.Alert("Promemoria inserito.", titolo.Text, frmAlert.alertTypeEnum.Success)
            ' La lista principale si ricarica solo se mostra già gli eventi.
            If principale.appoggiocategoria = "Eventi da ricordare" Then
                principale.flag = 1
                principale.visualizzadocumenti()
            End If
            ' The recent list is refreshed and the main form is told the operation ended, both
            ' before this form closes.
            principale.aggiorna_recenti.Start()
            principale.operazioneconclusa()
            Me.Close()
        Catch ex As Exception
            ' A failed save is logged with the user name, then shown in gestione_errore. The form
            ' stays open, so the user can correct the data and try again.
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
    ''' Scrive la riga del promemoria e ne restituisce l'id. Il documento è "Vuota.pdf" come per le
    ''' memo; la categoria è quella di "Eventi da ricordare", senza sottolivelli.
    ''' </summary>
    Public Function salvapromemoria(ByVal titolodaregistrare As String, ByVal testodaregistrare As String, ByVal dataricorrenza As Date, ByVal giornipreavviso As Integer) As Integer
        Dim nuovoid As Integer = 0
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        ' The connection opens outside the Try, so an open that fails propagates without reaching
        ' the Finally.
        cn.Open()
        Try
            Dim idcategoriaeventi As Integer = 0
            rs.Open("Select * From categorie where categorie='Eventi da ricordare'", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' If no category row matches, id_carpetta stays 0 and the promemoria is still written.
            If Not rs.EOF Then idcategoriaeventi = CInt(rs.Fields("id").Value)
            rs.Close()

            ' The protocol number is stored exactly as principale returns it for the current year,
            ' together with Year(Now) as annoprotocollo.
            Dim numeroprotocollo As Integer = principale.ritornaultimonumeroprograssivoprotocollo(Year(Now))

            ' The table is opened by name with a keyset cursor and optimistic locking, which
            ' allows AddNew and Update.
            rs.Open("doc", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("descrizione").Value = titolodaregistrare
            rs.Fields("categorie").Value = "Eventi da ricordare"
            rs.Fields("id_carpetta").Value = idcategoriaeventi
            rs.Fields("id_associato").Value = 0
            rs.Fields("id_fascicolo").Value = 0
            rs.Fields("id_sottofascicolo").Value = 0
            ' Dates are stored as text in dd/MM/yyyy HH:mm form, with two-digit day and month and
            ' a 24-hour time.
            rs.Fields("data").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            rs.Fields("data_inserimento").Value = Format(Now(), "dd/MM/yyyy HH:mm")
            rs.Fields("datascadenza").Value = Format(dataricorrenza, "dd/MM/yyyy HH:mm")
            rs.Fields("testo").Value = testodaregistrare
            rs.Fields("ricorda").Value = True
            rs.Fields("giorni_promemoria").Value = giornipreavviso
            rs.Fields("visualizza").Value = "0"
            rs.Fields("documento").Value = "Vuota.pdf"
            rs.Fields("crypt").Value = False
            rs.Fields("documento_criptato").Value = 0
            rs.Fields("in_rilievo").Value = False
            rs.Fields("doc_entrata").Value = True
            rs.Fields("numeroprotocollo").Value = numeroprotocollo
            rs.Fields("annoprotocollo").Value = Year(Now)
            rs.Fields("autore").Value = principale.label_txt_user.Text & " / " & My.Computer.Name
            rs.Update()
            ' The new id is read back from the same keyset recordset after Update.
            nuovoid = CInt(rs.Fields("id").Value)
            rs.Close()

            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Nuovo Promemoria inserito '" & titolodaregistrare & "' " & numeroprotocollo & "/" & Year(Now), True)
        Finally
            ' The connection is closed on both paths. A write error still propagates to
            ' bt_salva_Click, which logs it.
            cn.Close()
        End Try
        ' bt_salva_Click ignores the returned id, so it matters only to other callers.
        Return nuovoid
    End Function

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form, just like the annulla button.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
End Class
