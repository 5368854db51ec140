' Runs the edit/save cycle of a document-viewing form and the database checks that show or hide
' its indicators, attaches files to the document list, and drives the cascading folder combo
' boxes. The edit button's caption serves as the mode flag: "Modifica" unlocks the fields, and
' "Salva" saves and then locks them again. The verifica* routines each open their own ADODB
' connection from loading.stringa_connect_db and query by document id. Each one sets a control
' from whether any row exists and ignores errors. Imported files are copied into
' loading.percorsodoc under a generated name and appended to lista_documenti, whose columns hold
' path, name, id, size and hash. Combo handlers write the chosen ids into principale flag fields,
' using "0" for none.
Imports System.ComponentModel
Imports System.IO
Imports System.Text

Partial Public Class visualizza
    Inherits System.Windows.Forms.Form

    Private Sub edit_Click(sender As Object, e As EventArgs) Handles edit.Click
        ' The user is refused only when documenti_modifica is False and the user id is neither
        ' "Programmatore" nor "Partner". Either of those two ids passes whatever the flag says.
        If login.documenti_modifica = False And login.txt_idutente.Text <> "Programmatore" And login.txt_idutente.Text <> "Partner" Then
            ' Disposing the default form instance first means the next access to msg_show builds a
            ' fresh form before the error text and icon are set.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "L'utente non ha i permessi per accedere a questa funzione."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        Else
        End If
        ' The caption is the state. Any caption other than "Modifica" or "Salva" makes the click
        ' do nothing.
        If edit.Text = "Modifica" Then
            titolo.ReadOnly = False
            ck_rilievo.Enabled = True
            data.Enabled = True
            note_file.ReadOnly = False
            allarme.Enabled = True
            datascadenza.Enabled = True
            testo.ReadOnly = False
            allarme.Enabled = True
            giorni.Enabled = True
            combo_carpette.Enabled = True

            ' A lower-level combo is unlocked only when it already has entries, so empty levels
            ' stay disabled until a parent selection loads them.
            If combo_sottocarpetta.Items.Count > 0 Then
                combo_sottocarpetta.Enabled = True
            Else
                combo_sottocarpetta.Enabled = False
            End If
            If combo_fascicoli.Items.Count > 0 Then
                combo_fascicoli.Enabled = True
            Else
                combo_fascicoli.Enabled = False
            End If
            If combo_sottofascicoli.Items.Count > 0 Then
                combo_sottofascicoli.Enabled = True
            Else
                combo_sottofascicoli.Enabled = False
            End If
            fileallegato1.Enabled = True
            agg_file_scanner.Enabled = True
            bt_salva_chiudi.Visible = True
            AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Enabled = True
            ' Once the caption is "Salva", the next click takes the save branch. PictureBox1_Click
            ' and the giorni double-click also check this caption to know that editing is on.
            edit.Text = "Salva"
            edit.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_principali\edit-validated_40458.png")


            ' The verifica timer is started in both branches, after entering edit mode and after
            ' saving.
            Me.verifica.Start()
        Else

            If edit.Text = "Salva" Then
                ' salvamodifichefatte runs first, and loading.Pausa(9000) is called before the
                ' controls are locked and the caption is reset.
                Me.salvamodifichefatte()
                loading.Pausa(9000)

                edit.Image = ImmagineDaFile(Application.StartupPath & "\icon\icone_principali\edit-validated256_25237.png")
                edit.Text = "Modifica"
                ' The form caption takes the title as it stands after editing.
                Me.Text = titolo.Text
                titolo.ReadOnly = True
                ck_rilievo.Enabled = False
                data.Enabled = False
                note_file.ReadOnly = True
                allarme.Enabled = False
                datascadenza.Enabled = False
                testo.ReadOnly = True
                allarme.Enabled = False
                giorni.Enabled = False
                combo_carpette.Enabled = False
                combo_sottocarpetta.Enabled = False
                combo_fascicoli.Enabled = False
                combo_sottofascicoli.Enabled = False
                fileallegato1.Enabled = False
                agg_file_scanner.Enabled = False
                bt_salva_chiudi.Visible = False
                AggiungiUnaPaginaAlDocumentoToolStripMenuItem.Enabled = False

                aggiornabarrasopra()

                Me.verifica.Start()

            Else
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows bt_email_inviate when send_mail holds at least one row for the document id. A keyset
    ''' cursor is used because ADO reports RecordCount only for cursors that support it, and a
    ''' forward-only cursor gives -1. The Finally block closes the connection even when the open or
    ''' the query throws.
    ''' </summary>
    Public Sub verificaemailinviate(id As Integer)
        Dim conn As ADODB.Connection = Nothing
        Try


            Dim rs As ADODB.Recordset

            conn = New ADODB.Connection
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            rs = New ADODB.Recordset

            rs.Open("Select * From send_mail where id_documento =" & id, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            ' If reading RecordCount fails, the button keeps its current visibility.
            Try
                If rs.RecordCount >= 1 Then
                    bt_email_inviate.Visible = True
                Else
                    bt_email_inviate.Visible = False
                End If
            Catch ex As Exception

            End Try


            rs.Close()
            conn.Close()

        Catch ex As Exception

        Finally
            If conn IsNot Nothing AndAlso conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Matches doc_logmodifiche on its id column. When a row exists, it shows bt_cronologia with a
    ''' tooltip built from the first row returned. Any exception is ignored and the controls keep
    ''' their state.
    ''' </summary>
    Public Sub verificamodifiche(id As Integer)
        Try
            Dim conn As ADODB.Connection
            Dim rs As ADODB.Recordset

            conn = New ADODB.Connection
            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            rs = New ADODB.Recordset

            rs.Open("Select * From doc_logmodifiche where id=" & id, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Try
                If rs.RecordCount >= 1 Then

                    bt_cronologia.Visible = True
                    ' The date is formatted as day/month/year with 24-hour time. The author is
                    ' appended through ToString, so a DBNull author gives an empty name.
                    BunifuToolTip1.SetToolTip(bt_cronologia, "Ultima modifica " & Format(rs.Fields("data_modifica").Value, "dd/MM/yyyy HH:mm") & " da " & rs.Fields("autore_modifica").Value.ToString)
                Else
                    bt_cronologia.Visible = False
                End If
            Catch ex As Exception

            End Try
            rs.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Sets ck_preferiti from whether preferiti has a row for the document. The tooltip carries the
    ''' date from the first row returned.
    ''' </summary>
    Public Sub verificapreferiti(id As Integer)
        Try
            Dim conn As ADODB.Connection
            Dim rs As ADODB.Recordset

            conn = New ADODB.Connection
            conn.ConnectionString = loading.stringa_connect_db

            conn.Open()
            rs = New ADODB.Recordset

            rs.Open("Select * From preferiti where id_documento =" & id, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            Try
                If rs.RecordCount >= 1 Then
                    ck_preferiti.Checked = True

                    BunifuToolTip1.SetToolTip(ck_preferiti, "Documento aggiunto ai preferiti in data " & Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm"))
                Else
                    ck_preferiti.Checked = False
                End If
            Catch ex As Exception

            End Try




            rs.Close()
            conn.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Always uses the first row of lista_documenti, not the selection: column 1 gives the
    ''' attachment name and column 2 the id, so the list must hold at least one row. After the
    ''' dialog closes, the sent-mail check runs again so the button appears once a mail exists.
    ''' </summary>
    Private Sub invia_mail_Click(sender As Object, e As EventArgs) Handles invia_mail.Click
        gestione_mail.Dispose()

        principale.nomeallegatomail = lista_documenti.Items(0).SubItems(1).Text
        gestione_mail.oggetto = titolo.Text
        gestione_mail.iddi = lista_documenti.Items(0).SubItems(2).Text
        gestione_mail.ShowDialog()
        verificaemailinviate(idappoggio)
    End Sub

    Private Sub allarme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles allarme.SelectedIndexChanged
        ' Only the exact texts "Non attiva" and "Attiva" change the bell icon. Any other text
        ' leaves it as it is.
        If allarme.Text = "Non attiva" Then
            PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana1.png")
        ElseIf allarme.Text = "Attiva" Then
            PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana.png")
        End If
    End Sub

    Private Sub giorni_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If edit.Text = "Salva" Then
            ' This handler carries no Handles clause, so it runs only if it is wired up elsewhere.
            MsgBox("")
        End If
    End Sub

    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Returns a readable size with no declared type. Above 1073741824 bytes it uses GB, from
    ''' 1048576 to 1073741824 inclusive MB, and below that KB, each rounded to two decimals. For
    ''' example, 1572864 bytes gives 1.5 MB, exactly 1073741824 gives 1024 MB, and 500 bytes gives
    ''' 0.49 KB. Because the value goes back into a Double, the decimal separator follows the
    ''' current culture. A missing path throws, which is why callers wrap the call in Try.
    ''' </summary>
    Public Function restituiscidimensionefile(percorso As String)
        Dim file As Double
        Dim tipo1 As String
        file = My.Computer.FileSystem.GetFileInfo(percorso).Length


        tipo1 = ""

        If file > 1073741824 Then

            ' CStr(...) & "" is converted straight back to Double by assignment, so the unit is
            ' carried only by tipo1.
            file = CStr(Math.Round((file / 1024 / 1024) / 1024, 2)) & ""
            tipo1 = " GB"

        ElseIf file >= 1048576 And file <= 1073741824 Then

            file = CStr(Math.Round(file / 1024 / 1024, 2)) & ""
            tipo1 = " MB"

        Else

            file = CStr(Math.Round(file / 1024, 2)) & ""
            tipo1 = " KB"

        End If

        Return file & tipo1
    End Function
    ''' <summary>
    ''' Adds a new row with the chosen path, image 0, the name, an empty id column and the size. If
    ''' the size fails, the row ends up with one column fewer.
    ''' </summary>
    Private Sub ButtonItem1_Click(sender As Object, e As EventArgs)

        inseriscipiudocumenti.Dispose()
        inseriscipiudocumenti.page = "visualizza_add_page"
        inseriscipiudocumenti.ShowDialog()
        ' Len of Nothing is 0 in VB, so both a cancelled dialog and an empty link skip the add.
        If Len(inseriscipiudocumenti.linksupporto) > 0 Then
            Dim o As ListViewItem
            o = lista_documenti.Items.Add(inseriscipiudocumenti.linksupporto, 0)
            o.SubItems.Add(inseriscipiudocumenti.nomesupporto)
            o.SubItems.Add("")
            Try
                o.SubItems.Add(Me.restituiscidimensionefile(inseriscipiudocumenti.linksupporto).ToString)
            Catch ex As Exception

            End Try
            loading.Alert("Aggiunto il documento.", "Aggiunto alla lista dei documenti caricati", frmAlert.alertTypeEnum.Success)
        End If


    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Clicking the bell toggles the alarm only in edit mode. Outside it, the click is ignored.
        If edit.Text = "Salva" Then
            If allarme.Text = "Non attiva" Then
                allarme.Text = "Attiva"
                PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana.png")
            ElseIf allarme.Text = "Attiva" Then
                allarme.Text = "Non attiva"
                PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana1.png")
            End If
        End If
    End Sub

    Private Sub testo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    Private Sub testo_TextChanged(sender As Object, e As EventArgs) Handles testo.TextChanged
        ' More than one character turns the alarm on, and zero or one character turns it off. The
        ' handler also fires when the text is set in code, so loading a note sets the alarm too.
        If Len(testo.Text) > 1 Then
            allarme.Text = "Attiva"
            PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana.png")
        ElseIf Len(testo.Text) <= 1 Then
            allarme.Text = "Non attiva"
            PictureBox1.Image = ImmagineDaFile(Application.StartupPath & "\icon\icon_campana1.png")

        End If
    End Sub

    ''' <summary>
    ''' Overwrites the selected row's path, name and icon, and refreshes its size in column 3 while
    ''' keeping the id in column 2. This needs a selected row.
    ''' </summary>
    Private Sub ImportaETrasformaInPdfToolStripMenuItem_Click(sender As Object, e As EventArgs)
        inseriscipiudocumenti.Dispose()
        inseriscipiudocumenti.page = "cancella"
        inseriscipiudocumenti.ShowDialog()
        If Len(inseriscipiudocumenti.linksupporto) > 0 Then

            lista_documenti.SelectedItems(0).SubItems(0).Text = inseriscipiudocumenti.linksupporto
            lista_documenti.SelectedItems(0).SubItems(1).Text = inseriscipiudocumenti.nomesupporto
            lista_documenti.SelectedItems(0).ImageIndex = 0
            Try
                lista_documenti.SelectedItems(0).SubItems(3).Text = Me.restituiscidimensionefile(inseriscipiudocumenti.linksupporto).ToString
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds a random alphanumeric string by rejection sampling. Next(48, 123) yields 48 to 122,
    ''' and draws outside 0-9, A-Z and a-z are redrawn; for example, 91 ("[") is rejected. The
    ''' Static Random is shared across calls, so quick repeated calls do not restart from the same
    ''' seed.
    ''' </summary>
    Public Function Genera(ByVal lunghezzaPassword As Integer) As String

        Static generatoreRandom As Random = New Random()

        Dim password As StringBuilder = New StringBuilder(lunghezzaPassword)

        For i As Integer = 1 To lunghezzaPassword

            Dim ascii As Integer

            Do
                ascii = generatoreRandom.Next(48, 123)
            Loop While (ascii < 48 OrElse ascii > 57) AndAlso (ascii < 65 OrElse ascii > 90) AndAlso (ascii < 97 OrElse ascii > 122)

            password.Append(Convert.ToChar(ascii))

        Next i

        Return password.ToString()

    End Function
    ''' <summary>
    ''' Copies a user-picked file into loading.percorsodoc and replaces the selected list row with
    ''' it. The new name is ID&lt;idappoggio&gt;-prot.&lt;numeroprotocollo&gt;-&lt;5 random
    ''' chars&gt; plus the lowercased extension. For example, id 12, protocol 7 and "Rel.DOCX" give
    ''' something like ID12-prot.7-aB3x9.docx.
    ''' </summary>
    Private Sub importafilesenzamodificarlo()
        Try


            If dlgapri.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                Dim percorsointerno As String = dlgapri.FileName
                Dim nome_allegatotrasformato


                nome_allegatotrasformato = "ID" & idappoggio & "-prot." & numeroprotocollo & "-" & Genera(5)

                Dim nomefileout As String = loading.percorsodoc.Text & "\"
                nomefileout = nomefileout & nome_allegatotrasformato & IO.Path.GetExtension(percorsointerno).ToLower


                Dim o As ListViewItem
                Dim inStream As FileStream = Nothing
                Dim outStream As FileStream = Nothing

                Try





                    loading.Pausa(900)
                    With ProgressBar1
                        .Minimum = 0 'valore minimo della progress bar
                        .Maximum = 100 'valore di completamento della progress bar
                        .Value = .Minimum 'valore atale della progress bar
                    End With
                    ' When trasfermento_file_windows is 0, the copy is done by hand with the
                    ' form's own progress bar. Otherwise it uses the VB CopyFile with Windows
                    ' dialogs, where a user cancel raises OperationCanceledException and leaves
                    ' the sub without touching the list.
                    If principale.trasfermento_file_windows = 0 Then
                        inStream = New FileStream(percorsointerno, FileMode.Open)
                        outStream = New FileStream(nomefileout, FileMode.Create)

                        Dim totalsize As Long = inStream.Length 'lunghezza del file copiato
                        Dim buffer(4096) As Byte
                        Dim offset As Integer
                        ' Each pass reads up to 1024 bytes, and progress is Position / total *
                        ' 100. For example, 2048 of 8192 bytes gives 25. An empty source skips the
                        ' loop, so no division happens. DoEvents lets the bar repaint during the
                        ' copy.
                        While (inStream.Position < totalsize)
                            offset = inStream.Read(buffer, 0, 1024)
                            outStream.Write(buffer, 0, offset)

                            ProgressBar1.Value = ((inStream.Position) / (totalsize)) * 100 'valore di avanzamento della progress bar
                            Application.DoEvents()

                        End While
                        outStream.Flush()
                        outStream.Close()
                        inStream.Close()
                    Else
                        FileIO.FileSystem.CopyFile(percorsointerno, nomefileout, FileIO.UIOption.AllDialogs)


                    End If


                Catch ex As OperationCanceledException
                    Exit Sub
                Catch ex As Exception
                    ' Any other failure goes up to the outer handler, which logs it and shows
                    ' gestione_errore.
                    Throw
                Finally
                    ' Streams are closed and the bar is reset on every exit path. Closing a stream
                    ' that is already closed is harmless.
                    If outStream IsNot Nothing Then outStream.Close()
                    If inStream IsNot Nothing Then inStream.Close()
                    ProgressBar1.Visible = False
                    ProgressBar1.Value = 0
                End Try
                ' The list is changed only once the destination file exists.
                Do While Not File.Exists(nomefileout)
                Loop

                ' The selected row is removed before the new one is added. With no selection this
                ' throws into the outer handler after the file has already been copied.
                lista_documenti.SelectedItems(0).Remove()

                ' For PDFs the key stays "0". For other types it becomes the extension, such as
                ' ".docx", and is registered once in principale.mImageList from
                ' icon\icons\docx.png, or from estensionenonpresente.png when no such icon exists.
                Dim indiceimmagine As String = 0
                If IO.Path.GetExtension(percorsointerno).ToLower <> ".pdf" Then


                    indiceimmagine = IO.Path.GetExtension(loading.percorsodoc.Text & "\" & percorsointerno).ToLower


                    If File.Exists(Application.StartupPath & "\icon\icons\" & IO.Path.GetExtension(percorsointerno).ToLower.Replace(".", "") & ".png") Then
                        If principale.mImageList.Images.ContainsKey(indiceimmagine) = False Then

                            principale.mImageList.Images.Add(indiceimmagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & (IO.Path.GetExtension(percorsointerno).ToLower.Replace(".", "")) & ".png"))
                        End If
                    Else

                        If principale.mImageList.Images.ContainsKey(indiceimmagine) = False Then
                            principale.mImageList.Images.Add(indiceimmagine, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                        End If

                    End If
                End If

                ' The row's columns are destination path, stored file name, idappoggio, size and
                ' MD5. If the size or the hash fails, an empty string is added so the later
                ' columns stay aligned.
                o = lista_documenti.Items.Add(nomefileout, indiceimmagine)
                o.SubItems.Add(nome_allegatotrasformato & IO.Path.GetExtension(percorsointerno).ToLower)
                o.SubItems.Add(idappoggio)
                Try
                    o.SubItems.Add(Me.restituiscidimensionefile(nomefileout).ToString)
                Catch ex As Exception
                    o.SubItems.Add("")
                End Try
                Try
                    o.SubItems.Add(principale.CreateMD5StringFromFile(nomefileout).ToString)
                Catch ex As Exception
                    o.SubItems.Add("")
                End Try


            End If
        Catch ex As Exception
            ' Message and stack trace are logged with the user name, and all spaces are stripped
            ' from the trace.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = (ex.StackTrace.Replace(" ", "").Trim)
            gestione_errore.ShowDialog()
        End Try


    End Sub
    Private Sub ImportaELasciaInFormatoOriginaleWordDocDocxToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' The filter must be set before the shared import routine opens dlgapri.
        dlgapri.Filter = "Apri File (.doc*;.docx*)|*.doc;*.docx"
        Me.importafilesenzamodificarlo()

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening
    End Sub

    Private Sub ImportaELasciaInFormatoOriginaleExcelXlsXlsxToolStripMenuItem_Click(sender As Object, e As EventArgs)
        dlgapri.Filter = "Apri File (.xls*;.xlsx*)|*.xls;*.xlsx"
        Me.importafilesenzamodificarlo()
    End Sub

    Public Sub ListView1ColumnClick0(sender As Object, e As ColumnClickEventArgs) Handles lista_documenti.ColumnClick
        ' Sorting by clicked column is delegated to loading.ordina_listview.
        loading.ordina_listview(Me.lista_documenti, e)
    End Sub

    Private Sub nome_KeyPress(sender As Object, e As KeyPressEventArgs) Handles titolo.KeyPress
        ' Keystrokes in the title go through the same loading.controllo_inserimento filter as the
        ' note text.
        loading.controllo_inserimento(e)
    End Sub
    Private Sub note_file_KeyPress(sender As Object, e As KeyPressEventArgs)
        loading.controllo_inserimento(e)
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs)
        Try
            ' Opens the first row's path, not the selected row's.
            ApriIndirizzo(lista_documenti.Items(0).SubItems(0).Text)
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' The attendere form is closed before the error dialog is shown.
            attendere.Close()
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = (ex.StackTrace.Replace(" ", "").Trim)
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs)
        dlgapri.Filter = "Apri File (.ppt*;.pptx*)|*.ppt;*.pptx"
        Me.importafilesenzamodificarlo()
    End Sub

    Private Sub carpette_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpette.SelectedIndexChanged
        ' Changing the folder reloads the sub-folder level below it.
        caricasottocarpette()
    End Sub


    Private Sub sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        ' The blank " " entry means no sub-folder. All three dependent ids are reset to "0", and
        ' the fascicoli and sottofascicoli combos are cleared and disabled.
        If combo_sottocarpetta.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()
            principale.flag_aggiungicarpetta_idassociato = "0"
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()

            principale.flag_aggiungisottofascicolo_idassociato = "0"

        Else
            ' A real entry is read as an ExtendComboBox, its Value is stored in
            ' flag_aggiungicarpetta_idassociato, and the fascicoli level is reloaded from it.
            Dim voce As inseriscidocumenti.ExtendComboBox = combo_sottocarpetta.SelectedItem
            principale.flag_aggiungicarpetta_idassociato = voce.Value
            caricafascicoli()
        End If

    End Sub

    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        ' The blank entry clears the sub-file level and resets both file ids to "0". Otherwise the
        ' chosen id is stored and sottofascicoli is reloaded.
        If combo_fascicoli.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()

            principale.flag_aggiungisottofascicolo_idassociato = "0"

        Else
            Dim voce As inseriscidocumenti.ExtendComboBox = combo_fascicoli.SelectedItem
            principale.flag_aggiungifascicolo_idassociato = voce.Value
            caricasottofascicoli()
        End If

    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Me.Close()

    End Sub

    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        ' This is the last level, so choosing an entry only stores its id. The blank entry stores
        ' "0".
        If combo_sottofascicoli.Text = " " Then
            principale.flag_aggiungisottofascicolo_idassociato = "0"

        Else
            Dim voce As inseriscidocumenti.ExtendComboBox = combo_sottofascicoli.SelectedItem
            principale.flag_aggiungisottofascicolo_idassociato = voce.Value
        End If

    End Sub
End Class
