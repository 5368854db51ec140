' Fills the statistics form with counts and sizes. calcola reads the file extensions of documents
' and attachments from the database and collapses them into one row per extension with an
' eight-digit occurrence count. It also fills the record-count labels.
' totale_carpette_sottocarpette_fascicoli counts the folder tables, and three more methods measure
' folders on disk through a late-bound FileSystemObject. Each database method opens its own ADODB
' connection and reuses one recordset, so each Open must be followed by a Close before the next
' query. Failures are written to the error log, and the two database methods also show the error
' dialog and close the wait form in Finally.
Imports System.IO
Partial Public Class statistiche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Extensions are counted in two passes. First, every row adds an item to lista_estensioni
    ''' (text plus a "0" count sub-item) and another to ListView2. Then duplicates are dropped from
    ''' lista_estensioni and each remaining item is counted against ListView2. The labels below come
    ''' from RecordCount of separate queries on the same connection.
    ''' </summary>
    Private Sub calcola()
        Dim cn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            Dim sSQLx As String

            cn = New ADODB.ConnectionClass
            rs = New ADODB.RecordsetClass

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open

            sSQLx = "Select * From doc where (not(categorie='Eventi da ricordare') and not(categorie='Memo'))"
            ' A keyset cursor with optimistic locking. A keyset cursor gives a real
            ' RecordCount, which the counts below depend on; a forward-only cursor would report
            ' -1.
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While rs.EOF = False
                loading.Pausa(20)
                ' Path.GetExtension returns "" for a name without an extension, so such rows
                ' become the item "Estensione File " and are counted together. Lowercasing makes
                ' ".PDF" and ".pdf" the same row. The added 0 becomes SubItems(1), the starting
                ' count.
                lista_estensioni.Items.Add("Estensione File " & Path.GetExtension(rs.Fields("documento").Value.ToString).ToLower).SubItems.Add(0)
                ' ListView2 keeps one item per row, duplicates included, and is the tally source
                ' for the counting loop below.
                Me.ListView2.Items.Add("Estensione File " & Path.GetExtension(rs.Fields("documento").Value.ToString).ToLower)

                rs.MoveNext()
            End While
            rs.Close()

            sSQLx = "Select * From allegati"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            While rs.EOF = False
                loading.Pausa(20)
                ' Attachments feed the same two lists, so an extension's count covers documents
                ' and attachments together.
                lista_estensioni.Items.Add("Estensione File " & Path.GetExtension(rs.Fields("percorso_allegato").Value.ToString).ToLower).SubItems.Add(0)
                Me.ListView2.Items.Add("Estensione File " & Path.GetExtension(rs.Fields("percorso_allegato").Value.ToString).ToLower)

                rs.MoveNext()
            End While
            rs.Close()

            Try
                ' HashSet.Add returns False for text already seen, so the first item of each
                ' extension stays and later ones are queued for removal.
                Dim uniqueSubItems As New HashSet(Of String)()
                Dim itemsToRemove As New List(Of ListViewItem)()

                For Each subItem As ListViewItem In lista_estensioni.Items
                    loading.Pausa(1)

                    If Not uniqueSubItems.Add(subItem.SubItems(0).Text) Then
                        itemsToRemove.Add(subItem)
                    End If
                Next

                ' Removal runs in a second loop because removing items while For Each walks
                ' lista_estensioni.Items would break the enumeration.
                For Each item As ListViewItem In itemsToRemove
                    loading.Pausa(10)
                    item.Remove()
                Next
            Catch ex As Exception
            End Try

            loading.Pausa(900)

            Try
                ' Each unique extension is compared with every row in ListView2, and its count
                ' rises by one per match. Example: three ".pdf" rows take SubItems(1) from "0" to
                ' "00000001", "00000002", "00000003". Any exception ends the counting silently and
                ' leaves partial counts.
                For i As Integer = 0 To lista_estensioni.Items.Count - 1
                    loading.Pausa(10)
                    For x As Integer = 0 To ListView2.Items.Count - 1
                        loading.Pausa(100)
                        If lista_estensioni.Items(i).SubItems(0).Text = ListView2.Items(x).SubItems(0).Text Then
                            'Verifica quante estensioni ci sono 
                            lista_estensioni.Items(i).SubItems(1).Text = (CInt(lista_estensioni.Items(i).SubItems(1).Text) + 1).ToString("D8")
                        End If

                    Next
                Next
            Catch ex As Exception
            End Try

            sSQLx = "Select * From doc"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' Unlike the extension query, this total includes the "Eventi da ricordare" and "Memo"
            ' categories.
            tot_doc.Text = rs.RecordCount.ToString("D8")
            rs.Close()

            ' The boolean literal depends on the back end: with database_sql set to "si" the
            ' filter uses 1, otherwise True. The same choice is repeated for ricorda below.
            If loading.database_sql = "si" Then
                sSQLx = "Select * From doc where in_rilievo=1"
            Else
                sSQLx = "Select * From doc where in_rilievo=True"
            End If

            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_doc_rilievo.Text = rs.RecordCount.ToString("D8")
            rs.Close()


            sSQLx = "Select * From qrcode"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_qrcode.Text = rs.RecordCount.ToString("D8")
            rs.Close()


            If loading.database_sql = "si" Then
                sSQLx = "Select * From doc where ricorda=1"
            Else
                sSQLx = "Select * From doc where ricorda=True"
            End If

            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            prom_attivi.Text = rs.RecordCount.ToString("D8")
            rs.Close()


            sSQLx = "Select * From doc where categorie='Eventi da ricordare'"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_prom.Text = rs.RecordCount.ToString("D8")
            rs.Close()


            sSQLx = "Select * From doc where categorie='Memo'"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_memo.Text = rs.RecordCount.ToString("D8")
            rs.Close()

            sSQLx = "Select * From send_mail"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' This count is stored as a number in a field rather than shown in a label.
            total_total_email_uscita = rs.RecordCount
            rs.Close()

            sSQLx = "Select * From allegati"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_allegati.Text = rs.RecordCount.ToString("D8")
            loading.Pausa(0)

            ' The sum is parsed back from the two eight-digit label texts, e.g. "00000120" and
            ' "00000045" give "00000165", so it must run after both labels are set.
            doc_totale_con_allegati.Text = (CInt(tot_doc.Text) + CInt(tot_allegati.Text)).ToString("D8")

            rs.Close()

            sSQLx = "Select * From gruppo_contenitori"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' tot_gruppi receives the padded string, not the number.
            tot_gruppi = rs.RecordCount.ToString("D8")
            loading.Pausa(0)


            rs.Close()

            Try
                ' Descending order with TOP 1 returns the highest protocol number of the current
                ' year. If no row is found, the text is "0/" plus the year. Errors here are
                ' swallowed so the rest of the statistics still appear.
                rs.Open("Select TOP 1 * From doc where annoprotocollo =" & Year(Now) & " ORDER BY numeroprotocollo DESC", cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                If rs.RecordCount >= 1 Then
                    txt_ultimo_prot.Text = CInt(rs.Fields("numeroprotocollo").Value.ToString) & "/" & Year(Now)
                Else
                    txt_ultimo_prot.Text = "0" & "/" & Year(Now)
                End If
            Catch ex As Exception
            End Try

            ' The inner Try may leave the recordset open or closed, so it is closed only when
            ' still open.
            If rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            cn.Close()

            lista_estensioni.Enabled = True
        Catch ex As Exception
            ' Logs the message and the stack trace (spaces removed) between marker lines, then
            ' shows the same text in gestione_errore.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default form instance first makes the next access create a new one, so
            ' the dialog opens fresh.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Closes whatever an error left open; the state checks avoid closing an object twice.
            ' caricaestensioni runs even after a failure, and then attendere is closed.
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
            caricaestensioni()
            attendere.Close()
        End Try
    End Sub

    Private Sub totale_carpette_sottocarpette_fascicoli()
        Dim cn As ADODB.Connection = Nothing
        Dim rs As ADODB.Recordset = Nothing
        Try
            Dim sSQLx As String

            cn = New ADODB.ConnectionClass
            rs = New ADODB.RecordsetClass

            cn.ConnectionString = loading.stringa_connect_db
            cn.Open

            ' Applies the same two-category exclusion as the extension query, so those categories
            ' don't count as folders.
            sSQLx = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_carpette.Text = rs.RecordCount.ToString("D8")
            rs.Close()

            sSQLx = "Select * From carpette"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_sottocarpette.Text = rs.RecordCount.ToString("D8")
            rs.Close()

            sSQLx = "Select * From fascicolo"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_fascicoli.Text = rs.RecordCount.ToString("D8")
            rs.Close()

            sSQLx = "Select * From sottofascicolo"
            rs.Open(sSQLx, cn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            tot_sottofascicoli.Text = rs.RecordCount.ToString("D8")


            ' The total is the four padded label texts parsed back to integers and summed, then
            ' padded again to eight digits.
            tot_carp_sott_fasc.Text = (CInt(tot_carpette.Text) + CInt(tot_sottocarpette.Text) + CInt(tot_fascicoli.Text) + CInt(tot_sottofascicoli.Text)).ToString("D8")

            rs.Close()
            cn.Close()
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
            If rs IsNot Nothing AndAlso rs.State <> ADODB.ObjectStateEnum.adStateClosed Then rs.Close()
            If cn IsNot Nothing AndAlso cn.State <> ADODB.ObjectStateEnum.adStateClosed Then cn.Close()
            attendere.Close()
        End Try
    End Sub

    Private Sub dimensionidocumenti()
        Try
            Dim fs, f As Object
            ' Late-bound Scripting.FileSystemObject; Folder.Size is the byte total of the folder
            ' and all its subfolders.
            fs = CreateObject("Scripting.Filesystemobject")
            f = fs.GetFolder(loading.percorsodoc.Text)
            ' The raw byte count passes through the label text before ritornadimensione formats it
            ' with a leading space. Errors in these size methods are only logged, with no dialog.
            total_doc_dimensione.Text = f.Size
            total_doc_dimensione.Text = " " & loading.ritornadimensione(total_doc_dimensione.Text, 1)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    Private Sub dimensioniback()
        Try
            Dim fs, f As Object
            fs = CreateObject("Scripting.Filesystemobject")
            f = fs.GetFolder(loading.percorsoback.Text)
            ' Same measurement for the backup folder, with the size passed straight to
            ' ritornadimensione.
            tot_back.Text = loading.ritornadimensione(f.Size, 1)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    'Restituisce la size della propria cartella dove è inserito il software
    Private Sub dimensionitotali()
        Try
            Dim f As Object
            ' Measures the application's startup folder and everything under it.
            f = CreateObject("Scripting.Filesystemobject").GetFolder(Application.StartupPath)
            total_dimensione.Text = f.Size
            total_dimensione.Text = " " & loading.ritornadimensione(total_dimensione.Text, 1)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' Escape closes the form.
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Disposes and then closes inside a Try that ignores any error from calling Close on a
            ' form that is already closing.
            MyBase.Dispose()
            Me.Close()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Panel1_MouseClick(sender As Object, e As MouseEventArgs)
        Me.Close()
    End Sub

    Private Sub KryptonButton1_Click(sender As System.Object, e As System.EventArgs)
        ' Disposing first makes the default instance reopen fresh on each click; the same pattern
        ' is used for logerrori below.
        sitoweb.Dispose()
        sitoweb.ShowDialog()
    End Sub

    Private Sub KryptonButton2_Click(sender As System.Object, e As System.EventArgs)
        logerrori.Dispose()
        logerrori.ShowDialog()
    End Sub

    Private Sub bt_chiudi_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
End Class
