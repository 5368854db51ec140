' Keeps a folder viewer's sort settings, counters, window state and search list in step with the
' main form. The four sort handlers map the two sort combo boxes into principale.ordinaper and
' principale.ordinaper1, then call caricadocumenti, so those shared fields are set before each
' reload. contatore fills three count labels from the database. caricacercaper copies the main
' form's search entries and applies the theme colours from loading.
Imports ADODB
Partial Public Class visualizza_fascicoli
    Inherits System.Windows.Forms.Form

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Index 0, 1 and 2 of ordinamento map to descrizione, data and datascadenza, and index 0 and 1
    ''' of ordinamento1 map to Asc and Desc. Any other index, such as -1 when nothing is selected,
    ''' leaves the earlier value in principale as it was. The list reloads on every key release in
    ''' this date box.
    ''' </summary>
    Private Sub ordina_data_da_KeyUp(sender As Object, e As KeyEventArgs) Handles ordina_data_da.KeyUp
        If ordinamento.SelectedIndex = 0 Then
            principale.ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            principale.ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            principale.ordinaper = "datascadenza"
        End If

        If ordinamento1.SelectedIndex = 0 Then
            principale.ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            principale.ordinaper1 = "Desc"
        End If

        caricadocumenti()
    End Sub


    ''' <summary>
    ''' Uses the same mapping as the handler for the other date box, so either box gives the same
    ''' sort.
    ''' </summary>
    Private Sub ordina_data_a_KeyUp(sender As Object, e As KeyEventArgs) Handles ordina_data_a.KeyUp
        If ordinamento.SelectedIndex = 0 Then
            principale.ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            principale.ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            principale.ordinaper = "datascadenza"
        End If

        If ordinamento1.SelectedIndex = 0 Then
            principale.ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            principale.ordinaper1 = "Desc"
        End If
        caricadocumenti()
    End Sub

    ''' <summary>
    ''' Both combo boxes are read on each close, so changing the field keeps the chosen direction,
    ''' and the other way round.
    ''' </summary>
    Private Sub ordinamento_DropDownClosed(sender As Object, e As EventArgs) Handles ordinamento.DropDownClosed
        If ordinamento.SelectedIndex = 0 Then
            principale.ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            principale.ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            principale.ordinaper = "datascadenza"
        End If

        If ordinamento1.SelectedIndex = 0 Then
            principale.ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            principale.ordinaper1 = "Desc"
        End If
        caricadocumenti()
    End Sub

    Private Sub ordinamento1_DropDownClosed(sender As Object, e As EventArgs) Handles ordinamento1.DropDownClosed
        If ordinamento.SelectedIndex = 0 Then
            principale.ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            principale.ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            principale.ordinaper = "datascadenza"
        End If

        If ordinamento1.SelectedIndex = 0 Then
            principale.ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            principale.ordinaper1 = "Desc"
        End If
        caricadocumenti()
    End Sub

    ''' <summary>
    ''' Opens one connection and reuses one recordset for three queries, closing it before each
    ''' reopen. A keyset cursor is used because ADO gives a real RecordCount with it. The D5 format
    ''' pads the count, so 42 shows as "Documenti ( 00042 )".
    ''' </summary>
    Public Sub contatore()
        Dim conto_fascicolo As New ADODB.Connection
        Dim rs_fascicolo As New ADODB.Recordset
        conto_fascicolo.ConnectionString = loading.stringa_connect_db
        conto_fascicolo.Open()

        ' Counts documents in the folder's top level only (id_sottofascicolo=0), leaving out the
        ' Memo category. CInt throws on a non-numeric id before any query runs.
        Dim QUERY1 As String =
                "Select * From doc where not(categorie = 'Memo') and (id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato) & " and id_sottofascicolo=0 )"
        rs_fascicolo.Open(QUERY1, conto_fascicolo, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_Doc.Text = "Documenti ( " & rs_fascicolo.RecordCount.ToString("D5") & " )"
        rs_fascicolo.Close()

        ' Memos are matched by id_legame_memo against principale.appoggio_idcarpetta within the
        ' same folder's top level, with no filter on category.
        QUERY1 =
                "Select * From doc WHERE ((id_legame_memo=" & CInt(principale.appoggio_idcarpetta) & ") and (id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato) & ") and id_sottofascicolo=0)"

        rs_fascicolo.Open(QUERY1, conto_fascicolo, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_memo.Text = "Memo ( " & rs_fascicolo.RecordCount.ToString("D5") & " )"
        rs_fascicolo.Close()

        ' Counts every subfolder row of the folder.
        QUERY1 = "Select * From sottofascicolo where id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato)
        rs_fascicolo.Open(QUERY1, conto_fascicolo, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_sottofasc.Text = "Sottofascicoli ( " & rs_fascicolo.RecordCount.ToString("D5") & " )"
        rs_fascicolo.Close()
        conto_fascicolo.Close()
    End Sub


    Private Sub visualizza_fascicoli_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub


    ''' <summary>
    ''' The menu opens only on a right-click over empty space, where GetItemAt returns Nothing.
    ''' MousePosition is already in screen coordinates, which is what Show expects.
    ''' </summary>
    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        Dim l As ListViewItem = ListView1.GetItemAt(e.X, e.Y)

        Dim p As Point

        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If l Is Nothing Then
                p.X = MousePosition.X
                p.Y = MousePosition.Y
                men_listview.Show(p.X, p.Y)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Borders, indicator and text are the base theme colour plus 65 per channel, and the highlight
    ''' is plus 35, so a base of (40,40,40) gives (105,105,105) and (75,75,75). Color.FromArgb
    ''' rejects channels above 255, so base values must stay at or below 190.
    ''' </summary>
    Private Sub caricacercaper()
        cercaper.Text = principale.cercaper.Text
        BunifuSeparator1.LineColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        cercaper.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        cercaper.BackgroundColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        cercaper.BorderColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        cercaper.ForeColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        cercaper.ItemHighLightColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        cercaper.ItemHighLightForeColor = Color.White
        ' Clearing first keeps repeated calls from doubling the list.
        cercaper.Items.Clear()

        For c As Integer = 0 To principale.cercaper.Items.Count - 1
            cercaper.Items.Add(principale.cercaper.Items(c).ToString)
        Next

        loading.Pausa(0)
        ' The text is set again once the list is rebuilt, so the shown value matches the main form
        ' after the copy.
        cercaper.Text = principale.cercaper.Text

    End Sub
End Class
