' Form that creates a new folder row in the categorie table, with its name, an icon key and a
' group id. Load checks the user's permission and the free-use limit, fills the group combo and
' adds the built-in colour icons. It then starts the carico_icone timer, whose single tick adds
' every PNG from the icon folder, grouped by first letter. The create button validates the name
' and the chosen icon, inserts the row and rebuilds the main window's folder list. The mouse
' handlers share mClick, gX and gY so the borderless form can be dragged.
Imports System.IO
Imports System.Management
Imports System.Data.OleDb
Imports System.Threading
Imports System.Security.Cryptography

Public Class crea_carpette
    Private m_AlertOnLoad As DevComponents.DotNetBar.Balloon
    ''' <summary>
    ''' True only between a left-button MouseDown and the next MouseUp on the form; while set,
    ''' MouseMove repositions the window.
    ''' </summary>
    Private mClick As Boolean
    ''' <summary>
    ''' Horizontal offset from the form's left edge to the cursor at MouseDown, kept so the form
    ''' does not jump under the pointer while dragged.
    ''' </summary>
    Private gX As Integer
    Private gY As Integer

    ''' <summary>
    ''' Rebuilds the group combo from gruppo_contenitori rows linked to 'Schermata Iniziale', sorted
    ''' by name, each stored as an ExtendComboBox holding the row id and the name. For example, rows
    ''' Lavoro and Casa give the items Casa, Lavoro and the blank entry, with Casa selected.
    ''' </summary>
    Public Sub caricagruppi()

        Try

            combo_gruppo.Items.Clear()
            Dim connessione_categorie As New ADODB.Connection
            Dim recordset_categorie As New ADODB.Recordset
            connessione_categorie.ConnectionString = loading.stringa_connect_db
            connessione_categorie.Open()
            Dim sql_ricerca_categorie As String
            sql_ricerca_categorie = "Select * From gruppo_contenitori where legame_gruppo ='Schermata Iniziale' ORDER BY nomegruppo Asc"
            recordset_categorie.Open(sql_ricerca_categorie, connessione_categorie, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' Walks the keyset recordset row by row; an empty result skips the loop and leaves
            ' only the blank entry added after the Try.
            Do While recordset_categorie.EOF <> True
                combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(CInt(recordset_categorie.Fields("id").Value), CStr(recordset_categorie.Fields("nomegruppo").Value)))
                recordset_categorie.MoveNext()
            Loop

            recordset_categorie.Close()
            connessione_categorie.Close()
        Catch ex As Exception
            ' A failed query is written to the error log and shown in the error dialog, but the
            ' method still goes on below and adds the blank entry.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
        ' The blank entry with value 0 is always appended last, so index 0 is the first group when
        ' any exist and the blank entry otherwise.
        combo_gruppo.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        combo_gruppo.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Closing only hides the form; any exception from Hide is swallowed.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Try
            Me.Hide()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Sets up the form in order: permission gate, window styling, activation check, group combo,
    ''' built-in icons, then the timer that loads the icon files.
    ''' </summary>
    Private Sub add_carpette_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Access is refused unless the user has the insert permission or the user id text is
        ' exactly "Programmatore"; a refusal shows the message and closes the form before any
        ' setup runs.
        If login.raccoglitori_inserisci = False Then
            If login.txt_idutente.Text <> "Programmatore" Then
                ' Disposing the default form instance first makes the property settings below
                ' apply to a fresh instance of the message dialog.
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
        ' Setting TopMost on and straight off brings the window to the front without leaving it
        ' pinned above other windows.
        TopMost = True
        TopMost = False
        Me.Icon = principale.Icon
        ' Removes the " - v." suffix built from the executable's file version, if the title
        ' contains it.
        Text = Replace(Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")

        If principale.verificaattivazione = "no" Then

            controlloattivazione()

        End If

        ' Shades are the shared base colour plus 35; Color.FromArgb throws when a component passes
        ' 255, so each base component must stay at or below 220 here and 200 for the +55 shades
        ' below.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_crea.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Me.caricagruppi()
        ' Built-in icons get their own group. Each item's text is a colour name and its second
        ' argument is the image key in principale.mImageList. SubItems(1) repeats that key because
        ' the create button saves SubItems(1) as the icon.
        Dim gruppo_standard As New ListViewGroup("ICONE STANDARD")
        list_icone.Groups.Add(gruppo_standard)
        list_icone.LargeImageList = principale.mImageList
        list_icone.SmallImageList = principale.mImageList
        With list_icone
            Dim item As ListViewItem

            item = .Items.Add("Gialla", "0")
            item.SubItems.Add("0")
            gruppo_standard.Items.Add(item)


            item = .Items.Add("Viola", "14")
            item.SubItems.Add("14")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Viola", "31")
            item.SubItems.Add("31")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Grigia", "2")
            item.SubItems.Add("2")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Grigia", "26")
            item.SubItems.Add("26")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Rossa", "10")
            item.SubItems.Add("10")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Rossa", "27")
            item.SubItems.Add("27")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Verde", "11")
            item.SubItems.Add("11")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Verde", "28")
            item.SubItems.Add("28")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Azzurra", "12")
            item.SubItems.Add("12")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Azzurra", "29")
            item.SubItems.Add("29")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Rosa", "13")
            item.SubItems.Add("13")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Rosa", "30")
            item.SubItems.Add("30")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Nera", "17")
            item.SubItems.Add("17")
            gruppo_standard.Items.Add(item)

            ' Here the key subitem is added after the item joins the group; the resulting item
            ' matches the other entries.
            item = .Items.Add("Nera", "32")
            gruppo_standard.Items.Add(item)
            item.SubItems.Add("32")

            item = .Items.Add("Blu", "18")
            item.SubItems.Add("18")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Blu", "33")
            item.SubItems.Add("33")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Marrone", "19")
            item.SubItems.Add("19")
            gruppo_standard.Items.Add(item)

            item = .Items.Add("Marrone", "34")
            item.SubItems.Add("34")
            gruppo_standard.Items.Add(item)

        End With

        ' The folder scan is left to the timer's tick instead of running inside Load.
        loading.Pausa(0)
        carico_icone.Start()

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)

        ' Centres the title in its parent with integer division; a parent 400 wide and a title 120
        ' wide give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

        txt_nome.OnIdleState.FillColor = Color.FromArgb(loading.coloreuno + 55, loading.coloredue + 55, loading.coloretre + 55)
        txt_nome.BorderColorIdle = Color.FromArgb(loading.coloreuno + 55, loading.coloredue + 55, loading.coloretre + 55)

        combo_gruppo.StateActive.ComboBox.Border.Color1 = Color.FromArgb(loading.coloreuno + 55, loading.coloredue + 55, loading.coloretre + 55)
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape is character 27, so this closes the form.
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub
 

    ''' <summary>
    ''' Keystrokes in the name box go through the shared input filter in loading, which may alter or
    ''' reject the key through e.
    ''' </summary>
    Private Sub cat_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txt_nome.KeyPress


        loading.controllo_inserimento1(e)

    End Sub

    ''' <summary>
    ''' Counts all rows in categorie. At or above principale.maxinserimenticarpettegratis it shows
    ''' the donation splash with conta set to twice the count; for example, 12 folders give conta
    ''' 24. Failures here are only logged, with no dialog.
    ''' </summary>
    Public Sub controlloattivazione()

        Try
            Dim connessione_categorie As New ADODB.Connection
            Dim recordset_categorie As New ADODB.Recordset
            connessione_categorie.ConnectionString = loading.stringa_connect_db
            connessione_categorie.Open()
            Dim sql_ricerca_categorie As String
            sql_ricerca_categorie = "Select COUNT(*) as TotalRecords From categorie"
            recordset_categorie.Open(sql_ricerca_categorie, connessione_categorie, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            If recordset_categorie.Fields("TotalRecords").Value >= principale.maxinserimenticarpettegratis Then

                splashdonazione.Dispose()
                splashdonazione.conta = recordset_categorie.Fields("TotalRecords").Value * 2
                splashdonazione.ShowDialog()
            End If

            recordset_categorie.Close()
            connessione_categorie.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub
    ''' <summary>
    ''' Checks run in this order: a name of at least 3 characters, not one of three reserved names,
    ''' and a selected icon. Only then is the row inserted and the main window refreshed, and any
    ''' failure falls to the outer Catch.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles bt_crea.Click
        Try

            ' Len counts every character, spaces included, so "ab " passes this check.
            If Len(txt_nome.Text) >= 3 Then


                ' Reserved names are compared lower-cased but otherwise exactly, so "Memo" is
                ' refused while " memo" with a leading space is accepted.
                If txt_nome.Text.ToLower = "memo" Then

                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul titolo carpetta."
                    msg_show.testo.Text = "Nome della carpetta già presente" & vbLf & "Si prega di cambiare il nome."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub

                ElseIf txt_nome.Text.ToLower = "eventi da ricordare" Then

                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul titolo carpetta."
                    msg_show.testo.Text = "Nome della carpetta già presente" & vbLf & "Si prega di cambiare il nome."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                ElseIf txt_nome.Text.ToLower = "archivio e-mail" Then

                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sul titolo carpetta."
                    msg_show.testo.Text = "Nome della carpetta già presente" & vbLf & "Si prega di cambiare il nome."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If
                ' Normally satisfied, since the timer tick selects the first item, but the user
                ' can clear the selection.
                If list_icone.SelectedItems.Count < 1 Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore sulla selezione dell'icona."
                    msg_show.testo.Text = "Devi selezionare un'icona per poter proseguire." & vbLf & "Si prega di selezionare l'icona."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If

                ' Opens the categorie table directly and adds the row with AddNew and Update;
                ' Finally closes the connection even when the insert throws, and the exception
                ' then reaches the outer Catch.
                Dim connessione_db As New ADODB.Connection
                connessione_db.ConnectionString = loading.stringa_connect_db
                connessione_db.Open()
                Try
                Dim recordset As New ADODB.Recordset
                Dim righe As Object = 1
                recordset.Open("categorie", connessione_db, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                ' The selected combo entry supplies id_gruppo; choosing the blank entry stores
                ' group 0.
                Dim sel As inseriscidocumenti.ExtendComboBox = CType(combo_gruppo.SelectedItem, inseriscidocumenti.ExtendComboBox)
                recordset.AddNew()
                recordset.Fields("categorie").Value = txt_nome.Text
                ' Stores SubItems(1): a numeric image key for a built-in colour icon, or the PNG
                ' file name for a file icon.
                recordset.Fields("icona").Value = list_icone.SelectedItems(0).SubItems(1).Text
                recordset.Fields("id_gruppo").Value = sel.Value
                recordset.Update()
                recordset.Close()
                Finally
                connessione_db.Close()
                End Try

                ' After the insert, the main window runs its completion routine, waits a second
                ' and then refreshes its folder counter.
                principale.operazioneconclusa()
                loading.Pausa(1000)
                principale.aggiornatotalecontatorecategorie()

                ' When flag is not 1, the new folder is added to the main list at once, though the
                ' list is cleared and reloaded from the database just after.
                If principale.flag <> 1 Then
                    principale.ListView1.Items.Add(txt_nome.Text, list_icone.SelectedItems(0).SubItems(1).Text)

                End If
                Try
                    ' Rebuilds the main list from the database, logs the creation and blanks the
                    ' main window's folder-name field; errors here are logged and shown without
                    ' undoing the inserted row.
                    principale.ListView1.Items.Clear()
                    principale.caricacat()

                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Creata nuova carpetta  " & txt_nome.Text & " ' ", True)

                    principale.nomecarpetta.Text = ""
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
                ' The form closes after a successful insert even when the refresh above failed.
                Me.Close()
            Else

                ' Names shorter than 3 characters only get a warning; the form stays open for
                ' correction.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul campo titolo."
                msg_show.testo.Text = vbLf + "Campo carpetta non compilato correttamente." & vbLf & vbLf & "Minimo 3 caratteri"
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()

                Exit Sub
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
        End Try
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)

        Me.Close()

    End Sub

    Private Sub bt_min_Click(sender As Object, e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Records where the cursor sits relative to the form. For example, a cursor at (500,300) with
    ''' the form at (420,260) gives gX 80 and gY 40; moving the cursor to (510,320) then puts the
    ''' form at (430,280).
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            mClick = True
            gX = Cursor.Position.X - Me.Left
            gY = Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If mClick = True Then
            Me.Top = Cursor.Position.Y - gY
            Me.Left = Cursor.Position.X - gX
        End If
    End Sub
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        mClick = False
    End Sub

    ''' <summary>
    ''' Stopping the timer first makes this run once per start; it adds eight letter-range groups
    ''' and fills them from the icon folder.
    ''' </summary>
    Private Sub carico_icone_Tick(sender As Object, e As EventArgs) Handles carico_icone.Tick


        carico_icone.Stop()  'ferma il timer
        loading.Pausa(0)

        'Crea nuovi gruppi
        Dim Nuovo_Gruppo_A As New ListViewGroup("A/B/C")
        Dim Nuovo_Gruppo_D As New ListViewGroup("D/E/F/G")
        Dim Nuovo_Gruppo_H As New ListViewGroup("H/I/J/K/L")
        Dim Nuovo_Gruppo_m As New ListViewGroup("M/N/O/P/Q")
        Dim Nuovo_Gruppo_r As New ListViewGroup("R/S/T")
        Dim Nuovo_Gruppo_u As New ListViewGroup("U/V/W/X/Y/Z")
        Dim Nuovo_Gruppo_numero As New ListViewGroup("0 a 9")
        Dim Nuovo_Gruppo_vari As New ListViewGroup("VARI")

        ' Aggiunge i gruppi alla listview delle icone
        list_icone.Groups.Add(Nuovo_Gruppo_A)
        list_icone.Groups.Add(Nuovo_Gruppo_D)
        list_icone.Groups.Add(Nuovo_Gruppo_H)
        list_icone.Groups.Add(Nuovo_Gruppo_m)
        list_icone.Groups.Add(Nuovo_Gruppo_r)
        list_icone.Groups.Add(Nuovo_Gruppo_u)
        list_icone.Groups.Add(Nuovo_Gruppo_numero)
        list_icone.Groups.Add(Nuovo_Gruppo_vari)

        ' Reads every PNG in the icon\categorie folder under the startup path; a missing folder
        ' throws here, and this handler has no Catch around it.
        Dim aa As New IO.DirectoryInfo(Application.StartupPath & "\icon\categorie")
        Dim filesc As IO.FileInfo() = aa.GetFiles("*.png")
        Dim filec As IO.FileInfo

        'Legge tutti i file contenuti nella cartella dichiarata prima
        For Each filec In filesc


            ' Holds the whole file name; only its first character picks the group, for example
            ' "foto.png" gives "F" and lands in D/E/F/G.
            Dim estensione As String = filec.Name

            Dim r As ListViewItem

            ' The file name serves as both the item text and its image key, and SubItems(1) keeps
            ' it for saving.
            r = Me.list_icone.Items.Add(filec.Name, filec.Name)
            r.SubItems.Add(filec.Name)

            ' Files are grouped by the upper-cased first character of the name. A name with any
            ' other non-letter, non-digit start lands in VARI.
            Select Case estensione(0).ToString.ToUpper

                Case "A", "B", "C"

                    Nuovo_Gruppo_A.Items.Add(r)

                Case "D", "E", "F", "G"

                    Nuovo_Gruppo_D.Items.Add(r)

                Case "H", "I", "J", "K", "L"

                    Nuovo_Gruppo_H.Items.Add(r)

                Case "M", "N", "O", "P", "Q"

                    Nuovo_Gruppo_m.Items.Add(r)

                Case "R", "S", "T"

                    Nuovo_Gruppo_r.Items.Add(r)

                Case "U", "V", "W", "X", "Y", "Z"

                    Nuovo_Gruppo_u.Items.Add(r)

                Case Else

                    ' A leading digit goes to the 0 a 9 group; any other first character goes to
                    ' VARI.
                    If IsNumeric(estensione(0).ToString) = True Then

                        Nuovo_Gruppo_numero.Items.Add(r)
                    Else

                        Nuovo_Gruppo_vari.Items.Add(r)
                    End If

            End Select

        Next

        ' Items(0) is the first built-in icon added in Load, so a default icon is always selected
        ' before the name box gets focus.
        list_icone.Items(0).Selected = True
        list_icone.Items(0).EnsureVisible()
        list_icone.Select()
        txt_nome.Focus()

    End Sub

    ''' <summary>
    ''' Opens group management for containers with the category fixed to Schermata Iniziale. The
    ''' combo is reloaded after the dialog closes, so new or renamed groups appear and the selection
    ''' resets to index 0.
    ''' </summary>
    Private Sub bt_opzioni_scanner_Click(sender As Object, e As EventArgs) Handles bt_opzioni_scanner.Click
        gestione_gruppi.Dispose()
        gestione_gruppi.flag = "contenitori"
        gestione_gruppi.categoria = "Schermata Iniziale"
        gestione_gruppi.combo_categoria.Enabled = False
        gestione_gruppi.ShowDialog()
        Me.caricagruppi()


    End Sub
End Class
