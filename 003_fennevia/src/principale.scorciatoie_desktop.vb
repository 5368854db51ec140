' Handles several of the main ribbon form's actions: compacting the database through external
' programs, opening the user, activation and mail dialogs, and writing Windows desktop shortcuts
' that relaunch fennevia.exe with a pipe-separated "-scorciatoia" argument. The apri_scorciatoia
' timer handler splits loading.argomentostring on "|" and uses its numeric fields to reopen a
' document, memo, folder, subfolder, dossier or sub-dossier. The shortcut writers and the timer
' handler must agree on this format: field 1 holds the folder or document id, fields 2 to 4 hold
' deeper levels, and a 0 skips a level. State passes between forms through shared members such as
' protezione, appoggio_idcarpetta and controllocarpettabloccata, so the order in which they are
' set matters.
Imports ADODB

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

    Private Sub VerificaIntegritàDelDatabaseToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles VerificaIntegritàDelDatabaseToolStripMenuItem.Click
        ' Disposing the default instance makes the next access create a fresh msg_show, so si and
        ' no flags from an earlier dialog do not carry over.
        msg_show.Dispose()
        msg_show.titolo.Text = "Compatta il database."
        msg_show.testo.Text = "Sicuro di voler effettuare la compattazione degli archivi?"
        msg_show.icona = "interrogativo"
        msg_show.bt_Si.Visible = True
        msg_show.bt_no.Visible = True
        msg_show.bt_annulla.Visible = True
        msg_show.bt_annulla.Enabled = True
        msg_show.bt_ok.Visible = False
        msg_show.ShowDialog()
        ' After the modal dialog closes, only si = 1 continues. No returns at once, and cancel
        ' sets neither flag, so it falls through both tests and does nothing.
        If msg_show.no = 1 Then
            Return
        End If
        If msg_show.si = 1 Then

            ' The compaction request is logged with the current user before compatta.exe starts.
            ' Process.Start does not wait for it to finish.
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Compattazione Database ", True)
            Process.Start(IO.Path.Combine(Application.StartupPath, "compatta.exe"))
            Try
                ' The shared flag is set before the pause, so it is already in place when
                ' chiusura_programma.exe is launched.
                controllochiusura = "saltacontrollo"
                loading.Pausa(9000)
                Process.Start(IO.Path.Combine(Application.StartupPath, "chiusura_programma.exe"))
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                ' The stack trace is logged with every space removed, not only the outer ones. The
                ' same four-line log block recurs throughout this file.
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try
        End If
    End Sub

    Private Sub ButtonItem60_Click(sender As System.Object, e As System.EventArgs)
        ' Disposing first forces a new gestione_utenti instance, so the dialog opens in its
        ' initial state.
        gestione_utenti.Dispose()
        gestione_utenti.ShowDialog()
    End Sub

    Private Sub ButtonItem60_Click_1(sender As System.Object, e As System.EventArgs)
        ' Unlike the other dialogs, attiva is not disposed first, so an existing instance is
        ' reused with whatever state it kept.
        attiva.ShowDialog()

    End Sub

    Private Sub ButtonItem61_Click_1(sender As System.Object, e As System.EventArgs) Handles bt_send_mail.Click
        ' The mail form is recreated, and several things happen before the non-modal Show: the
        ' shared attachment name is set to "vuota.pdf", tab 1 is selected and SuperTabItem5 is
        ' disabled.
        gestione_mail.Dispose()
        nomeallegatomail = "vuota.pdf"
        gestione_mail.tabella.SelectedTabIndex = 1
        gestione_mail.SuperTabItem5.Enabled = False
        gestione_mail.Show()
    End Sub

    ''' <summary>
    ''' Writes a desktop .lnk named after column 0 of the selected folder plus "_(carpetta)". Its
    ''' arguments carry the folder id from column 1 in field 1 and zeros in the three deeper fields.
    ''' A row "Fatture" with id 12 gives Fatture_(carpetta).lnk with "-scorciatoia:|12|0|0|0|". With
    ''' no selection, SelectedItems(0) throws and the Catch shows the message.
    ''' </summary>
    Private Sub CreaScorciatoiaSuDesktopToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CreaScorciatoiaSuDesktopToolStripMenuItem.Click
        Try
            Dim objcreateshortcut As Object
            Dim objshell As Object
            Dim strdesktop As String

            'Initialize variables
            strdesktop = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            ' The shell and shortcut are held as Object, so CreateShortcut and the property sets
            ' below are late-bound calls on the Windows Script Host COM object.
            objshell = New IWshRuntimeLibrary.WshShellClass
            objcreateshortcut = objshell. _
                CreateShortcut(strdesktop & "\" & ListView1.SelectedItems(0).SubItems(0).Text & "_(carpetta).lnk")
            objcreateshortcut.TargetPath = Application.StartupPath & "\fennevia.exe"
            ' WindowStyle 1 asks Windows to open the target in a normal window.
            objcreateshortcut.WindowStyle = 1
            objcreateshortcut.Arguments = "-scorciatoia:|" & ListView1.SelectedItems(0).SubItems(1).Text & "|0|0|0|"
            objcreateshortcut.WorkingDirectory = Application.StartupPath
            objcreateshortcut.IconLocation = Application.StartupPath & "\icon\icone_principali\icon_scorciatoia.ico"

            ' Nothing reaches disk until Save, and operazioneconclusa runs only if Save succeeds.
            objcreateshortcut.Save()
            operazioneconclusa()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Subfolder variant of the folder shortcut. Field 1 is the open parent folder taken from
    ''' appoggio_idcarpetta, and field 2 is the subfolder id from column 1. With parent 12 and
    ''' subfolder 34, the arguments are "-scorciatoia:|12|34|0|0|".
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Dim objcreateshortcut As Object
            Dim objshell As Object
            Dim strdesktop As String

            'Initialize variables
            strdesktop = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            objshell = New IWshRuntimeLibrary.WshShellClass
            objcreateshortcut = objshell. _
                CreateShortcut(strdesktop & "\" & ListView1.SelectedItems(0).SubItems(0).Text & "_(sottocarpetta).lnk")
            objcreateshortcut.TargetPath = Application.StartupPath & "\fennevia.exe"
            objcreateshortcut.WindowStyle = 1
            ' appoggio_idcarpetta must already hold the parent folder's id. The folder branch of
            ' the timer handler below sets it when it opens a folder.
            objcreateshortcut.Arguments = "-scorciatoia:|" & appoggio_idcarpetta & "|" & ListView1.SelectedItems(0).SubItems(1).Text & "|0|0|"
            objcreateshortcut.WorkingDirectory = Application.StartupPath
            objcreateshortcut.IconLocation = Application.StartupPath & "\icon\icone_principali\icon_scorciatoia.ico"

            objcreateshortcut.Save()
            operazioneconclusa()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Timer1_Tick_1(sender As System.Object, e As System.EventArgs) Handles apri_scorciatoia.Tick
        ' Stopping the timer first makes the handler run once per start of apri_scorciatoia.
        apri_scorciatoia.Stop()

        ' IndexOf = 0 is a starts-with test. The memo prefix must be tested before
        ' "-scorciatoia_documento", because every memo argument also starts with that shorter
        ' prefix and would otherwise open in the plain document viewer.
        If loading.argomentostring.IndexOf("-scorciatoia_documento_memo") = 0 Then
            ' Splitting "-scorciatoia_documento_memo:|57" on "|" puts the prefix at index 0 and
            ' the document id "57" at index 1.
            Dim mystore As New ArrayList(loading.argomentostring.Split("|"))


            ' Only a positive id is looked up, and CInt needs field 1 to be numeric.
            If CInt((mystore(1).ToString())) > 0 Then
                Dim id_legame_memo = 0
                Dim connessione As Connection = New ConnectionClass()
                Dim rs2 As Recordset = New RecordsetClass()
                Try
                connessione.ConnectionString = loading.stringa_connect_db
                connessione.Open()
                ' The join fetches the document together with the categorie row linked through
                ' id_legame_memo, so the result carries the psw field read next.
                rs2.Open("Select * From doc INNER JOIN categorie ON doc.id_legame_memo=categorie.id where doc.id =" & CInt((mystore(1).ToString())), connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                ' protezione is a shared field. An id with no matching row leaves the recordset at
                ' EOF, the field read fails, and the Catch reports the error and leaves.
                protezione = rs2.Fields("psw").Value.ToString
                id_legame_memo = rs2.Fields("id_legame_memo").Value.ToString
                rs2.Close()
                connessione.Close()
                Catch ex As Exception
                    segnala_errore(ex)
                    Exit Sub
                Finally
                    ' The state checks avoid a second Close after the normal path has already
                    ' closed both objects.
                    If rs2.State <> ObjectStateEnum.adStateClosed Then rs2.Close()
                    If connessione.State <> ObjectStateEnum.adStateClosed Then connessione.Close()
                End Try

                Try
                    Try
                        ' A password counts only when it is longer than one character. Empty or
                        ' single-character values open the memo directly.
                        If Len(protezione) > 1 Then
                            ' Before the password is asked for, the ListView1 row whose column 1
                            ' equals the linked category id is focused and selected. Each row has
                            ' its own Try, so a row whose text cannot be compared to the number is
                            ' skipped.
                            For i As Integer = 0 To ListView1.Items.Count - 1

                                Try


                                    If id_legame_memo = ListView1.Items(i).SubItems(1).Text Then
                                        ListView1.Items(i).Focused = True
                                        ListView1.Items(i).Selected = True

                                    End If

                                Catch ex As Exception

                                End Try

                            Next

                            ' page is assigned after Dispose and before ShowDialog, so the new
                            ' instance already holds "scorciatoia_documento_memo" when it opens.
                            password_carpetta.Dispose()
                            password_carpetta.page = "scorciatoia_documento_memo"
                            password_carpetta.ShowDialog()


                        Else
                            Try


                                ' A new visualizzamemo is created on each call instead of using a
                                ' default instance, and it is placed under the same MDI parent as
                                ' this form.
                                Dim form_ As New visualizzamemo

                                form_.MdiParent = Me.MdiParent
                                form_.page = "scorciatoia_documento_memo"
                                form_.Show()
                            Catch ex As Exception
                                MsgBox(ex.Message)
                            End Try
                        End If
                    Catch ex As Exception
                    End Try


                    loading.Pausa(900)

                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                    gestione_errore.ShowDialog()
                End Try
            End If
        Else

            Try
                ' This Try covers only the document prefix. Its Exit Sub keeps a handled document
                ' argument from reaching the folder navigation below.
                If loading.argomentostring.IndexOf("-scorciatoia_documento") = 0 Then

                    Dim mystore As New ArrayList(loading.argomentostring.Split("|"))

                    If CInt((mystore(1).ToString())) > 0 Then
                        ' Unlike the memo branch, the connection is opened outside the inner Try,
                        ' so an open failure goes to the outer Catch.
                        Dim id_carpe = 0
                        Dim connessione As Connection = New ConnectionClass()
                        connessione.ConnectionString = loading.stringa_connect_db
                        connessione.Open()
                        Dim rs As Recordset = New RecordsetClass()
                        Try
                        ' Here the join goes through doc.id_carpetta, the document's folder,
                        ' instead of id_legame_memo.
                        rs.Open("Select * From doc INNER JOIN categorie ON doc.id_carpetta=categorie.id where doc.id =" & CInt((mystore(1).ToString())), connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)


                        protezione = rs.Fields("psw").Value.ToString
                        id_carpe = rs.Fields("id_carpetta").Value.ToString

                        rs.Close()
                        connessione.Close()
                        Finally
                            If rs.State <> ObjectStateEnum.adStateClosed Then rs.Close()
                            If connessione.State <> ObjectStateEnum.adStateClosed Then connessione.Close()
                        End Try

                        Try
                            Try
                                ' This follows the same rule as the memo branch. With more than
                                ' one character of psw, the folder row is selected and
                                ' password_carpetta opens with page "scorciatoia_documento";
                                ' otherwise a new visualiza form opens directly.
                                If Len(protezione) > 1 Then
                                    For i As Integer = 0 To ListView1.Items.Count - 1

                                        Try


                                            If id_carpe = ListView1.Items(i).SubItems(1).Text Then
                                                ListView1.Items(i).Focused = True
                                                ListView1.Items(i).Selected = True

                                            End If

                                        Catch ex As Exception

                                        End Try

                                    Next

                                    password_carpetta.Dispose()
                                    password_carpetta.page = "scorciatoia_documento"
                                    password_carpetta.ShowDialog()


                                Else
                                    Try


                                        Dim form_ As New visualizza

                                        form_.MdiParent = Me.MdiParent
                                        form_.page = "scorciatoia_documento"
                                        form_.Show()
                                    Catch ex As Exception
                                        MsgBox(ex.Message)
                                    End Try
                                End If
                            Catch ex As Exception
                            End Try


                            loading.Pausa(900)

                        Catch ex As Exception
                            loading.ScriviLogErroreData("  ***  ", False)
                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                            loading.ScriviLogErroreData("  ***  ", False)
                            gestione_errore.Dispose()
                            gestione_errore.testo.Text = ex.Message
                            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                            gestione_errore.ShowDialog()
                        End Try
                    End If

                    ' Leaving here separates the two flows. Without it, a document argument would
                    ' also be parsed as a folder path.
                    Exit Sub

                End If

            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                gestione_errore.ShowDialog()
                Exit Sub
            End Try

            Try
                ' Any argument that is neither a document nor a memo shortcut ends up here and is
                ' read as "-scorciatoia:|folder|subfolder|dossier|subdossier|". Indexes 1 to 4
                ' must exist; a missing one makes the indexing fail into the silent Catch at the
                ' end.
                Dim mystore As New ArrayList(loading.argomentostring.Split("|"))


                If CInt((mystore(1).ToString())) > 0 Then

                    Try


                        For i As Integer = 0 To ListView1.Items.Count - 1

                            Try


                                ' The folder row is selected in ListView1 before its categorie
                                ' record is read.
                                If CInt((mystore(1).ToString())) = ListView1.Items(i).SubItems(1).Text Then
                                    ListView1.Items(i).Focused = True
                                    ListView1.Items(i).Selected = True

                                End If

                            Catch ex As Exception

                            End Try

                        Next
                        Dim connessione As Connection = New ConnectionClass()
                        Dim riga_carpetta As Recordset = New RecordsetClass()
                        Dim query As String
                        connessione.ConnectionString = loading.stringa_connect_db
                        connessione.Open()

                        query = "Select * From categorie where id =" & CInt((mystore(1).ToString()))
                        riga_carpetta.Open(query, connessione, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                        Try

                            ' A protected folder only opens the password dialog, without setting
                            ' page. The deeper levels below still run afterwards.
                            If Len(riga_carpetta.Fields("psw").Value.ToString()) > 1 Then
                                password_carpetta.Dispose()
                                password_carpetta.ShowDialog()
                            Else

                                ' When the folder name equals nometabellaeventi,
                                ' controllocarpettabloccata is set to "1" before the folder is
                                ' shown.
                                If riga_carpetta.Fields("categorie").Value.ToString() = nometabellaeventi Then

                                    controllocarpettabloccata = "1"
                                End If
                                ' Shared state is set before visualizzadocumenti is called: flag,
                                ' the folder name, its id in appoggio_idcarpetta (which the
                                ' subfolder shortcut later reads) and the nomecarpetta caption.
                                ' The two ordinamento controls are then enabled.
                                flag = 1
                                appoggiocategoria = riga_carpetta.Fields("categorie").Value.ToString()
                                appoggio_idcarpetta = riga_carpetta.Fields("id").Value
                                nomecarpetta.Text = ""
                                nomecarpetta.Text += appoggiocategoria
                                ordinamento.Enabled = True
                                ordinamento1.Enabled = True
                                visualizzadocumenti()


                            End If
                        Catch ex As Exception
                            loading.ScriviLogErroreData("  ***  ", False)
                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                            loading.ScriviLogErroreData("  ***  ", False)
                            gestione_errore.Dispose()
                            gestione_errore.testo.Text = ex.Message
                            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                            gestione_errore.ShowDialog()
                        End Try

                        riga_carpetta.Close()

                        connessione.Close()

                        loading.Pausa(900)

                    Catch ex As Exception
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                        gestione_errore.ShowDialog()
                    End Try

                End If

                ' loading.Pausa(9000) is called between every level, before and after each form is
                ' opened, so each deeper level runs only after these pauses.
                loading.Pausa(9000)

                ' Field 2 is the subfolder id, looked up in this form's ListView1. On a match,
                ' controllocarpettabloccata is reset to 0 and a fresh visualizza_sottocarpette is
                ' shown; Exit For stops at the first match.
                If CInt((mystore(2).ToString())) > 0 Then

                    loading.Pausa(9000)

                    For i As Integer = 0 To ListView1.Items.Count - 1

                        Try
                            If CInt((mystore(2).ToString())) = ListView1.Items(i).SubItems(1).Text Then
                                ListView1.Items(i).Focused = True
                                ListView1.Items(i).Selected = True
                                controllocarpettabloccata = 0

                                loading.Pausa(9000)
                                visualizza_sottocarpette.Dispose()
                                visualizza_sottocarpette.Show()

                                loading.Pausa(9000)

                                Exit For
                            End If
                        Catch ex As Exception

                        End Try

                    Next

                End If
                ' Field 3 is searched in visualizza_sottocarpette's list, so it relies on the
                ' previous level having opened that form. The match goes into
                ' flag_aggiungifascicolo_idassociato before visualizza_fascicoli is recreated and
                ' shown.
                If CInt((mystore(3).ToString())) > 0 Then
                    loading.Pausa(9000)

                    For i As Integer = 0 To visualizza_sottocarpette.ListView1.Items.Count - 1

                        Try
                            If CInt((mystore(3).ToString())) = visualizza_sottocarpette.ListView1.Items(i).SubItems(1).Text Then
                                visualizza_sottocarpette.ListView1.Items(i).Focused = True
                                visualizza_sottocarpette.ListView1.Items(i).Selected = True

                                flag_aggiungifascicolo_idassociato = mystore(3).ToString()

                                loading.Pausa(9000)

                                visualizza_fascicoli.Dispose()
                                visualizza_fascicoli.Show()
                                loading.Pausa(9000)

                                Exit For
                            End If
                        Catch ex As Exception

                        End Try

                    Next

                End If
                loading.Pausa(9000)
                ' Field 4 is tested with CDbl but compared with CInt. On a match,
                ' flag_aggiungisottofascicolo_idassociato receives column 3 of the dossier row,
                ' not the id from the argument.
                If CDbl((mystore(4).ToString())) > 0 Then


                    loading.Pausa(9000)
                    For i As Integer = 0 To visualizza_fascicoli.ListView1.Items.Count - 1

                        Try

                            If CInt((mystore(4).ToString())) = visualizza_fascicoli.ListView1.Items(i).SubItems(1).Text Then
                                visualizza_fascicoli.ListView1.Items(i).Focused = True
                                visualizza_fascicoli.ListView1.Items(i).Selected = True

                                flag_aggiungisottofascicolo_idassociato = visualizza_fascicoli.ListView1.Items(i).SubItems(3).Text

                                visualizza_sottofascicoli.Dispose()
                                visualizza_sottofascicoli.Show()
                                loading.Pausa(9000)
                                Exit For

                            End If


                        Catch ex As Exception

                        End Try

                    Next
                End If

                loading.Pausa(9000)

            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub ToolStripSeparator41_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripSeparator41.Click

    End Sub

    ''' <summary>
    ''' Document shortcut: the file is named after column 5 of the selected row. The argument
    ''' carries only the document id from column 3, for example "-scorciatoia_documento:|57".
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click_1(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem9.Click

        Try
            Dim objcreateshortcut As Object
            Dim objshell As Object
            Dim strdesktop As String

            'Initialize variables
            strdesktop = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            objshell = New IWshRuntimeLibrary.WshShellClass
            objcreateshortcut = objshell. _
                CreateShortcut(strdesktop & "\" & ListView1.SelectedItems(0).SubItems(5).Text & ".lnk")
            objcreateshortcut.TargetPath = Application.StartupPath & "\fennevia.exe"
            objcreateshortcut.WindowStyle = 1
            objcreateshortcut.Arguments = "-scorciatoia_documento:|" & ListView1.SelectedItems(0).SubItems(3).Text
            objcreateshortcut.WorkingDirectory = Application.StartupPath
            objcreateshortcut.IconLocation = Application.StartupPath & "\icon\icone_principali\icon_scorciatoia_docu.ico"

            objcreateshortcut.Save()
            operazioneconclusa()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Memo variant of the document shortcut. Its prefix begins with "-scorciatoia_documento",
    ''' which is why the timer handler tests the memo prefix first.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Try
            Dim objcreateshortcut As Object
            Dim objshell As Object
            Dim strdesktop As String

            'Initialize variables
            strdesktop = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            objshell = New IWshRuntimeLibrary.WshShellClass
            objcreateshortcut = objshell. _
                CreateShortcut(strdesktop & "\" & ListView1.SelectedItems(0).SubItems(5).Text & ".lnk")
            objcreateshortcut.TargetPath = Application.StartupPath & "\fennevia.exe"
            objcreateshortcut.WindowStyle = 1
            objcreateshortcut.Arguments = "-scorciatoia_documento_memo:|" & ListView1.SelectedItems(0).SubItems(3).Text
            objcreateshortcut.WorkingDirectory = Application.StartupPath
            objcreateshortcut.IconLocation = Application.StartupPath & "\icon\icone_principali\icon_scorciatoia_docu.ico"

            objcreateshortcut.Save()
            operazioneconclusa()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub text_cerca_TextChanged(sender As System.Object, e As System.EventArgs) Handles text_cerca.TextChanged

    End Sub

    Private Sub ButtonItem59_Click_2(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ButtonItem63_Click_2(sender As System.Object, e As System.EventArgs)

    End Sub

End Class
