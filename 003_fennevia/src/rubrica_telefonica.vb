' Shows the address book kept in the rubrica_email table in a grouped ListView, filtered by the
' search box. From it the user can add, edit and delete contacts, export the list to PDF or print
' it. Load checks the user's rights and the activation, sizes the window and calls caricarubrica;
' the search and reset buttons rerun the same method. eliminaelemento and edit act on the first
' selected row and take the record id from its SubItems(2). creadocumento writes the listed rows
' to stampa.pdf in a per-user temp folder, and the export and print handlers call it first and
' then use that file.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ADODB
Public Class rubrica_telefonica
    ''' <summary>
    ''' Untyped value set by the caller; when it equals "inviomail", a left double click copies the
    ''' contact's email into gestione_mail and closes the form instead of opening the editor.
    ''' </summary>
    Public page
    ''' <summary>
    ''' Untyped; when it equals "1" the "inviomail" double-click path is skipped. With page =
    ''' "inviomail" and flag = "1" a double click does nothing, because the edit branch also
    ''' requires page not to be "inviomail".
    ''' </summary>
    Public flag
    ''' <summary>
    ''' Counts contacts added through ButtonItem2. The 1st and 2nd adds only increment it; the 3rd
    ''' makes it 3 (&gt; 2), which runs the activation check when not activated and resets it to 0.
    ''' </summary>
    Public falg_versione_trial As Integer = 0
    ''' <summary>
    ''' Hides the form through the base class on close; any exception is swallowed so closing never
    ''' raises from this handler.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            MyBase.Hide()
        Catch ex As Exception

        End Try



    End Sub
  
    ''' <summary>
    ''' Takes the base CreateParams and ORs &amp;H20000 into its ClassStyle, keeping every other
    ''' style bit; Windows reads these values when the window handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cParms As CreateParams = MyBase.CreateParams
            cParms.ClassStyle = cParms.ClassStyle Or &H20000
            Return cParms
        End Get
    End Property
    ''' <summary>
    ''' Runs the rights check before anything else, so a refused user never reaches the activation
    ''' check, the sizing or the database load.
    ''' </summary>
    Private Sub rubrica_telefonica_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '### CONTROLLO DIRITTI UTENTE
        If login.accesso_rubrica = False Then
            ' These two user ids bypass the rights flag and jump straight to prosegui_apertura,
            ' past the error message.
            If login.txt_idutente.Text = "Programmatore" Or login.txt_idutente.Text = "Partner" Then GoTo prosegui_apertura
            ' Disposing the default instance first means the next access builds a new msg_show, so
            ' the title, text and buttons of an earlier message do not carry over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            ' Close alone would not stop the handler; Exit Sub keeps the rest of Load from running
            ' for a refused user.
            Me.Close()
            Exit Sub
        End If

prosegui_apertura:

        '### Verifica attivazione programma
        If principale.verificaattivazione = "no" Then
            ' Only when principale.verificaattivazione is "no"; with 20 or more contacts this can
            ' show the donation splash before the form appears.
            Call controlloattivazione()
        End If

        ' Double buffering reduces flicker while the form repaints.
        Me.DoubleBuffered = True

        ' ### DIMENSIONI FINESTRA ###
        Me.Icon = principale.Icon
        ' Setting TopMost on and straight off brings the window to the front once without leaving
        ' it above other windows.
        Me.TopMost = True
        Me.TopMost = False
        ' The old version suffix is stripped before it is appended, so the title never carries it
        ' twice. "Fennevia - Software Documentale - v.X" stays unchanged.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        ' The FileVersion of the running executable is appended to the title.
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        barra.BackgroundImage = ImmagineDaFile(Application.StartupPath & "\icon\icone_grandi\logo_rubrica.png")
        ' Screens wider than 1600 pixels get the 1080x740 size. A 1920-wide screen takes this
        ' branch; a screen exactly 1600 wide gets 910x700.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
            Me.Size = New Size(1080, 740)
        Else
            Me.Size = New Size(910, 700)
        End If

        loading.Pausa(0)
        '###CARICA RUBRICA
        Call caricarubrica()
        '##### NASCONDE PULSANTI
        bt_reset.Visible = False
    End Sub
    ''' <summary>
    ''' Counts the rows of rubrica_email and, with 20 or more, shows splashdonazione with conta set
    ''' to the count divided by 5. Errors are only logged, with no dialog, so opening or adding a
    ''' contact continues either way.
    ''' </summary>
    Sub controlloattivazione()
        Try
            Dim conta As Integer

            Dim conn_db As New ADODB.Connection
            Dim rs_db As New ADODB.Recordset
            conn_db.ConnectionString = loading.stringa_connect_db
            conn_db.Open()
            Dim query As String
            query = "Select COUNT(*) as TotalRecords From rubrica_email"
            rs_db.Open(query, conn_db, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' COUNT(*) returns a single row, so the current record is the only one to read.
            conta = CType(rs_db.Fields("TotalRecords").Value, Integer)

            If conta >= 20 Then
                splashdonazione.Dispose()
                ' The division gives a Double that is converted to Integer with rounding. For
                ' example, 37 rows give 7.4, so conta is 7; 38 rows give 7.6, so conta is 8.
                splashdonazione.conta = CType(rs_db.Fields("TotalRecords").Value, Integer) / 5
                splashdonazione.ShowDialog()
            End If

            rs_db.Close()
            conn_db.Close()

        Catch ex As Exception
            ' Closes the wait form in case a caller left it open before the failure.
            attendere.Close()

            ' Each error is logged as a separator line, the message, the stack trace with all
            ' spaces removed, and a closing separator. The separators are passed False and the
            ' message lines True.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

        End Try
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Sorting on a column header is handled entirely by loading.ordina_listview.
    ''' </summary>
    Sub ListView1ColumnClick0(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        loading.ordina_listview(ListView1, e)
    End Sub
    ''' <summary>
    ''' Rebuilds the list from the database: it clears the items, creates six first-character
    ''' groups, runs the filtered query, fills the rows, stripes alternate rows and updates the
    ''' count label. attendere stays visible until the Finally block.
    ''' </summary>
    Sub caricarubrica()
        Dim conn_db As New ADODB.Connection
        Dim rs_db As New ADODB.Recordset
        Try
            attendere.Show()
            '### RIMUOVE ELEMENTI LISTVIEW
            Me.ListView1.Items.Clear()

            '###  RAGGRUPPA IN ORDINE
            Dim grupAa As New ListViewGroup("A/B/C/D/E")
            ' The groups are ranges of the first character of nome_cognome: A-E, F-M, N-T, U-Z,
            ' digits, and everything else in VARI.
            Dim grupBb As New ListViewGroup("F/G/H/I/J/K/L/M")
            Dim grupCc As New ListViewGroup("N/O/P/Q/R/S/T")
            Dim grupDd As New ListViewGroup("U/V/W/X/Y/Z")
            Dim grupEe As New ListViewGroup("0 a 9")
            Dim grupFf As New ListViewGroup("VARI")
            '####CRESCENTE
            If principale.ordinamento1.Text = "Crescente" Then
                'CRESCENTE
                ListView1.Groups.Add(grupAa)
                ' The order of Groups.Add sets the on-screen order of the groups: "Crescente"
                ' lists A-E first, and any other setting lists VARI first.
                ListView1.Groups.Add(grupBb)
                ListView1.Groups.Add(grupCc)
                ListView1.Groups.Add(grupDd)
                ListView1.Groups.Add(grupEe)
                ListView1.Groups.Add(grupFf)

            Else
                'DECRESCENTE
                ListView1.Groups.Add(grupFf)
                ListView1.Groups.Add(grupEe)
                ListView1.Groups.Add(grupDd)
                ListView1.Groups.Add(grupCc)
                ListView1.Groups.Add(grupBb)
                ListView1.Groups.Add(grupAa)

            End If


            '### CARICA ELEMENTI DI RUBRICA  ##################
            conn_db.ConnectionString = loading.stringa_connect_db
            conn_db.Open()
            Dim query As String
            ' One search value is matched against nine columns through nine positional ?
            ' placeholders, and the rows come sorted by nome_cognome.
            query = "Select * From rubrica_email where (nome_cognome like ? or email like ? or tel like ? or cel like ? or fax like ? or via like ? or cap like ? or localita like ? or nota like ?) ORDER BY nome_cognome Asc"

            ' Wrapping the text in % makes LIKE match it anywhere in the column. Typing "ros"
            ' gives "%ros%", which matches any value containing ros.
            Dim filtro As String = "%" & cerca_nominativo.Text & "%"
            Dim cmd As New ADODB.Command
            cmd.ActiveConnection = conn_db
            cmd.CommandText = query
            ' The nine parameters are appended in order, one per ? in the query, and all carry the
            ' same value with size Len(filtro).
            For k = 1 To 9
                cmd.Parameters.Append(cmd.CreateParameter("p" & k, DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(filtro), filtro))
            Next k

            ' The Command already carries the connection, so Type.Missing is passed where a
            ' connection would go.
            rs_db.Open(cmd, Type.Missing, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            Dim item As ListViewItem
            While rs_db.EOF <> True
                ' Column 0 holds nome_cognome with image index 0. The SubItems that follow keep a
                ' fixed layout that edit, eliminaelemento and creadocumento rely on: 1 email, 2
                ' id, 3 tel, 4 cel, 5 fax, 6 via, 7 cap, 8 localita, 9 nota.
                item = ListView1.Items.Add(CType(rs_db.Fields("nome_cognome").Value, String), 0)

                ' A DBNull value turns into an empty string through ToString, so a missing field
                ' still adds an empty SubItem and the column indexes stay aligned.
                If Len(rs_db.Fields("email").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("email").Value) Else item.SubItems.Add("")
                ' The id goes into column 2 without a length check; eliminaelemento and edit
                ' convert it back with CInt.
                item.SubItems.Add(rs_db.Fields("id").Value)
                If Len(rs_db.Fields("tel").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("tel").Value) Else item.SubItems.Add("")
                If Len(rs_db.Fields("cel").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("cel").Value) Else item.SubItems.Add("")
                If Len(rs_db.Fields("fax").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("fax").Value) Else item.SubItems.Add("")
                If Len(rs_db.Fields("via").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("via").Value) Else item.SubItems.Add("")
                If Len(rs_db.Fields("cap").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("cap").Value) Else item.SubItems.Add("")
                If Len(rs_db.Fields("localita").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("localita").Value) Else item.SubItems.Add("")
                If Len(rs_db.Fields("nota").Value.ToString) > 0 Then item.SubItems.Add(rs_db.Fields("nota").Value) Else item.SubItems.Add("")

                ' The upper-cased first character picks the group. For example, "rossi" gives "R"
                ' and goes to N-T, and "3M" is numeric and goes to the digits group. An accented
                ' letter such as "É" matches no letter list and goes to VARI.
                Dim nominativo As String = rs_db.Fields("nome_cognome").Value
                If nominativo(0).ToString.ToUpper = "A" Or
                nominativo(0).ToString.ToUpper = "B" Or
                nominativo(0).ToString.ToUpper = "C" Or
                nominativo(0).ToString.ToUpper = "D" Or
                nominativo(0).ToString.ToUpper = "E" Then
                    grupAa.Items.Add(item)
                ElseIf nominativo(0).ToString.ToUpper = "F" Or
                nominativo(0).ToString.ToUpper = "G" Or
                nominativo(0).ToString.ToUpper = "H" Or
                nominativo(0).ToString.ToUpper = "I" Or
                nominativo(0).ToString.ToUpper = "J" Or
                nominativo(0).ToString.ToUpper = "K" Or
                nominativo(0).ToString.ToUpper = "L" Or
                nominativo(0).ToString.ToUpper = "M" Then
                    grupBb.Items.Add(item)
                ElseIf nominativo(0).ToString.ToUpper = "N" Or
                nominativo(0).ToString.ToUpper = "O" Or
                nominativo(0).ToString.ToUpper = "P" Or
                nominativo(0).ToString.ToUpper = "Q" Or
                nominativo(0).ToString.ToUpper = "R" Or
                nominativo(0).ToString.ToUpper = "S" Or
                nominativo(0).ToString.ToUpper = "T" Then
                    grupCc.Items.Add(item)
                ElseIf nominativo(0).ToString.ToUpper = "U" Or
                nominativo(0).ToString.ToUpper = "V" Or
                nominativo(0).ToString.ToUpper = "W" Or
                nominativo(0).ToString.ToUpper = "X" Or
                nominativo(0).ToString.ToUpper = "Y" Or
                nominativo(0).ToString.ToUpper = "Z" Then
                    grupDd.Items.Add(item)
                ElseIf IsNumeric(nominativo(0).ToString) Then
                    grupEe.Items.Add(item)
                Else : grupFf.Items.Add(item)
                End If

                ' Without MoveNext the While loop would never reach EOF.
                rs_db.MoveNext()
            End While
            rs_db.Close()
            conn_db.Close()

            '###
            Dim dispari As Integer
            ' dispari alternates per item, so items at index 1, 3, 5... get a beige background on every
            ' column.
            dispari = 0
            ' The stripes follow the order of the Items collection, which is the query order, not
            ' the order the groups are shown in.
            For i = 0 To ListView1.Items.Count - 1
                loading.Pausa(90)

                If dispari = 1 Then
                    ' Colours one SubItem per column, so each row needs at least as many SubItems
                    ' as the ListView has columns; every row built above has ten.
                    For e = 0 To ListView1.Columns.Count - 1
                        ListView1.Items(i).SubItems(e).BackColor = Color.Beige
                    Next e

                    dispari = 0
                Else
                    dispari = 1
                End If
            Next i

            ' The label shows the number of rows that match the current filter, not the size of
            ' the whole table.
            tot_elementi.Text = "Sono stati trovati ( " & CStr(ListView1.Items.Count) & " ) contatti memorizzati in rubrica."
        Catch ex As Exception
            attendere.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' After logging, the error dialog shows the message and the stack trace with its
            ' spaces removed.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()


        Finally
            ' attendere is closed on every path. The State checks close the recordset and
            ' connection only if an exception left them open, so the normal path does not close
            ' them twice.
            attendere.Close()
            If rs_db.State = ObjectStateEnum.adStateOpen Then rs_db.Close()
            If conn_db.State = ObjectStateEnum.adStateOpen Then conn_db.Close()
        End Try

    End Sub

    ''' <summary>
    ''' A right click opens the context menu at the cursor's screen position, taken from
    ''' MousePosition rather than the event's client coordinates.
    ''' </summary>
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim v As Point
            v.X = Windows.Forms.Control.MousePosition.X
            v.Y = Windows.Forms.Control.MousePosition.Y
            ContextMenuStrip1.Show(v.X, v.Y)
        End If
    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' Because And is used rather than AndAlso, the button and page tests are always both
        ' evaluated. A double click has selected a row, so SelectedItems(0) is the clicked
        ' contact.
        If Not flag = "1" AndAlso e.Button = Windows.Forms.MouseButtons.Left And page = "inviomail" Then
            If Len(gestione_mail.destinatario.Text) >= 5 Then
                gestione_mail.destinatario.Text &= "," & ListView1.SelectedItems(0).SubItems(1).Text
            Else
                gestione_mail.destinatario.Text = ListView1.SelectedItems(0).SubItems(1).Text
            End If

            Me.Close()
        End If
        ' Outside the mail-recipient mode, a left double click opens the selected contact for
        ' editing.
        If e.Button = Windows.Forms.MouseButtons.Left And Not page = "inviomail" Then
            edit()
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, deletes the selected record by id, logs the deletion and removes the
    ''' row from the list without reloading it.
    ''' </summary>
    Sub eliminaelemento()
        If ListView1.SelectedItems.Count = 0 Then Exit Sub

        msg_show.Dispose()
        msg_show.titolo.Text = "Elimina il nominativo selezionato."
        msg_show.testo.Text = "Sei sicuro di voler eliminare <b>" & ListView1.SelectedItems(0).SubItems(0).Text & " - " & ListView1.SelectedItems(0).SubItems(1).Text & "</b>"
        msg_show.icona = "interrogativo"
        msg_show.bt_Si.Visible = True
        msg_show.bt_no.Visible = True
        msg_show.bt_annulla.Visible = False
        msg_show.bt_annulla.Enabled = False
        msg_show.bt_ok.Visible = False
        msg_show.ShowDialog()

        ' If the dialog is closed with neither si nor no set to 1, nothing is deleted.
        If msg_show.no = 1 Then Exit Sub

        If msg_show.si = 1 Then
            Dim conn_db As New ADODB.Connection
            Dim rs_db As New ADODB.Recordset
            Try
                conn_db.ConnectionString = loading.stringa_connect_db
                conn_db.Open()
                ' CInt on column 2 raises for a non-numeric id, which jumps to Catch before
                ' anything is deleted.
                rs_db.Open("Select * From rubrica_email where id = " & CInt(ListView1.SelectedItems(0).SubItems(2).Text), conn_db, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                ' Deletes the record the recordset is positioned on. If no row has that id, the
                ' recordset is at EOF, Delete raises, and the list is left unchanged.
                rs_db.Delete(ADODB.AffectEnum.adAffectCurrent)

                '###  LOG SCRITTURA
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  RUBRICA E-MAIL :  Nominativo eliminato ' " & CInt(ListView1.SelectedItems(0).SubItems(2).Text) & " - " & CStr(ListView1.SelectedItems(0).SubItems(0).Text) & " - " & CStr(ListView1.SelectedItems(0).SubItems(1).Text) & "'", True)

                rs_db.Close()
                conn_db.Close()
                ' The row is removed only after the delete and the log have succeeded, so the list
                ' and the table stay in step without calling caricarubrica.
                ListView1.SelectedItems(0).Remove()
                tot_elementi.Text = "Sono stati trovati ( " & CStr(ListView1.Items.Count) & " ) contatti memorizzati in rubrica."
                principale.operazioneconclusa()
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()

            Finally
                If rs_db.State = ObjectStateEnum.adStateOpen Then rs_db.Close()
                If conn_db.State = ObjectStateEnum.adStateOpen Then conn_db.Close()
            End Try
        End If
    End Sub
    Private Sub EliminaIlNominativoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaIlNominativoToolStripMenuItem.Click
        eliminaelemento()
    End Sub

    Private Sub bt_cerca_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        Call caricarubrica()
    End Sub

    ''' <summary>
    ''' Opens the contact dialog in add mode. The list is not reloaded here after the dialog closes.
    ''' </summary>
    Private Sub ButtonItem2_Click(sender As Object, e As EventArgs) Handles ButtonItem2.Click
        rubrina_nuovo_contatto.Dispose()
        rubrina_nuovo_contatto.salva.Text = "Aggiungi"
        rubrina_nuovo_contatto.ShowDialog()

        falg_versione_trial += 1
        If falg_versione_trial > 2 Then
            If principale.verificaattivazione = "no" Then Call controlloattivazione()
            falg_versione_trial = 0
        End If

    End Sub
    ''' <summary>
    ''' Fills the contact dialog from the record whose id is in column 2 of the selected row and
    ''' opens it in save mode. With no selection, SelectedItems(0) raises and the error dialog is
    ''' shown instead.
    ''' </summary>
    Sub edit()

        ' Dispose must come before the caption and fields are set; values set before it would go
        ' to an instance that is then discarded.
        rubrina_nuovo_contatto.Dispose()
        rubrina_nuovo_contatto.salva.Text = "Salva"
        Try
            Dim conn_db As New ADODB.Connection
            conn_db.ConnectionString = loading.stringa_connect_db
            conn_db.Open()
            Dim rs_db As New ADODB.Recordset
            rs_db.Open("Select * From rubrica_email where id =" & CInt(ListView1.SelectedItems(0).SubItems(2).Text), conn_db, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            ' ToString turns DBNull into an empty string, so empty fields show as blank boxes.
            rubrina_nuovo_contatto.nome_cognome.Text = rs_db.Fields("nome_cognome").Value.ToString
            rubrina_nuovo_contatto.email.Text = rs_db.Fields("email").Value.ToString
            rubrina_nuovo_contatto.tel.Text = rs_db.Fields("tel").Value.ToString
            rubrina_nuovo_contatto.cel.Text = rs_db.Fields("cel").Value.ToString
            rubrina_nuovo_contatto.fax.Text = rs_db.Fields("fax").Value.ToString
            rubrina_nuovo_contatto.via.Text = rs_db.Fields("via").Value.ToString
            rubrina_nuovo_contatto.cap.Text = rs_db.Fields("cap").Value.ToString
            rubrina_nuovo_contatto.localita.Text = rs_db.Fields("localita").Value.ToString
            rubrina_nuovo_contatto.nota.Text = rs_db.Fields("nota").Value.ToString

            rs_db.Close()
            conn_db.Close()
            ' The dialog opens only after the recordset and connection are closed, so they are not
            ' held open while the user edits.
            rubrina_nuovo_contatto.ShowDialog()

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
    Private Sub ModificaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaToolStripMenuItem.Click
        edit()
    End Sub

    Private Sub RibbonPanel1_Click(sender As Object, e As EventArgs) Handles RibbonPanel1.Click

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The reset button is visible only while the search box has text.
    ''' </summary>
    Private Sub cerca_nominativo_TextChanged(sender As Object, e As EventArgs) Handles cerca_nominativo.TextChanged
        If Len(cerca_nominativo.Text) > 0 Then
            bt_reset.Visible = True
        Else
            bt_reset.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the filter, pauses, then reloads the full list.
    ''' </summary>
    Private Sub bt_reset_Click(sender As Object, e As EventArgs) Handles bt_reset.Click
        cerca_nominativo.Text = ""
        loading.Pausa(9000)
        Call caricarubrica()
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        If e.KeyCode = Keys.Delete Then eliminaelemento()
    End Sub

    ''' <summary>
    ''' Builds stampa.pdf in the user's temp folder from the rows currently in the ListView, with a
    ''' logo, titles, a contact count and the date. Errors are logged and shown here, so callers
    ''' continue even if the file was not written.
    ''' </summary>
    Sub creadocumento()
        attendere.Show()

        '### PAUSA
        loading.Pausa(9000)

        '###ELIMINA DOCUMENTO STAMPA
        Try
            ' Errors while deleting the old file are ignored; the FileMode.Create below would
            ' replace it anyway.
            If System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf") Then System.IO.File.Delete(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf")
        Catch ex As Exception
        End Try

        '###CREA CARTELLA UTENTE
        Try
            ' The folder name is Environment.UserName passed through rimuovicaratterinonvalidi, so
            ' each Windows user writes to a separate folder.
            If System.IO.Directory.Exists(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName)) = False Then System.IO.Directory.CreateDirectory(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName))
        Catch ex As Exception

        End Try

        '### PAUSA
        loading.Pausa(9000)

        '### PDF
        Dim fs As FileStream = Nothing
        Try

            ' Nine columns take every list column except the id. The nine header cells fill the
            ' first row.
            Dim table As New PdfPTable(9)
            ' At 130 percent the table is wider than the text area. On A4 (595 points) with
            ' 100-point side margins, the text area is 395 points, so the table is about 513.5
            ' points wide.
            table.WidthPercentage = 130
            ' The widths are relative and sum to 17600. The name column gets 2800/17600, about
            ' 15.9 percent, or roughly 82 of the 513.5 points.
            table.SetWidths(New Single() {2800, 2600, 1600, 1600, 2800, 1600, 1400, 1600, 1600})
            table.HorizontalAlignment = 1
            ' Style 1 is bold, used for the header row.
            Dim font As iTextSharp.text.Font = FontFactory.GetFont("Arial", 8, 1)
            table.AddCell(New Phrase("Cognome e Nome", font))
            table.AddCell(New Phrase("Email", font))
            table.AddCell(New Phrase("Telefono", font))
            table.AddCell(New Phrase("Cellulare", font))
            table.AddCell(New Phrase("Fax", font))
            table.AddCell(New Phrase("Via", font))
            table.AddCell(New Phrase("Cap", font))
            table.AddCell(New Phrase("Localita'", font))
            table.AddCell(New Phrase("Nota", font))

            '### RIEMPIE TABELLA
            Dim font1 As iTextSharp.text.Font = FontFactory.GetFont("Arial", 7, Font.Normal)
            ' Cells fill the table row by row, so nine cells per ListView row make exactly one
            ' table row. SubItems(2), the id, is skipped.
            For i = 0 To ListView1.Items.Count - 1
                ' The < and > characters are removed from the name and email before they go into
                ' the cell.
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(0).Text.Replace("<", "").Replace(">", "").ToString, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(1).Text.Replace("<", "").Replace(">", "").ToString, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(3).Text, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(4).Text, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(5).Text, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(6).Text, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(7).Text, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(8).Text, font1))
                table.AddCell(New Phrase(ListView1.Items(i).SubItems(9).Text, font1))
            Next

            ' A4 page with 100-point left and right margins and 25-point top and bottom margins.
            Dim document As New Document(PageSize.A4, 100, 100, 25, 25)
            ' FileMode.Create overwrites an existing file, and FileShare.None blocks other opens
            ' while it is being written.
            fs = New FileStream(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf", FileMode.Create, FileAccess.Write, FileShare.None)
            ' The writer has to be bound to the document before document.Open, or the content has
            ' nowhere to go.
            Dim write As PdfWriter = PdfWriter.GetInstance(document, fs)
            document.Open()

            Dim myImage As iTextSharp.text.Image
            myImage = iTextSharp.text.Image.GetInstance(Application.StartupPath & "\icon\icone_grandi\icon_fennevia.png")
            myImage.Alignment = 1
            document.Add(myImage)

            Dim para11 As Paragraph = New Paragraph("REPORT RUBRICA TELEFONICA")
            para11.Alignment = 1
            document.Add(para11)

            Dim para As Paragraph = New Paragraph("Fennevia Software Documentale")
            para.Alignment = 1
            para.Font.Size = 7
            document.Add(para)

            Dim para11111 As Paragraph = New Paragraph("Versione " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            para11111.Alignment = 1
            para11111.Font.Size = 7
            document.Add(para11111)

            Dim para1 As Paragraph = New Paragraph("Contatti totali : " & Me.ListView1.Items.Count.ToString)
            para1.Alignment = 1
            para1.Font.Size = 7
            document.Add(para1)

            ' The date uses the short date format of the current culture.
            Dim para111 As Paragraph = New Paragraph(FormatDateTime(Now, DateFormat.ShortDate))
            para111.Alignment = 1
            para111.Font.Size = 5
            document.Add(para111)

            document.Add(Chunk.NEWLINE)
            document.Add(table)
            ' The PDF library leaves the FileStream open on Close, so it is closed here: the file
            ' has to be closed before it is copied or printed.
            document.Close()
            fs.Close()

            '### PAUSA

            Do Until System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf")

            Loop
            ' The wait loop above normally ends at once, since the file was just written.
            loading.Pausa(9000)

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

        Finally
            ' Disposing in Finally also releases the stream when an exception occurs before
            ' fs.Close.
            If fs IsNot Nothing Then fs.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Builds the PDF, then copies it with overwrite to the path chosen in the save dialog, logs
    ''' the export and reports success; cancelling the dialog copies nothing.
    ''' </summary>
    Private Sub ButtonItem1_Click(sender As Object, e As EventArgs) Handles ButtonItem1.Click
        Call creadocumento()

        Try
            SaveFileDialog1.Filter = "Pdf Files (*.pdf*)|*.pdf"
            Dim dialogcontroller As DialogResult = SaveFileDialog1.ShowDialog()
            If dialogcontroller = DialogResult.OK Then
                ' If creadocumento failed and no stampa.pdf exists, File.Copy raises and the error
                ' goes to Catch.
                File.Copy(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf", SaveFileDialog1.FileName, True)
                Do Until File.Exists(SaveFileDialog1.FileName)
                Loop

                '###  LOG SCRITTURA
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Esportato file di stampa Rubrica", True)

                principale.operazioneconclusa()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        Finally
            attendere.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the PDF, asks for a printer and sends the file to it through the shell PrintTo verb.
    ''' Return on Cancel still runs Finally, so attendere is closed.
    ''' </summary>
    Private Sub bt_stampa_Click(sender As Object, e As EventArgs) Handles bt_stampa.Click
        Call creadocumento()
        Try

            Dim nullProcess As New System.Diagnostics.Process
            Dim PrinterPrint As System.Windows.Forms.PrintDialog = New PrintDialog
            Dim result As DialogResult = PrinterPrint.ShowDialog
            ' The printer name is read before the result is checked but used only when the result
            ' is OK.
            Dim PrinterName As String = PrinterPrint.PrinterSettings.PrinterName

            If result = Windows.Forms.DialogResult.Cancel Then Return
            If result = Windows.Forms.DialogResult.OK Then
                ' Verbs such as PrintTo work only with UseShellExecute True. They use the handler
                ' registered for .pdf files, and the printer name is quoted so a name with spaces
                ' stays one argument.
                nullProcess.StartInfo = New ProcessStartInfo(loading.percorsodoc.Text & "\temp\" & loading.rimuovicaratterinonvalidi(Environment.UserName) & "\stampa.pdf")
                nullProcess.StartInfo.Verb = "PrintTo"
                nullProcess.StartInfo.Arguments = """" & PrinterName & """"

                nullProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                nullProcess.StartInfo.UseShellExecute = True
                nullProcess.StartInfo.CreateNoWindow = True
                StampaFile(nullProcess)

                principale.operazioneconclusa()
            End If

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        Finally
            attendere.Close()
        End Try
    End Sub

    Private Sub barra_Click(sender As Object, e As EventArgs) Handles barra.Click

    End Sub
End Class
