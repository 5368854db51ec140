''' <summary>
''' Creates a new group record or renames an existing one, with the mode taken from flag, which must
''' be set before the form is shown. On load it sets the title and, in edit mode, fills the name
''' from the item selected in gestione_gruppi.ListView1. On save it writes through ADODB to
''' gruppo_contenitori or gruppo_documenti, chosen by gestione_gruppi.flag. It then reloads the
''' group list in gestione_gruppi and, after a container edit, rebuilds the groups in principale.
''' </summary>
Public Class gestione_gruppi_add_edit
    ''' <summary>
    ''' Holds "add" or "edit". An empty value is saved like "add" but leaves the title text
    ''' unchanged on load.
    ''' </summary>
    Public flag As String = ""
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Gestione_gruppi_add_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = loading.Icon
        ' Lightens each theme channel by 35, so a base of 200 gives 235. Color.FromArgb rejects
        ' values above 255, so each base channel must be 220 or lower.
        Panel7.BackColor = Color.FromArgb((loading.coloreuno + 35), (loading.coloredue + 35), (loading.coloretre + 35))
        bt_crea.OnHovercolor = Color.FromArgb((loading.coloreuno + 35), (loading.coloredue + 35), (loading.coloretre + 35))
        If flag = "add" Then
            titolo_form.Text = "AGGIUNGI UN NUOVO GRUPPO"
        ElseIf flag = "edit" Then
            titolo_form.Text = "MODIFICA GRUPPO"
        End If
        If flag = "edit" Then
            ' Edit mode needs an item selected in gestione_gruppi.ListView1, or SelectedItems(0)
            ' throws.
            nomegruppo.Text = gestione_gruppi.ListView1.SelectedItems(0).Text
        End If

        sopra1.BackColor = Color.FromArgb((loading.coloreuno + 35), (loading.coloredue + 35), (loading.coloretre + 35))

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centring runs after the font change because the label's size depends on it. Integer
        ' division keeps the coordinates whole.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
    End Sub
    Private Sub Bt_crea_Click(sender As Object, e As EventArgs) Handles bt_crea.Click
        Dim adocn As New ADODB.Connection
        Try
            ' Names shorter than three characters are rejected. Disposing the default msg_show
            ' instance first makes the dialog fresh before it is filled.
            If Len(nomegruppo.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul titolo."
                msg_show.testo.Text = "Nome del gruppo non valido" & vbLf & "Si prega di verificare il nome del gruppo."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
            If Len(nomegruppo.Text) >= 3 Then
                adocn.ConnectionString = loading.stringa_connect_db
                adocn.Open()
                Dim adorc As New ADODB.Recordset
                ' The whole table is opened with a keyset cursor and optimistic locking so that
                ' AddNew and Update can write to it.
                If flag = "" Or flag = "add" Then
                    If gestione_gruppi.flag = "contenitori" Then
                        adorc.Open("gruppo_contenitori", adocn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                    If gestione_gruppi.flag = "documenti" Then
                        adorc.Open("gruppo_documenti", adocn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    End If
                ElseIf flag = "edit" And gestione_gruppi.flag = "contenitori" Then
                    ' The row id is read from the second column of the selected item, and CInt
                    ' throws if that text is not numeric.
                    adorc.Open("Select * From gruppo_contenitori where id=" & CInt(gestione_gruppi.ListView1.SelectedItems(0).SubItems(1).Text), adocn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                End If
                If flag = "" Or flag = "add" Then
                    adorc.AddNew()
                    ' A new group is linked to the category shown in gestione_gruppi's combo box.
                    adorc.Fields("legame_gruppo").Value = gestione_gruppi.combo_categoria.Text
                End If
                adorc.Fields("nomegruppo").Value = nomegruppo.Text
                adorc.Update()
                adorc.Close()
                adocn.Close()
                gestione_gruppi.caricagruppi(gestione_gruppi.flag)
                ' Renaming a container group also clears and reloads principale's group lists so
                ' the new name appears there.
                If flag = "edit" And gestione_gruppi.flag = "contenitori" Then
                    principale.ListView1.Groups.Clear()
                    principale.listagruppi.Clear()
                    principale.caricacat()
                End If
                principale.operazioneconclusa()
                ' Waits 1000 ms before the form closes.
                loading.Pausa(1000)
                Me.Close()
            End If
        Catch ex As Exception
            Try
                ' Closes the connection if it is still open. Errors from closing are ignored so
                ' the logging below still runs.
                If adocn.State <> ADODB.ObjectStateEnum.adStateClosed Then adocn.Close()
            Catch
            End Try
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' Spaces are removed from the stack trace before it is logged.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub Bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub nomegruppo_TextChanged(sender As Object, e As EventArgs)

    End Sub
End Class
