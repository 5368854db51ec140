''' <summary>
''' Each instance is one row in a reminder list, and each button's Tag holds the id of a record in
''' the doc table of the Jet database. The view button picks one of three detail dialogs from the
''' category that lista_promemoria.tipologiacat returns for that id, then reloads the list with
''' lista_promemoria.lista(""). The deactivate button clears the record's ricorda flag and reloads
''' the list. The send button reads the record's description, due date and text, then fills in and
''' shows gestione_mail. Each database handler opens its own connection and closes it in Finally.
''' </summary>
Public Class UserControl1
    Private Sub bt_email_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub bt_edit_Click(sender As Object, e As EventArgs) Handles bt_visualizza.Click

        ' The id from the Tag is stored on lista_promemoria before any dialog opens.
        lista_promemoria.idrichiedente = CType(Me.bt_visualizza.Tag, Integer)

        ' Only these two category strings get their own dialog; any other value falls through to
        ' the generic visualizza dialog, and Exit Sub keeps that fallback from running too.
        If (lista_promemoria.tipologiacat(CInt(bt_visualizza.Tag)) = "Eventi da ricordare") Then

            visualizzaunevento.Dispose()
            visualizzaunevento.page = "lista_promemoria"
            visualizzaunevento.ShowDialog()
            ' The list is reloaded only after the modal dialog closes, so edits made in it show
            ' up.
            lista_promemoria.lista("")
            Exit Sub
        End If

        If (lista_promemoria.tipologiacat(CInt(bt_visualizza.Tag)) = "Memo") Then

            visualizzamemo.Dispose()
            visualizzamemo.page = "lista_promemoria"
            visualizzamemo.ShowDialog()
            lista_promemoria.lista("")
            Exit Sub
        End If


        visualizza.Dispose()
        visualizza.page = "lista_promemoria"
        visualizza.ShowDialog()
        lista_promemoria.lista("")

    End Sub

    Private Sub bt_disattiva_Click(sender As Object, e As EventArgs) Handles bt_disattiva.Click
        Dim ConnDB As New ADODB.Connection
        Dim RS As New ADODB.Recordset
        Try
            ConnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & loading.percorsodatabase.Text & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ConnDB.Open()

            ' A keyset cursor with optimistic locking gives an updatable recordset, so the field
            ' can be assigned and saved; a non-numeric Tag makes CInt throw, and the message box
            ' shows the error.
            RS.Open("Select * From doc where id=" & CInt(bt_disattiva.Tag), ConnDB, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' If no row matches, the recordset is at EOF, this assignment throws, and the list is
            ' not reloaded.
            RS.Fields("ricorda").Value = False
            RS.Update()
            RS.Close()
            ConnDB.Close()

            MsgBox("Evento disattivato")

            lista_promemoria.lista("")

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            If RS.State <> ADODB.ObjectStateEnum.adStateClosed Then
                ' BOF/EOF is checked first because EditMode needs a current record; a pending edit
                ' is cancelled so it is not saved when the recordset closes.
                If Not (RS.BOF OrElse RS.EOF) AndAlso RS.EditMode <> ADODB.EditModeEnum.adEditNone Then RS.CancelUpdate()
                RS.Close()
            End If
            If ConnDB.State <> ADODB.ObjectStateEnum.adStateClosed Then ConnDB.Close()
        End Try


    End Sub

    Private Sub GunaCircleButton1_Click(sender As Object, e As EventArgs) Handles bt_invia.Click
        Dim pres As String
        Dim pres11 As String
        Dim data As String

        pres = ""
        pres11 = ""
        data = ""

        Dim ConnDB As New ADODB.Connection
        Dim RS As New ADODB.Recordset
        Try
            ConnDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & loading.percorsodatabase.Text & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            ConnDB.Open()

            RS.Open("Select * From doc where id=" & CInt(Me.bt_invia.Tag), ConnDB, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


            If (RS.Fields("datascadenza").Value IsNot Nothing AndAlso Not IsDBNull(RS.Fields("datascadenza").Value)) Then
                ' Formats as day/month/year with a 24-hour time; a null due date leaves data
                ' empty.
                data = Format(CDate(RS.Fields("datascadenza").Value), "dd/MM/yyyy HH:mm")
            End If


            pres = RS.Fields("descrizione").Value.ToString()

            pres11 = "Volevo segnalarti un promemoria di giorno " & data & vbCrLf _
                & RS.Fields("testo").Value.ToString()
            RS.Close()
            ConnDB.Close()


        Catch ex As Exception

        Finally
            If RS.State <> ADODB.ObjectStateEnum.adStateClosed Then RS.Close()
            If ConnDB.State <> ADODB.ObjectStateEnum.adStateClosed Then ConnDB.Close()
        End Try


        ' This runs even when the read failed, because that Catch does nothing, so the subject and
        ' body may still be empty strings.
        loading.Pausa(9000)
        gestione_mail.Dispose()
        gestione_mail.oggetto = pres
        gestione_mail.iddi = CType(bt_invia.Tag, Integer)
        gestione_mail.testo.Text = pres11

        gestione_mail.ShowDialog()
    End Sub

    Private Sub GunaLinePanel1_Paint(sender As Object, e As PaintEventArgs) Handles GunaLinePanel1.Paint

    End Sub
End Class
