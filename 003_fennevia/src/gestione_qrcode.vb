' Lists every record of the qrcode table in a ListView and lets the user add, edit, print or
' delete records through other forms. On Load the form styles its header and starts Timer1, and
' the first tick stops the timer and calls caricaqrcorde, so the list fills after the form is on
' screen. caricaqrcorde reads the rows over ADODB, turns category ids into names through
' principale and colours alternate rows. The edit and print paths pass the selected row's id to
' inserisci_e_genera_qrcode through idappoggio, while deletion removes rows one at a time, each
' with its own connection. Shared forms such as msg_show and gestione_errore are disposed before
' each use, so the next access through the default instance builds a new form with fresh state.
Imports zxing
Imports System.Drawing.Imaging
Imports ADODB


Public Class gestione_qrcode

    Private Sub gestione_qrcode_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Style flag and DoubleBuffered are both set so the form paints through an off-screen
        ' buffer, reducing flicker while the list fills.
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and then off brings the form to the front once without keeping it
        ' above other windows.
        TopMost = True
        TopMost = False
        Me.Icon = principale.Icon
        Timer1.Start()
        ' Each channel of the theme colour from loading is raised by 35, for example (40, 60, 80)
        ' becomes (75, 95, 115); a channel above 220 would pass 255 and make FromArgb throw.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent, for example a 400 pixel parent and a
        ' 120 pixel label give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub exprort_Click(sender As Object, e As EventArgs) Handles inserisci.Click
        ' Disposing first makes the dialog open as a new instance; idappoggio is not assigned
        ' here, unlike the edit paths.
        inserisci_e_genera_qrcode.Dispose()
        inserisci_e_genera_qrcode.ShowDialog()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list: the list is cleared and disabled and a waiting form is shown, then
    ''' rows are read in ascending id order. Each item's text is the id and its subitems follow in a
    ''' fixed order, with codice at index 1, which the delete handler reads for its log and alert,
    ''' so any new column must keep this order in step with the ListView columns.
    ''' </summary>
    Sub caricaqrcorde()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            ListView1.Enabled = False
            attendere.Show()
            Dim strsql As String
            Dim lvItem As ListViewItem
            '***colore alternato
            Dim colore As Integer = 0

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            strsql = "Select * From qrcode ORDER BY id Asc"
            rs.Open(strsql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' On an empty table the loop body never runs and the list is simply re-enabled empty.
            While (rs.EOF <> True)
                lvItem = ListView1.Items.Add(CStr(rs.Fields("id").Value), 0)

                ' A Null field yields DBNull, whose ToString is an empty string, so missing values
                ' show as blank cells.
                lvItem.SubItems.Add(rs.Fields("codice").Value.ToString)
                lvItem.SubItems.Add(rs.Fields("descrizione").Value.ToString)
                lvItem.SubItems.Add(rs.Fields("titolo").Value.ToString)

                Try
                    ' A category id of 0 means none and shows an empty cell. A null or non-numeric
                    ' id, or a failing name lookup, goes to the Catch, which logs the error,
                    ' shows a message and adds an empty cell for that column.
                    If CInt(rs.Fields("idcarpetta").Value.ToString) <> 0 Then
                        lvItem.SubItems.Add(principale.restituiscinomecarpetta(CInt(rs.Fields("idcarpetta").Value)).ToString)
                    Else
                        lvItem.SubItems.Add("")
                    End If
                Catch ex As Exception
                    lvItem.SubItems.Add("")
                    ' In each of these handlers the waiting form is closed before the modal
                    ' message is shown, and after the message the loop carries on with the next
                    ' column and the following rows.
                    ListView1.Enabled = True
                    attendere.Close()
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul controllo degli ID !!"
                    msg_show.testo.Text = "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                End Try
                Try
                    ' Same rule as the category column, applied to the subcategory id.
                    If CInt(rs.Fields("idsottocarpetta").Value.ToString) <> 0 Then
                        lvItem.SubItems.Add(principale.restituiscinomesottocarpetta(CInt(rs.Fields("idsottocarpetta").Value)).ToString)
                    Else
                        lvItem.SubItems.Add("")
                    End If
                Catch ex As Exception
                    lvItem.SubItems.Add("")
                    ListView1.Enabled = True
                    attendere.Close()
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul controllo degli ID !!"
                    msg_show.testo.Text = "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                End Try
                Try
                    ' Same rule again for the fascicolo id, resolved through
                    ' principale.restituiscinomefascicolo.
                    If CInt(rs.Fields("idfascicolo").Value.ToString) <> 0 Then
                        lvItem.SubItems.Add(principale.restituiscinomefascicolo(CInt(rs.Fields("idfascicolo").Value)).ToString)
                    Else
                        lvItem.SubItems.Add("")
                    End If
                Catch ex As Exception
                    lvItem.SubItems.Add("")
                    ListView1.Enabled = True
                    attendere.Close()
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul controllo degli ID !!"
                    msg_show.testo.Text = "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                End Try
                Try
                    ' The sottofascicolo id is also resolved through restituiscinomefascicolo.
                    If CInt(rs.Fields("idsottofascicolo").Value.ToString) <> 0 Then
                        lvItem.SubItems.Add(principale.restituiscinomefascicolo(CInt(rs.Fields("idsottofascicolo").Value)).ToString)
                    Else
                        lvItem.SubItems.Add("")
                    End If
                Catch ex As Exception
                    lvItem.SubItems.Add("")
                    ListView1.Enabled = True
                    attendere.Close()
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul controllo degli ID !!"
                    msg_show.testo.Text = "Effettuando un controllo sugli ID dei QRcode ho rilevato un errore sull' ID " & rs.Fields("id").Value & " con codice " & rs.Fields("codice").Value & ", si consiglia di aprire il QRcode e di sistemare le categorie."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                End Try

                ' Date, reminder note, expiry date and reminder days are shown as stored text,
                ' with no formatting.
                lvItem.SubItems.Add(rs.Fields("data").Value.ToString)
                lvItem.SubItems.Add(rs.Fields("nota_promemoria").Value.ToString)
                lvItem.SubItems.Add(rs.Fields("datascadenza").Value.ToString)
                lvItem.SubItems.Add(rs.Fields("giorni_promemoria").Value.ToString)

                ' Only a value equal to -1 shows si; any other value shows no.
                If rs.Fields("autosave").Value = "-1" Then
                    lvItem.SubItems.Add("si")
                Else
                    lvItem.SubItems.Add("no")
                End If

                'colore
                loading.Pausa(90)
                ' colore starts at 0, so the first row is Beige, the second White, the third
                ' Beige, and so on. The inner loops index subitems up to the list's column count,
                ' so each item needs at least as many subitems as the ListView has columns.
                If colore = 1 Then
                    For i = 0 To ListView1.Columns.Count - 1
                        lvItem.SubItems(i).BackColor = Color.White
                    Next
                    colore = 0
                Else
                    For i = 0 To ListView1.Columns.Count - 1
                        lvItem.SubItems(i).BackColor = Color.Beige
                    Next
                    colore = 1
                End If

                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()
            ListView1.Enabled = True
            attendere.Close()
        Catch ex As Exception
            ' Only a recordset or connection whose state has the open bit set is closed, since
            ' Close on an unopened ADODB object raises its own error.
            If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            If (cn.State And ObjectStateEnum.adStateOpen) <> 0 Then cn.Close()
            ListView1.Enabled = True
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' The stack trace is logged and shown with every space removed.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The timer is stopped before loading, so the list is filled once per form show and not on
        ' every tick.
        Timer1.Stop()
        caricaqrcorde()
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
        ' With nothing selected the user only gets an OK notice, and nothing is deleted.
        If ListView1.SelectedItems.Count < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Modifica elemento."
            msg_show.testo.Text = "Devi selezionare un elemento per poter proseguire."
            msg_show.icona = "esclamativo"
            msg_show.bt_Si.Visible = False
            msg_show.bt_no.Visible = False
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = True
            msg_show.ShowDialog()
        Else
            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina elementi selezionati."
            msg_show.testo.Text = "Sei sicuro di voler eliminare gli elementi selezionati ?!?" & vbLf & vbLf & "Attenzione che eliminando un QRcode non è più possibile riutilizzare lo stesso ID, quindi i prossimi documenti scansionati con tale ID non verranno più riconosciuti."
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()
            ' Rows are deleted only when the dialog's no flag is not 1 and its si flag is 1, so
            ' closing the dialog any other way leaves the data unchanged.
            If msg_show.no <> 1 Then
                If msg_show.si = 1 Then
                    Try
                        ' Each selected row opens its own connection and a keyset recordset
                        ' filtered by that id, then deletes the current row.
                        For Each lv As ListViewItem In ListView1.SelectedItems
                            Dim cn3 As New ADODB.Connection
                            cn3.ConnectionString = loading.stringa_connect_db
                            cn3.Open()
                            Dim rs3 As New ADODB.Recordset
                            ' The id is passed through CInt before it is concatenated, so only an
                            ' integer reaches the SQL text, and non-numeric item text throws
                            ' before any query runs.
                            rs3.Open("Select * From qrcode where id = " & CInt(lv.Text), cn3, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                            rs3.Delete()
                            ' The log line records the id and codice of the deleted record, read
                            ' from the list item before it is removed.
                            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  QRcorde (" & lv.Text & " - " & lv.SubItems(1).Text & ") eliminato.", True)
                            rs3.Close()
                            cn3.Close()
                            loading.Alert("QRcode Eliminato.", lv.Text & " - " & lv.SubItems(1).Text, frmAlert.alertTypeEnum.Success)
                            loading.Pausa(90)
                            ' The list item is removed only after its database row is deleted and
                            ' the alert is shown.
                            lv.Remove()
                        Next
                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                        gestione_errore.ShowDialog()
                    End Try
                End If
            End If
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        inserisci_e_genera_qrcode.Dispose()
        ' Double-click opens the first selected row by passing its id through idappoggio to a
        ' freshly created editor.
        inserisci_e_genera_qrcode.idappoggio = CInt(ListView1.SelectedItems.Item(0).SubItems(0).Text)
        inserisci_e_genera_qrcode.ShowDialog()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub edit_Click(sender As Object, e As EventArgs) Handles edit.Click
        ' Same selection check as delete; with several rows selected only the first is opened.
        If ListView1.SelectedItems.Count < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Modifica elemento."
            msg_show.testo.Text = "Devi selezionare un elemento per poter proseguire."
            msg_show.icona = "esclamativo"
            msg_show.bt_Si.Visible = False
            msg_show.bt_no.Visible = False
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = True
            msg_show.ShowDialog()
        Else
            inserisci_e_genera_qrcode.Dispose()
            inserisci_e_genera_qrcode.idappoggio = CInt(ListView1.SelectedItems.Item(0).SubItems(0).Text)
            inserisci_e_genera_qrcode.ShowDialog()
        End If
    End Sub

    Private Sub stampa_Click(sender As Object, e As EventArgs) Handles stampa.Click
        If ListView1.SelectedItems.Count < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Stampa elemento."
            msg_show.testo.Text = "Devi selezionare un elemento per poter proseguire."
            msg_show.icona = "esclamativo"
            msg_show.bt_Si.Visible = False
            msg_show.bt_no.Visible = False
            msg_show.bt_annulla.Visible = False
            msg_show.bt_annulla.Enabled = False
            msg_show.bt_ok.Visible = True
            msg_show.ShowDialog()
        Else
            Try
                ' An empty id cell skips the print silently.
                If Len(ListView1.SelectedItems.Item(0).SubItems(0).Text) > 0 Then
                    inserisci_e_genera_qrcode.Dispose()
                    inserisci_e_genera_qrcode.idappoggio = CInt(ListView1.SelectedItems.Item(0).SubItems(0).Text)
                    ' The editor is set up with the row id and lanciastampa = "stampa", then shown
                    ' non-modally and closed at once, so it never stays on screen for the user.
                    inserisci_e_genera_qrcode.lanciastampa = "stampa"
                    inserisci_e_genera_qrcode.Show()
                    inserisci_e_genera_qrcode.Close()
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Opens the help form as a fresh modal instance.
        guida_qrcode.Dispose()
        guida_qrcode.ShowDialog()
    End Sub
End Class
