' Lists group records in a ListView and lets the user delete them or open
' `gestione_gruppi_add_edit` to add or edit one. The public `flag` field picks the table:
' "contenitori" reads `gruppo_contenitori`, filtered by the category combo, and "documenti" reads
' `gruppo_documenti`. `caricagruppi` fills the list, bucketing names by first character into
' alphabetical groups and storing each record id in the item's second column. The delete handler
' reads that id to remove the group row and then set `id_gruppo` to 0 in the dependent table. Set
' `flag` and `categoria` before the form loads, because Load and the combo's change event both
' call `caricagruppi(flag)`.
Imports System.Deployment.Application
Imports ADODB
Imports WMPLib
Imports System.Data.OleDb

Public Class gestione_gruppi
    ''' <summary>
    ''' Selects the table set for loading and deleting; only "contenitori" and "documenti" are
    ''' matched anywhere in this class.
    ''' </summary>
    Public flag As String = ""
    ''' <summary>
    ''' Category text to preselect in the combo at load; `Len` returns 0 for Nothing, so an unset
    ''' value falls back to the first combo item.
    ''' </summary>
    Public categoria As String
    ''' <summary>
    ''' Escape closes the form; FormClosed below then hides it.
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from the database each time, so the items reflect the current combo text
    ''' and sort setting; the parameter shadows the field of the same name.
    ''' </summary>
    Public Sub caricagruppi(ByVal flag As String)
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            ListView1.Items.Clear()
            Dim group4 As New ListViewGroup("A/B/C/D/E")
            Dim group1 As New ListViewGroup("F/G/H/I/J/K/L/M")
            Dim group2 As New ListViewGroup("N/O/P/Q/R/S/T")
            Dim group3 As New ListViewGroup("U/V/W/X/Y/Z")
            Dim group5 As New ListViewGroup("0 a 9")
            Dim group9 As New ListViewGroup("VARI")
            ' Only group order follows the sort setting: "Crescente" runs A–E first and VARI last,
            ' anything else reverses it, while items inside a group keep the query's ascending
            ' name order.
            If principale.ordinamento1.Text = "Crescente" Then
                ListView1.Groups.Add(group4)
                ListView1.Groups.Add(group1)
                ListView1.Groups.Add(group2)
                ListView1.Groups.Add(group3)
                ListView1.Groups.Add(group5)
                ListView1.Groups.Add(group9)
            Else
                ListView1.Groups.Add(group9)
                ListView1.Groups.Add(group5)
                ListView1.Groups.Add(group3)
                ListView1.Groups.Add(group2)
                ListView1.Groups.Add(group1)
                ListView1.Groups.Add(group4)
            End If

            Dim stringa As String
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            If flag = "contenitori" Then
                ' Single quotes are doubled so the combo text stays one SQL literal, e.g.
                ' "Carpette" gives `where legame_gruppo ='Carpette'`.
                stringa = "Select * From gruppo_contenitori where legame_gruppo ='" + combo_categoria.Text.Replace("'", "''") + "' ORDER BY nomegruppo Asc"
            End If
            If flag = "documenti" Then
                stringa = "Select * From gruppo_documenti ORDER BY nomegruppo Asc"
            End If
            rs.Open(stringa, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do Until rs.EOF = True
                Dim mitem As ListViewItem
                ' Text is the group name with image index 0; the id goes in `SubItems(1)`, which
                ' the delete handler parses with CInt.
                mitem = Me.ListView1.Items.Add(rs.Fields("nomegruppo").Value, 0)
                mitem.SubItems.Add(rs.Fields("id").Value)
                Dim a As String
                a = (rs.Fields("nomegruppo").Value)
                ' Bucketing uses the upper-cased first character: "banca" goes to A/B/C/D/E, "3
                ' soci" to "0 a 9", and "_x" or an accented letter to VARI. An empty name makes
                ' `a(0)` throw, sending control to the catch block.
                If a(0).ToString().ToUpper() = "A" Or a(0).ToString().ToUpper() = "B" Or a(0).ToString().ToUpper() = "C" Or a(0).ToString().ToUpper() = "D" Or a(0).ToString().ToUpper() = "E" Then

                    group4.Items.Add(mitem)
                ElseIf a(0).ToString().ToUpper() = "F" Or a(0).ToString().ToUpper() = "G" Or a(0).ToString().ToUpper() = "H" Or a(0).ToString().ToUpper() = "I" Or a(0).ToString().ToUpper() = "J" Or a(0).ToString().ToUpper() = "K" Or a(0).ToString().ToUpper() = "L" Or a(0).ToString().ToUpper() = "M" Then
                    group1.Items.Add(mitem)
                ElseIf a(0).ToString().ToUpper() = "N" Or a(0).ToString().ToUpper() = "O" Or a(0).ToString().ToUpper() = "P" Or a(0).ToString().ToUpper() = "Q" Or a(0).ToString().ToUpper() = "R" Or a(0).ToString().ToUpper() = "S" Or a(0).ToString().ToUpper() = "T" Then
                    group2.Items.Add(mitem)
                ElseIf a(0).ToString().ToUpper() = "U" Or a(0).ToString().ToUpper() = "V" Or a(0).ToString().ToUpper() = "W" Or a(0).ToString().ToUpper() = "X" Or a(0).ToString().ToUpper() = "Y" Or a(0).ToString().ToUpper() = "Z" Then
                    group3.Items.Add(mitem)
                ElseIf IsNumeric(a(0).ToString()) Then
                    group5.Items.Add(mitem)
                Else
                    group9.Items.Add(mitem)

                End If
                ' Advance before the EOF test, or the loop never ends.
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()
        Catch ex As Exception
            ' `State` is a bit mask, so the open bit is tested before closing; either object may
            ' still be closed if the failure came early.
            If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then rs.Close()
            If (cn.State And ObjectStateEnum.adStateOpen) <> 0 Then cn.Close()
            ' Each error writes four log lines: two separators passed False and two user-tagged
            ' lines passed True, one with the message and one with the space-stripped stack trace.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + fennevia.principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + fennevia.principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance makes the next access create a fresh one, so the
            ' dialog never shows text left from an earlier error.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' The form is hidden on close, and any exception from hiding is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows `men_listview` only for a right button press over empty space; a press over an item
    ''' leaves menus to the MouseClick handler.
    ''' </summary>
    Private Sub txtIDOrdineAperto_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        Dim selectedTVItem As ListViewItem = Me.ListView1.GetItemAt(e.X, e.Y)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            If selectedTVItem Is Nothing Then
                Dim mousePosition As New Point()
                mousePosition.X = Control.MousePosition.X
                mousePosition.Y = Control.MousePosition.Y
                men_listview.Show(mousePosition.X, mousePosition.Y)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo before any load, because `caricagruppi` builds its "contenitori" filter from
    ''' the combo text.
    ''' </summary>
    Private Sub Crea_gruppi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = loading.Icon
        combo_categoria.Items.Add("Schermata Iniziale")
        combo_categoria.Items.Add("Carpette")
        combo_categoria.Items.Add("SottoCarpette")
        combo_categoria.Items.Add("Fascicoli")
        ' Selecting an item here can raise SelectedIndexChanged, which also loads the list before
        ' the explicit call below.
        If Len(categoria) < 2 Then
            combo_categoria.SelectedIndex = 0
        Else
            loading.Pausa(0)
            combo_categoria.Text = categoria
        End If


        caricagruppi(flag)

        ' `+ +35` is a unary plus, so each channel is the shared colour value plus 35, e.g. 200
        ' becomes 235; `FromArgb` throws if a sum exceeds 255.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + +35, loading.coloredue + +35, loading.coloretre + +35)
        bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + +35, loading.coloredue + +35, loading.coloretre + +35)
        Me.sopra1.BackColor = Color.FromArgb(loading.coloreuno + +35, loading.coloredue + +35, loading.coloretre + +35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12.0!, FontStyle.Regular)
        ' Integer division centres the title in its parent, e.g. parent 400 and label 120 wide
        ' gives Left 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)

        titolo_form.ForeColor = Color.White
    End Sub

    Private Sub Bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' A right click opens `ContextMenuStrip1` at the cursor's screen position, which holds the
    ''' edit and delete entries for the selected group.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = MouseButtons.Right Then
            Dim mousePosition As New Point()
            mousePosition.X = Control.MousePosition.X
            mousePosition.Y = Control.MousePosition.Y
            ContextMenuStrip1.Show(mousePosition.X, mousePosition.Y)
        End If
    End Sub

    ''' <summary>
    ''' Deletion reads the first selected item: column 0 is the name shown in the confirmation,
    ''' column 1 is the id used in every query.
    ''' </summary>
    Private Sub EliminaIlDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaIlDocumentoToolStripMenuItem.Click
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
        If DevComponents.DotNetBar.MessageBoxEx.Show("Sei sicuro di voler eliminare <b>" + ListView1.SelectedItems(0).SubItems(0).Text + "</b> ?!?", "Elimina l elemento selezionato.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Try
                cn.ConnectionString = loading.stringa_connect_db
                cn.Open()
                If flag = "contenitori" Then
                    ' A keyset cursor with optimistic locking lets `rs.Delete` work on the row
                    ' fetched by id.
                    rs.Open("Select * From gruppo_contenitori where id = " & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

                ElseIf flag = "documenti" Then
                    rs.Open("Select * From gruppo_documenti where id = " & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                End If

                rs.Delete()
                ' The log records the deleted group's id, not its name.
                loading.ScriviLogErroreData("  - Utente: " + fennevia.principale.label_txt_user.Text + "  GESTIONE GRUPPI ( " + flag + " ) :  Nominativo eliminato ' " + ListView1.SelectedItems(0).SubItems(1).Text + "'", True)
                rs.Close()
                ' The table is chosen from the current combo selection, the same one that filtered
                ' the list.
                If flag = "contenitori" Then
                    ' The dependent table comes from the combo text: "Schermata Iniziale" maps to
                    ' `categorie`, "Carpette" to `carpette`, "SottoCarpette" to `fascicolo`, and
                    ' "Fascicoli" and "SottoFascicoli" to `sottofascicolo`.
                    If combo_categoria.Text = "Schermata Iniziale" Then
                        rs.Open("Select * From categorie where id_gruppo=" & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                    If combo_categoria.Text = "Carpette" Then
                        rs.Open("Select * From carpette where id_gruppo=" & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                    If combo_categoria.Text = "SottoCarpette" Then
                        rs.Open("Select * From fascicolo where id_gruppo=" & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                    If combo_categoria.Text = "Fascicoli" Then
                        rs.Open("Select * From sottofascicolo where id_gruppo=" & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                    If combo_categoria.Text = "SottoFascicoli" Then
                        rs.Open("Select * From sottofascicolo where id_gruppo=" & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If

                ElseIf flag = "documenti" Then
                    ' For documents the combo is ignored and every `doc` row pointing at the group
                    ' is detached.
                    rs.Open("Select * From doc where id_gruppo=" & CInt(ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


                End If
                ' Each row that referenced the deleted group gets `id_gruppo` set to 0, so the
                ' rows stay but no longer belong to any group.
                Do Until rs.EOF = True
                    rs.Fields("id_gruppo").Value = 0              'elimino dalle categorie l'id del gruppo cancella
                    rs.Update()
                    rs.MoveNext()
                Loop
                rs.Close()
                cn.Close()
                ' The item is removed from the list directly rather than reloaded, then the main
                ' form refreshes its categories and reports completion.
                ListView1.SelectedItems(0).Remove()
                principale.caricacat()
                principale.operazioneconclusa()
            Catch ex As Exception
                ' A pending field edit is cancelled before closing, so the close call does not
                ' fail on an edit in progress.
                If (rs.State And ObjectStateEnum.adStateOpen) <> 0 Then
                    If rs.EditMode = EditModeEnum.adEditInProgress Then rs.CancelUpdate()
                    rs.Close()
                End If
                If (cn.State And ObjectStateEnum.adStateOpen) <> 0 Then cn.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + fennevia.principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + fennevia.principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
            End Try
        End If
    End Sub
    

    ''' <summary>
    ''' A freshly created add/edit dialog is opened in "add" mode; disposing the default instance
    ''' first resets any state left from earlier use.
    ''' </summary>
    Private Sub Bt_crea_Click(sender As Object, e As EventArgs) Handles bt_crea.Click
        fennevia.gestione_gruppi_add_edit.Dispose()
        fennevia.gestione_gruppi_add_edit.flag = "add"
        fennevia.gestione_gruppi_add_edit.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same dialog in "edit" mode, the same steps as a double-click on an item.
    ''' </summary>
    Private Sub ModificaIlGruppoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaIlGruppoToolStripMenuItem.Click
        fennevia.gestione_gruppi_add_edit.Dispose()
        fennevia.gestione_gruppi_add_edit.flag = "edit"
        fennevia.gestione_gruppi_add_edit.ShowDialog()
    End Sub

    Private Sub gestione_gruppi_KeyUp(sender As Object, e As KeyEventArgs) Handles MyBase.KeyUp

    End Sub

    ''' <summary>
    ''' Any category change reloads the list; with `flag` "documenti" the query ignores the combo,
    ''' so the result is the same.
    ''' </summary>
    Private Sub combo_categoria_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_categoria.SelectedIndexChanged
        caricagruppi(flag)
    End Sub

    ''' <summary>
    ''' Same steps as the create button: a fresh dialog in "add" mode.
    ''' </summary>
    Private Sub ToolStripMenuItem16_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem16.Click
        fennevia.gestione_gruppi_add_edit.Dispose()
        fennevia.gestione_gruppi_add_edit.flag = "add"
        fennevia.gestione_gruppi_add_edit.ShowDialog()
    End Sub

    ''' <summary>
    ''' A double-click opens the dialog in "edit" mode, like the context menu's edit entry.
    ''' </summary>
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        fennevia.gestione_gruppi_add_edit.Dispose()
        fennevia.gestione_gruppi_add_edit.flag = "edit"
        fennevia.gestione_gruppi_add_edit.ShowDialog()
    End Sub
End Class
