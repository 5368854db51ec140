' Creates a new fascicolo record and stores its name, icon, subfolder id and group id. On load the
' form checks the user's permission and, when needed, counts existing records. It then fills the
' group and category combos and builds the icon list from fixed colour entries, with more PNG
' icons added by a one-shot timer. Picking a category reloads the subfolder combo, and picking a
' subfolder enables bt_crea and records its id in principale. caricacat and caricasottocarpette
' share controlloerrore as a connection retry counter, and the caller-set field page decides which
' preselections run and whether another view is refreshed after saving.
Imports System.IO

Public Class crea_fascicolo
    ''' <summary>
    ''' Connection retry counter shared by caricacat and caricasottocarpette. It is declared without
    ''' As, so its type is Object. It goes back to 0 after a successful open and after giving up at
    ''' 30.
    ''' </summary>
    Public controlloerrore = 0
    ''' <summary>
    ''' Set by the caller before the form is shown. The code compares it with
    ''' "crea_fascicoli_listview", "aggiungisottofascicolo" and "crea_fascicoli" to choose
    ''' preselections and the refresh after saving.
    ''' </summary>
    Public page
    ''' <summary>
    ''' On close the form is only hidden, and any exception from hiding is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears combo_gruppo and refills it with groups linked to 'SottoCarpette', sorted by name.
    ''' Each entry is an ExtendComboBox pairing the row id with nomegruppo.
    ''' </summary>
    Public Sub caricagruppi()
        Try
            combo_gruppo.Items.Clear()
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim sql As String
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            sql = "Select * From gruppo_contenitori where legame_gruppo ='SottoCarpette' ORDER BY nomegruppo Asc"
            rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Do Until rs.EOF = True
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(CType(rs.Fields("id").Value, Integer), CType(rs.Fields("nomegruppo").Value, String)))
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance first makes the next access build a fresh one,
            ' so the error texts start empty.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

        ' Runs after the Try even when the query failed. With groups loaded, index 0 is the first
        ' group alphabetically and the blank entry sits last. With no rows or an error, the blank
        ' entry with value 0 is selected, and bt_ok then saves id_gruppo 0.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        combo_gruppo.SelectedIndex = 0

    End Sub
    Private Sub crea_fascicolo_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Users without raccoglitori_inserisci are refused unless txt_idutente reads
        ' "Programmatore". Returning right after Close keeps the rest of the load from running.
        If login.raccoglitori_inserisci = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Return
        End If

        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Me.Icon = loading.Icon

        ' The record-count check runs only when principale.verificaattivazione is "no".
        If principale.verificaattivazione = "no" Then
            controlloattivazione()
        End If
        ' Selecting a category inside caricacat raises combo_carpetta's SelectedIndexChanged,
        ' which fills the subfolders as a side effect. bt_crea is disabled afterwards because that
        ' chain can enable it through the subfolder selection handler.
        caricagruppi()
        caricacat()
        bt_crea.Enabled = False
        ' This branch needs an item selected in principale.ListView1. Its first column gives the
        ' subfolder text, after the category text is taken from principale.appoggiocategoria.
        If page = "crea_fascicoli_listview" Then
            combo_carpetta.Text = principale.appoggiocategoria
            loading.Pausa(9000)
            combo_sottocarpetta.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text
        End If


        ' Standard icons: the item text is a colour name, the image key is "fascicoliN" in
        ' principale.mImageList, and subitem N is what bt_ok saves as icona. For example, the
        ' first "Viola" item saves "14".
        Dim Gruppo As New ListViewGroup("ICONE STANDARD")
        list_icone.Groups.Add(Gruppo)
        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList

        Dim Item As ListViewItem

        Item = list_icone.Items.Add("Gialla", "fascicoli0")
        Item.SubItems.Add("0")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Viola", "fascicoli14")
        Item.SubItems.Add("14")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Viola", "fascicoli31")
        Item.SubItems.Add("31")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Grigia", "fascicoli2")
        Item.SubItems.Add("2")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Grigia", "fascicoli26")
        Item.SubItems.Add("26")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Rossa", "fascicoli10")
        Item.SubItems.Add("10")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Rossa", "fascicoli27")
        Item.SubItems.Add("27")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Verde", "fascicoli11")
        Item.SubItems.Add("11")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Verde", "fascicoli28")
        Item.SubItems.Add("28")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Azzurra", "fascicoli12")
        Item.SubItems.Add("12")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Azzurra", "fascicoli29")
        Item.SubItems.Add("29")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Rosa", "fascicoli13")
        Item.SubItems.Add("13")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Rosa", "fascicoli30")
        Item.SubItems.Add("30")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Nera", "fascicoli17")
        Item.SubItems.Add("17")
        Gruppo.Items.Add(Item)

        ' Here the item joins the group before its subitem is added. The saved icona is still
        ' "32".
        Item = list_icone.Items.Add("Nera", "fascicoli32")
        Gruppo.Items.Add(Item)
        Item.SubItems.Add("32")

        Item = list_icone.Items.Add("Blu", "fascicoli18")
        Item.SubItems.Add("18")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Blu", "fascicoli33")
        Item.SubItems.Add("33")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Marrone", "fascicoli19")
        Item.SubItems.Add("19")
        Gruppo.Items.Add(Item)

        Item = list_icone.Items.Add("Marrone", "fascicoli34")
        Item.SubItems.Add("34")
        Gruppo.Items.Add(Item)

        ' The PNG icons from disk are added in carico_icone_Tick, not during Load.
        carico_icone.Start()

        ' Each base colour component is raised by 35. Color.FromArgb throws if a component passes
        ' 255, so each base value must be 220 or less; for example, 200 becomes 235.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent. For a parent 400 wide and a label 120
        ' wide, Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape's character code is 27, the same value as Keys.Escape, so the comparison matches
        ' that key.
        If AscW(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fills combo_carpetta with every category except 'Eventi da ricordare' and 'Memo', sorted by
    ''' name. Items are not cleared first, so each call that reaches the query appends to the list.
    ''' </summary>
    Public Sub caricacat()
        Try
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim sql As String
            Try
                cn.ConnectionString = loading.stringa_connect_db
                cn.Open()
            Catch ex As Exception
                loading.Pausa(900000000000000000)
                controlloerrore += 1
                If controlloerrore = 30 Then
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End If
                attendere.Close()
                If controlloerrore < 30 Then
                    caricacat()
                Else
                    controlloerrore = 0
                End If
                Return
            End Try
            ' Resetting here means a later failure in either loader starts counting from zero.
            controlloerrore = 0

            sql = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) " &
            "ORDER BY categorie Asc"
            rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Do Until rs.EOF = True
                combo_carpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(CType(rs.Fields("id").Value, Integer), CType(rs.Fields("categorie").Value, String)))
                rs.MoveNext()
            Loop
            rs.Close()
            cn.Close()

            Try
                ' An empty appoggiocategoria, or 'Eventi da ricordare' (which the query filters
                ' out), selects the first category. Any other value is assigned as the combo's
                ' text.
                If combo_carpetta.Items.Count > 0 Then
                    If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                        combo_carpetta.SelectedIndex = 0
                    Else
                        combo_carpetta.Text = principale.appoggiocategoria
                    End If
                    If principale.appoggiocategoria = "Memo" Then
                        combo_carpetta.Text = "Memo"
                    End If
                End If
            Catch ex As Exception
                attendere.Close()
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()


                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds combo_sottocarpetta from the carpette rows of the selected category. Connection
    ''' failures are retried through the shared counter, as in caricacat.
    ''' </summary>
    Public Sub caricasottocarpette()

        combo_sottocarpetta.Items.Clear()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Dim sql As String
        Try
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
        Catch ex As Exception
            loading.Pausa(900000000000000000)
            controlloerrore += 1
            If controlloerrore = 30 Then
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End If
            attendere.Close()
            If controlloerrore < 30 Then
                caricasottocarpette()
            Else
                controlloerrore = 0
            End If

            Return
        End Try
        controlloerrore = 0

        ' combo_carpetta must hold a selected ExtendComboBox. Its Value is the category id joined
        ' into the query.
        Dim scelta_categoria = DirectCast(combo_carpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)

        sql = "Select * From carpette where id_categoria=" & scelta_categoria.Value

        rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


        ' The blank first entry is a plain String, not an ExtendComboBox. The subfolder handler
        ' returns on " " before casting the selection.
        combo_sottocarpetta.Items.Add(" ")

        Do Until rs.EOF = True
            combo_sottocarpetta.Items.Add(New inseriscidocumenti.ExtendComboBox(CType(rs.Fields("id").Value, Integer), CType(rs.Fields("nomecarpetta").Value, String)))
            rs.MoveNext()
        Loop

        ' RecordCount is read on the keyset cursor. The combo is enabled only when the category
        ' has at least one subfolder, so with none only the blank entry remains and it stays
        ' disabled.
        If rs.RecordCount >= 1 Then
            combo_sottocarpetta.Enabled = True
        Else
            combo_sottocarpetta.Enabled = False

        End If

        rs.Close()
        cn.Close()
        loading.Pausa(9000)
        ' For the two listed pages, the subfolder is preselected from the first column of
        ' principale.ListView1's selected item. Any exception here, such as having no selection,
        ' is ignored.
        Try
            If (page = "aggiungisottofascicolo") Or (page = "crea_fascicoli") Then
                combo_sottocarpetta.Text = principale.ListView1.SelectedItems(0).SubItems(0).Text
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles nomefascicolo.KeyPress
        ' Each key typed in the name box goes through loading.controllo_inserimento, which
        ' receives the event arguments.
        loading.controllo_inserimento(e)
    End Sub
    ''' <summary>
    ''' Counts fascicolo rows and, at or above principale.maxinserifascicoligratis, shows
    ''' splashdonazione with conta set to twice the count. For example, 50 rows gives conta 100.
    ''' Errors are only logged, with no dialog.
    ''' </summary>
    Public Sub controlloattivazione()
        Try
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            Dim sql As String
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            sql = "Select COUNT(*) as TotalRecords From fascicolo"
            rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If rs.Fields("TotalRecords").Value >= principale.maxinserifascicoligratis Then
                splashdonazione.Dispose()
                splashdonazione.conta = rs.Fields("TotalRecords").Value * 2
                splashdonazione.ShowDialog()

            End If
            rs.Close()
            cn.Close()
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
    Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged

        Try
            ' A text of length 1 or less, which includes the blank entry, disables bt_crea. For
            ' example, a one-letter subfolder name "A" also keeps it disabled.
            If Len(combo_sottocarpetta.Text) <= 1 Or combo_sottocarpetta.Text = " " Then
                bt_crea.Enabled = False
            Else

                bt_crea.Enabled = True
            End If
            ' Choosing the blank clears both principale id flags to "0" and stops before any cast
            ' of the String entry.
            If combo_sottocarpetta.Text = " " Then
                principale.flag_aggiungifascicolo_idassociato = "0"
                principale.flag_aggiungicarpetta_idassociato = "0"
                Return
            Else

                ' Only the fascicolo flag is reset here. The carpetta flag is overwritten only if
                ' the query finds a row with this id, otherwise it keeps its earlier value.
                principale.flag_aggiungifascicolo_idassociato = "0"
                Dim cn As New ADODB.Connection
                Dim rs As New ADODB.Recordset
                Dim sql As String
                cn.ConnectionString = loading.stringa_connect_db
                cn.Open()
                Dim scelta_categoria = DirectCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
                sql = "Select * From carpette where id=" & scelta_categoria.Value
                rs.Open(sql, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Do Until rs.EOF = True
                    principale.flag_aggiungicarpetta_idassociato = rs.Fields("id").Value
                    rs.MoveNext()
                Loop
                rs.Close()
                cn.Close()

            End If
        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Any category change, including the one made inside caricacat, rebuilds the subfolder list.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
        caricasottocarpette()

    End Sub

    ''' <summary>
    ''' Validates a name of at least 3 characters and a selected icon, then adds one row to
    ''' fascicolo. After saving it logs, notifies principale, updates the category counters and
    ''' closes.
    ''' </summary>
    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_crea.Click
        Dim cn As New ADODB.Connection()
        Dim rs As New ADODB.RecordsetClass
        Try
            If Len(nomefascicolo.Text) < 3 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Campo <b>Nome del fascicolo</b> non compilato correttamente.<p></p>Minimo 3 caratteri"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()
                Return
            End If
            If list_icone.SelectedItems.Count < 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sulla selezione dell'icona."
                msg_show.testo.Text = "Devi selezionare un'icona per poter proseguire." & vbLf & "Si prega di selezionare l'icona."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Return
            End If

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()

            ' Opening the table by name with a keyset cursor and optimistic lock allows AddNew and
            ' Update on it.
            rs.Open("fascicolo", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' bt_crea is disabled while the blank String entry is selected, so the subfolder
            ' selection is an ExtendComboBox here. The group Value is 0 when the blank group is
            ' chosen.
            Dim scelta_categoria = DirectCast(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox).Value
            Dim scelta_gruppo = DirectCast(combo_gruppo.SelectedItem, inseriscidocumenti.ExtendComboBox).Value
            rs.AddNew()
            rs.Fields("nomefascicolo").Value = nomefascicolo.Text
            ' SubItems(1) holds the number for standard icons, such as "14". For icons loaded from
            ' disk it holds the file name.
            rs.Fields("icona").Value = list_icone.SelectedItems(0).SubItems(1).Text
            rs.Fields("id_associato").Value = scelta_categoria
            rs.Fields("id_gruppo").Value = scelta_gruppo
            rs.Update()
            rs.Close()
            cn.Close()
            If page = "crea_fascicoli" Then
                ' Only for page "crea_fascicoli" is visualizza_sottocarpette asked to reload its
                ' documents.
                visualizza_sottocarpette.caricadocumenti()
            End If
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Fascicolo creato correttamente '" + combo_carpetta.Text + " / " + combo_sottocarpetta.Text + " con titolo " + nomefascicolo.Text + " ' ", True)
            principale.operazioneconclusa()
            loading.Pausa(1000)
            principale.aggiornatotalecontatorecategorie()
            Me.Close()
        Catch ex As Exception
            ' On failure the recordset is closed only when it is open and not in the middle of an
            ' edit. The connection is closed if still open, then the error is logged and shown.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed AndAlso rs.EditMode = ADODB.EditModeEnum.adEditNone Then rs.Close()
            If cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try
    End Sub


    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Typing in the name re-applies the same subfolder-based enabling as the subfolder handler.
    ''' Name length is checked only when bt_crea is clicked.
    ''' </summary>
    Private Sub nomefascicolo_TextChanged(sender As Object, e As EventArgs) Handles nomefascicolo.TextChanged
        If Len(combo_sottocarpetta.Text) <= 1 Or combo_sottocarpetta.Text = " " Then
            bt_crea.Enabled = False
        Else

            bt_crea.Enabled = True
        End If
    End Sub

    Private Sub BunifuShadowPanel1_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub carico_icone_Tick(sender As Object, e As EventArgs) Handles carico_icone.Tick
        ' Stopping the timer first makes this handler run once per Start.
        carico_icone.Stop()
        loading.Pausa(0)
        Dim Gruppo1 As New ListViewGroup("A/B/C")
        Dim Gruppo2 As New ListViewGroup("D/E/F/G")
        Dim Gruppo3 As New ListViewGroup("H/I/J/K/L")
        Dim Gruppo4 As New ListViewGroup("M/N/O/P/Q")
        Dim Gruppo5 As New ListViewGroup("R/S/T")
        Dim Gruppo6 As New ListViewGroup("U/V/W/X/Y/Z")
        Dim Gruppo7 As New ListViewGroup("0 a 9")
        Dim Gruppo8 As New ListViewGroup("VARI")
        list_icone.Groups.Add(Gruppo1)
        list_icone.Groups.Add(Gruppo2)
        list_icone.Groups.Add(Gruppo3)
        list_icone.Groups.Add(Gruppo4)
        list_icone.Groups.Add(Gruppo5)
        list_icone.Groups.Add(Gruppo6)
        list_icone.Groups.Add(Gruppo7)
        list_icone.Groups.Add(Gruppo8)
        ' Reads every .png in the icon\categorie folder under the application's startup path. Each
        ' item uses the file name as both text and image key, and its subitem is the value saved
        ' as icona.
        Dim dirInfo As New DirectoryInfo(Application.StartupPath & "\icon\categorie")
        Dim fileInfo As FileInfo() = dirInfo.GetFiles("*.png")
        Dim file As FileInfo
        Dim item As ListViewItem
        Dim strFileSize As String
        Dim compare As String
        For Each file In fileInfo
            strFileSize = file.Name
            item = list_icone.Items.Add(file.Name, file.Name)
            item.SubItems.Add(file.Name)
            ' Files are grouped by their first letter, ignoring case: "banca.png" goes to A/B/C, a
            ' name starting with a digit goes to "0 a 9", and anything else goes to VARI.
            compare = strFileSize.Chars(0).ToString.ToUpper
            Select Case compare
                Case "A"
                    Gruppo1.Items.Add(item)
                Case "B"
                    Gruppo1.Items.Add(item)
                Case "C"
                    Gruppo1.Items.Add(item)
                Case "D"
                    Gruppo2.Items.Add(item)
                Case "E"
                    Gruppo2.Items.Add(item)
                Case "F"
                    Gruppo2.Items.Add(item)
                Case "G"
                    Gruppo2.Items.Add(item)
                Case "H"
                    Gruppo3.Items.Add(item)
                Case "I"
                    Gruppo3.Items.Add(item)
                Case "J"
                    Gruppo3.Items.Add(item)
                Case "K"
                    Gruppo3.Items.Add(item)
                Case "L"
                    Gruppo3.Items.Add(item)
                Case "M"
                    Gruppo4.Items.Add(item)
                Case "N"
                    Gruppo4.Items.Add(item)
                Case "O"
                    Gruppo4.Items.Add(item)
                Case "P"
                    Gruppo4.Items.Add(item)
                Case "Q"
                    Gruppo4.Items.Add(item)
                Case "R"
                    Gruppo5.Items.Add(item)
                Case "S"
                    Gruppo5.Items.Add(item)
                Case "T"
                    Gruppo5.Items.Add(item)
                Case "U"
                    Gruppo6.Items.Add(item)
                Case "V"
                    Gruppo6.Items.Add(item)
                Case "W"
                    Gruppo6.Items.Add(item)
                Case "X"
                    Gruppo6.Items.Add(item)
                Case "Y"
                    Gruppo6.Items.Add(item)
                Case "Z"
                    Gruppo6.Items.Add(item)
                Case Else
                    ' A first character that is not a letter A to Z lands in "0 a 9" when
                    ' IsNumeric accepts it and in VARI otherwise.
                    If IsNumeric(strFileSize.Chars(0).ToString) = True Then
                        Gruppo7.Items.Add(item)
                    Else
                        Gruppo8.Items.Add(item)
                    End If

            End Select


        Next
        ' Index 0 is always the first standard icon ("Gialla"), because Load adds those before the
        ' timer runs. This leaves an icon selected by default.
        list_icone.Items.Item(0).Selected = True
        list_icone.Items.Item(0).EnsureVisible()
        list_icone.Select()
        nomefascicolo.Focus()
    End Sub

    ''' <summary>
    ''' Opens the group manager for 'SottoCarpette' containers with the category combo locked. After
    ''' that modal dialog closes, combo_gruppo is reloaded to show any changes.
    ''' </summary>
    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "SottoCarpette"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()
        caricagruppi()
    End Sub
End Class
