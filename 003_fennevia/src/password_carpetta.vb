Imports ADODB
Public Class password_carpetta

    ''' <summary>
    ''' Mode selector for the whole form. Load reads it to lay out the fields, and Button1_Click
    ''' branches on it. It is declared as Object but is only ever compared with string literals.
    ''' </summary>
    Public page As Object
    ''' <summary>
    ''' Item id handed to the memo viewer as id_item in the "documentirecentimemo" and
    ''' "ricercadocmemo" modes. The "scorciatoia_documento_memo" mode does not pass it.
    ''' </summary>
    Public visualizzamemoid As Integer
    ''' <summary>
    ''' Read after the convalidapassword dialog returns. Only the value "pswaccettata" makes the
    ''' bt_recupero click refill the stored password. Nothing in this class resets it, so a value
    ''' stays until it is assigned again.
    ''' </summary>
    Public convalidapasswordadmin As String = ""
    ''' <summary>
    ''' One of two handlers on MyBase.FormClosed, so both run on close. This one only hides the form
    ''' and discards any exception from doing so.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Loads the categorie row whose id is the number in sub-item 1 of the first selected ListView
    ''' row. It decrypts that row's psw field with loading.Decrypt into the psw box, then tells the
    ''' user why the box was filled. It needs a selected row whose sub-item 1 parses with CInt,
    ''' otherwise it throws.
    ''' </summary>
    Private Sub richiamapswadmin()
        Dim cn As New Connection
        Dim rs As New Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        rs.Open("Select * From categorie where id =" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        psw.Text = loading.Decrypt(rs.Fields("psw").Value.ToString)
        rs.Update()
        rs.Close()
        cn.Close()

        ' Disposing the default form instance first means the next access to msg_show yields a
        ' fresh instance, so each dialog starts clean. The same pattern recurs for every msg_show,
        ' visualizza and visualizzamemo default instance below.
        msg_show.Dispose()
        msg_show.titolo.Text = "Rimozione Password"
        msg_show.testo.Text = "Essendo loggato con l'utente amministratore ti e' stata riprosta la password automaticamente."
        msg_show.icona = "informazione"
        msg_show.ShowDialog()

    End Sub
    ''' <summary>
    ''' Runs the permission gate before any layout work. A user without raccoglitori_modifica who is
    ''' neither "Programmatore" nor "Partner" gets an error, and the form closes without reaching
    ''' the code below.
    ''' </summary>
    Private Sub password_carpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = principale.Icon

        If login.raccoglitori_modifica = False Then
            If login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then


                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Me.Close()
                Exit Sub
            End If

        End If

        ' Lightens the theme color by 35 per channel, for example (40, 60, 80) becomes (75, 95,
        ' 115). Color.FromArgb throws if any loading channel is above 220, because the sum would
        ' pass 255.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Button1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        ' Every mode except "aggiungipassword" disables the second box here. "modificiapassword"
        ' re-enables it a few lines below, so for that mode the later assignment wins.
        If Not page = "aggiungipassword" Then

            ripetipsw.Enabled = False
        Else
            testosecondatxt.Text = "Ripeti"

        End If
        If page = "modificiapassword" Then
            testosecondatxt.Text = "Nuova Password"
            ripetipsw.Enabled = True
            bt_recupero.Visible = True
        End If
        If page = "eliminapassword" Then
            testosecondatxt.Text = ""
            ripetipsw.Enabled = False
            bt_recupero.Visible = True
            ' When removing a password as "Programmatore" or "Partner", the stored password is
            ' decrypted and pre-filled, so these users never have to type it.
            If principale.label_txt_user.Text = "Programmatore" Or principale.label_txt_user.Text = "Partner" Then
                richiamapswadmin()
            End If
        End If
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)


        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centers the title with integer division. With a parent width of 400 and a label width of
        ' 120, Left becomes 200 - 60 = 140.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White
    End Sub




    ''' <summary>
    ''' Each branch checks its input first. On failure it shows an error and exits, leaving this
    ''' form open so the user can retry. Most branches read the first selected ListView row, so a
    ''' row must be selected.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If page = "sbloccacarpetta" Then
            ' Sub-item 2 holds the already-encrypted password. The typed text is encrypted and
            ' compared with it, which only matches if loading.Crypt returns the same output for
            ' the same input.
            If principale.ListView1.SelectedItems(0).SubItems(2).Text <> loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub

            End If

            ' Records the id of the folder just unlocked on the main form before it refreshes.
            principale.controllopassword = principale.ListView1.SelectedItems(0).SubItems(1).Text
            principale.operazioneconclusa()
            msg_show.Dispose()

            msg_show.titolo.Text = "Password."
            msg_show.testo.Text = "La password è stata accettata, adesso puoi eliminare la carpetta."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()

            loading.Pausa(900)
            Me.Close()


        ElseIf page = "aggiungipassword" Then
            ' The match check runs before the length check, so a short mismatched pair reports the
            ' mismatch first.
            If psw.Text <> ripetipsw.Text Then

                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Le password non coincidono."
                msg_show.icona = "errore"
                msg_show.ShowDialog()



                Exit Sub

            End If
            ' Minimum length is three characters: "ab" is rejected and "abc" is accepted.
            If Len(psw.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password è troppo corta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub

            End If

            Dim cn As New Connection
            Dim rs As New Recordset
            cn.ConnectionString = loading.stringa_connect_db

            cn.Open()
            ' A keyset cursor with optimistic locking makes the recordset editable, so assigning
            ' the field and calling Update writes it back to the row with this id.
            rs.Open("Select * From categorie where id =" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            rs.Fields("psw").Value = loading.Crypt(psw.Text)
            rs.Update()
            rs.Close()
            cn.Close()
            loading.Pausa(900)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Carpetta '" & principale.ListView1.SelectedItems(0).SubItems(0).Text & "' protetta con password ", True)
            ' The list row gets the same encrypted value, so later checks in this form see the new
            ' password without reloading from the database.
            principale.ListView1.SelectedItems(0).SubItems(2).Text = loading.Crypt(psw.Text)
            loading.Pausa(900)
            principale.operazioneconclusa()

            Me.Close()


        ElseIf page = "modificiapassword" Then
            ' In this mode psw holds the old password and ripetipsw holds the new one. Both must
            ' be at least three characters before the old one is verified.
            If Len(psw.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La vecchia password è troppo corta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()


                Exit Sub

            End If
            If Len(ripetipsw.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Le nuova password è troppo corta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()


                Exit Sub

            End If
            If loading.Crypt(psw.Text) <> principale.ListView1.SelectedItems(0).SubItems(2).Text Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La vecchia password non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()


                Exit Sub

            End If

            Dim cn As New Connection
            Dim rs As New Recordset
            cn.ConnectionString = loading.stringa_connect_db

            cn.Open()
            rs.Open("Select * From categorie where id =" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' The new password comes from ripetipsw alone. This mode has no second confirmation
            ' box.
            rs.Fields("psw").Value = loading.Crypt(ripetipsw.Text)
            rs.Update()
            rs.Close()
            cn.Close()
            loading.Pausa(900)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Carpetta '" & principale.ListView1.SelectedItems(0).SubItems(0).Text & "' la password è stata modificata. ", True)
            principale.ListView1.SelectedItems(0).SubItems(2).Text = loading.Crypt(ripetipsw.Text)
            loading.Pausa(900)
            principale.operazioneconclusa()

            Me.Close()


        ElseIf page = "eliminapassword" Then
            ' Both the length check and the match check show the same message, so the user cannot
            ' tell which one failed.
            If Len(psw.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
            If loading.Crypt(psw.Text) <> principale.ListView1.SelectedItems(0).SubItems(2).Text Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()


                Exit Sub

            End If

            Dim cn As New Connection
            Dim rs As New Recordset
            cn.ConnectionString = loading.stringa_connect_db

            cn.Open()
            rs.Open("Select * From categorie where id =" & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' An empty psw marks the folder as unprotected. The list row's sub-item 2 is cleared
            ' to match.
            rs.Fields("psw").Value = ""
            rs.Update()
            rs.Close()
            cn.Close()
            loading.Pausa(900)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Carpetta '" & principale.ListView1.SelectedItems(0).SubItems(0).Text & "' la password è stata modificata. ", True)
            principale.ListView1.SelectedItems(0).SubItems(2).Text = ""
            loading.Pausa(900)
            principale.operazioneconclusa()
            Me.Close()


        ElseIf page = "documentirecenti" Then
            ' This mode checks against principale.protezione, not the selected folder row. On
            ' success the form is only hidden, and the document viewer opens modally on its
            ' "recent" page.
            If principale.protezione <> loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub
            End If
            Me.Visible = False
            visualizza.Dispose()
            visualizza.page = "recent"
            visualizza.ShowDialog()


        ElseIf page = "documentirecentimemo" Then
            If principale.protezione <> loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub
            End If
            Me.Visible = False

            ' A new viewer instance is created instead of the default one. It inherits this form's
            ' MdiParent and is shown non-modally, so Show returns at once and the 9000 ms pause
            ' follows.
            Dim finestra As New visualizzamemo

            finestra.MdiParent = MdiParent
            finestra.id_item = visualizzamemoid
            finestra.page = "recenti"
            finestra.Show()
            loading.Pausa(9000)


        ElseIf page = "ricercadocmemo" Then
            ' The search modes compare against cercadoc.protezione instead of the main form's
            ' value.
            If Not cercadoc.protezione = loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub
            End If
            Me.Visible = False
            visualizzamemo.Dispose()
            visualizzamemo.page = "cercadoc"
            visualizzamemo.id_item = visualizzamemoid
            visualizzamemo.ShowDialog()

        ElseIf page = "ricercadoc" Then
            If Not cercadoc.protezione = loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()

                Exit Sub
            End If
            Me.Visible = False
            visualizza.Dispose()
            visualizza.page = "cercadoc"
            visualizza.ShowDialog()

        ElseIf page = "scorciatoia_documento" Then
            If principale.protezione <> loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
            Me.Visible = False
            visualizza.Dispose()
            visualizza.page = "scorciatoia_documento"
            visualizza.ShowDialog()

        ElseIf page = "scorciatoia_documento_memo" Then
            If principale.protezione <> loading.Crypt(psw.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password inserita non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If
            Me.Visible = False
            ' Like the recent-memo mode, but it sets no id_item, so the viewer gets only the page
            ' name.
            Dim finestra As New visualizzamemo

            finestra.MdiParent = MdiParent
            finestra.page = "scorciatoia_documento_memo"
            finestra.Show()


        Else
            ' The default mode opens a protected folder. If the comparison throws, the message is
            ' shown in a box and execution carries on to the lines after the Try.
            Try
                If principale.ListView1.SelectedItems(0).SubItems(2).Text <> loading.Crypt(psw.Text) Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "La password inserita non è corretta."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()

                    Exit Sub
                Else
                    ' principale.flag is set to 1 only when the typed password matches.
                    principale.flag = 1
                End If


            Catch ex As Exception
                MsgBox(ex.Message)

            End Try
            principale.appoggiocategoria = principale.ListView1.SelectedItems(0).Text

            principale.appoggio_idcarpetta = principale.ListView1.SelectedItems(0).SubItems(1).Text

            ' The label ends up as the folder name in parentheses, for example " ( Fatture )".
            principale.nomecarpetta.Text = ""
            principale.nomecarpetta.Text += " ( " & principale.appoggiocategoria & " )"

            principale.ordinamento.Enabled = True
            principale.ordinamento1.Enabled = True
            ' The category name, folder id, label and sort controls are all updated before the
            ' main form's document list is reloaded.
            principale.visualizzadocumenti()
            Me.Close()


        End If

    End Sub

    ''' <summary>
    ''' This has no Handles clause, so this declaration binds it to no event.
    ''' </summary>
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub



    ''' <summary>
    ''' Second FormClosed handler. It hides and disposes the form, so the next access to the default
    ''' instance creates a new one with page and the other fields reset.
    ''' </summary>
    Private Sub password_carpetta_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Hide()
        MyBase.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handles bt_recupero, which Load shows only in the modify and remove modes. It opens the
    ''' validation dialog modally with flag "resetpswcarpetta". When the dialog returns, it refills
    ''' the stored password if convalidapasswordadmin equals "pswaccettata".
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles bt_recupero.Click
        convalidapassword.Dispose()
        convalidapassword.flag = "resetpswcarpetta"
        convalidapassword.ShowDialog()
        If convalidapasswordadmin = "pswaccettata" Then
            richiamapswadmin()

        End If

    End Sub
End Class
