' Shows the documents marked as favourites in a grouped, striped list and lets the user open one
' or remove it from favourites. Load sizes the form and fills four id-to-name dictionaries from
' the categorie, carpette, fascicolo and sottofascicolo tables, then starts Timer1. The timer's
' tick reads preferiti joined to doc and builds one row per favourite, turning stored ids into
' names through those dictionaries. Loading must therefore finish before the first tick.
' Double-click and the context menu read fixed subitem columns of the selected row, and a removal
' restarts the timer so the list is rebuilt.
Imports System.IO

Public Class lista_preferiti
    Public listacarpette As New Dictionary(Of Integer, String)
    Public listasottocarpette As New Dictionary(Of Integer, String)
    Public listafascicolo As New Dictionary(Of Integer, String)
    Public listasottofascicolo As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Stripe toggle between rebuilds: 0 means the next normal row is painted beige, 1 means white.
    ''' It is a field and is never reset, so a rebuild continues from wherever the last one stopped.
    ''' </summary>
    Public flagcolore As Integer = 0


    Private Sub lista_preferiti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Wide screens get the larger layout: a width of 1920 gives 1050x834, while exactly 1600
        ' is not greater and gives 950x730.
        If Val(My.Computer.Screen.Bounds.Width) > 1600 Then
            Me.Size = New Size(1050, 834)
        Else
            Me.Size = New Size(950, 730)
        End If
        Me.DoubleBuffered = True
        Me.TopMost = True
        Me.Icon = principale.Icon

        attendere.Show()
        loading.Pausa(0)

        ' Row icons are looked up by key in the image list owned by principale, so icons added
        ' during the tick stay available to every form sharing that list.
        ListView1.LargeImageList = principale.mImageList
        ListView1.SmallImageList = principale.mImageList
        attendere.Close()
        Me.TopMost = False
        ' The header is drawn 35 steps lighter per channel than the base colour held in loading;
        ' FromArgb needs each sum to stay within 0–255.
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Integer division centres the title in its parent: a 400-wide parent and a 120-wide label
        ' give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)

        titolo_form.ForeColor = Color.White
        ListView1.SmallImageList = principale.mImageList
        ListView1.LargeImageList = principale.mImageList

        ' The dictionaries must be filled before Timer1 first ticks, because the tick resolves
        ' every folder and file id through them.
        ricavacarpette()
        ricavasottocarpette()
        ricavafascicolo()
        ricavasottofascicolo()


        ' Building the list is deferred to the first tick, after Load has returned; the tick stops
        ' the timer itself, so each Start yields exactly one rebuild.
        Timer1.Start()
    End Sub


    Sub ListView1ColumnClick0(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        Call loading.ordina_listview(ListView1, e)

    End Sub

    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' MousePosition is in screen coordinates, which is what the two-integer Show overload
            ' expects, so the menu opens at the cursor.
            With MousePosition()
                Dim posizione As New Point
                posizione.X = .X
                posizione.Y = .Y
                ContextMenuStrip1.Show(posizione.X, posizione.Y)

            End With
        End If

    End Sub
    ''' <summary>
    ''' Loads every categorie row into listacarpette as id → categorie. The tick later uses these
    ''' names for the folder column and the group headers.
    ''' </summary>
    Public Sub ricavacarpette()
        Dim oCon As New ADODB.Connection
        Dim oRs As New ADODB.Recordset

        oCon.ConnectionString = loading.stringa_connect_db
        oCon.Open()


        Dim folderQry As String = "Select * From categorie"
        oRs.Open(folderQry, oCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        While oRs.EOF = False
            ' The Try wraps a single row, so a row whose id cannot convert is logged and skipped.
            ' MoveNext sits outside the Try and therefore always advances.
            Try


                ' Only unseen ids are added, so a repeated id keeps its first name and calling
                ' this again adds only new rows; existing names are never refreshed.
                If listacarpette.ContainsKey(CInt(oRs.Fields("id").Value)) = False Then
                    listacarpette.Add(CInt(oRs.Fields("id").Value), oRs.Fields("categorie").Value.ToString)
                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

            oRs.MoveNext()
        End While

        oRs.Close()
        oCon.Close()
        oCon = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern as ricavacarpette, filling listasottocarpette from carpette.nomecarpetta; the
    ''' tick resolves id_associato through it.
    ''' </summary>
    Public Sub ricavasottocarpette()
        Dim oCon As New ADODB.Connection
        Dim oRs As New ADODB.Recordset

        oCon.ConnectionString = loading.stringa_connect_db
        oCon.Open()


        Dim folderQry As String = "Select * From carpette"
        oRs.Open(folderQry, oCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        While oRs.EOF = False
            Try

                If listasottocarpette.ContainsKey(CInt(oRs.Fields("id").Value)) = False Then
                    listasottocarpette.Add(CInt(oRs.Fields("id").Value), oRs.Fields("nomecarpetta").Value.ToString)

                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

            oRs.MoveNext()
        End While

        oRs.Close()
        oCon.Close()
        oCon = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern, filling listafascicolo from fascicolo.nomefascicolo; the tick resolves
    ''' id_fascicolo through it.
    ''' </summary>
    Public Sub ricavafascicolo()
        Dim oCon As New ADODB.Connection
        Dim oRs As New ADODB.Recordset

        oCon.ConnectionString = loading.stringa_connect_db
        oCon.Open()


        Dim folderQry As String = "Select * From fascicolo"
        oRs.Open(folderQry, oCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        While oRs.EOF = False
            Try

                If listafascicolo.ContainsKey(CInt(oRs.Fields("id").Value)) = False Then
                    listafascicolo.Add(CInt(oRs.Fields("id").Value), oRs.Fields("nomefascicolo").Value.ToString)

                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

            oRs.MoveNext()
        End While

        oRs.Close()
        oCon.Close()
        oCon = Nothing
    End Sub
    ''' <summary>
    ''' Same pattern, filling listasottofascicolo from sottofascicolo.nomesottofascicolo; the tick
    ''' resolves id_sottofascicolo through it.
    ''' </summary>
    Public Sub ricavasottofascicolo()
        Dim oCon As New ADODB.Connection
        Dim oRs As New ADODB.Recordset

        oCon.ConnectionString = loading.stringa_connect_db
        oCon.Open()


        Dim folderQry As String = "Select * From sottofascicolo"
        oRs.Open(folderQry, oCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

        While oRs.EOF = False
            Try

                If listasottofascicolo.ContainsKey(CInt(oRs.Fields("id").Value)) = False Then
                    listasottofascicolo.Add(CInt(oRs.Fields("id").Value), oRs.Fields("nomesottofascicolo").Value.ToString)

                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try

            oRs.MoveNext()
        End While

        oRs.Close()
        oCon.Close()
        oCon = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list. The subitem columns are, in order: 0 id_documento, 1 descrizione, 2
    ''' folder, 3 sub-folder, 4 fascicolo, 5 sottofascicolo, 6 document date, 7 file name, 8
    ''' category, 9 insertion date, 10 protocol, 11 folder id, 12 folder summary, 13 dates summary.
    ''' The double-click and delete handlers index these positions, so they must stay in this order.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        ListView1.Items.Clear()
        Dim oCon As New ADODB.Connection
        Dim oRs As New ADODB.Recordset
        Dim query As String
        Dim elemento As ListViewItem
        Dim group_name As String = ""
        ' Bold variant of the list font, applied to rows whose in_rilievo flag is true.
        Dim newf As System.Drawing.Font = New System.Drawing.Font(ListView1.Font, FontStyle.Bold)
        Try


            oCon.ConnectionString = loading.stringa_connect_db
            oCon.Open()


            ' Newest favourite first, ordered by the preferiti date. Both joined tables have a
            ' data column, so the document date is read later as doc.data.
            query = "Select * From preferiti INNER JOIN doc ON  preferiti.id_documento=doc.id ORDER BY preferiti.data desc"


            oRs.Open(query, oCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            While oRs.EOF = False


                '*******************************************
                Dim img As String = 0

                If Not String.IsNullOrEmpty(loading.percorsodoc.Text & "\" & oRs.Fields("documento").Value) AndAlso File.Exists(loading.percorsodoc.Text & "\" & oRs.Fields("documento").Value) Then

                    ' For an existing file the icon key is its lower-cased extension: "Report.PDF"
                    ' gives ".pdf".
                    img = Path.GetExtension(loading.percorsodoc.Text & "\" & oRs.Fields("documento").Value).ToLower
                    ' Memo rows use the key ".memo" with memo1.png whatever the file's extension,
                    ' so the extension check below finds that key already present and adds
                    ' nothing.
                    If oRs.Fields("categorie").Value = "Memo" Then
                        img = ".memo"

                        If principale.mImageList.Images.ContainsKey(img) = False Then
                            principale.mImageList.Images.Add(img, ImmagineDaFile(Application.StartupPath & "\icon\memo1.png"))

                        End If

                    End If
                    ' Looks for an icon named after the extension without its dot, e.g.
                    ' icons\pdf.png. If none exists, the key is bound to
                    ' estensionenonpresente.png. Each key is added once and reused by later rows.
                    If IO.File.Exists(Application.StartupPath & "\icon\" & "icons\" & Path.GetExtension(oRs.Fields("documento").Value).ToLower.Replace(".", "") & ".png") Then
                        If principale.mImageList.Images.ContainsKey(img) = False Then
                            principale.mImageList.Images.Add(img, ImmagineDaFile(Application.StartupPath & "\icon\" & "icons\" & Path.GetExtension(oRs.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                            principale.mImageList.Images.Add(img, ImmagineDaFile(Application.StartupPath & "\icon\" & "icons\" & Path.GetExtension(oRs.Fields("documento").Value).ToLower.Replace(".", "") & ".png"))
                        End If

                    Else
                        If principale.mImageList.Images.ContainsKey(img) = False Then
                            principale.mImageList.Images.Add(img, ImmagineDaFile(Application.StartupPath & "\icon\" & "icons\estensionenonpresente.png"))
                        End If

                    End If
                Else
                    If principale.mImageList.Images.ContainsKey(img) = False Then
                        principale.mImageList.Images.Add(img, ImmagineDaFile(Application.StartupPath & "\icon\" & "icons\estensionenonpresente.png"))
                    End If

                End If

                '*******************************************

                Dim msgdoc As String = ""

                Dim contenuto_memo As String = ""

                ' The item text (subitem 0) is the document id, which the delete handler converts
                ' back with CInt.
                elemento = ListView1.Items.Add(CStr(oRs.Fields("id_documento").Value), img)
                elemento.SubItems.Add(oRs.Fields("descrizione").Value.ToString)
                Try
                    ' Each of the four lookups adds exactly one subitem on every path: a name, ""
                    ' for id 0, or the raw id in the Catch. A missing key, or an id that will not
                    ' convert, lands in that Catch.
                    If CInt(oRs.Fields("id_carpetta").Value.ToString) <> 0 Then

                        ' When id_legame_memo has text, it takes precedence over id_carpetta for
                        ' the folder name and for the group the row joins.
                        If Len(oRs.Fields("id_legame_memo").Value.ToString) > 0 Then
                            elemento.SubItems.Add(listacarpette(CInt(oRs.Fields("id_legame_memo").Value)).ToString)
                            msgdoc &= "Carpetta: " & listacarpette(CInt(oRs.Fields("id_legame_memo").Value)).ToString & vbLf
                            group_name = listacarpette(CInt(oRs.Fields("id_legame_memo").Value)).ToString

                        Else

                            elemento.SubItems.Add(listacarpette(CInt(oRs.Fields("id_carpetta").Value)).ToString)

                            msgdoc &= "Carpetta: " & listacarpette(CInt(oRs.Fields("id_carpetta").Value)).ToString & vbLf
                            group_name = listacarpette(CInt(oRs.Fields("id_carpetta").Value)).ToString
                        End If

                    Else

                        elemento.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oRs.Fields("id").Value & " chiamato " & oRs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    If Len(oRs.Fields("id_legame_memo").Value.ToString) > 0 Then
                        elemento.SubItems.Add(oRs.Fields("id_legame_memo").Value)
                        msgdoc &= "Carpetta: " & oRs.Fields("id_legame_memo").Value & vbLf
                    Else

                        elemento.SubItems.Add(oRs.Fields("id_carpetta").Value)
                        msgdoc &= "Carpetta: " & oRs.Fields("id_carpetta").Value & vbLf
                    End If
                    elemento.BackColor = Color.Red
                    elemento.ForeColor = Color.White
                End Try
                Try
                    ' Sub-folder column: id_associato resolved through listasottocarpette, with
                    ' the same error handling as the folder.
                    If CInt(oRs.Fields("id_associato").Value.ToString) <> 0 Then
                        elemento.SubItems.Add(listasottocarpette(CInt(oRs.Fields("id_associato").Value)).ToString)
                        msgdoc &= "SottoCarpetta: " & listasottocarpette(CInt(oRs.Fields("id_associato").Value)).ToString & vbLf
                    Else

                        elemento.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oRs.Fields("id").Value & " chiamato " & oRs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    elemento.SubItems.Add(oRs.Fields("id_associato").Value)
                    msgdoc &= "SottoCarpetta: " & oRs.Fields("id_associato").Value & vbLf
                    elemento.BackColor = Color.Red
                    elemento.ForeColor = Color.White
                End Try

                Try
                    ' Fascicolo column: id_fascicolo resolved through listafascicolo.
                    If CInt(oRs.Fields("id_fascicolo").Value.ToString) <> 0 Then
                        elemento.SubItems.Add(listafascicolo(CInt(oRs.Fields("id_fascicolo").Value)).ToString)
                        msgdoc &= "Fascicolo: " & listafascicolo(CInt(oRs.Fields("id_fascicolo").Value)).ToString & vbLf
                    Else

                        elemento.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oRs.Fields("id").Value & " chiamato " & oRs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    elemento.SubItems.Add(oRs.Fields("id_fascicolo").Value)
                    msgdoc &= "Fascicolo: " & oRs.Fields("id_fascicolo").Value & vbLf
                    elemento.BackColor = Color.Red
                    elemento.ForeColor = Color.White
                End Try
                Try
                    If CInt(oRs.Fields("id_sottofascicolo").Value.ToString) <> 0 Then
                        elemento.SubItems.Add(listasottofascicolo(CInt(oRs.Fields("id_sottofascicolo").Value)).ToString)
                        ' This is the last line of the summary text, so it gets no trailing line
                        ' feed.
                        msgdoc &= "SottoFascicolo: " & listasottofascicolo(CInt(oRs.Fields("id_sottofascicolo").Value)).ToString
                    Else

                        elemento.SubItems.Add("")
                    End If
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "Effettuando un controllo sugli ID dei documenti ho rilevato un errore sul documento con ID " & oRs.Fields("id").Value & " chiamato " & oRs.Fields("descrizione").Value & ", si consiglia di aprire il documento, usare la funzione modifica e verificare se tutte le categorie siano corrette e salvare in modo che gli ID vengano sistemati automaticamente dal programma." & ex.Message, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    elemento.SubItems.Add(oRs.Fields("id_sottofascicolo").Value)
                    elemento.BackColor = Color.Red
                    elemento.ForeColor = Color.White
                End Try

                ' Dates are formatted as day/month/year with 24-hour time, e.g. "05/03/2021
                ' 14:07".
                elemento.SubItems.Add(Format(oRs.Fields("doc.data").Value, "dd/MM/yyyy HH:mm"))
                elemento.SubItems.Add(oRs.Fields("documento").Value.ToString)
                elemento.SubItems.Add(oRs.Fields("categorie").Value)
                contenuto_memo = "Data Documento: " & Format(oRs.Fields("doc.data").Value, "dd/MM/yyyy HH:mm") & vbLf
                Try
                    ' An insertion date of exactly 01/01/2000 00:00 is treated as unset, and
                    ' column 9 shows the document date instead. If formatting throws, column 9 is
                    ' left blank, so the column count still holds.
                    If Format(oRs.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm") = "01/01/2000 00:00" Then
                        elemento.SubItems.Add(Format(oRs.Fields("doc.data").Value, "dd/MM/yyyy HH:mm"))
                        contenuto_memo &= "Data Inserimento: " & Format(oRs.Fields("doc.data").Value, "dd/MM/yyyy HH:mm") & vbLf
                    Else
                        contenuto_memo &= "Data Inserimento: " & Format(oRs.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm") & vbLf
                        elemento.SubItems.Add(Format(oRs.Fields("data_inserimento").Value, "dd/MM/yyyy HH:mm"))


                    End If
                Catch ex As Exception
                    elemento.SubItems.Add("")
                End Try

                ' Protocol shown as number/year, e.g. "125/2021".
                elemento.SubItems.Add(oRs.Fields("numeroprotocollo").Value.ToString & "/" & oRs.Fields("annoprotocollo").Value.ToString)

                contenuto_memo &= "Numero Protocollo: " & oRs.Fields("numeroprotocollo").Value.ToString & "/" & oRs.Fields("annoprotocollo").Value.ToString
                Dim idcarpettadest As Integer = 0
                ' Uses the same precedence as the folder name. Column 11 holds this id, and the
                ' double-click handler passes it to the password lookup.
                If Len(oRs.Fields("id_legame_memo").Value.ToString) > 0 Then
                    idcarpettadest = oRs.Fields("id_legame_memo").Value
                Else
                    idcarpettadest = oRs.Fields("id_carpetta").Value
                End If
                elemento.SubItems.Add(idcarpettadest)
                elemento.SubItems.Add(msgdoc)
                elemento.SubItems.Add(contenuto_memo)

                If oRs.Fields("in_rilievo").Value = True Then
                    elemento.Font = newf
                End If


                ' Looking up a group by a key that doesn't exist returns Nothing, so each distinct
                ' folder name creates its group once. The name serves as both key and header.
                Dim group As ListViewGroup = ListView1.Groups(group_name)
                If group Is Nothing Then
                    group = New ListViewGroup(group_name, group_name)
                    ListView1.Groups.Add(group)
                End If

                elemento.Group = group



                ' Normal rows alternate between white and beige through flagcolore. Error rows are
                ' painted red and leave the toggle unchanged. From flag 0, the rows normal,
                ' normal, error, normal come out beige, white, red, beige.
                If flagcolore = 1 And elemento.ForeColor <> Color.White Then
                    For A As Integer = 0 To ListView1.Columns.Count - 1
                        elemento.SubItems(A).BackColor = Color.White

                    Next
                    flagcolore = 0

                ElseIf elemento.ForeColor <> Color.White Then
                    For A As Integer = 0 To ListView1.Columns.Count - 1
                        elemento.SubItems(A).BackColor = Color.Beige

                    Next
                    flagcolore = 1
                ElseIf elemento.ForeColor = Color.White Then
                    For A As Integer = 0 To ListView1.Columns.Count - 1
                        elemento.SubItems(A).BackColor = Color.Red
                        elemento.SubItems(A).ForeColor = Color.White
                    Next

                End If

                '*******************************************
                oRs.MoveNext()
            End While

            oRs.Close()
            oCon.Close()
        Catch ex As Exception
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default instance first makes the next access create a fresh form, so
            ' the dialog opens with only this error's text.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            attendere.Close()
            ' Closes only objects still open, since the success path may already have closed them.
            If oRs.State <> ADODB.ObjectStateEnum.adStateClosed Then oRs.Close()
            If oCon.State <> ADODB.ObjectStateEnum.adStateClosed Then oCon.Close()
        End Try
        ' The count is shown zero-padded to eight digits: 42 items give "00000042".
        totale_item.Text = ListView1.Items.Count.ToString("D8")

    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' Any button except the right one opens the selected document; right clicks are left to
        ' the context menu.
        If e.Button <> Windows.Forms.MouseButtons.Right Then


            Try
                ' Column 11 holds the folder id. A returned password longer than one character
                ' blocks opening. If the check itself throws, the error is shown and nothing
                ' opens.
                If Len(principale.restituiscipasswordcarpetta(ListView1.SelectedItems(0).SubItems(11).Text)) > 1 Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Protezione da Password."
                    msg_show.testo.Text = "Non puoi effettuare l'operazione su documenti protetti da password"
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()

                    Exit Sub
                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
                Exit Sub
            End Try


            ' Column 8 holds the category. Memos open in visualizzamemo and everything else in
            ' visualizza; both are placed under this form's MDI parent and tagged with this page.
            If ListView1.SelectedItems(0).SubItems(8).Text = "Memo" Then
                Dim mostra_memo As New visualizzamemo
                mostra_memo.MdiParent = Me.MdiParent
                mostra_memo.page = "lista_preferiti"
                mostra_memo.Show()
            Else
                Dim visualizzaatt As New visualizza
                visualizzaatt.MdiParent = Me.MdiParent
                visualizzaatt.page = "lista_preferiti"

                visualizzaatt.Show()

            End If

        End If

    End Sub

    ''' <summary>
    ''' Removes the selected document from favourites, then rebuilds the list.
    ''' </summary>
    Private Sub EliminaElementoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaElementoToolStripMenuItem.Click
        Dim oConn As New ADODB.Connection

        oConn.ConnectionString = loading.stringa_connect_db
        oConn.Open()


        Dim oq As New ADODB.Recordset

        Try


            ' Column 0 holds id_documento. A keyset cursor is used so that RecordCount is
            ' available and the current record can be deleted.
            oq.Open("Select * From preferiti where id_documento =" & CInt(ListView1.SelectedItems(0).SubItems(0).Text), oConn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' Delete acts on the record under the cursor, the first match. If nothing matches,
            ' nothing is deleted and nothing is logged.
            If oq.RecordCount >= 1 Then
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " ha eliminato dai preferiti il documento  '" & ListView1.SelectedItems(0).SubItems(1).Text & "' ", True)
                oq.Delete()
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
            ' The recordset is closed only if Open succeeded; the connection was opened before the
            ' Try, so it is always closed here.
            If oq.State <> ADODB.ObjectStateEnum.adStateClosed Then oq.Close()
            oConn.Close()
        End Try
        ' Restarting the timer triggers a single rebuild, so the removed row disappears.
        Timer1.Start()
        principale.operazioneconclusa()

    End Sub
End Class
