' Moves a top-level folder chosen in the main list under another top-level folder, so that it
' becomes a subfolder there. On load the form checks permissions, copies the selected list item's
' text, id and image key into its public fields, and fills the destination combo. On OK a single
' ADODB transaction adds the new subfolder row, moves the old folder's documents to it, and
' deletes the old category row and its subfolder rows. It then commits and removes the item from
' the list. Any failure rolls back, is logged and is shown in the error dialog.
Imports ADODB


Public Class converti_carpetta_in_sottocarpetta
    ''' <summary>
    ''' The selected folder's id as a number, used to leave that folder out of the destination list.
    ''' </summary>
    Public id As Integer
    ''' <summary>
    ''' These are filled in Load from the selected list item; id_carpetta keeps the same id as text
    ''' and is converted again in every SQL filter.
    ''' </summary>
    Public titolocarpetta, icona, id_carpetta, id_sottocarpetta As Object
    Private idnuovodellacarpetta As Integer = 0
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try

    End Sub
    Private Sub converti_in_sottocarpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Access is refused unless raccoglitori_modifica is set or the user field reads
        ' "Programmatore"; Exit Sub stops before the selection is read.
        If login.raccoglitori_modifica = False Then
            If Not login.txt_idutente.Text = "Programmatore" Then
                ' The default instance is disposed first so that the next access gets a fresh form
                ' before the message fields are set.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()
                Exit Sub
            End If
        End If
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.TopMost = True

        Icon = loading.Icon
        ' This needs an item selected in principale.ListView1, with its numeric id in SubItems(1);
        ' a non-numeric id makes CInt throw here.
        carpetta_iniziale.Text = principale.ListView1.SelectedItems(0).Text
        id = CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text)
        id_carpetta = principale.ListView1.SelectedItems(0).SubItems(1).Text
        titolocarpetta = principale.ListView1.SelectedItems(0).Text
        icona = principale.ListView1.SelectedItems(0).ImageKey
        ' Each base channel is lightened by 35, so it must be 220 or less: 230 gives 265, and
        ' FromArgb throws.
        Panel7.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        bt_ok.OnHovercolor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        caricacat()

        Me.TopMost = False
        sopra1.BackColor = Color.FromArgb(CInt(loading.coloreuno + 35), CInt(loading.coloredue + 35), CInt(loading.coloretre + 35))
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)

        ' Integer division centres the title in its parent, e.g. a width of 400 and a title of 120
        ' give Left = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White


    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Public Sub caricacat()
        Dim cn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset
        Try
            Dim sqlselect As String
            cn = New ADODB.Connection
            rs = New ADODB.Recordset
            cn.ConnectionString = loading.stringa_connect_db
            'carico solo le carpette principali cioè che non appartengono a fascicoli o sottofascicoli
            cn.Open()
            ' Every category except the two names excluded here is loaded, in name order.
            sqlselect = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open(sqlselect, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                ' The folder being converted is skipped so it cannot be chosen as its own parent.
                If CInt(rs.Fields("id").Value) <> id Then
                    ' Each entry pairs the category id with its name; bt_ok_Click reads the id
                    ' back through Value.
                    carpetta_destinazione.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(rs.Fields("id").Value), CStr(rs.Fields("categorie").Value)))
                End If
                rs.MoveNext()
            End While
            rs.Close()
            cn.Close()

            ' An empty list makes this throw, which the handler below turns into the error dialog.
            carpetta_destinazione.SelectedIndex = 0

        Catch ex As Exception
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            Exit Sub
        End Try
    End Sub
    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        attendere.Show()
        Dim cn As ADODB.Connection = Nothing
        Dim intransazione As Boolean = False
        Try
            cn = New ADODB.ConnectionClass
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            ' All inserts, updates and deletes below happen in one transaction, so a failure
            ' partway leaves the database unchanged.
            cn.BeginTrans()
            intransazione = True
            Dim rs As ADODB.Recordset
            rs = New ADODB.Recordset

            rs.Open("carpette", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            rs.AddNew()
            rs.Fields("categorie").Value = carpetta_destinazione.Text
            Dim valoreid As Object
            ' The chosen destination's id comes from the combo item, and its name comes from the
            ' combo text.
            Dim value1 As inseriscidocumenti.ExtendComboBox = CType(carpetta_destinazione.SelectedItem, inseriscidocumenti.ExtendComboBox)
            loading.Pausa(9000)
            rs.Fields("id_categoria").Value = value1.Value
            rs.Fields("nomecarpetta").Value = titolocarpetta
            rs.Fields("icona").Value = icona

            ' Update writes the new row, so its id can be read from the recordset afterwards.
            rs.Update()
            ' The new subfolder's id is read back from the row just added.
            valoreid = rs.Fields("id").Value
            rs.Close()

            loading.Pausa(9000)
            ' This picks up documents filed in the old folder and memos linked to it through
            ' id_legame_memo.
            rs.Open("Select * From doc where id_carpetta=" & CInt(id_carpetta) & " or id_legame_memo=" & CInt(id_carpetta), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While Not rs.EOF
                ' Memos are re-linked through the legame_memo fields, other documents through
                ' categorie and id_carpetta. Both kinds point id_associato at the new subfolder
                ' and reset both fascicolo ids to "0".
                If rs.Fields("categorie").Value = "Memo" Then
                    rs.Fields("legame_memo").Value = carpetta_destinazione.Text
                    rs.Fields("id_legame_memo").Value = value1.Value
                    rs.Fields("id_associato").Value = CInt(valoreid)
                    rs.Fields("id_fascicolo").Value = "0"
                    rs.Fields("id_sottofascicolo").Value = "0"
                Else
                    rs.Fields("categorie").Value = carpetta_destinazione.Text
                    rs.Fields("id_carpetta").Value = value1.Value
                    rs.Fields("id_associato").Value = CInt(valoreid)
                    rs.Fields("id_fascicolo").Value = "0"
                    rs.Fields("id_sottofascicolo").Value = "0"
                End If
                rs.Update()

                rs.MoveNext()
            End While
            rs.Close()
            rs.Open("Select * From categorie where id=" & CInt(id_carpetta), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' This deletes the current record of the filtered set; if no row matches, Delete
            ' raises an error and the transaction is rolled back.
            rs.Delete()
            rs.Close()
            'se ci sono delle cartelle dietro questa
            rs.Open("Select * From carpette where id_categoria=" & CInt(id_carpetta), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' Each subfolder whose parent was the old folder is deleted row by row.
            While Not rs.EOF
                rs.Delete()
                rs.MoveNext()
            End While

            rs.Close()
            ' The commit comes before the list item is removed, so the list changes only once the
            ' database has changed.
            cn.CommitTrans()
            intransazione = False
            cn.Close()
            principale.ListView1.SelectedItems(0).Remove()
            principale.operazioneconclusa()
            loading.Pausa(9000)
            Me.Close()

        Catch ex As Exception
            ' Rollback runs only between BeginTrans and CommitTrans; an error in the later UI
            ' steps does not touch the committed work.
            If intransazione Then cn.RollbackTrans()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' The wait form opened at the start is closed on both success and failure.
            attendere.Close()
        End Try

    End Sub

    Private Sub carpetta_iniziale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles carpetta_iniziale.KeyPress
        ' Keystrokes in the folder name box are passed to loading.controllo_inserimento.
        loading.controllo_inserimento(e)
    End Sub

    Private Sub carpetta_iniziale_TextChanged(sender As Object, e As EventArgs) Handles carpetta_iniziale.TextChanged

    End Sub
End Class
