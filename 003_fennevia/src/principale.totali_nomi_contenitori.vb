' Builds summary text and lookups for the main ribbon form from an ADODB database: per-category
' counts of folders, files and subfiles, the total document count, the disk usage of the documents
' folder, and container names, passwords and group lists by id. Each query method opens its own
' Connection from loading.stringa_connect_db, runs one SELECT built by concatenating the integer
' id, reads one field or loops the rows, and closes both objects, so no connection is shared
' between calls. aggiornatotalecontatorecategorie reads the form fields appoggiocategoria and
' appoggio_idcarpetta, which must be set before it runs. The recent-items click handler decodes a
' pipe-separated Tag and opens either a password prompt or a viewer, passing the chosen item
' through the shared fields documentorecente, idrecente and protezione.
Imports ADODB

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    ''' <summary>
    ''' Each segment of the label is added only when its count is positive and the segment before it
    ''' was added. Files appear only when subfolders exist too, and subfiles only when files exist.
    ''' Each count function runs twice per segment, once for the test and once for the text.
    ''' Example: id 5 with 3 subfolders and 0 files gives "… ( ID : 5 )   |    Sottocarpette ( 3 )
    ''' ".
    ''' </summary>
    Public Sub aggiornatotalecontatorecategorie()
        ' The label is cleared first so the += appends below build on empty text rather than on
        ' the previous category's summary.
        Me.nomecarpetta.Text = ""
        Me.nomecarpetta.Text += Me.appoggiocategoria + " ( ID : " & appoggio_idcarpetta & " ) "
        If calcolatotalesottocarpette(CInt(Me.appoggio_idcarpetta)) > 0 Then
            Me.nomecarpetta.Text += "  |    Sottocarpette ( " & calcolatotalesottocarpette(CInt(Me.appoggio_idcarpetta)) & " ) "
            If CalcolaTotaleFascicoli(CInt(Me.appoggio_idcarpetta)) > 0 Then
                Me.nomecarpetta.Text += "  -   Fascicoli ( " & CalcolaTotaleFascicoli(CInt(Me.appoggio_idcarpetta)) & " ) "
                If calcolatotalesottofascicoli(CInt(Me.appoggio_idcarpetta)) > 0 Then
                    Me.nomecarpetta.Text += "  -   SottoFascicoli ( " & calcolatotalesottofascicoli(CInt(Me.appoggio_idcarpetta)) & " ) "
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Counts the Carpette rows whose id_categoria equals id, which are the subfolders of a
    ''' category. The Integer count is returned boxed in an Object.
    ''' </summary>
    Function calcolatotalesottocarpette(ByVal id As Integer) As Object
        Try
            Dim numero_record As Integer = 0
            Dim conn As New Connection
            Dim rs As New Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim Sql As String
            Sql = "Select COUNT(*) as TotalRecords From Carpette where id_categoria=" & id
            rs.Open(Sql, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' COUNT(*) always yields exactly one row, so the field is read without an EOF check.
            numero_record = rs.Fields("TotalRecords").Value
            rs.Close()
            conn.Close()
            ' On any failure the error is logged and the function returns 0.
            Return numero_record
        Catch ex As Exception
            loading.ScriviLogErroreData("***", False)
            loading.ScriviLogErroreData("Errore calcolatotalesottocarpette: " & ex.Message, True)
            loading.ScriviLogErroreData("***", False)
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Counts fascicolo rows across all carpette of the category by joining f.id_associato to c.id.
    ''' A file is counted only if its id_associato matches a folder of this category. It uses a
    ''' forward-only, read-only cursor, which is enough for a single read.
    ''' </summary>
    Public Function CalcolaTotaleFascicoli(id_categoria As Integer) As Integer
        Try
            Dim numero_record As Integer = 0
            Dim conn As New Connection
            Dim rs As New Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()

            Dim Sql As String = "
            SELECT COUNT(*) AS TotalRecords
            FROM fascicolo f
            INNER JOIN carpette c ON f.id_associato = c.id
            WHERE c.id_categoria = " & id_categoria

            rs.Open(Sql, conn, CursorTypeEnum.adOpenForwardOnly, LockTypeEnum.adLockReadOnly)

            ' If no row came back, the count stays at its initial 0.
            If Not rs.EOF Then
                numero_record = CInt(rs.Fields("TotalRecords").Value)
            End If

            rs.Close()
            conn.Close()

            Return numero_record
        Catch ex As Exception
            loading.ScriviLogErroreData("***", False)
            loading.ScriviLogErroreData("Errore CalcolaTotaleFascicoliByCategoria: " & ex.Message, True)
            loading.ScriviLogErroreData("***", False)
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Counts sottofascicolo rows by id_carpetta. Unlike the other two counters, on failure it
    ''' shows the exception message in a MsgBox instead of writing to the log.
    ''' </summary>
    Function calcolatotalesottofascicoli(ByVal id As Integer) As Object
        Try
            Dim numero_record As Integer = 0
            Dim conn As New Connection
            Dim rs As New Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim Sql As String
            Sql = "Select COUNT(*) as TotalRecords From sottofascicolo where id_carpetta=" & id
            rs.Open(Sql, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            numero_record = rs.Fields("TotalRecords").Value
            rs.Close()
            conn.Close()
            Return numero_record
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Sub operazioneconclusa()
        ' The alert is shown through loading.Alert with the Success type.
        loading.Alert("Operazione effettuata!!!", "La tua richiesta è stata eleborata ed è andata a buon fine.", frmAlert.alertTypeEnum.Success)
    End Sub
    'calcolo totale documenti
    Public Sub calcolatotale()
        ' Counts every row in doc. It writes the count into the tot_documenti label with two
        ' leading spaces and stores the same value in documentitotalipresenti. On failure it only
        ' logs, so the label and the field keep their previous values.
        Try
            Dim conn As New ADODB.Connection
            Dim rs As New Recordset
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim Sql As String
            Sql = "Select COUNT(*) as TotalRecords From doc"
            rs.Open(Sql, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' The TotalRecords field is read twice, once for the label text and once for the
            ' numeric field.
            Me.tot_documenti.Text = "  " & rs.Fields("TotalRecords").Value & " documenti"
            Me.documentitotalipresenti = rs.Fields("TotalRecords").Value
            rs.Close()
            conn.Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("***", False)
            loading.ScriviLogErroreData("Errore calcolatotale: " & ex.Message, True)
            loading.ScriviLogErroreData("***", False)
        End Try
    End Sub

    Private Sub dimensioni()
        ' Gets the folder at loading.percorsodoc.Text through a late-bound
        ' Scripting.FileSystemObject; Folder.Size is the byte total including subfolders. The byte
        ' count is placed in the label and then used as a number through implicit string-to-number
        ' conversion.
        Try
            Dim cartella
            cartella = CreateObject("Scripting.Filesystemobject").GetFolder(loading.percorsodoc.Text)
            total_doc_dimensione.Text = cartella.Size
            ' 1073741824 is 1024*1024*1024, the same divisor used for the GB value. Example:
            ' 2147483648 bytes gives " 2 GB  occupati ", while 524288000 bytes falls to the else
            ' branch and gives " 500 MB  occupati ". Both results are rounded to two decimals.
            If total_doc_dimensione.Text > 1073741824 Then
                total_doc_dimensione.Text = " " & Math.Round(total_doc_dimensione.Text / 1024 / 1024 / 1024, 2) & " GB  occupati "
            Else
                total_doc_dimensione.Text = " " & Math.Round(total_doc_dimensione.Text / 1024 / 1024, 2) & " MB  occupati "
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Errore : " + ex.Message, True)
            ' The stack trace is logged with every space removed.
            loading.ScriviLogErroreData("  - Utente: " + label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub
    ''' <summary>
    ''' Returns nomesottofascicolo for the sottofascicolo row with this id. The connection opens
    ''' before the Try, so a failed Open is not covered by the Finally. The Finally closes the
    ''' recordset or connection if the query or field read throws, and the exception still reaches
    ''' the caller. If no row matches, reading Fields at EOF raises an ADO error.
    ''' </summary>
    Function restituiscinomesottofascicolo(ByVal id As Integer) As String
        '........recupero  il nome sottofascicolo
        Dim connessionesottofascicolo As New Connection
        Dim rssottofascicolo As New Recordset
        connessionesottofascicolo.ConnectionString = loading.stringa_connect_db
        connessionesottofascicolo.Open()
        Try
        Dim sqlsottofascicolo As String
        sqlsottofascicolo = "Select * From sottofascicolo where id=" & id
        rssottofascicolo.Open(sqlsottofascicolo, connessionesottofascicolo, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

        Dim nomesottofascicolo As String = rssottofascicolo.Fields("nomesottofascicolo").Value
        rssottofascicolo.Close()
        ' The normal path closes both objects here, and the Finally checks State before closing,
        ' so nothing is closed twice.
        connessionesottofascicolo.Close()
        Return nomesottofascicolo
        Finally
            If rssottofascicolo.State = ObjectStateEnum.adStateOpen Then rssottofascicolo.Close()
            If connessionesottofascicolo.State = ObjectStateEnum.adStateOpen Then connessionesottofascicolo.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns nomefascicolo for the fascicolo row with this id. It has no Try or Finally, so any
    ''' ADO error, including no matching row, goes straight to the caller.
    ''' </summary>
    Function restituiscinomefascicolo(ByVal id As Integer) As String
        '........recupero  il nome fascicolo
        Dim connessionefascicolo As New Connection
        Dim rsfascicolo As New Recordset
        Dim sqlfascicolo As String
        Dim nomefascicolo As String = ""
        connessionefascicolo.ConnectionString = loading.stringa_connect_db
        connessionefascicolo.Open()
        sqlfascicolo = "Select * From fascicolo where id=" & id
        rsfascicolo.Open(sqlfascicolo, connessionefascicolo, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        nomefascicolo = rsfascicolo.Fields("nomefascicolo").Value
        rsfascicolo.Close()
        connessionefascicolo.Close()
        Return nomefascicolo
    End Function
    ''' <summary>
    ''' A sottocarpetta is looked up as a row of the carpette table, reading its nomecarpetta
    ''' column.
    ''' </summary>
    Function restituiscinomesottocarpetta(ByVal id As Integer) As String
        '........recupero  il nome sottocarpetta
        Dim connessionesottocarpetta As New Connection
        Dim rssottocarpetta As New Recordset
        Dim nomesottocarpetta As String = ""
        connessionesottocarpetta.ConnectionString = loading.stringa_connect_db
        connessionesottocarpetta.Open()
        Dim sqlsottocarpetta As String
        sqlsottocarpetta = "Select * From carpette where id=" & id
        rssottocarpetta.Open(sqlsottocarpetta, connessionesottocarpetta, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        nomesottocarpetta = rssottocarpetta.Fields("nomecarpetta").Value
        rssottocarpetta.Close()
        connessionesottocarpetta.Close()
        Return nomesottocarpetta
        'recupero il nome della sottocarpetta
    End Function
    ''' <summary>
    ''' The carpetta name comes from the categorie table and its categorie column, whereas
    ''' sottocarpette come from the carpette table.
    ''' </summary>
    Function restituiscinomecarpetta(ByVal id As Integer) As String
        '........recupero  il nome carpetta
        Dim connessionecarpetta As New Connection
        Dim rscarpetta As New Recordset
        Dim nomecarpetta As String = ""
        connessionecarpetta.ConnectionString = loading.stringa_connect_db
        connessionecarpetta.Open()
        Try
        Dim sqlcarpetta As String
        sqlcarpetta = "Select * From categorie where id=" & id
        rscarpetta.Open(sqlcarpetta, connessionecarpetta, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        nomecarpetta = rscarpetta.Fields("categorie").Value
        rscarpetta.Close()
        connessionecarpetta.Close()
        ' loading.Pausa is called with 9000 after both objects are closed, so the name is returned
        ' only once that call completes.
        loading.Pausa(9000)
        Return nomecarpetta
        Finally
            If rscarpetta.State = ObjectStateEnum.adStateOpen Then rscarpetta.Close()
            If connessionecarpetta.State = ObjectStateEnum.adStateOpen Then connessionecarpetta.Close()
        End Try
    End Function
    ''' <summary>
    ''' Reads the psw column of the categorie row with this id and converts it with ToString. The
    ''' click handler treats a result longer than one character as a protected container. This
    ''' method also calls loading.Pausa(9000) before returning, and it has no error handling.
    ''' </summary>
    Function restituiscipasswordcarpetta(ByVal idcarpetta As Integer) As String
        Dim stringa_password As String = ""
        '........recupero  la password della carpetta
        Dim connessionecarpetta As New Connection
        Dim rscarpetta As New Recordset
        connessionecarpetta.ConnectionString = loading.stringa_connect_db
        connessionecarpetta.Open()
        Dim sqlcarpetta As String
        sqlcarpetta = "Select * From categorie where id=" & idcarpetta
        rscarpetta.Open(sqlcarpetta, connessionecarpetta, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        stringa_password = rscarpetta.Fields("psw").Value.ToString
        rscarpetta.Close()
        connessionecarpetta.Close()
        loading.Pausa(9000)
        Return stringa_password
    End Function
    ''' <summary>
    ''' Adds the id and nomegruppo of each gruppo_contenitori row linked to 'Schermata Iniziale', in
    ''' name order, to listagruppi. The dictionary is never cleared here, and ContainsKey skips ids
    ''' already present, so repeated calls add no duplicates and keep existing names.
    ''' </summary>
    Public Sub restituiscilistagruppi()
        Dim connessionegruppi As New Connection
        Dim rsgruppi As New Recordset
        Dim sqlgruppi As String
        connessionegruppi.ConnectionString = loading.stringa_connect_db
        connessionegruppi.Open()
        sqlgruppi = "Select * From gruppo_contenitori where legame_gruppo ='Schermata Iniziale' ORDER BY nomegruppo Asc"
        rsgruppi.Open(sqlgruppi, connessionegruppi, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        While Not (rsgruppi.EOF)
            If listagruppi.ContainsKey(rsgruppi.Fields("id").Value) = False Then
                listagruppi.Add(rsgruppi.Fields("id").Value, rsgruppi.Fields("nomegruppo").Value)
            End If
            rsgruppi.MoveNext()
        End While
        rsgruppi.Close()
        connessionegruppi.Close()
    End Sub

    ''' <summary>
    ''' Same as the group loader above, but for groups linked to 'Carpette'. It fills the same
    ''' listagruppi, so after both calls the dictionary holds both sets.
    ''' </summary>
    Public Sub restituiscilistagruppisottocarpette()
        Dim connessionegruppi As New Connection
        Dim rsgruppi As New Recordset
        Dim sqlgruppi As String
        connessionegruppi.ConnectionString = loading.stringa_connect_db
        connessionegruppi.Open()
        sqlgruppi = "Select * From gruppo_contenitori where legame_gruppo ='Carpette' ORDER BY nomegruppo Asc"
        rsgruppi.Open(sqlgruppi, connessionegruppi, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        While Not (rsgruppi.EOF)
            If listagruppi.ContainsKey(rsgruppi.Fields("id").Value) = False Then
                listagruppi.Add(rsgruppi.Fields("id").Value, rsgruppi.Fields("nomegruppo").Value)
            End If
            rsgruppi.MoveNext()
        End While
        rsgruppi.Close()
        connessionegruppi.Close()
    End Sub
    Private Sub buttonrecenti_Click(sender As Object, e As EventArgs)
        ' The Tag is expected as "id|type|folder id|document name"; fewer than four parts raises
        ' IndexOutOfRangeException. The folder id is converted to Integer implicitly.
        Dim valore() As String = sender.tag.ToString.Split("|"c)
        Dim id As String = valore(0)
        Dim memo_o_fascicolo As String = valore(1)
        Dim idcartella As Integer = valore(2)
        Dim nome_documento As String = valore(3)
        Dim psw As String = ""
        ' Items whose document name is shorter than two characters are ignored.
        If Len(nome_documento) >= 2 Then
            If memo_o_fascicolo = "Memo" Then
                ' If the category has a password, the item and password are stored in form fields
                ' and the default password_carpetta instance opens with page
                ' "documentirecentimemo", then the handler returns. Otherwise the memo opens as a
                ' modal dialog. After that dialog closes, the later type tests are all false, so
                ' nothing else runs.
                psw = restituiscipasswordcarpetta(idcartella)
                If Len(psw) > 1 Then
                    '.........a questo punto mi chiede la password a scelta
                    'fornita dall'utente
                    documentorecente = nome_documento
                    idrecente = id
                    protezione = psw
                    ' Disposing the default form instance first makes the next access create a
                    ' fresh one, so page and the id are set on a new form.
                    password_carpetta.Dispose()
                    password_carpetta.page = "documentirecentimemo"
                    password_carpetta.visualizzamemoid = CInt(id)
                    password_carpetta.Show()
                    Exit Sub
                End If
                visualizzamemo.Dispose()
                visualizzamemo.id_item = CInt(id)
                visualizzamemo.page = "recenti"
                visualizzamemo.ShowDialog()
            End If
            ' Events open their viewer without any password check, then the handler returns.
            If memo_o_fascicolo = "Eventi da ricordare" Then
                visualizzaunevento.Dispose()
                visualizzaunevento.id_item = id
                visualizzaunevento.page = "recenti"
                visualizzaunevento.ShowDialog()
                Exit Sub


            End If
            If memo_o_fascicolo <> "Memo" Then
                ' Every type other than Memo and events reaches this branch. Here a new
                ' password_carpetta instance is created as a child of this form's MdiParent,
                ' instead of using the default instance as the memo branch does.
                psw = restituiscipasswordcarpetta(idcartella)
                If Len(psw) > 1 Then
                    '.........a questo punto mi chiede la password a scelta
                    'fornita dall'utente
                    documentorecente = nome_documento
                    idrecente = id
                    protezione = psw
                    Dim password_carpettanuova As New password_carpetta()
                    password_carpettanuova.MdiParent = Me.MdiParent
                    password_carpettanuova.page = "documentirecenti"
                    password_carpettanuova.Show()
                    Exit Sub
                End If
                '.........visualizzo il documento dalla sua cartella
                'recupero solo il nome del documento
                visualizza.Dispose()
                ' page, documentorecente and idrecente are all set before ShowDialog so the newly
                ' created viewer can read them when it opens.
                visualizza.page = "recent"
                documentorecente = nome_documento
                idrecente = id
                visualizza.ShowDialog()
            End If

        End If

    End Sub

End Class
