' Turns the subfolder selected in the main list into a top-level folder and moves everything
' beneath it up one level. On OK, creacategorie reads the subfolder's documents into
' lista_iniziale and creates the new categorie row. It then builds lista_finale, creating one
' carpette row per old fascicolo and one fascicolo row per old sottofascicolo; two dictionaries
' keep each old id from being created twice. bt_ok_Click then rewrites each document's ids from
' lista_finale, deletes the old carpette, fascicolo and sottofascicolo rows, and removes the item
' from the main list. creacarpetta must run before any creasottocarpetta call, because the new
' folder id is passed through a field.
Imports System.Drawing.Drawing2D
Imports System.Web
Imports ADODB
Imports System.Security.Permissions

Public Class converti_sottocarpetta_in_carpetta
    Public id As Integer
    ''' <summary>
    ''' Filled in the Load handler from the selected item in the main list; titolocarpetta becomes
    ''' both the new folder's name and the categorie text written on each document.
    ''' </summary>
    Public titolocarpetta, icona, id_sottocarpetta, id_carpetta As Object
    ''' <summary>
    ''' Id of the categorie row made by creacarpetta; creasottocarpetta reads it as the parent of
    ''' every new subfolder, so it is 0 until creacarpetta has run.
    ''' </summary>
    Dim idnuovodellacarpetta As Integer = 0
    ''' <summary>
    ''' Maps an old fascicolo id to the carpette row created for it. Keys come from cell text
    ''' converted to Integer. The map lives as long as the form instance.
    ''' </summary>
    Dim listasottocarpette As New Dictionary(Of Integer, Integer)
    ''' <summary>
    ''' Maps an old sottofascicolo id to the fascicolo row created for it, so documents sharing a
    ''' sottofascicolo end up in one new fascicolo.
    ''' </summary>
    Dim listafascicolo As New Dictionary(Of Integer, Integer)
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Adds a categorie row with the given title, group 0 and the icon (an empty icon becomes 0),
    ''' and returns the id the database assigned.
    ''' </summary>
    Public Function creacarpetta(ByVal titolonuovo As String, ByVal iconanuova As String) As Integer
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        rs.Open("categorie", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("categorie").Value = titolonuovo
        If iconanuova = "" Then iconanuova = 0
        rs.Fields("icona").Value = iconanuova
        rs.Fields("id_gruppo").Value = 0
        rs.Update()
        ' The new id is read back from the row just added.
        Dim id = rs.Fields("id").Value
        rs.Close()
        Return id
    End Function
    ''' <summary>
    ''' Adds a carpette row under the folder held in idnuovodellacarpetta and returns its new id.
    ''' categoria is stored as the folder's name text in the categorie column.
    ''' </summary>
    Public Function creasottocarpetta(ByVal titolonuovo As String, ByVal iconanuova As String, ByVal categoria As String) As Integer
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        rs.Open("carpette", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("nomecarpetta").Value = titolonuovo
        If iconanuova = "" Then iconanuova = 0
        rs.Fields("icona").Value = iconanuova
        rs.Fields("id_gruppo").Value = 0
        rs.Fields("id_categoria").Value = idnuovodellacarpetta
        rs.Fields("categorie").Value = categoria
        rs.Update()
        Dim id = rs.Fields("id").Value
        rs.Close()
        Return id
    End Function
    ''' <summary>
    ''' Adds a fascicolo row whose id_associato is the new subfolder id passed in, and returns its
    ''' new id.
    ''' </summary>
    Public Function creafascicolo(ByVal titolonuovo As String, ByVal iconanuova As String, ByVal idsottocarpetta As String) As Integer
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        rs.Open("fascicolo", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        rs.AddNew()
        rs.Fields("nomefascicolo").Value = titolonuovo
        If iconanuova = "" Then iconanuova = 0
        rs.Fields("icona").Value = iconanuova
        rs.Fields("id_gruppo").Value = 0
        rs.Fields("id_associato").Value = idsottocarpetta
        rs.Update()
        Dim id = rs.Fields("id").Value
        rs.Close()
        Return id
    End Function
    ''' <summary>
    ''' Builds the query from the table name and id and returns the icona value of the first
    ''' matching row.
    ''' </summary>
    Public Function ricavaicona(ByVal nometabella As String, ByVal id As Integer) As String
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        rs.Open("Select * From " & nometabella & " where id=" & id, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Dim icona = rs.Fields("icona").Value
        rs.Close()
        cn.Close()
        Return icona
    End Function
    Public Sub creacategorie()
        Dim cn As New ADODB.Connection
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Dim rs As New ADODB.Recordset
        ' Selects every document whose id_associato equals the selected subfolder's id, read from
        ' column 1 of the main list's selected item.
        rs.Open("Select * From doc where CInt(id_associato)  = " & CInt(principale.ListView1.SelectedItems(0).SubItems(1).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        Dim lista As ListViewItem
        Do While rs.EOF = False
            lista = lista_iniziale.Items.Add(rs.Fields("id").Value)
            lista.SubItems.Add(rs.Fields("descrizione").Value)
            lista.SubItems.Add(rs.Fields("id_associato").Value)
            lista.SubItems.Add(rs.Fields("id_fascicolo").Value)
            lista.SubItems.Add(rs.Fields("id_sottofascicolo").Value)
            ' An icon is added only when its id is set (above 0). SubItems 5 to 7 match the
            ' subfolder, fascicolo and sottofascicolo icons only when all three ids are set.
            If Len(rs.Fields("id_associato").Value) > 0 Then
                lista.SubItems.Add(ricavaicona("carpette", rs.Fields("id_associato").Value))
            End If
            If rs.Fields("id_fascicolo").Value > 0 Then
                lista.SubItems.Add(ricavaicona("fascicolo", rs.Fields("id_fascicolo").Value))
            End If
            If rs.Fields("id_sottofascicolo").Value > 0 Then
                lista.SubItems.Add(ricavaicona("sottofascicolo", rs.Fields("id_sottofascicolo").Value))
            End If
            rs.MoveNext()
        Loop
        rs.Close()
        ' The new folder takes the subfolder icon (SubItems 5) of the first document, so this step
        ' needs at least one document in lista_iniziale.
        idnuovodellacarpetta = creacarpetta(titolocarpetta, lista_iniziale.Items(0).SubItems(5).Text)
        Dim listacreasottofascicolo As ListViewItem
        Dim idsottofascicolo As Integer
        ' Example: doc 10 has fascicolo 5 and sottofascicolo 0, doc 11 has 5 and 8, and doc 12 has
        ' 0 and 0; the new folder is 40. Doc 10 creates carpette 41 and stores 5→41. Doc 11 reuses
        ' 41 and creates fascicolo 60 under it. lista_finale then holds (10,…,40,41,0),
        ' (11,…,40,41,60) and (12,…,40,0,0).
        For I As Integer = 0 To lista_iniziale.Items.Count - 1 'faccio un ciclo per ogni riga della lista
            idsottofascicolo = 0
            ' Columns of lista_finale: 0 is the doc id, 1 the description, 2 the new folder id, 3
            ' the new subfolder id or 0, and 4 the new fascicolo id or 0.
            listacreasottofascicolo = lista_finale.Items.Add(lista_iniziale.Items(I).SubItems(0).Text)
            listacreasottofascicolo.SubItems.Add(lista_iniziale.Items(I).SubItems(1).Text)
            listacreasottofascicolo.SubItems.Add(idnuovodellacarpetta)
            If lista_iniziale.Items(I).SubItems(3).Text > 0 And lista_iniziale.Items(I).SubItems(3).Text <> "" Then 'se esiste già registro l'id
                If listasottocarpette.ContainsKey(lista_iniziale.Items(I).SubItems(3).Text) Then 'se il fascicolo creato dall'utente esiste già nel dizionario
                    listacreasottofascicolo.SubItems.Add(listasottocarpette(lista_iniziale.Items(I).SubItems(3).Text)) 'aggiungo l'id alla cella della lista e lo prendo dal fascicolo 
                Else 'altrimenti se non esiste creo il nuovo fascicolo
                    ' The subfolder is named after the old fascicolo and uses its icon from
                    ' SubItems 6.
                    idsottofascicolo = creasottocarpetta(principale.restituiscinomefascicolo(lista_iniziale.Items(I).SubItems(3).Text), lista_iniziale.Items(I).SubItems(6).Text, titolocarpetta) 'passo il titolo del fascicolo e l'icona
                    listacreasottofascicolo.SubItems.Add(idsottofascicolo) 'inserisco l'id nella lista
                    listasottocarpette.Add(lista_iniziale.Items(I).SubItems(3).Text, idsottofascicolo) 'lo aggiungo alla lista per non creare duplicati
                End If
            Else
                listacreasottofascicolo.SubItems.Add(0)
            End If

            If lista_iniziale.Items(I).SubItems(4).Text > 0 And Len(lista_iniziale.Items(I).SubItems(4).Text) > 0 Then 'se esiste già registro l'id
                If listafascicolo.ContainsKey(lista_iniziale.Items(I).SubItems(4).Text) Then 'se il fascicolo creato dall'utente esiste già nel dizionario
                    listacreasottofascicolo.SubItems.Add(listafascicolo(lista_iniziale.Items(I).SubItems(4).Text)) 'aggiungo l'id alla cella della lista e lo prendo dal fascicolo 
                Else 'altrimenti se non esiste creo il nuovo fascicolo
                    ' The new fascicolo's parent is looked up in listasottocarpette by this row's
                    ' old fascicolo id. The lookup depends on the fascicolo step above having
                    ' already run for the same row.
                    Dim idnuovo As Integer = creafascicolo(principale.restituiscinomesottofascicolo(lista_iniziale.Items(I).SubItems(4).Text), lista_iniziale.Items(I).SubItems(7).Text, listasottocarpette(lista_iniziale.Items(I).SubItems(3).Text)) 'passo il titolo del fascicolo e l'icona
                    listacreasottofascicolo.SubItems.Add(idnuovo) 'inserisco l'id nella lista
                    listafascicolo.Add(lista_iniziale.Items(I).SubItems(4).Text, idnuovo) 'lo aggiungo alla lista per non creare duplicati
                End If
            Else
                listacreasottofascicolo.SubItems.Add(0)
            End If

        Next
        cn.Close()
    End Sub
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Me.Hide() 'nel caso il textchanged dovesse essere richiamato successivamente dopo la chisura del form
        Catch ex As Exception

        End Try
    End Sub
    Private Sub converti_in_carpetta_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only users with the raccoglitori_modifica right, or whose id text is "Programmatore",
        ' may open the form; anyone else gets the message and the form closes before anything else
        ' is read.
        If login.raccoglitori_modifica = False AndAlso login.txt_idutente.Text <> "Programmatore" Then
            ' Disposing the default instance first means the next lines set up a fresh message
            ' form.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Me.Close()
            Exit Sub
        End If
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Switching TopMost on and then off brings the form to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = loading.Icon

        carpetta_iniziale.Text = principale.ListView1.SelectedItems(0).Text
        id = principale.ListView1.SelectedItems(0).SubItems(1).Text
        titolocarpetta = principale.ListView1.SelectedItems(0).Text
        id_sottocarpetta = principale.ListView1.SelectedItems(0).SubItems(1).Text
        icona = principale.ListView1.SelectedItems(0).ImageIndex

        testo.Text = "Con questa funzione puoi convertire una sottocarpetta in carpetta." & (vbLf) & vbLf & "Ps: ricordo che se nella sottocarpetta ci fossero dei fascicoli presenti verranno cancellati e i documenti trasferiti nella carpetta principale."
        ' Panel, hover and header colours are the loading theme's three components, each raised by
        ' 35.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_ok.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title label inside its parent with integer division.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)

        titolo_form.ForeColor = Color.White
    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' creacategorie must finish before the document loop, since the loop reads lista_finale, which
    ''' only creacategorie fills.
    ''' </summary>
    Private Sub bt_ok_Click(sender As Object, e As EventArgs) Handles bt_ok.Click
        Try
            attendere.Show()
            creacategorie()
            Dim cn As New ADODB.Connection
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            Dim rs4 As New ADODB.Recordset
            For I As Integer = 0 To lista_finale.Items.Count - 1
                rs4.Open("Select * From doc where CInt(id)=" & CInt(lista_finale.Items(I).SubItems(0).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Do While rs4.EOF = False
                    ' Memo documents keep their categorie value and are linked through legame_memo
                    ' and id_legame_memo; every other document has its categorie and id_carpetta
                    ' moved to the new folder.
                    If rs4.Fields("categorie").Value = "Memo" Then
                        rs4.Fields("legame_memo").Value = titolocarpetta
                        rs4.Fields("id_legame_memo").Value = lista_finale.Items(I).SubItems(2).Text
                    Else
                        rs4.Fields("categorie").Value = titolocarpetta
                        rs4.Fields("id_carpetta").Value = lista_finale.Items(I).SubItems(2).Text
                    End If
                    ' The subfolder and fascicolo ids shift up from lista_finale, and
                    ' sottofascicolo is always cleared, because the old sottofascicolo level now
                    ' maps to fascicolo.
                    rs4.Fields("id_associato").Value = lista_finale.Items(I).SubItems(3).Text
                    rs4.Fields("id_fascicolo").Value = lista_finale.Items(I).SubItems(4).Text
                    rs4.Fields("id_sottofascicolo").Value = "0"
                    rs4.Update()
                    rs4.MoveNext()
                Loop
                rs4.Close()
                loading.Pausa(0)
            Next
            ' Errors while deleting are shown in a message box without stopping the rest, so the
            ' list item is still removed and the form still closes.
            Try
                For i As Integer = 0 To lista_iniziale.Items.Count - 1
                    ' Removes the converted subfolder itself, found through the doc's old
                    ' id_associato. The same id repeats for every document, so after the first
                    ' deletion later rows find nothing.
                    rs4.Open("Select * From carpette where id=" & CInt(lista_iniziale.Items(i).SubItems(2).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs4.EOF = False
                        rs4.Delete(AffectEnum.adAffectCurrent)
                        rs4.MoveNext()
                    Loop
                    rs4.Close()
                    ' Removes the fascicolo rows that hung under the old subfolder.
                    rs4.Open("Select * From fascicolo where CInt(id_associato) = " & CInt(lista_iniziale.Items(i).SubItems(2).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs4.EOF = False
                        rs4.Delete(AffectEnum.adAffectCurrent)
                        rs4.MoveNext()
                    Loop
                    rs4.Close()
                    ' Removes the sottofascicolo rows of this document's old fascicolo
                    ' (lista_iniziale column 3).
                    rs4.Open("Select * From sottofascicolo where CInt(id_fascicolo) = " & CInt(lista_iniziale.Items(i).SubItems(3).Text), cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    Do While rs4.EOF = False
                        rs4.Delete(AffectEnum.adAffectCurrent)
                        rs4.MoveNext()
                    Loop
                    rs4.Close()
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            cn.Close()
            ' Relies on the main list still having the same item selected as when the form loaded.
            principale.ListView1.SelectedItems(0).Remove()
            principale.operazioneconclusa()
            attendere.Close()
            loading.Pausa(9000)
            Me.Close()
        Catch ex As Exception
            attendere.Close()
            ' The error is logged between marker lines with the current user, then shown in the
            ' error form, with spaces removed from the stack trace.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' The default error form is disposed first, so the message and trace are set on a
            ' fresh instance.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub testo_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub carpetta_iniziale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles carpetta_iniziale.KeyPress
        loading.controllo_inserimento(e)
    End Sub
End Class
