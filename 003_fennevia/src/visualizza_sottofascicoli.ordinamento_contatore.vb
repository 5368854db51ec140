' Drives a sub-folder viewer form: its sort controls, window-size toggling, the list's context
' menu, the search box and the document and memo counters. Every sort handler turns the two combo
' boxes' selected indexes into the shared settings principale.ordinaper (field) and
' principale.ordinaper1 (direction), then calls caricadocumenti. Those settings must be written
' before that reload call. contatore opens its own connection from loading.stringa_connect_db and
' runs two counting queries keyed by ids held on principale. It writes both counts into labels.
Imports ADODB
Imports System.Data.OleDb
Imports DevComponents.DotNetBar.Controls
Imports Microsoft.Office.Interop
Imports System.Management
Imports Microsoft.Office.Interop.Word

Partial Public Class visualizza_sottofascicoli
    Inherits System.Windows.Forms.Form

    Private WithEvents reflectionImage1 As DevComponents.DotNetBar.Controls.ReflectionImage
    Private WithEvents ReflectionImage2 As DevComponents.DotNetBar.Controls.ReflectionImage

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' The field index maps 0 to descrizione, 1 to data and 2 to datascadenza, and the direction
    ''' index maps 0 to Asc and 1 to Desc. Any other index, including -1 when nothing is selected,
    ''' keeps the previous value. For example, indexes 2 and 1 sort by datascadenza Desc.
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
    ''' Each key release in this field re-sorts and reloads the list, so typing a bound reloads once
    ''' per key.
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
    ''' DropDownClosed fires even when the selection is unchanged, so a reload still happens.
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
    ''' The direction box reads both combos, so the field setting is refreshed here as well.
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
    ''' Counts come from RecordCount and are padded by "D5": 42 rows give "Documenti ( 00042 )". The
    ''' ids pass through CInt, so a value that cannot convert to an integer throws before any query
    ''' runs.
    ''' </summary>
    Public Sub contatore()

        Dim conne As ADODB.Connection = New ConnectionClass()
        Dim rs5 As New ADODB.Recordset

        conne.ConnectionString = loading.stringa_connect_db
        conne.Open()
        Try
        Dim strs5 As String
        ' Counts the sub-folder's documents, leaving out those whose categorie is 'Memo'.
        strs5 = "Select * From doc where not(categorie = 'Memo') and id_sottofascicolo=" & CInt(principale.flag_aggiungisottofascicolo_idassociato) & ""
        ' The keyset cursor gives a RecordCount; a forward-only
        ' cursor would report -1 instead of the real count.
        rs5.Open(strs5, conne, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_Doc.Text = "Documenti ( " & rs5.RecordCount.ToString("D5") & " )"
        rs5.Close()
        ' Memos are matched through id_legame_memo against appoggio_idcarpetta and also limited to
        ' the current folder and sub-folder, with no categorie filter.
        strs5 = "Select * From doc WHERE ((id_legame_memo=" & CInt(principale.appoggio_idcarpetta) & ") and (id_fascicolo=" & CInt(principale.flag_aggiungifascicolo_idassociato) & ") and id_sottofascicolo=" & CInt(principale.flag_aggiungisottofascicolo_idassociato) & ")"
        rs5.Open(strs5, conne, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        txt_memo.Text = "Memo ( " & rs5.RecordCount.ToString("D5") & " )"
        rs5.Close()
        Finally
            ' Runs whether or not a query threw, so neither the recordset nor the connection stays
            ' open. Open sits outside Try, so a failed Open never reaches this block.
            If rs5.State <> ObjectStateEnum.adStateClosed Then rs5.Close()
            conne.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A double click on the form, or on the sopra control below, toggles between maximized and
    ''' normal size.
    ''' </summary>
    Private Sub visualizza_sottofascicoli_DoubleClick(sender As Object, e As EventArgs) Handles Me.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub sopra_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles sopra.MouseDoubleClick
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub ListView1_MouseDown(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDown
        ' GetItemAt gives Nothing when the point hits no item. The menu uses MousePosition, which
        ' is in screen coordinates, rather than e.X and e.Y, which are relative to the list.
        Dim ClickedItem = Me.ListView1.GetItemAt(e.X, e.Y)
        Dim location As System.Drawing.Point
        ' Right click on an empty area of the list
        If e.Button = MouseButtons.Right AndAlso (ClickedItem Is Nothing) Then
            location.X = MousePosition.X
            location.Y = MousePosition.Y
            Me.men_listview.Show(location.X, location.Y)
        End If
    End Sub
    Private Sub BunifuTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles BunifuTextBox1.KeyPress
        ' Enter reloads the list first and then refreshes the counters.
        If e.KeyChar = ChrW(Keys.Enter) Then
            caricadocumenti()
            contatore()
        End If
    End Sub
End Class
