''' <summary>
''' Dialog that moves the documents of the fascicolo selected in visualizza_sottocarpette under a
''' carpetta chosen from a combo. It turns that fascicolo into a new carpette row and each of its
''' sottofascicoli into a new fascicolo row. Load checks permissions, fills the combo through
''' caricacat and shows the fascicolo name. On OK, creacategorie reads the affected doc rows into
''' lista_iniziale and builds lista_finale with the new ids, creating each new row once and caching
''' it in the two dictionaries; bt_ok_Click then rewrites each doc row from lista_finale and deletes
''' the old fascicolo and sottofascicolo rows. The selection in visualizza_sottocarpette must not
''' change until the click ends, because creacategorie and the final refresh both read
''' SelectedItems(0).
''' </summary>
Public Class converti_fascicolo_in_sottocarpetta
    ''' <summary>
    ''' Id of the target carpetta from the combo. creacategorie sets it before calling
    ''' creasottocarpetta, which stores it as id_categoria of each new carpette row.
    ''' </summary>
    Dim idnuovodellacarpetta As Integer = 0
    ''' <summary>
    ''' Maps an original fascicolo id to the id of the carpette row created for it, so documents
    ''' sharing a fascicolo get one new row, not one each.
    ''' </summary>
    Dim listasottocarpette As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Maps an original sottofascicolo id to the id of the fascicolo row created for it, with the
    ''' same one-row-per-id reuse.
    ''' </summary>
    Dim listafascicolo As New Dictionary(Of Integer, Integer)

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' The form is only hidden as it closes, so the default instance can be shown again
            ' from elsewhere.
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub converti_fascicolo_in_sottocarpetta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Access needs the raccoglitori_modifica right unless the user id is "Programmatore";
        ' otherwise the error box is shown and the form closes before any styling or data loading.
        If Not login.raccoglitori_modifica AndAlso login.txt_idutente.Text <> "Programmatore" Then
            ' Disposing the default msg_show instance first makes the next access create a fresh
            ' form, so no text from an earlier message carries over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Close()
            ' Close inside Load does not stop the handler, so Exit Sub is needed to skip the rest.
            Exit Sub
        End If
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost on and straight off brings the window to the front once without keeping
        ' it above other windows.
        TopMost = True
        TopMost = False
        Icon = loading.Icon
        ' Each theme component is lightened by 35. A component above 220 would go past 255 and
        ' make FromArgb throw; e.g. 40, 60, 80 gives 75, 95, 115.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_ok.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        caricacat()
        ' Needs a selected row in visualizza_sottocarpette, or indexing SelectedItems(0) throws.
        nome_fascicolo.Text = visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(0).Text
        carpette.Text = principale.appoggiocategoria

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centers the title in its parent with integer division: a 300 px parent and a 100 px
        ' label give Left = 150 - 50 = 100.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

        ' Puts the close button 8 px from the right edge: a 400 px parent and a 24 px button give
        ' Left = 368.
        bt_chiudi.Left = bt_chiudi.Parent.Width - 8 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 3
    End Sub

    Sub chiudi_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form, which through FormClosed only hides it.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Sub caricacat()
        Try
            Dim conn As ADODB.Connection
            conn = New ADODB.Connection()
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim r As ADODB.Recordset
            r = New ADODB.Recordset
            Dim stringa As String
            ' The two special categories are left out of the combo, so they can never be the
            ' target of a conversion.
            stringa = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            r.Open(stringa, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While Not r.EOF
                ' Each combo item carries the category id and name; creacategorie later reads the
                ' id back as cb.Value.
                carpette.Items.Add(New inseriscidocumenti.ExtendComboBox(r.Fields("id").Value, r.Fields("categorie").Value))
                r.MoveNext()
            Loop
            r.Close()
            conn.Close()
            Try
                ' An empty current category, or one missing from the list, falls back to the first
                ' item, keeping SelectedItem set for creacategorie.
                If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                    carpette.SelectedIndex = 0
                Else
                    carpette.Text = principale.appoggiocategoria
                End If
                If principale.appoggiocategoria = "Memo" Then
                    carpette.Text = "Memo"
                End If
            Catch ex As Exception
                ' Selection errors are only logged, not shown, because the list itself has already
                ' loaded.
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
            End Try
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Adds a carpette row for a former fascicolo and returns its new id. An empty icon is stored
    ''' as 0. The row is filed under the category in idnuovodellacarpetta, which the caller must set
    ''' beforehand.
    ''' </summary>
    Function creasottocarpetta(ByVal titolonuovo As String, ByVal iconanuova As String, ByVal categoria As String) As Integer
        Dim connessione As New ADODB.Connection
        Dim recordset As New ADODB.RecordsetClass
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        recordset.Open("carpette", connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        recordset.AddNew()
        recordset.Fields("nomecarpetta").Value = titolonuovo
        If iconanuova = "" Then
            iconanuova = 0
        End If
        recordset.Fields("icona").Value = iconanuova
        recordset.Fields("id_gruppo").Value = 0
        recordset.Fields("id_categoria").Value = idnuovodellacarpetta
        recordset.Fields("categorie").Value = categoria
        recordset.Update()
        ' The new id is read back from the row just added.
        Dim y As Object = recordset.Fields("id").Value
        recordset.Close()
        Return y
    End Function

    ''' <summary>
    ''' Adds a fascicolo row for a former sottofascicolo, linked through id_associato to the
    ''' carpette row made for its parent, and returns the new id.
    ''' </summary>
    Function creafascicolo(ByVal titolonuovo As String, ByVal iconanuova As String, ByVal idsottocarpetta As String) As Integer
        Dim connessione As New ADODB.Connection
        Dim recordset As New ADODB.RecordsetClass
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        recordset.Open("fascicolo", connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        recordset.AddNew()
        recordset.Fields("nomefascicolo").Value = titolonuovo
        If iconanuova = "" Then
            iconanuova = 0
        End If
        recordset.Fields("icona").Value = iconanuova
        recordset.Fields("id_gruppo").Value = 0
        recordset.Fields("id_associato").Value = idsottocarpetta
        recordset.Update()
        ' The new id is read back from the row just added.
        Dim y As Object = recordset.Fields("id").Value
        recordset.Close()
        Return y
    End Function

    ''' <summary>
    ''' Adds a categorie row with the given name and icon (0 when empty) and returns its new id.
    ''' </summary>
    Function creacarpetta(ByVal titolonuovo As String, ByVal iconanuova As String) As Integer
        Dim connessione As New ADODB.Connection
        Dim recordset As New ADODB.RecordsetClass
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        recordset.Open("categorie", connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        recordset.AddNew()
        recordset.Fields("categorie").Value = titolonuovo
        If iconanuova = "" Then
            iconanuova = 0
        End If
        recordset.Fields("icona").Value = iconanuova
        recordset.Fields("id_gruppo").Value = 0
        recordset.Update()
        ' The new id is read back from the row just added.
        Dim y As Object = recordset.Fields("id").Value
        recordset.Close()
        Return y
    End Function

    ''' <summary>
    ''' Reads the icona of the row with this id from the named table. With no matching row, reading
    ''' the field at EOF raises an ADO error, which goes to the caller's handler.
    ''' </summary>
    Function ricavaicona(ByVal nometabella As String, ByVal id As Integer) As String
        Dim connessione As New ADODB.Connection
        Dim recordset As New ADODB.RecordsetClass
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        recordset.Open("Select * From " & nometabella & " where id=" & id, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Dim y As Object = recordset.Fields("icona").Value
        recordset.Close()
        connessione.Close()
        Return y
    End Function

    Sub creacategorie()
        Dim connessione As New ADODB.Connection
        connessione.ConnectionString = loading.stringa_connect_db
        connessione.Open()
        Dim recordset As New ADODB.Recordset
        ' Picks every document filed under the selected fascicolo, whose id sits in SubItems(3) of
        ' the selection in visualizza_sottocarpette.
        recordset.Open("Select * From doc where CInt(id_fascicolo)  = " & CInt(visualizza_sottocarpette.ListView1.SelectedItems(0).SubItems(3).Text), connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Do While recordset.EOF = False
            ' lista_iniziale columns are 0 id, 1 descrizione, 2 id_associato, 3 id_fascicolo, 4
            ' id_sottofascicolo, then the icons of carpette, fascicolo and sottofascicolo.
            Dim MyItem As ListViewItem = lista_iniziale.Items.Add(recordset.Fields("id").Value)

            MyItem.SubItems.Add(recordset.Fields("descrizione").Value)
            MyItem.SubItems.Add(recordset.Fields("id_associato").Value)
            MyItem.SubItems.Add(recordset.Fields("id_fascicolo").Value)
            MyItem.SubItems.Add(recordset.Fields("id_sottofascicolo").Value)
            ' Icon columns are added only for ids that are set (above 0). The loop below reads
            ' SubItems(6) and (7) as the fascicolo and sottofascicolo icons, which holds only when
            ' all three ids were present.
            If Len(recordset.Fields("id_associato").Value) > 0 Then
                MyItem.SubItems.Add(ricavaicona("carpette", recordset.Fields("id_associato").Value))
            End If
            If recordset.Fields("id_fascicolo").Value > 0 Then
                MyItem.SubItems.Add(ricavaicona("fascicolo", recordset.Fields("id_fascicolo").Value))
            End If
            If recordset.Fields("id_sottofascicolo").Value > 0 Then
                MyItem.SubItems.Add(ricavaicona("sottofascicolo", recordset.Fields("id_sottofascicolo").Value))
            End If
            recordset.MoveNext()
        Loop
        recordset.Close()
        ' lista_finale columns are 0 doc id, 1 descrizione, 2 target carpetta id, 3 new carpette
        ' id, 4 new fascicolo id. Example: three documents in fascicolo 12, two with
        ' sottofascicolo 5 and one with 0. The first creates carpette row 40 (12→40) and fascicolo
        ' row 77 (5→77). The second reuses 40 and 77. The third gets 40 and 0.
        For indice As Integer = 0 To lista_iniziale.Items.Count - 1
            Dim MyItem As ListViewItem = lista_finale.Items.Add(lista_iniziale.Items(indice).SubItems(0).Text)
            MyItem.SubItems.Add(lista_iniziale.Items(indice).SubItems(1).Text)

            Dim cb As inseriscidocumenti.ExtendComboBox = carpette.SelectedItem

            MyItem.SubItems.Add(cb.Value)
            ' Must be set before creasottocarpetta runs below, since that function reads this
            ' field instead of taking a parameter.
            idnuovodellacarpetta = cb.Value

            If lista_iniziale.Items(indice).SubItems(3).Text > 0 And lista_iniziale.Items(indice).SubItems(3).Text <> "" Then
                ' The dictionary keys are Integer, so the text id is converted and "12" finds the
                ' entry stored for 12.
                If listasottocarpette.ContainsKey(lista_iniziale.Items(indice).SubItems(3).Text) = True Then
                    MyItem.SubItems.Add(listasottocarpette.Item(lista_iniziale.Items(indice).SubItems(3).Text))
                Else
                    ' The new carpette row takes the original fascicolo's name and its icon from
                    ' column 6, and is filed under the chosen category.
                    Dim id As Integer = creasottocarpetta(principale.restituiscinomefascicolo(lista_iniziale.Items(indice).SubItems(3).Text), lista_iniziale.Items(indice).SubItems(6).Text, carpette.Text)
                    MyItem.SubItems.Add(id)
                    listasottocarpette.Add(lista_iniziale.Items(indice).SubItems(3).Text, id)
                End If
            Else
                MyItem.SubItems.Add(0)
            End If

            If CInt(lista_iniziale.Items(indice).SubItems(4).Text) > 0 And Len(lista_iniziale.Items(indice).SubItems(4).Text) > 0 Then
                If listafascicolo.ContainsKey(lista_iniziale.Items(indice).SubItems(4).Text) = True Then
                    MyItem.SubItems.Add(listafascicolo.Item(lista_iniziale.Items(indice).SubItems(4).Text))
                Else
                    ' The new fascicolo row takes the sottofascicolo's name and its icon from
                    ' column 7, and is tied to the carpette id created for this document's
                    ' fascicolo.
                    Dim id2 As Integer = creafascicolo(principale.restituiscinomesottofascicolo(lista_iniziale.Items(indice).SubItems(4).Text), lista_iniziale.Items(indice).SubItems(7).Text, listasottocarpette.Item(lista_iniziale.Items(indice).SubItems(3).Text))
                    MyItem.SubItems.Add(id2)
                    listafascicolo.Add(lista_iniziale.Items(indice).SubItems(4).Text, id2)
                End If
            Else
                MyItem.SubItems.Add(0)
            End If
        Next
        connessione.Close()
    End Sub

    Private Sub bt_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_ok.Click
        Try
            ' creacategorie runs first and creates all the new rows; the loops below only update
            ' and delete.
            attendere.Show()
            creacategorie()

            Dim connessione As New ADODB.Connection
            connessione.ConnectionString = loading.stringa_connect_db
            connessione.Open()
            Dim rs As New ADODB.Recordset

            For i = 0 To lista_finale.Items.Count - 1
                rs.Open("Select * From doc where id=" & CInt(lista_finale.Items(i).SubItems(0).Text), connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Do While rs.EOF = False
                    ' Memo documents keep their category and record the chosen carpetta in the
                    ' legame_memo fields; all others are moved into it.
                    If rs.Fields("categorie").Value = "Memo" Then
                        rs.Fields("legame_memo").Value = carpette.Text
                        rs.Fields("id_legame_memo").Value = lista_finale.Items(i).SubItems(2).Text
                    Else
                        rs.Fields("categorie").Value = carpette.Text
                        rs.Fields("id_carpetta").Value = lista_finale.Items(i).SubItems(2).Text
                    End If

                    rs.Fields("id_associato").Value = lista_finale.Items(i).SubItems(3).Text
                    rs.Fields("id_fascicolo").Value = lista_finale.Items(i).SubItems(4).Text
                    ' The sottofascicolo level is cleared because it now lives one level up, as
                    ' the new fascicolo.
                    rs.Fields("id_sottofascicolo").Value = "0"
                    rs.Update()
                    rs.MoveNext()
                Loop
                rs.Close()
                loading.Pausa(0)
            Next
            Try
                ' Deletes the old fascicolo and sottofascicolo row for each document. Repeated ids
                ' just find nothing after the first delete. Any error here is swallowed, leaving
                ' the remaining rows in place while the document updates above stay saved.
                For i = 0 To lista_iniziale.Items.Count - 1
                    rs.Open("Select * From fascicolo where id= " & CInt(lista_iniziale.Items(i).SubItems(3).Text), connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs.EOF = False
                        rs.Delete(1)
                        rs.MoveNext()
                    Loop
                    rs.Close()
                    rs.Open("Select * From sottofascicolo where id= " & CInt(lista_iniziale.Items(i).SubItems(4).Text), connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs.EOF = False
                        rs.Delete(1)
                        rs.MoveNext()
                    Loop
                    rs.Close()
                Next
            Catch ex As Exception
            End Try

            connessione.Close()

            loading.Pausa(9000)
            ' The moved fascicolo is removed from the caller's list only now, after everything
            ' that read SelectedItems(0) has run; the views are then reloaded.
            visualizza_sottocarpette.ListView1.SelectedItems(0).Remove()
            visualizza_sottocarpette.caricadocumenti()
            principale.visualizzadocumenti()
            loading.Pausa(9000)
            principale.operazioneconclusa()
            loading.Pausa(9000)
            Me.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Stores the cursor offset inside the form so dragging keeps it fixed: cursor X 500
            ' with the form at 420 gives 80.
            mouse_premuto = True
            mousex = Cursor.Position.X - Me.Left
            mousey = Cursor.Position.Y - Me.Top
        End If
    End Sub

    ''' <summary>
    ''' Drag state shared by the three mouse handlers; mousex and mousey hold the offset taken on
    ''' MouseDown.
    ''' </summary>
    Dim mouse_premuto As Boolean, mousex, mousey As Integer

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If mouse_premuto = True Then
            ' Moves the form so the stored offset is kept: with offset 80 and cursor X 600, Left
            ' becomes 520.
            Me.Top = Cursor.Position.Y - mousey
            Me.Left = Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        mouse_premuto = False
    End Sub
    Private Sub fascicolo_iniziale_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles nome_fascicolo.KeyPress
        ' Each keystroke in the name box is passed with its event args to
        ' loading.controllo_inserimento.
        loading.controllo_inserimento(e)
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
End Class
