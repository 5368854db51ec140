' Handlers on a form react to typing in two date boxes, closing two sort drop-downs, a
' double-click on the top bar and Enter in a search box. The four sort handlers map the index of
' ordinamento (0, 1, 2) to a column name and the index of ordinamento1 (0, 1) to Asc or Desc. They
' store both in shared fields on principale, then call caricadocumenti, which reloads the list in
' that order. caricacercaper colours the cercaper drop-down from the loading colour components and
' fills its items and text from principale.cercaper.
Partial Public Class visualizza_sottocarpette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every key release in the date box, so each keystroke reloads the list. An index
    ''' outside the mapped range, such as -1 when nothing is selected, leaves the earlier value on
    ''' principale in place.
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
    ''' Same mapping as the handler for ordina_data_da, so the end-date box also reloads on every
    ''' key release.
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
    ''' Both sort fields are rewritten whichever drop-down closed, so the pair on principale matches
    ''' both controls before caricadocumenti runs.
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
    ''' <summary>
    ''' Closing the direction drop-down also rewrites the column name, keeping column and direction
    ''' in step.
    ''' </summary>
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
    ''' Double-clicking the top bar switches between maximized and normal size.
    ''' </summary>
    Private Sub sopra_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles sopra.MouseDoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub
    Private Sub BunifuTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextBox1.KeyPress
        ' Only Enter starts a search. The list reloads before contatore runs.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            caricadocumenti()
            contatore()
        End If
    End Sub

    Private Sub caricacercaper()

        ' Accent colours add 65 to each base component and the highlight adds 35, so base 40, 50,
        ' 60 gives 105, 115, 125. Color.FromArgb throws if any sum exceeds 255, so base components
        ' above 190 fail here.
        BunifuSeparator1.LineColor = Color.FromArgb(CInt(loading.coloreuno + 65), CInt(loading.coloredue + 65), CInt(loading.coloretre + 65))
        cercaper.IndicatorColor = Color.FromArgb(CInt(loading.coloreuno + 65), CInt(loading.coloredue + 65), CInt(loading.coloretre + 65))
        cercaper.BackgroundColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        cercaper.BorderColor = Color.FromArgb(CInt(loading.coloreuno), CInt(loading.coloredue), CInt(loading.coloretre))
        cercaper.ForeColor = Color.FromArgb(CInt(loading.coloreuno + 65), CInt(loading.coloredue + 65), CInt(loading.coloretre + 65))
        cercaper.ItemHighLightColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        cercaper.ItemHighLightForeColor = Color.White
        ' Clearing first stops repeated calls from adding the same items twice; each item is added
        ' as its ToString text.
        cercaper.Items.Clear()
        For contaesterni As Integer = 0 To principale.cercaper.Items.Count - 1
            cercaper.Items.Add(principale.cercaper.Items(contaesterni).ToString)
        Next
        loading.Pausa(0)
        ' Text is set after the items are filled, so it can match one of the entries just added.
        cercaper.Text = principale.cercaper.Text
    End Sub
End Class
