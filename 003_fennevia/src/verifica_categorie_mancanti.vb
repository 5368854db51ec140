' Shows a window listing the documents stored in a Jet database, with the names of their folders
' and files in place of the numeric ids. On load it builds ten columns, registers extension icons,
' and fills four id-to-name dictionaries from the categorie, carpette, fascicolo and
' sottofascicolo tables. It then calls ordinevisualizzazione, which rebuilds listview1 from every
' doc row, translates the ids through those dictionaries, and marks unresolved ids in red.
' caricadadb is a separate path with its own connection: it lists documents and attachments,
' checks each file in the document folder, keeps only the missing ones, and resolves names with
' one query per row. The dictionaries must be filled before ordinevisualizzazione runs, and the
' column order set in Load must match the order in which subitems are added.
Imports System.IO

Public Class verifica_categorie_mancanti
    ''' <summary>
    ''' Maps each id in the categorie table to its categorie text. Filled by ricavacarpette and read
    ''' for the Carpetta principale column, keyed by id_legame_memo or id_carpetta.
    ''' </summary>
    Public listacarpette As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Maps carpette ids to nomecarpetta, read through id_associato. The two dictionaries below do
    ''' the same for fascicolo and sottofascicolo, read through id_fascicolo and id_sottofascicolo.
    ''' </summary>
    Public listasottocarpette As New Dictionary(Of Integer, String)
    Public listafascicolo As New Dictionary(Of Integer, String)
    Public listasottofascicolo As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Builds the list of documents and attachments whose file is absent from loading.percorsodoc.
    ''' It opens its own Jet connection from the path in loading.percorsodatabase instead of
    ''' loading.stringa_connect_db. Each row gets nine cells: id, descrizione, categorie, three ids,
    ''' data, file name, and a status cell that the file check fills.
    ''' </summary>
    Public Sub caricadadb()

        Try
            attendere.Show()
            Dim CONN As New ADODB.Connection
            Dim RS As New ADODB.Recordset

            CONN.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" + loading.percorsodatabase.Text + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD"
            CONN.Open()

            Dim strsql As String
            Dim li As ListViewItem

            ' Rows in these two categories never enter the list, so they are never checked against
            ' the folder.
            strsql = "Select * From doc where not categorie= 'Memo' and not categorie= 'Eventi da ricordare' ORDER BY documento ASC"
            RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Do While RS.EOF = False

                ' Subitem 7 holds the file name the existence check uses. The trailing empty
                ' string reserves subitem 8 for the "si"/"no" mark.
                li = listview1.Items.Add(RS.Fields("id").Value, 0)
                li.SubItems.Add(RS.Fields("descrizione").Value)
                li.SubItems.Add(RS.Fields("categorie").Value)
                li.SubItems.Add(RS.Fields("id_associato").Value)
                li.SubItems.Add(RS.Fields("id_fascicolo").Value)
                li.SubItems.Add(RS.Fields("id_sottofascicolo").Value)
                li.SubItems.Add(RS.Fields("data").Value)
                li.SubItems.Add(RS.Fields("documento").Value)
                li.SubItems.Add("")

                RS.MoveNext()
            Loop
            RS.Close()


            ' The join yields one row per attachment, so a document with two attachments appears
            ' three times: once for itself and once per attachment. Those rows carry the parent's
            ' doc.id, and subitem 7 holds percorso_allegato instead of documento.
            strsql = "Select * From allegati INNER JOIN doc ON allegati.id_documento=doc.id where not categorie= 'Memo' and not categorie= 'Eventi da ricordare' ORDER BY percorso_allegato ASC"
            RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Do While RS.EOF = False

                li = listview1.Items.Add(RS.Fields("doc.id").Value, 0)
                li.SubItems.Add(RS.Fields("descrizione").Value)
                li.SubItems.Add(RS.Fields("categorie").Value)
                li.SubItems.Add(RS.Fields("id_associato").Value)
                li.SubItems.Add(RS.Fields("id_fascicolo").Value)
                li.SubItems.Add(RS.Fields("id_sottofascicolo").Value)
                li.SubItems.Add(RS.Fields("data").Value)
                li.SubItems.Add(RS.Fields("percorso_allegato").Value)
                li.SubItems.Add("")

                RS.MoveNext()
            Loop
            RS.Close()


            Try
                ' ora controllo tutto
                For i = 0 To listview1.Items.Count - 1
                    loading.Pausa(9000)
                    ' The path is percorsodoc, a backslash, then subitem 7. For example, folder
                    ' C:\docs and name a.pdf give C:\docs\a.pdf. File.Exists returns False on a
                    ' bad path instead of throwing, so such a row counts as missing.
                    If File.Exists(loading.percorsodoc.Text + "\" + listview1.Items.Item(i).SubItems(7).Text) = True Then
                        listview1.Items(i).SubItems(8).Text = "si"

                    Else
                        listview1.Items(i).SubItems(8).Text = "no"
                    End If

                Next

            Catch ex As Exception
                ' An exception here ends the method before any row is removed or renamed. The list
                ' keeps every row, with only part of the marks set.
                attendere.Close()
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                loading.ScriviLogErroreData("  *** Verifica documenti mancanti ", False)
                loading.ScriviLogErroreData("  - Errore : " + ex.Message, True)
                loading.ScriviLogErroreData("  - Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                Exit Sub
            End Try


            ' p is the live index while i only counts the original rows. A removal shifts the next
            ' row into slot p, so p is held in place. For [si, no, si]: remove at 0, keep "no" at
            ' 0 so p becomes 1, then remove at 1, leaving [no].
            Dim p As Integer
            p = 0
            For i = 0 To listview1.Items.Count - 1

                If listview1.Items(p).SubItems(8).Text = "si" Then
                    listview1.Items.Item(p).Remove()
                    p = p - 1

                End If

                p = p + 1
            Next

            ' These three passes must follow the removal above, so names are looked up only for
            ' rows whose file is missing. Each pass replaces the numeric id in its column with the
            ' name, or with an empty string when the id is 0; an id whose row no longer exists
            ' keeps its number. Running a pass twice would hand a name to CInt.
            For i = 0 To listview1.Items.Count - 1
                ' Text that CInt cannot parse, such as an empty cell, throws and jumps to the
                ' outer Catch, leaving later ids unresolved.
                If CInt(listview1.Items(i).SubItems(3).Text) <> 0 Then
                    loading.Pausa(1)
                    ' The id passes through CInt and back to text, so only an integer's digits are
                    ' joined into the query.
                    strsql = "Select * From carpette where id=" + CInt(listview1.Items(i).SubItems(3).Text).ToString
                    RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not RS.EOF Then listview1.Items(i).SubItems(3).Text = RS.Fields("nomecarpetta").Value

                    ' Closing after each lookup lets the same Recordset open the next query.
                    RS.Close()
                Else
                    listview1.Items(i).SubItems(3).Text = ""
                End If

            Next

            For i = 0 To listview1.Items.Count - 1
                If CInt(listview1.Items(i).SubItems(4).Text) <> 0 Then
                    loading.Pausa(1)
                    ' Subitem 4 holds id_fascicolo and is resolved against the fascicolo table.
                    strsql = "Select * From fascicolo where id=" + CInt(listview1.Items(i).SubItems(4).Text).ToString
                    RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not RS.EOF Then listview1.Items(i).SubItems(4).Text = RS.Fields("nomefascicolo").Value

                    RS.Close()
                Else
                    listview1.Items(i).SubItems(4).Text = ""
                End If

            Next

            For i = 0 To listview1.Items.Count - 1
                If CInt(listview1.Items(i).SubItems(5).Text) <> 0 Then
                    loading.Pausa(1)
                    ' Subitem 5 holds id_sottofascicolo and is resolved against the sottofascicolo
                    ' table.
                    strsql = "Select * From sottofascicolo where id=" + CInt(listview1.Items(i).SubItems(5).Text).ToString
                    RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    If Not RS.EOF Then listview1.Items(i).SubItems(5).Text = RS.Fields("nomesottofascicolo").Value

                    RS.Close()
                Else
                    listview1.Items(i).SubItems(5).Text = ""
                End If

            Next

            CONN.Close()


            ' After the removal only rows marked "no" remain, so this count is the number of
            ' missing files.
            totale.Text = "Documenti mancanti nella cartella ( " + listview1.Items.Count.ToString + " )"

            attendere.Close()

        Catch ex As Exception
            attendere.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            loading.ScriviLogErroreData("  *** Documenti mancanti ", False)
            loading.ScriviLogErroreData("  - Errore : " + ex.Message, True)
            ' Replace removes every space in the trace, not only the outer ones. For example, "at
            ' X.Y() in f" becomes "atX.Y()inf".
            loading.ScriviLogErroreData("  - Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub
    '----------------------------------------------------------------------allego le cose che ho trovato
    Public Sub ricavacarpette()
        Dim CONN As New ADODB.Connection
        Dim RS As New ADODB.Recordset

        CONN.ConnectionString = loading.stringa_connect_db
        CONN.Open()

        Dim strsql As String

        strsql = "Select * From categorie"
        RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Do While RS.EOF = False
            If Me.listacarpette.ContainsKey(RS.Fields("id").Value) = False Then
                Me.listacarpette.Add(RS.Fields("id").Value, RS.Fields("categorie").Value)

            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Same pattern as ricavacarpette, reading carpette.nomecarpetta into listasottocarpette.
    ''' </summary>
    Public Sub ricavasottocarpette()
        Dim CONN As New ADODB.Connection
        Dim RS As New ADODB.Recordset

        CONN.ConnectionString = loading.stringa_connect_db
        CONN.Open()

        Dim strsql As String

        strsql = "Select * From carpette"
        RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Do While RS.EOF = False
            If Me.listasottocarpette.ContainsKey(RS.Fields("id").Value) = False Then
                Me.listasottocarpette.Add(RS.Fields("id").Value, RS.Fields("nomecarpetta").Value)

            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Same pattern, reading fascicolo.nomefascicolo into listafascicolo.
    ''' </summary>
    Public Sub ricavafascicolo()
        Dim CONN As New ADODB.Connection
        Dim RS As New ADODB.Recordset

        CONN.ConnectionString = loading.stringa_connect_db
        CONN.Open()

        Dim strsql As String

        strsql = "Select * From fascicolo"
        RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Do While RS.EOF = False
            If Me.listafascicolo.ContainsKey(RS.Fields("id").Value) = False Then
                Me.listafascicolo.Add(RS.Fields("id").Value, RS.Fields("nomefascicolo").Value)

            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Same pattern, reading sottofascicolo.nomesottofascicolo into listasottofascicolo.
    ''' </summary>
    Public Sub ricavasottofascicolo()
        Dim CONN As New ADODB.Connection
        Dim RS As New ADODB.Recordset

        CONN.ConnectionString = loading.stringa_connect_db
        CONN.Open()

        Dim strsql As String

        strsql = "Select * From sottofascicolo"
        RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Do While RS.EOF = False
            If Me.listasottofascicolo.ContainsKey(RS.Fields("id").Value) = False Then
                Me.listasottofascicolo.Add(RS.Fields("id").Value, RS.Fields("nomesottofascicolo").Value)

            End If
            RS.MoveNext()
        Loop
        RS.Close()
        CONN.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds listview1 from every doc row, with ten subitems per row in the column order set in
    ''' Load. Folder and file names come from the four dictionaries, so ricavacarpette and its
    ''' siblings must run first. The list stays disabled until the end. On failure it is re-enabled
    ''' and the error is logged and shown in gestione_errore.
    ''' </summary>
    Private Sub ordinevisualizzazione()
        Try
            listview1.Enabled = False
            loading.Pausa(4000)
            Dim adesso As Integer = 0

            Dim li As ListViewItem

            Dim ordinamento As String
            Dim direzione As String


            ' The sort is fixed at descrizione ascending, and these strings go straight into the
            ' ORDER BY clause.
            ordinamento = "descrizione"
            direzione = "ASC"

            Dim ext As String
            Dim strsql As String


            ' Clearing first makes every call a full rebuild instead of an append.
            listview1.Items.Clear()

            attendere.Show()
            'carico la connessione al db
            Dim CONN As New ADODB.Connection

            CONN.ConnectionString = loading.stringa_connect_db
            CONN.Open()
            'leggo dalla tabella
            Dim RS As New ADODB.Recordset
            '--------------------------------------------------------------------- RICAVO IL DB ------------------------
            strsql = "Select * From doc ORDER BY " & ordinamento & " " & direzione

            ' ext is a String, so 0 becomes "0". That is the image key the first row gets if the
            ' icon block throws before assigning ext.
            ext = 0
            RS.Open(strsql, CONN, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While RS.EOF = False
                loading.Pausa(1)
                adesso = adesso + 1
                adesso = adesso
                Try


                    ' Only the extension of documento matters here. For example, "Report.PDF"
                    ' gives ".pdf", whatever folder is prefixed.
                    ext = System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value.ToString).ToLower

                    ' Memo and event rows override ext with their own keys. Each of their icons is
                    ' loaded only the first time its key is missing.
                    If RS.Fields("categorie").Value = "Memo" Then
                        ext = ".memo"
                        If Not mImageList.Images.ContainsKey(ext) Then
                            mImageList.Images.Add(ext, ImmagineDaFile(Application.StartupPath + "\icon\memo1.png"))
                        End If
                    End If

                    If RS.Fields("categorie").Value = "Eventi da ricordare" Then
                        ext = ".eventi"
                        If Not mImageList.Images.ContainsKey(ext) Then
                            mImageList.Images.Add(ext, ImmagineDaFile(Application.StartupPath + "\icon\evento.png"))
                        End If
                    End If

                    ' in questo modo mi restituisce l'ext conprensivo di :   .xls, .doc  ecc
                    If Not mImageList.Images.ContainsKey(System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value.ToString)) Then
                        ' se qui arriva vuol dire che l'estensione del file non è contenuta nella lista
                        ' quindi la aggiunge
                        ' percorso. ..... icon\icons\123.png
                        If System.IO.File.Exists(Application.StartupPath + "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png") = True Then
                            ' The test above uses the raw, case-kept extension of documento, but
                            ' the key added is ext. For a Memo whose file ends in .txt, ext is
                            ' already ".memo", so nothing more is added.
                            If Not mImageList.Images.ContainsKey(ext) Then
                                mImageList.Images.Add(ext, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & RS.Fields("documento").Value.ToString).ToLower.Replace(".", "") & ".png"))
                            End If
                        Else
                            If Not mImageList.Images.ContainsKey(ext) Then
                                ' The fallback icon is stored under the extension's key, so later
                                ' rows with the same extension reuse it without another file
                                ' check.
                                mImageList.Images.Add(ext, ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"))
                            End If
                        End If

                    End If
                Catch ex As Exception
                End Try

                ' Any exception in the icon block is swallowed. ext then keeps its previous value,
                ' and the row shows the previous row's icon.
                li = listview1.Items.Add(RS.Fields("id").Value, ext)
                li.SubItems.Add(RS.Fields("descrizione").Value.ToString)

                ' Each of the four Try blocks adds exactly one subitem on every path, so subitem
                ' indexes 2 to 5 match their columns. The red colour and the back colours below
                ' depend on this. A null field gives "" through ToString, and CInt("") throws into
                ' the Catch.
                Try
                    If CInt(RS.Fields("id_carpetta").Value.ToString) <> 0 Then

                        ' When id_legame_memo has text it is the lookup key. id_carpetta then only
                        ' decides whether the cell is left blank at 0.
                        If Len(RS.Fields("id_legame_memo").Value.ToString) > 0 Then
                            li.SubItems.Add(Me.listacarpette.Item(RS.Fields("id_legame_memo").Value).ToString)
                        Else
                            li.SubItems.Add(Me.listacarpette.Item(RS.Fields("id_carpetta").Value).ToString)
                        End If
                    Else
                        li.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & RS.Fields("id").Value & " chiamato " & RS.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    ' The placeholder shows the raw id that failed, so the bad value is visible in
                    ' the cell.
                    li.SubItems.Add("NON TROVO LA CATEGORIA CON ID = " & RS.Fields("id_carpetta").Value)
                    li.SubItems(2).ForeColor = Color.Red
                End Try
                Try
                    If CInt(RS.Fields("id_associato").Value.ToString) <> 0 Then
                        li.SubItems.Add(Me.listasottocarpette.Item(RS.Fields("id_associato").Value).ToString)
                    Else
                        li.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & RS.Fields("id").Value & " chiamato " & RS.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    li.SubItems.Add("NON TROVO LA CATEGORIA CON ID = " & RS.Fields("id_associato").Value)
                    li.SubItems(3).ForeColor = Color.Red
                End Try
                Try
                    If CInt(RS.Fields("id_fascicolo").Value.ToString) <> 0 Then
                        li.SubItems.Add(Me.listafascicolo.Item(RS.Fields("id_fascicolo").Value).ToString)
                    Else
                        li.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & RS.Fields("id").Value & " chiamato " & RS.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    li.SubItems.Add("NON TROVO LA CATEGORIA CON ID = " & RS.Fields("id_fascicolo").Value)
                    li.SubItems(4).ForeColor = Color.Red
                End Try

                Try
                    If CInt(RS.Fields("id_sottofascicolo").Value.ToString) <> 0 Then
                        li.SubItems.Add(Me.listasottofascicolo.Item(RS.Fields("id_sottofascicolo").Value).ToString)
                    Else
                        li.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & RS.Fields("id").Value & " chiamato " & RS.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    li.SubItems.Add("NON TROVO LA CATEGORIA CON ID = " & RS.Fields("id_sottofascicolo").Value)
                    li.SubItems(5).ForeColor = Color.Red
                End Try
                ' Subitem 6 holds the document date, and the next two lines fill subitem 7 with
                ' the file name and subitem 8 with categorie. Both of those columns have zero
                ' width.
                li.SubItems.Add(Format((RS.Fields("data").Value), "dd/MM/yyyy HH:mm"))
                li.SubItems.Add(RS.Fields("documento").Value.ToString)    'impedisce il crash
                li.SubItems.Add(RS.Fields("categorie").Value)

                Try
                    ' An insert date of "01/01/2000 00:00" counts as none, and the document date
                    ' is shown instead. A formatting error leaves an empty cell, so every row
                    ' still has ten subitems.
                    If Format((RS.Fields("data_inserimento").Value), "dd/MM/yyyy HH:mm") = "01/01/2000 00:00" Then
                        li.SubItems.Add(Format((RS.Fields("data").Value), "dd/MM/yyyy HH:mm"))
                    Else
                        li.SubItems.Add(Format((RS.Fields("data_inserimento").Value), "dd/MM/yyyy HH:mm"))
                    End If
                Catch ex As Exception
                    li.SubItems.Add("")
                End Try


                ' Sleep(0) gives up the rest of the thread's time slice.
                Threading.Thread.Sleep(0)

                ' These indexes exist because every path above added its subitem.
                li.SubItems(0).BackColor = Color.Beige
                li.SubItems(1).BackColor = Color.Bisque
                li.SubItems(2).BackColor = Color.LightGray
                li.SubItems(3).BackColor = Color.LightSteelBlue
                li.SubItems(4).BackColor = Color.Beige
                li.SubItems(5).BackColor = Color.LightGreen
                li.SubItems(8).BackColor = Color.LightGreen
                '
                totale_item.Text = listview1.Items.Count
                loading.Pausa(1)
                RS.MoveNext()
            Loop
            RS.Close()

            ' The list is enabled again only after the whole recordset has been read.
            loading.Pausa(9000)
            listview1.Enabled = True

            CONN.Close()
            attendere.Close()

        Catch ex As Exception
            attendere.Close()
            listview1.Enabled = True
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            ' The dialog receives the message and the trace with spaces removed, the same text
            ' written to the log.
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub


    ''' <summary>
    ''' Chr(Keys.Escape) is character 27, the character Escape produces, so pressing Escape closes
    ''' the window.
    ''' </summary>
    Public Sub chiudi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Toggles between maximized and normal, then recentres the title because its parent's width
    ''' has changed. For example, a parent 800 wide and a label 200 wide give Left = 300.
    ''' </summary>
    Private Sub visualizza_fascicoli_DoubleClick(sender As Object, e As System.EventArgs) Handles Me.DoubleClick
        If Me.WindowState = FormWindowState.Maximized Then

            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        Me.titolo_form.Left = (Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2)
    End Sub

    ''' <summary>
    ''' The window is hidden once it has closed, and any error from doing so is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Me.Hide()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' ORs the bit 131072 into the window class style each time the handle is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or 131072
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Order matters: columns, then icons, then dictionaries, then the header, and the list is
    ''' filled last by ordinevisualizzazione.
    ''' </summary>
    Private Sub verifica_categorie_mancanti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The ten columns are added in the same order as the subitems in ordinevisualizzazione, so
        ' index n here is subitem n there.
        listview1.Columns.Add("N°", 50, HorizontalAlignment.Center)
        listview1.Columns.Add("Titolo del file  (Click per ordinare)", 270, HorizontalAlignment.Left)
        listview1.Columns.Add("Carpetta principale", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Sotto Carpetta", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Fascicolo", 230, HorizontalAlignment.Left)
        listview1.Columns.Add("Sotto Fascicolo", 230, HorizontalAlignment.Left)

        listview1.Columns.Add("Data Documento", 112, HorizontalAlignment.Center)
        ' Zero width hides the file name and categorie columns but keeps them at indexes 7 and 8.
        listview1.Columns.Add("   Nome documento", 0, HorizontalAlignment.Center)
        listview1.Columns.Add("   flagmemo", 0, HorizontalAlignment.Center)
        listview1.Columns.Add("Data Inserimento", 152, HorizontalAlignment.Center)


        Try
            ' The key comes from the file name with ".png" removed. For example, "word.docx.png"
            ' gives ".docx", and the image loaded is docx.png from the same folder, only if that
            ' file exists. Any error stops registration and is ignored.
            For Each fls As String In Directory.GetFiles(Application.StartupPath & "\icon\icons")
                Dim exttoadd = Path.GetExtension(fls.Replace(".png", "").ToString.ToLower)
                If System.IO.File.Exists(Application.StartupPath + "\icon\icons\" & System.IO.Path.GetExtension(fls.Replace(".png", "").ToString.ToLower).ToLower.Replace(".", "") & ".png") = True Then
                    If Not mImageList.Images.ContainsKey(exttoadd) Then
                        mImageList.Images.Add(exttoadd, ImmagineDaFile(Application.StartupPath + "\icon\icons\" & System.IO.Path.GetExtension(fls.Replace(".png", "").ToString.ToLower).ToLower.Replace(".", "") & ".png"))
                    End If

                End If
                loading.Pausa(90)
            Next

        Catch ex As Exception

        End Try
        ' These must run before ordinevisualizzazione, whose lookups read the dictionaries. An id
        ' absent from its dictionary shows the red placeholder.
        ricavacarpette()
        ricavasottocarpette()
        ricavafascicolo()
        ricavasottofascicolo()

        loading.Pausa(9000)
        Try
            ' Any stampa.pdf left in the document folder goes to the recycle bin. A cancel throws
            ' because of UICancelOption.ThrowException, and that error, like any other here, is
            ' ignored.
            If System.IO.File.Exists(loading.percorsodoc.Text + "\stampa.pdf") Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text + "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs,
                    Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin,
                    Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
        Catch ex As Exception
        End Try
        sopra.Height = 32
        ' The header colour is built from loading's three colour components.
        sopra.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Me.titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in both directions inside its parent.
        Me.titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        Me.titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        Me.titolo_form.ForeColor = Color.White

        ordinevisualizzazione()
    End Sub

    Private Sub bt_chiudi_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub listview1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles listview1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Passes the list and the clicked column's event data to loading.ordina_listview. The header
    ''' of column 1 tells the user to click it.
    ''' </summary>
    Private Sub listview1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles listview1.ColumnClick
        loading.ordina_listview(listview1, e)
    End Sub
End Class
