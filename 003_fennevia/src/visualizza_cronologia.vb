''' <summary>
''' Shows the change history of one record and lets the user open a chosen version. On load it reads
''' doc_logmodifiche rows whose id equals idappoggio, newest first, and fills lista_cronologia with
''' the date, author and id_doc of each. A left double-click passes the selected row's id_doc as
''' idcronologia to the form named by page, sets that form's page to "cronologia" and shows it
''' modally. The caller must set idappoggio and page before the form loads.
''' </summary>
Public Class visualizza_cronologia
    ''' <summary>
    ''' Read only in Load, where it is concatenated into the query text.
    ''' </summary>
    Public idappoggio As Integer
    ''' <summary>
    ''' Only "visualizza" and "visualizzamemo" open a form; any other value makes a double-click do
    ''' nothing.
    ''' </summary>
    Public page As String
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub

    Private Sub visualizza_cronologia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Me.Icon = principale.Icon

        ' Strips the " - v." suffix built from the executable's file version; if the title lacks
        ' it, the text is unchanged.
        Me.Text = Replace(Me.Text, " - v." & System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")

        'riempimento lista corrispondenze
        Dim connessione As ADODB.Connection = Nothing
        Dim modifiche As ADODB.Recordset = Nothing
        Try
            connessione = New ADODB.Connection
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
            modifiche = New ADODB.Recordset

            'CREO CONNESSIONE
            modifiche.Open("Select * From doc_logmodifiche where id=" & idappoggio & " ORDER BY data_modifica DESC ", connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not modifiche.EOF

                With lista_cronologia.Items.Add(modifiche.Fields("data_modifica").Value.ToString)
                    .SubItems.Add(modifiche.Fields("autore_modifica").Value.ToString)
                    ' id_doc must stay the third column, because the double-click reads
                    ' SubItems(2).
                    .SubItems.Add(modifiche.Fields("id_doc").Value.ToString)

                End With
                modifiche.MoveNext()
            End While
            modifiche.Close()
            connessione.Close()

        Catch exception As Exception
            ' Closes only objects that exist and are still open; rows added before the error stay
            ' in the list.
            If modifiche IsNot Nothing AndAlso modifiche.State <> ADODB.ObjectStateEnum.adStateClosed Then modifiche.Close()
            If connessione IsNot Nothing AndAlso connessione.State <> ADODB.ObjectStateEnum.adStateClosed Then connessione.Close()
            MsgBox(exception.Message)
        End Try

        ' A width of -2 sizes the column to fit both its header and its contents.
        lista_cronologia.Columns(1).Width = -2
        sopra.Height = 32
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        titolo_form.Font = New Font("Segoe UI Semibold", 12.0!, FontStyle.Regular)
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub

    Private Sub lista_cronologia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lista_cronologia.SelectedIndexChanged

    End Sub

    Private Sub lista_cronologia_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles lista_cronologia.MouseDoubleClick
        If e.Button = MouseButtons.Left Then


            If page = "visualizza" Then

                visualizza.Dispose()
                visualizza.page = "cronologia"
                ' Assumes the double-click has left at least one row selected.
                visualizza.idcronologia = lista_cronologia.SelectedItems(0).SubItems(2).Text

                visualizza.ShowDialog()

            ElseIf page = "visualizzamemo" Then

                visualizzamemo.Dispose()
                visualizzamemo.page = "cronologia"
                visualizzamemo.idcronologia = lista_cronologia.SelectedItems(0).SubItems(2).Text
                visualizzamemo.ShowDialog()

            End If
        End If
    End Sub
End Class
