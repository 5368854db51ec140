' Implements the category list's context actions on the main form: choosing the sort field and
' direction before the document view is rebuilt, launching a search, editing a category, deleting
' a category with everything under it, and copying a document's attachments to another folder.
' Deletion runs through ADODB recordsets opened with keyset cursors and optimistic locks, removing
' rows one at a time and logging each removal through loading.ScriviLogErroreData. Document and
' attachment files are resolved under loading.percorsodoc.Text and sent to the recycle bin. Shared
' state includes ordinaper/ordinaper1, which visualizzadocumenti reads, and controllopassword,
' which decides whether a protected category needs unlocking first.
Imports System.Web.HttpUtility
Imports System.Data.OleDb
Imports ADODB
Imports RecordSet
Imports Bunifu.Framework.Lib
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Imaging
Imports PdfiumViewer
Imports System.Net.Mail
Imports System.Collections.Generic
Imports System.Threading
Imports DevComponents.DotNetBar

Imports Bunifu.Framework.UI


Imports Bunifu.UI.WinForms


Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm


    ''' <summary>
    ''' Both combo handlers rebuild ordinaper and ordinaper1 from the two combos, so the pair stays
    ''' consistent whichever one closed. An index outside 0-2 (or 0-1), such as -1 when nothing is
    ''' selected, leaves the previous value unchanged.
    ''' </summary>
    Private Sub ordinamento_DropDownClosed(sender As Object, e As EventArgs) Handles ordinamento.DropDownClosed

        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If

        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If

        ' The view is refreshed only after both sort values are set, so it always sees the current
        ' pair.
        visualizzadocumenti()

    End Sub
    ''' <summary>
    ''' Same mapping as ordinamento_DropDownClosed; a change to one handler must be mirrored in the
    ''' other.
    ''' </summary>
    Private Sub ordinamento1_DropDownClosed(sender As Object, e As EventArgs) Handles ordinamento1.DropDownClosed

        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"
        End If
        If ordinamento.SelectedIndex = 1 Then
            ordinaper = "data"
        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If

        If ordinamento1.SelectedIndex = 0 Then
            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then
            ordinaper1 = "Desc"
        End If
        visualizzadocumenti()

    End Sub

    Sub ricercadocumento()
        ' Disposing the default instance first means the next access to cercadoc creates a fresh
        ' form, so each search starts without state left over from the last one.
        cercadoc.Dispose()
        ' The flag is set before Show, so it is already in place when the new instance loads; Show
        ' is modeless and returns at once.
        cercadoc.flagricercalanciatadalformprincipale = 1
        cercadoc.Show()
    End Sub

    Private Sub text_cerca_KeyPress(sender As Object, e As KeyPressEventArgs) Handles text_cerca.KeyPress
        ' Only the Enter key starts a search; other keys type normally.
        If e.KeyChar = ControlChars.Cr Then
            ' Button3 is shown when either search box holds text, and hidden when both are empty.
            If Len(text_cerca.Text) > 0 Or Len(BunifuTextBox1.Text) > 0 Then
                Button3.Visible = True
            Else
                Button3.Visible = False
            End If
            ricercadocumento()
        End If
    End Sub

    Private Sub ModificaCategoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaCategoriaToolStripMenuItem.Click
        ' Requires a selected row, since SelectedItems(0) raises when none is selected. If column
        ' 2 holds more than one character and controllopassword differs from the row's column-1
        ' id, the unlock dialog opens and the edit stops; the user must choose the action again
        ' after unlocking.
        If Len(ListView1.SelectedItems(0).SubItems(2).Text) > 1 And Not controllopassword = ListView1.SelectedItems(0).SubItems(1).Text Then
            password_carpetta.Dispose()
            password_carpetta.page = "sbloccacarpetta"
            password_carpetta.ShowDialog()
            Exit Sub
        End If

        ' A row whose text equals nometabellaeventi cannot be edited and gets the locked message
        ' instead.
        If Not ListView1.SelectedItems(0).Text = nometabellaeventi Then
            Modifica_Carpetta.Dispose()
            Modifica_Carpetta.ShowDialog()
        Else
            msg_show.Dispose()
            msg_show.titolo.Text = "Impossibile modificare la carpetta."
            msg_show.testo.Text = "La carpetta è bloccata dall amministratore e non può essere modificata."
            msg_show.icona = "esclamativo"
            msg_show.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Removes every attachment row of document id, sending each stored file to the recycle bin.
    ''' salvalogmodificaallegati runs before any row is touched. A failed file deletion is
    ''' swallowed, so the row is still deleted; any database error ends the method silently, and
    ''' Finally closes the connection.
    ''' </summary>
    Sub elmina_allegati_documento(ByVal id As Integer)
        Dim com As New Recordset
        Dim conn As New Connection
        Try
            salvalogmodificaallegati(id, "si")
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            ' The keyset cursor with optimistic locking is what allows com.Delete on each row; a
            ' read-only cursor would reject it.
            com.Open("Select * From allegati where id_documento=" & id, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do While (Not com.EOF)
                loading.Alert("Elimino l'allegato  e lo sposto nel cestino.", com.Fields("titoloallegato").Value, frmAlert.alertTypeEnum.Info)     ' <=== modificato 09-04-2018
                Try
                    If File.Exists(loading.percorsodoc.Text & "\" & com.Fields("percorso_allegato").Value) Then

                        ' ThrowException makes a cancelled error dialog raise an exception, which
                        ' the empty Catch absorbs so the loop can continue.
                        My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & com.Fields("percorso_allegato").Value, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                    End If
                Catch ex As Exception
                End Try
                ' The title is logged before Delete, while the current row's fields can still be
                ' read.
                loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Allegato eliminato " & "'" & com.Fields("titoloallegato").Value & "' ", True)

                ' Delete then MoveNext is the ADO pattern for removing the current row and
                ' advancing to the next one.
                com.Delete()
                com.MoveNext()
            Loop
            com.Close()

        Catch ex As Exception

        Finally
            If conn.State <> ObjectStateEnum.adStateClosed Then conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes a category and everything under it: document files and rows (with their
    ''' attachments), fascicoli, subfolders, sottofascicoli, and finally the category row and its
    ''' list entry.
    ''' </summary>
    Private Sub EliminaCategoriaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EliminaCategoriaToolStripMenuItem.Click
        Dim conn As Connection
        Dim com1 As Recordset
        Dim idcarpetta As String
        ' The id is read as text and converted with CInt inside the Try; a non-numeric value
        ' raises there and is reported by the Catch.
        idcarpetta = ListView1.SelectedItems(0).SubItems(1).Text

        ' Access is granted when login.raccoglitori_elimina is True, or when the user id text is
        ' "Programmatore" or "Partner"; the error message appears only when all three checks fail.
        If Not login.raccoglitori_elimina = True Then
            If Not login.txt_idutente.Text = "Programmatore" Then
                If Not login.txt_idutente.Text = "Partner" Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                End If
            End If
        End If


        ' Same password gate as the edit command: a protected category must be unlocked, and the
        ' delete chosen again.
        If Len(ListView1.SelectedItems(0).SubItems(2).Text) > 1 And Not controllopassword = ListView1.SelectedItems(0).SubItems(1).Text Then
            password_carpetta.Dispose()
            password_carpetta.page = "sbloccacarpetta"
            password_carpetta.ShowDialog()
            Exit Sub

        End If
        Try

            If Not ListView1.SelectedItems(0).Text = nometabellaeventi Then

                DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
                msg_show.Dispose()
                msg_show.titolo.Text = "Elimina la carpetta selezionata?"
                msg_show.testo.Text = "Sei sicuro di voler eliminare la carpetta <b>" & ListView1.SelectedItems(0).Text & "</b> con tutti i suoi documenti ?!?"
                msg_show.icona = "interrogativo"


                ' Sì, No and Annulla are shown and OK is hidden. Only si = 1 leads to deletion,
                ' and no = 1 exits; any other outcome leaves everything unchanged.
                msg_show.bt_Si.Visible = True
                msg_show.bt_no.Visible = True
                msg_show.bt_annulla.Visible = True
                msg_show.bt_annulla.Enabled = True
                msg_show.bt_ok.Visible = False


                msg_show.ShowDialog()
                If msg_show.no = 1 Then
                    Exit Sub
                End If
                If msg_show.si = 1 Then
                    Try
                        conn = New Connection
                        conn.ConnectionString = loading.stringa_connect_db

                        Try
                            ' If the connection fails to open, the error is logged and shown and
                            ' the method exits; the outer Finally still re-enables ListView1 and
                            ' closes what is open.
                            conn.Open()
                        Catch ex As Exception

                            loading.ScriviLogErroreData("  ***  ", False)

                            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)     ' <=== modificato 09-04-2018
                            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)     ' <=== modificato 09-04-2018


                            loading.ScriviLogErroreData("  ***  ", False)


                            gestione_errore.Dispose()
                            gestione_errore.testo.Text = ex.Message
                            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                            gestione_errore.ShowDialog()
                            Exit Sub

                        End Try

                        com1 = New Recordset
                        ' The list is disabled while documents are removed, so the selected row,
                        ' read again at the end, cannot change in the meantime.
                        ListView1.Enabled = False
                        ' Picks documents linked to the category either through id_carpetta or
                        ' through id_legame_memo.
                        com1.Open("Select * From doc where id_carpetta=" & CInt(idcarpetta) & "or id_legame_memo=" & CInt(idcarpetta), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        Do While (Not com1.EOF)
                            ' Sleep(0) only yields the rest of the thread's time slice; it does
                            ' not process UI messages.
                            System.Threading.Thread.Sleep(0)


                            ' The Finally writes the log line whether or not the file deletion
                            ' succeeded.
                            Try

                                Try
                                    If File.Exists(loading.percorsodoc.Text & "\" & com1.Fields("documento").Value) Then


                                        My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\" & com1.Fields("documento").Value, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)

                                    End If
                                Catch ex As Exception

                                End Try
                            Finally
                                loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Documento eliminato " & "'" & com1.Fields("descrizione").Value & "' ", True)
                            End Try

                            Try

                                ' Attachments are removed on their own connection before the
                                ' document row, and any error there is ignored so the loop
                                ' continues.
                                elmina_allegati_documento(com1.Fields("id").Value)
                            Catch : End Try
                            loading.Alert("Elimino il documento e lo sposto nel cestino.", com1.Fields("documento").Value, frmAlert.alertTypeEnum.Info)     ' <=== modificato 09-04-2018

                            loading.Pausa(10)
                            ' For example, a category with id 7 and three matching documents goes
                            ' through this loop three times; each row is deleted in place and the
                            ' cursor then moves on.
                            com1.Delete()
                            com1.MoveNext()
                        Loop
                        com1.Close()
                        ' Re-enabled here on the normal path; the Finally below covers the error
                        ' paths.
                        ListView1.Enabled = True

                        ' Child records go first: fascicoli (found through the subfolders, since
                        ' fascicolo.id_associato is a subfolder id), then subfolders, then
                        ' sottofascicoli. The category row itself is removed last. Each name is
                        ' logged before Delete, while the field can still be read.
                        com1.Open("Select * From fascicolo where id_associato in (Select id From carpette where id_categoria=" & CInt(idcarpetta) & ")", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        Do While (Not com1.EOF)
                            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Elimato Fascicolo " & "'" & com1.Fields("nomefascicolo").Value & "' ", True)
                            com1.Delete()
                            com1.MoveNext()
                        Loop
                        com1.Close()

                        ' Subfolders are matched on id_categoria after the fascicoli query above
                        ' has already used them to find its rows.
                        com1.Open("Select * From carpette where id_categoria= " & CInt(idcarpetta), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)


                        Do While (Not com1.EOF)

                            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Elimata la Sottocarpetta " & "'" & com1.Fields("nomecarpetta").Value & "' ", True)
                            com1.Delete()
                            com1.MoveNext()
                        Loop
                        com1.Close()

                        ' Sottofascicoli are matched directly on id_carpetta using the category
                        ' id.
                        com1.Open("Select * From sottofascicolo where id_carpetta=" & CInt(idcarpetta), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        Do While (Not com1.EOF)
                            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Elimato Sottofascicolo " & "'" & com1.Fields("nomesottofascicolo").Value & "' ", True)
                            com1.Delete()
                            com1.MoveNext()
                        Loop
                        com1.Close()

                        com1.Open("Select * From categorie where id= " & CInt(idcarpetta), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                        ' If no categorie row matches, reading the field at EOF raises; the Catch
                        ' reports it, and the rows already deleted stay deleted.
                        loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Elimata Carpetta " & "'" & com1.Fields("categorie").Value & "' ", True)
                        com1.Delete()
                        com1.Close()
                        ' The list entry is removed only after every database step has succeeded.
                        ListView1.SelectedItems(0).Remove()
                        conn.Close()

                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ", False)

                        loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)     ' <=== modificato 09-04-2018
                        loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)     ' <=== modificato 09-04-2018
                        loading.ScriviLogErroreData("  ***  ", False)
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                        gestione_errore.ShowDialog()

                    Finally
                        ListView1.Enabled = True
                        ' conn is assigned only inside this Try, so it can still be Nothing when
                        ' the Finally runs.
                        If conn IsNot Nothing AndAlso conn.State <> ObjectStateEnum.adStateClosed Then conn.Close()
                    End Try

                End If

            Else

                msg_show.Dispose()
                msg_show.titolo.Text = "Impossibile eliminare la carpetta."
                msg_show.testo.Text = "La carpetta è bloccata dall amministratore e non può essere eliminata."
                msg_show.icona = "esclamativo"
                msg_show.ShowDialog()

            End If

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)

            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)     ' <=== modificato 09-04-2018
            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)     ' <=== modificato 09-04-2018
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()


        End Try
    End Sub

    Private Sub add_Promemoria_Click(sender As Object, e As EventArgs) Handles bt_add_Promemoria.Click
        inserisci_promemoria.Dispose()
        inserisci_promemoria.ShowDialog()
    End Sub

    Private Sub ButtonItem56_Click(sender As Object, e As EventArgs)
        sitoweb.Dispose()
        sitoweb.ShowDialog()
    End Sub

    Private Sub VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Click
        Try
            ' Joins the document root with the selected row's column 1 and converts backslashes to
            ' the platform separator before handing the path to ApriIndirizzo; errors are logged
            ' and shown.
            ApriIndirizzo((loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text).Replace("\"c, IO.Path.DirectorySeparatorChar))
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)

            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore : " & ex.Message, True)     ' <=== modificato 09-04-2018
            loading.ScriviLogErroreData("  - Utente: " & Me.label_txt_user.Text & "  " & "Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)     ' <=== modificato 09-04-2018
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()

        End Try

    End Sub

    Private Sub AggiungiUnDocumentoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AggiungiUnDocumentoToolStripMenuItem1.Click
        ' The dialog is disposed first and appoggiocategoria is set before ShowDialog, so the
        ' fresh instance can read the selected category's name when it loads.
        inseriscidocumenti.Dispose()
        appoggiocategoria = ListView1.SelectedItems(0).SubItems(0).Text
        inseriscidocumenti.ShowDialog()
    End Sub

    ''' <summary>
    ''' Copies every attachment of document id into folder percorso. Each copy is named "ID" &amp;
    ''' id &amp; "-Alleg-" &amp; title plus the stored file's extension: id 42, title "Fattura" and
    ''' stored path "x\a.pdf" give percorso\ID42-Alleg-Fattura.pdf.
    ''' </summary>
    Private Sub cloudallegati(ByVal id As Integer, ByVal percorso As String)
        Dim conn As New Connection
        Dim com As New Recordset
        Try

            Dim myquery As String
            Dim i As Integer = 0

            ' The image list is cleared at the start of each call.
            mImageList.Images.Clear()
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            myquery = "Select * From allegati where id_documento =" & id
            ' With a keyset cursor, RecordCount returns the real row count used in the progress
            ' text; a forward-only cursor would report -1.
            com.Open(myquery, conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do While Not com.EOF

                ' The counter shows position and total, for example "( 1 / 3 )" for the first of
                ' three attachments.
                loading.Alert("Salvo sul Cloud gli allegati.", " ( " & (i + 1) & " / " & com.RecordCount & " )", frmAlert.alertTypeEnum.Success)     ' <=== modificato 09-04-2018
                loading.Pausa(9000)

                ' AllDialogs shows the system progress and overwrite prompts. Cancelling raises an
                ' exception, which the Catch shows in a MsgBox, and the remaining attachments are
                ' skipped.
                Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\" & com.Fields("percorso_allegato").Value.ToString, percorso & "\" & "ID" & id & "-Alleg-" & com.Fields("titoloallegato").Value.ToString & System.IO.Path.GetExtension(com.Fields("percorso_allegato").Value.ToString), Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)
                loading.Pausa(90)
                i = i + 1

                com.MoveNext()
            Loop
            com.Close()
            conn.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' After a normal run both objects are already closed, so these checks keep Finally
            ' from closing them a second time.
            If com.State <> ObjectStateEnum.adStateClosed Then com.Close()
            If conn.State <> ObjectStateEnum.adStateClosed Then conn.Close()
        End Try



    End Sub


End Class
