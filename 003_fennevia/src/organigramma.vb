' Shows the archive as a tree that loads in stages. Categories are read at start, and each deeper
' level (carpette, fascicoli, sottofascicoli, documents, attachments) is queried from the database
' only the first time its node is expanded. Every node's Tag holds a pipe-separated string whose
' second field names the kind of rows to load beneath it, and both the expand handler and the
' right-click handler route on that field. A right-click on a document or attachment copies its
' Tag fields into the form's public fields, and the context menu handlers then read those fields
' to open or export the file. Clicking either check box rebuilds the tree from the categories.
Imports System.IO
Imports ADODB
Public Class organigramma
    ''' <summary>
    ''' Full path of the right-clicked file, built in lista_NodeClick from the document folder plus
    ''' the stored file name; both menu handlers check File.Exists on it before use.
    ''' </summary>
    Public percorsofile As String = "" ' Percorso file Path
    ''' <summary>
    ''' Document id taken from the first Tag field on right-click; for an attachment this is the
    ''' owning document's id.
    ''' </summary>
    Public idfile As Integer = 0 ' Id del file
    ''' <summary>
    ''' Category of the right-clicked document; the value "Memo" sends both menu actions to the memo
    ''' form instead of the file on disk. Empty for attachments, whose Tag leaves that field blank.
    ''' </summary>
    Public catappoggio As String = "" ' Categoria
    ''' <summary>
    ''' Suggested name for the export dialog, taken from the document's description field; empty for
    ''' attachments.
    ''' </summary>
    Public nomefile As String = "" ' Nome del File
    ''' <summary>
    ''' Attachment id from the sixth Tag field, or 0 when a plain document was clicked; AggiungiFile
    ''' uses it to choose the page value passed to the viewer.
    ''' </summary>
    Public idallegato As Integer = 0


    ''' <summary>
    ''' Rebuilds the top level of the tree from scratch: existing nodes are disposed, one node per
    ''' category is added, and deeper levels are left empty so that the BeforeExpand handler fills
    ''' them on demand.
    ''' </summary>
    Private Sub load()

        attendere.Show()
        loading.Pausa(1)
        ' Turns off horizontal auto-scrolling to the selected node; this is a library-wide
        ' setting, not one tied to this tree.
        DevComponents.AdvTree.AdvTreeSettings.SelectedScrollIntoViewHorizontal = False
        lista.BeginUpdate()
        lista.CollapseAll()
        lista.ClearAndDisposeAllNodes()
        Try
            ' Both folder bitmaps are loaded once and shared by every category node rather than
            ' read from disk per row.
            Dim cartellachiusa As Bitmap = CType(ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\FolderClosed.png"), Bitmap)
            Dim cartellaaperta As Bitmap = CType(ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\FolderOpen.png"), Bitmap)

            Dim Cn As New ADODB.ConnectionClass
            Dim Rs As New ADODB.RecordsetClass
            Dim sqltext As String
            ' Rows processed since the UI last got a chance to repaint; reset whenever a yield
            ' happens.
            Dim acc As Integer = 0
            Cn.ConnectionString = loading.stringa_connect_db
            Cn.Open()
            ' The two excluded categories never appear as roots; 'Eventi da ricordare' is also
            ' filtered out of every document query in the expand handler.
            sqltext = "SELECT * FROM categorie WHERE categorie <> 'Eventi da ricordare' AND categorie <> 'Memo' ORDER BY categorie ASC"

            Rs.Open(sqltext, Cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            While Not Rs.EOF
                acc = acc + 1
                Dim numcate As Integer = Rs.Fields("id").Value
                Dim nomecate As String = Rs.Fields("categorie").Value
                Dim newRoot As New DevComponents.AdvTree.Node
                ' Tag format is id|kind. The kind "sottocarpetta" tells the expand handler to load
                ' carpette rows whose id_categoria equals this id, plus documents stored directly
                ' in the category.
                newRoot.Tag = numcate & "|sottocarpetta"
                newRoot.Text = nomecate
                newRoot.Image = cartellachiusa
                newRoot.ImageExpanded = cartellaaperta
                newRoot.Cells.Add(New DevComponents.AdvTree.Cell("Carpetta (ID : " & numcate & ")"))
                ' The summary cell needs three extra totals per category, so with this box ticked
                ' the loop yields every 20 rows instead of every 50. Example: with 60 categories
                ' and the box ticked it yields after rows 20, 40 and 60; unticked it yields once,
                ' after row 50, because when ticked acc is reset at 20 before it can reach 50.
                If ck_vis_categorie.Checked = True Then
                    newRoot.Cells.Add(New DevComponents.AdvTree.Cell("Sottocarpette ( " & principale.calcolatotalesottocarpette(numcate) & " ) - Fascicoli ( " & principale.CalcolaTotaleFascicoli(numcate) & " ) - SottoFascicoli ( " & principale.calcolatotalesottofascicoli(numcate) & " )"))
                    If acc >= 20 Then
                        System.Windows.Forms.Application.DoEvents()
                        loading.Pausa(1)
                        acc = 0
                    End If
                End If
                newRoot.Cells.Add(New DevComponents.AdvTree.Cell())
                ' Forcing the expand arrow visible lets the user expand a node that has no
                ' children yet; the expand handler relies on the empty Nodes collection to know
                ' the level has not been loaded.
                newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                lista.Nodes.Add(newRoot)
                If acc >= 50 Then
                    System.Windows.Forms.Application.DoEvents()
                    loading.Pausa(1)
                    acc = 0
                End If
                Rs.MoveNext()
            End While
            Rs.Close()
            Cn.Close()

            lista.EndUpdate()
        Catch ex As Exception
            MsgBox("Errore durante il caricamento: " + ex.Message)
        End Try
        ' The wait window is closed even after an error, since the Catch does not rethrow.
        attendere.Close()
    End Sub
    Private Sub gerarchia_categorie_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Chooses the larger window size on screens wider than 1600 pixels, then fills the tree
        ' and styles the header band.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
            Me.Size = New Size(1080, 740)    ' definire le dimensioni della maschera per risoluzione 1920 * 1080 e superiori...
        Else
            Me.Size = New Size(986, 671)
        End If
        loading.Pausa(0)
        Me.Icon = principale.Icon
        load()
        ' Header background is the app's base colour with each RGB component raised by 35, giving
        ' a lighter shade; for example base (40, 60, 90) becomes (75, 95, 125).
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent with integer division; a 1080-wide parent and a 200-wide
        ' label give Left = 540 - 100 = 440.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White
    End Sub


    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    ''' <summary>
    ''' Hides and disposes the form once it has closed; any exception from these calls is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            Hide()
            Dispose()
            Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Chr(Keys.Escape) is character 27, the key char raised for the Escape key.
        If e.KeyChar = Chr(Keys.Escape) Then
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Reports whether the document with the given id has any row in allegati. The Boolean result
    ''' is converted to the String "True" or "False" by the String return type, which is why the
    ''' expand handler compares against "True". RecordCount is read from a keyset cursor, which
    ''' supplies the row count.
    ''' </summary>
    Public Function verificaallegato(ByVal id As Integer) As String
        Dim Cn As New ADODB.ConnectionClass
        Dim Rs As New ADODB.RecordsetClass
        Dim sqltext As String
        Dim conta As Integer
        Cn.ConnectionString = loading.stringa_connect_db
        Cn.Open()
        sqltext = ("Select * From allegati where id_documento =" & id)
        Rs.Open(sqltext, Cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        conta = Rs.RecordCount
        Rs.Close()
        Cn.Close()
        If conta > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same check as verificaallegato, against the fascicolo table's id_documento column; returns
    ''' "True" or "False" as text.
    ''' </summary>
    Public Function verificafascicolo(ByVal id As Integer) As String
        Dim Cn As New ADODB.ConnectionClass
        Dim Rs As New ADODB.RecordsetClass
        Dim sqltext As String
        Dim conta As Integer
        Cn.ConnectionString = loading.stringa_connect_db
        Cn.Open()
        sqltext = ("Select * From fascicolo where id_documento =" & id)
        Rs.Open(sqltext, Cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
        conta = Rs.RecordCount
        Rs.Close()
        Cn.Close()
        If conta > 0 Then
            Return True
        Else
            Return False
        End If
    End Function


    ''' <summary>
    ''' Loads one level of children the first time a node is expanded; a node that already has
    ''' children is left as is, so each level is queried once until load() clears the tree. Two
    ''' passes run on one connection: first the sub-folder rows for the node's kind, then the
    ''' documents (or, for a document node, its attachments). Each child's Tag kind is the kind of
    ''' rows it will load in turn: category, then carpette tagged "fascicolo", fascicoli tagged
    ''' "sottofascicolo", sottofascicoli tagged "sottofascicolo1", documents tagged "fileallegato",
    ''' attachments tagged "fileallegato1".
    ''' </summary>
    Private Sub listaaaaaaaaaaaaaaaaaaaaaaaa_BeforeExpand(sender As Object, e As DevComponents.AdvTree.AdvTreeNodeCancelEventArgs) Handles lista.BeforeExpand
        Dim databasedacaricare As String
        Dim expandedNode = e.Node
        If expandedNode.Nodes.Count <= 0 Then
            attendere.Show()
            loading.Pausa(0)
            ' Index 0 is the record id and index 1 the kind; a Tag such as "12|sottocarpetta"
            ' gives {"12", "sottocarpetta"}.
            Dim resultArray As String() = expandedNode.Tag.ToString().Split("|"c)
            lista.BeginUpdate()
            Dim Cn As New ADODB.ConnectionClass
            Dim Rs As New ADODB.Recordset
            Cn.ConnectionString = loading.stringa_connect_db
            Cn.Open()

            ' Documents have no sub-folders, so a "fileallegato" node skips straight to the
            ' attachment query.
            If resultArray(1) <> "fileallegato" Then

                ' Errors in the folder pass are swallowed so the document pass below still runs.
                Try
                    'Inserisce sempre e comunque tutte le carpette sottofascicoli a seconda di come è selezionato.
                    Select Case resultArray(1)
                        Case "sottocarpetta"
                            databasedacaricare = ("Select * From carpette where id_categoria =" & CInt(resultArray(0)) & " ORDER BY nomecarpetta Asc")
                        Case "fascicolo"
                            databasedacaricare = ("Select * From fascicolo where id_associato =" & CInt(resultArray(0)) & " ORDER BY nomefascicolo Asc")
                        Case "sottofascicolo"
                            databasedacaricare = ("Select * From sottofascicolo where id_fascicolo =" & CInt(resultArray(0)) & " ORDER BY nomesottofascicolo Asc")
                    End Select

                    Rs.Open(databasedacaricare, Cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                    While Not Rs.EOF
                        ' Once a real child exists, Auto lets the tree show the arrow only while
                        ' the node has children.
                        expandedNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
                        Dim newRoot As New DevComponents.AdvTree.Node

                        Select Case resultArray(1)
                            Case "sottocarpetta"
                                ' The trailing pipe gives a three-field Tag; only the first two
                                ' fields are read for folder nodes.
                                newRoot.Tag = Rs.Fields("id").Value & "|fascicolo|"
                                newRoot.Text = Rs.Fields("nomecarpetta").Value
                                newRoot.Cells.Add(New DevComponents.AdvTree.Cell("Sottocarpetta (ID : " & Rs.Fields("id").Value & ")"))
                                newRoot.Cells.Add(New DevComponents.AdvTree.Cell())
                                newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                            Case "fascicolo"
                                newRoot.Tag = Rs.Fields("id").Value & "|sottofascicolo"
                                newRoot.Text = Rs.Fields("nomefascicolo").Value
                                newRoot.Cells.Add(New DevComponents.AdvTree.Cell("Fascicolo (ID : " & Rs.Fields("id").Value & ")"))
                                newRoot.Cells.Add(New DevComponents.AdvTree.Cell())
                                newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                            Case "sottofascicolo"
                                newRoot.Tag = Rs.Fields("id").Value & "|sottofascicolo1"
                                newRoot.Text = Rs.Fields("nomesottofascicolo").Value
                                newRoot.Cells.Add(New DevComponents.AdvTree.Cell("Sottofascicolo (ID : " & Rs.Fields("id").Value & ")"))
                                newRoot.Cells.Add(New DevComponents.AdvTree.Cell())
                                newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                        End Select
                        newRoot.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\FolderClosed.png")
                        newRoot.ImageExpanded = ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\FolderOpen.png")
                        expandedNode.Nodes.Add(newRoot)
                        Rs.MoveNext()
                    End While
                    Rs.Close()
                Catch ex As Exception


                End Try
            End If
            'inserimento documenti!
            Try
                ' Each query keeps a document at the deepest level it is linked to: a document
                ' with id_associato set but id_fascicolo 0 appears under its carpetta, while one
                ' with id_fascicolo set appears under that fascicolo instead. At category level a
                ' match on either id_carpetta or id_legame_memo counts. Sort column and direction
                ' come from principale.ordinaper and ordinaper1.
                Select Case resultArray(1)
                    Case "sottocarpetta"
                        databasedacaricare = ("Select * From doc WHERE Not (categorie='Eventi da ricordare') and ((id_carpetta=" & CInt(resultArray(0)) & " or id_legame_memo=" & CInt(resultArray(0)) & " ) and id_associato=0 and id_sottofascicolo=0) ORDER BY " & principale.ordinaper & " " & principale.ordinaper1)
                    Case "fascicolo"
                        databasedacaricare = ("Select * From doc WHERE not (categorie='Eventi da ricordare') and (id_associato=" & CInt(resultArray(0)) & " and id_fascicolo=0  and id_sottofascicolo=0 ) ORDER BY " & principale.ordinaper & " " & principale.ordinaper1)
                    Case "sottofascicolo"
                        databasedacaricare = ("Select * From doc WHERE not (categorie='Eventi da ricordare') and (id_fascicolo=" & CInt(resultArray(0)) & " and id_sottofascicolo=0 ) ORDER BY " & principale.ordinaper & " " & principale.ordinaper1)
                    Case "sottofascicolo1"
                        databasedacaricare = ("Select * From doc WHERE not (categorie='Eventi da ricordare') and id_sottofascicolo=" & CInt(resultArray(0)) & " ORDER BY " & principale.ordinaper & " " & principale.ordinaper1)
                    Case "fileallegato"
                        ' For a document node the attachments of that document are listed, with no
                        ' ORDER BY.
                        databasedacaricare = "Select * From allegati where id_documento =" & CInt(resultArray(0))

                End Select
                Rs.Open(databasedacaricare, Cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                While Not Rs.EOF
                    expandedNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
                    Dim newRoot As New DevComponents.AdvTree.Node
                    ' Starts as the lowercased file extension and is then replaced by the 30×30
                    ' icon bitmap for it.
                    Dim immagine
                    Try
                        If resultArray(1) = "fileallegato" Then
                            immagine = System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & Rs.Fields("percorso_allegato").Value.ToString()).ToLower
                        Else
                            immagine = System.IO.Path.GetExtension(loading.percorsodoc.Text & "\" & Rs.Fields("documento").Value.ToString()).ToLower
                        End If

                        ' The dot is stripped to form the icon name: "Nota.PDF" gives ".pdf", so
                        ' icon\icons\pdf.png is used when present, otherwise
                        ' estensionenonpresente.png.
                        If File.Exists(Application.StartupPath + "\icon\icons\" & immagine.replace(".", "") & ".png") = True Then
                            immagine = New Bitmap(ImmagineDaFile(Application.StartupPath + "\icon\icons\" & immagine.replace(".", "") & ".png"), New Size(30, 30))
                        Else
                            immagine = New Bitmap(ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"), New Size(30, 30))
                        End If
                    Catch ex As Exception
                        ' Any error while reading the name or loading the icon falls back to the
                        ' generic icon.
                        immagine = New Bitmap(ImmagineDaFile(Application.StartupPath + "\icon\icons\estensionenonpresente.png"), New Size(30, 30))
                    End Try

                    If resultArray(1) = "fileallegato" Then
                        ' Attachment Tag has six fields: document id, "fileallegato1", stored
                        ' path, two empty fields and the attachment id at index 5, which
                        ' lista_NodeClick reads back as idallegato. Example:
                        ' "7|fileallegato1|scan.pdf|||15".
                        newRoot.Tag = Rs.Fields("id_documento").Value & "|fileallegato1|" & Rs.Fields("percorso_allegato").Value & "|" & "|" & "|" & Rs.Fields("id").Value
                        newRoot.Text = Rs.Fields("titoloallegato").Value
                        newRoot.Cells.Add(New DevComponents.AdvTree.Cell("File Allegati"))
                        newRoot.Cells.Add(New DevComponents.AdvTree.Cell(Rs.Fields("percorso_allegato").Value))
                        newRoot.Image = immagine
                        newRoot.ImageExpanded = ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\application.png")
                        ' Attachments are leaves, so no expand arrow is shown.
                        newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Hidden
                    Else
                        ' With ck_rilievo ticked, documents not marked in_rilievo are skipped;
                        ' MoveNext must run before Continue While or the loop would re-read the
                        ' same row forever. The filter is applied only as nodes are loaded, which
                        ' is why clicking the box rebuilds the tree through load().
                        If ck_rilievo.Checked And Rs.Fields("in_rilievo").Value = False Then
                            Rs.MoveNext()
                            Continue While
                        End If
                        ' Document Tag: id|fileallegato|file name|category|description| splits
                        ' into six fields with an empty last one, read back by lista_NodeClick.
                        newRoot.Tag = Rs.Fields("id").Value & "|fileallegato|" & Rs.Fields("documento").Value & "|" & Rs.Fields("categorie").Value & "|" & Rs.Fields("descrizione").Value & "|"
                        newRoot.Text = Rs.Fields("descrizione").Value
                        newRoot.Cells.Add(New DevComponents.AdvTree.Cell("File - Prot. " + Rs.Fields("numeroprotocollo").Value.ToString() + "/" + Rs.Fields("annoprotocollo").Value.ToString()))
                        ' A stored file name of Vuota.pdf is displayed as MEMO in the file column.
                        If Rs.Fields("documento").Value.ToString() = "Vuota.pdf" Then
                            newRoot.Cells.Add(New DevComponents.AdvTree.Cell("MEMO"))
                        Else
                            newRoot.Cells.Add(New DevComponents.AdvTree.Cell(Rs.Fields("documento").Value))
                        End If
                        ' Documents in the Memo category use the memo icon rather than the
                        ' extension icon.
                        If Rs.Fields("categorie").Value = "Memo" Then
                            newRoot.Image = New Bitmap(ImmagineDaFile(Application.StartupPath + "\icon\icons\memo.png"), New Size(30, 30))
                            newRoot.ImageExpanded = ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\memo.png")
                        Else
                            newRoot.Image = immagine
                            newRoot.ImageExpanded = ImmagineDaFile(Application.StartupPath & "\icon\icone_gerarchia\application.png")
                        End If
                        ' One extra query per document decides whether it gets an expand arrow, so
                        ' only documents with attachments can be expanded.
                        If verificaallegato(Rs.Fields("id").Value) = "True" Then
                            newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                        Else
                            newRoot.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Hidden
                        End If
                    End If
                    expandedNode.Nodes.Add(newRoot)

                    Rs.MoveNext()
                End While
                Rs.Close()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            Cn.Close()
            lista.EndUpdate()
            attendere.Close()
        End If

    End Sub



    ''' <summary>
    ''' Opens the selected item using the fields set by lista_NodeClick, so it depends on a
    ''' right-click having happened first. Memo documents open in visualizzamemo; other files open
    ''' in visualizza only if the file exists, with page "organigrammaAllegato" for attachments and
    ''' "organigramma" for documents.
    ''' </summary>
    Private Sub AggiungiFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiungiFileToolStripMenuItem.Click
        Try
            If catappoggio = "Memo" Then
                Dim newcestino As New visualizzamemo
                newcestino.MdiParent = Me.MdiParent
                newcestino.page = "organigramma"
                newcestino.Show()
            Else
                If File.Exists(percorsofile) = True Then ' Onclick Visualizza documento
                    Dim newcestino As New visualizza

                    newcestino.MdiParent = Me.MdiParent
                    If idallegato = 0 Then
                        newcestino.page = "organigramma"
                    Else
                        newcestino.page = "organigrammaAllegato"
                    End If

                    newcestino.Show()
                Else
                    ' Disposing the default msg_show instance first makes the next access create a
                    ' fresh form, so no text or icon from an earlier message carries over.
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Il file da te selezionato non risulta presente nella cartella."
                    msg_show.icona = "errore"

                    msg_show.ShowDialog()

                End If
            End If
        Catch ex As Exception
            ' Errors are logged as a framed block (separator, message, stack trace with spaces
            ' removed, separator) tagged with the current user, then shown in the gestione_errore
            ' dialog.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message(), True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Only right-clicks on document or attachment nodes are handled; folder nodes fall through
    ''' without opening the menu. The Tag fields are copied into the form fields before the menu
    ''' opens, because the menu handlers read those fields rather than the node.
    ''' </summary>
    Private Sub lista_NodeClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles lista.NodeClick
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Try

                Dim resultArray As String() = e.Node.Tag.ToString().Split("|"c)
                If resultArray(1) = "fileallegato" Or resultArray(1) = "fileallegato1" Then
                    catappoggio = resultArray(3)
                    nomefile = resultArray(4)
                    ' Assigning the string to an Integer field converts it implicitly; an id such
                    ' as "7" becomes 7.
                    idfile = resultArray(0)
                    percorsofile = loading.percorsodoc.Text & "\" & resultArray(2)
                    If resultArray(1) = "fileallegato1" Then
                        ' Only attachment Tags carry an id at index 5; for documents that field is
                        ' empty, hence the explicit 0.
                        idallegato = resultArray(5)
                    Else
                        idallegato = 0
                    End If
                    ' The menu is placed at the cursor's screen position.
                    Dim pos As New Point
                    pos.X = MousePosition.X
                    pos.Y = MousePosition.Y
                    men_file.Show(pos.X, pos.Y)
                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message(), True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Exports the selected item: memo documents go to visualizzamemo in pdf mode, shown modally;
    ''' other files are copied from percorsofile to a location chosen in the save dialog.
    ''' </summary>
    Private Sub EsportaIlFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsportaIlFileToolStripMenuItem.Click

        If catappoggio = "Memo" Then
            visualizzamemo.Dispose()
            visualizzamemo.page = "organigramma"
            visualizzamemo.estraiunastampa = "pdf"
            visualizzamemo.ShowDialog()

        Else
            If catappoggio <> "Memo" Then
                If File.Exists(percorsofile) = True Then ' Onclick Visualizza documento
                    Try
                        ' The filter pattern is the bare extension, e.g. ".pdf" gives "Salva File
                        ' (*.pdf)|*.pdf".
                        Me.SaveFileDialog1.Filter = "Salva File (*" & System.IO.Path.GetExtension(percorsofile) & ")|*" & System.IO.Path.GetExtension(percorsofile) & ""
                        ' The description becomes the suggested file name, and the dialog adds the
                        ' extension from the filter above.
                        Me.SaveFileDialog1.FileName = nomefile
                        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                            ' AllDialogs shows the system progress and overwrite prompts; a failed
                            ' or cancelled copy throws into the Catch, which reports the target as
                            ' not overwritable.
                            FileIO.FileSystem.CopyFile(percorsofile, SaveFileDialog1.FileName, FileIO.UIOption.AllDialogs)
                            principale.operazioneconclusa()
                        End If
                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message(), True)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Errore sul file."
                        msg_show.testo.Text = "Il file " & Path.GetFileName(SaveFileDialog1.FileName) & " non puo' essere sovrascritto, cambiare nome."
                        msg_show.icona = "autoclose"
                        msg_show.contatorechiusura = 10
                        msg_show.ShowDialog()
                    End Try
                Else
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Il file da te selezionato non risulta presente nella cartella."
                    msg_show.icona = "autoclose"
                    msg_show.contatorechiusura = 10
                    msg_show.ShowDialog()
                End If
            End If

        End If


    End Sub

    ''' <summary>
    ''' Clicking the in-rilievo filter reloads the tree, discarding expanded levels so they are
    ''' re-queried with the new filter.
    ''' </summary>
    Private Sub ck_rilievo_Click(sender As Object, e As EventArgs) Handles ck_rilievo.Click
        load()
    End Sub

    Private Sub lista_Click(sender As Object, e As EventArgs) Handles lista.Click

    End Sub

    Private Sub ck_rilievo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_rilievo.CheckedChanged

    End Sub

    Private Sub KryptonCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles ck_vis_categorie.CheckedChanged

    End Sub

    ''' <summary>
    ''' Clicking the category-totals box reloads the tree so the summary cells are added or dropped.
    ''' </summary>
    Private Sub KryptonCheckBox1_Click(sender As Object, e As EventArgs) Handles ck_vis_categorie.Click
        load()
    End Sub
End Class
