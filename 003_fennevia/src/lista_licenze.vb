' Fills a list view with the rows of the attivazione table, except the row whose id is 2, showing
' the activation code in the first column and the id in the second. Right-clicking the list opens
' a context menu. One menu item copies the selected code to the clipboard. The other asks for
' confirmation and then deletes the matching database row by id and removes it from the list. Each
' handler opens and closes its own ADODB connection from loading.stringa_connect_db, and delete
' failures are logged and shown in gestione_errore.
Imports System.Windows.forms
Imports System.data.oledb
Imports DevComponents.DotNetBar
Public Class lista_licenze
    Private Sub lista_licenze_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = principale.Icon
        ' Any existing version suffix is stripped before it is appended, so the title carries it
        ' once even if Text already had it.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        ' The form is kept topmost only while the list is being filled and is released at the end
        ' of Load.
        Me.TopMost = True
        Dim variabile_connessione As ADODB.Connection = New ADODB.Connection
        Dim variabile_Recordset1 As ADODB.Recordset = New ADODB.Recordset
        variabile_connessione.ConnectionString = loading.stringa_connect_db
        variabile_connessione.Open()

        Dim sql As String
        sql = "Select * From attivazione Where not id=2"
        ' ADO cursor type 1 is keyset and lock type 3 is optimistic, matching the open used for
        ' the delete.
        variabile_Recordset1.Open(sql, variabile_connessione, 1, 3)

        While Not variabile_Recordset1.EOF

            ' The id goes into subitem 1, which the delete handler reads back with CInt to find
            ' the row.
            Me.ListView1.Items.Add(variabile_Recordset1("codiceattivazione").Value).SubItems.Add(variabile_Recordset1("id").Value)
            variabile_Recordset1.MoveNext()
        End While
        variabile_Recordset1.Close()
        variabile_connessione.Close()
        Me.TopMost = False
    End Sub

    Sub ListView1ColumnClick0(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(Me.ListView1, e)
    End Sub

    Private Sub EliminaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaCarpettaToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        Dim nome_licenza As String = Me.ListView1.SelectedItems(0).Text

        Try

            ' Disposing the default instance makes the next access create a fresh dialog, so the
            ' si and no flags from an earlier use do not carry over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Elimina la licenza?"
            msg_show.testo.Text = "Sei sicuro di voler eliminare la licenza selezionata?!?  <b>" & Chr(10) & Me.ListView1.SelectedItems(0).SubItems(0).Text & "</b>"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = True
            msg_show.bt_annulla.Enabled = True
            msg_show.bt_ok.Visible = False

            msg_show.ShowDialog()

            ' Only si = 1 leads to a delete, so any other answer leaves the database and the list
            ' unchanged.
            If msg_show.no = 1 Then
                Exit Sub
            End If

            If msg_show.si = 1 Then
                'lo cancella
                Dim variabile_connessione As ADODB.Connection = New ADODB.Connection
                variabile_connessione.ConnectionString = loading.stringa_connect_db
                variabile_connessione.Open()

                Dim variabile_Recordset As ADODB.Recordset = New ADODB.Recordset


                ' The row is found by the id in the second column, and Delete removes only the
                ' current record of that result.
                variabile_Recordset.Open("Select * From attivazione where id = " & CInt(Me.ListView1.SelectedItems(0).SubItems(1).Text), variabile_connessione, 1, 3)
                variabile_Recordset.Delete(ADODB.AffectEnum.adAffectCurrent)
                variabile_Recordset.Close()
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Licenza eliminata '" & Me.ListView1.SelectedItems(0).SubItems(0).Text & "' ", True)

                ' The list item is removed only after the database delete and the log call have
                ' run, so a failure leaves it visible.
                Me.ListView1.SelectedItems(0).Remove()

                variabile_connessione.Close()

                principale.operazioneconclusa()

            End If



        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' Spaces are removed from the stack trace before it is logged, and the dialog below
            ' gets the same text.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()


        End Try
    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        Dim posizione As New Point
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            posizione.X = Control.MousePosition.X
            posizione.Y = Control.MousePosition.Y
            ' Control.MousePosition gives screen coordinates, so the menu opens at the cursor.
            menu.Show(posizione.X, posizione.Y)
        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub

    Private Sub RinominaCarpettaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RinominaCarpettaToolStripMenuItem.Click
        If Me.ListView1.SelectedItems.Count = 0 Then Exit Sub
        ' Only the first column, the activation code, is copied.
        My.Computer.Clipboard.SetText(Me.ListView1.SelectedItems(0).SubItems(0).Text)
        ' Style 64 shows the information icon.
        MsgBox("Copiato negli appunti", 64)
    End Sub
End Class
