' Saves every row of the document list as a record in the ADODB "doc" table, then reads each new
' row back by its id. For each row it stores the attachments in "allegati" and renames the main
' file with an id and protocol prefix, stamping PDFs first when asked. It then writes the MD5 and
' protocol number back to the row. The connection, the retry counter controlloerrore and the
' values psw and x carry across the loop. After the loop the code refreshes whichever view opened
' the form and either builds a report or closes the form. chiudirecordset cleans up recordsets on
' the failure paths.
Imports ADODB
Imports System.IO

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    '*******SALVO IL DOCUMENTO***********************************************************************************
    '*******SALVO IL DOCUMENTO
    Private Sub salvadocumento()

        Try
            loading.Pausa(3000)
            ' Resets the filters of the three document views to the range 01/01/2000 to today,
            ' sorted by document name ascending, so the refreshes at the end list the new
            ' documents.
            principale.ordina_data_da.Value = Format(CDate("01/01/2000"), "dd/MM/yyyy")
            principale.ordinamento.Text = "Nome del documento"
            principale.ordinamento1.Text = "Crescente"
            principale.ordina_data_a.Value = FormatDateTime(Now, DateFormat.ShortDate)

            visualizza_fascicoli.ordina_data_da.Value = Format(CDate("01/01/2000"), "dd/MM/yyyy")
            visualizza_fascicoli.ordinamento.Text = "Nome del documento"
            visualizza_fascicoli.ordinamento1.Text = "Crescente"
            visualizza_fascicoli.ordina_data_a.Value = FormatDateTime(Now, DateFormat.ShortDate)

            visualizza_sottocarpette.ordina_data_da.Value = Format(CDate("01/01/2000"), "dd/MM/yyyy")
            visualizza_sottocarpette.ordinamento.Text = "Nome del documento"
            visualizza_sottocarpette.ordinamento1.Text = "Crescente"
            visualizza_sottocarpette.ordina_data_a.Value = FormatDateTime(Now, DateFormat.ShortDate)

            Try
                ' Closes any waiting window already open and launches attendere.exe from the
                ' program folder; if either step fails, the error is ignored and the save goes on.
                principale.chiudiattendere()
                loading.Pausa(9000)

                Process.Start(IO.Path.Combine(Application.StartupPath, "attendere.exe"))
            Catch ex As Exception

            End Try

            ' Or evaluates both sides. An empty list or an empty category text stops the save
            ' before any connection is opened.
            If lista_documenti_da_salvare.Items.Count < 1 Or Len(combo_carpetta.Text) < 1 Then
                principale.chiudiattendere()
                attendere.Close()
                ' Disposing the default form instance makes the next access build a fresh dialog,
                ' so no text from an earlier message carries over.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verificare di aver aggiunto almeno un documento o di aver selezionato una categoria valida."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            Dim conta As Integer = 0

            Dim conn As New Connection
            Dim subconnessione As New Connection

            Try

                ' A failed open leads into the catch below, which counts the failure and retries
                ' the whole procedure.
                conn.ConnectionString = loading.stringa_connect_db
                conn.Open()

            Catch ex As Exception
                loading.Pausa(900000000000000000)
                controlloerrore = controlloerrore + 1

                principale.chiudiattendere()

                ' Only the 30th consecutive failure logs the error, shows the dialog and resets
                ' the count; earlier failures fall through to the retry.
                If controlloerrore = 30 Then

                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)

                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                    controlloerrore = 0
                    attendere.Close()
                    Exit Sub

                End If
                attendere.Close()
                ' Retries the whole save by calling itself. After 30 consecutive failures the
                ' error dialog appears and retrying stops. The count is reset after a
                ' successful open or when retrying stops.
                salvadocumento()
                Exit Sub
            End Try
            ' Reached only after a successful open, so the failure count starts again from zero.
            controlloerrore = 0

            Dim rs As New Recordset
            Dim rs1 As New Recordset

            Dim leggi As Recordset = New RecordsetClass
            Dim psw As String = ""
            Dim x As String = ""
            Dim nuovonomeallegato As String = ""

            ' Any error inside this block, such as a date or number that CDate or CInt cannot
            ' convert, reaches the catch at the end. That catch closes everything and rethrows to
            ' the outer handler.
            Try
            rs.Open("doc", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            ' Each list row maps to one new "doc" record. The sub-item indexes below are the row
            ' layout: 1 file name, 2 description, 5 expiry, 6 category, 11 to 13 folder ids, 14
            ' attachments, 17 date, 26 stamp flag.
            For conta = 0 To lista_documenti_da_salvare.Items.Count - 1
                rs.AddNew()
                Dim recuperocategoria As ExtendComboBox = combo_carpetta.SelectedItem

                rs.Fields("descrizione").Value = lista_documenti_da_salvare.Items(conta).SubItems(2).Text
                rs.Fields("categorie").Value = lista_documenti_da_salvare.Items(conta).SubItems(6).Text
                rs.Fields("datascadenza").Value = Format(CDate(lista_documenti_da_salvare.Items(conta).SubItems(5).Text), "dd/MM/yyyy HH:mm")
                rs.Fields("visualizza").Value = "0"

                ' The text "Attivo" in sub-item 3 turns the reminder on. Only then is the reminder
                ' text in sub-item 7 stored; otherwise "testo" is not set.
                If lista_documenti_da_salvare.Items(conta).SubItems(3).Text = "Attivo" Then
                    rs.Fields("ricorda").Value = True
                Else
                    rs.Fields("ricorda").Value = False
                End If

                If lista_documenti_da_salvare.Items(conta).SubItems(3).Text = "Attivo" Then
                    rs.Fields("testo").Value = lista_documenti_da_salvare.Items(conta).SubItems(7).Text
                End If

                rs.Fields("documento").Value = lista_documenti_da_salvare.Items(conta).SubItems(1).Text
                rs.Fields("id_associato").Value = lista_documenti_da_salvare.Items(conta).SubItems(10).Text

                rs.Fields("id_carpetta").Value = lista_documenti_da_salvare.Items(conta).SubItems(12).Text
                rs.Fields("id_fascicolo").Value = CInt(lista_documenti_da_salvare.Items(conta).SubItems(11).Text)
                rs.Fields("id_sottofascicolo").Value = lista_documenti_da_salvare.Items(conta).SubItems(13).Text

                rs.Fields("giorni_promemoria").Value = lista_documenti_da_salvare.Items(conta).SubItems(8).Text

                ' An empty note is stored as NULL instead of an empty string.
                If Len(lista_documenti_da_salvare.Items(conta).SubItems(9).Text) > 0 Then
                    rs.Fields("nota_file").Value = lista_documenti_da_salvare.Items(conta).SubItems(9).Text
                Else
                    rs.Fields("nota_file").Value = DBNull.Value
                End If

                rs.Fields("data").Value = Format(CDate(lista_documenti_da_salvare.Items(conta).SubItems(17).Text), "dd/MM/yyyy HH:mm")
                rs.Fields("data_inserimento").Value = Format(Date.Now, "dd/MM/yyyy HH:mm")
                rs.Fields("autore").Value = principale.label_txt_user.Text & " / " & My.Computer.Name

                rs.Fields("in_rilievo").Value = lista_documenti_da_salvare.Items(conta).SubItems(21).Text

                rs.Fields("crypt").Value = False
                rs.Fields("documento_criptato").Value = 0

                ' If the direction sub-item cannot be read, the exception is swallowed and
                ' "doc_entrata" keeps whatever default the record has.
                Try
                    If lista_documenti_da_salvare.Items(conta).SubItems(20).Text = "E" Then
                        rs.Fields("doc_entrata").Value = True
                    Else
                        rs.Fields("doc_entrata").Value = False
                    End If
                Catch ex As Exception

                End Try

                Try
                    If Len(lista_documenti_da_salvare.Items(conta).SubItems(18).Text) > 0 Then
                        rs.Fields("legame_di_riferimento_con_email").Value = lista_documenti_da_salvare.Items(conta).SubItems(18).Text
                    Else
                        rs.Fields("legame_di_riferimento_con_email").Value = DBNull.Value
                    End If
                Catch ex As Exception

                End Try

                ' The update commits the row, so the id used next is the one rs holds for it.
                rs.Update()

                Dim nprot As Integer = 0
                Dim titolo As String = ""

                ' Reads back the row just added by its id. psw
                ' is overwritten on every pass, so after the loop it holds the value from the last
                ' document.
                Dim cmdid As New Command
                cmdid.ActiveConnection = conn
                cmdid.CommandText = "SELECT doc.id, descrizione, psw FROM doc LEFT JOIN categorie ON doc.id_carpetta=categorie.id WHERE doc.id=?"
                ' The id parameter stays appended to cmdid, so the second query at the later
                ' CommandText change reuses it unchanged.
                cmdid.Parameters.Append(cmdid.CreateParameter("id", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 4, CInt(rs.Fields("id").Value)))
                leggi.Open(cmdid, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                ' A NULL field comes back as DBNull, not Nothing, and DBNull's ToString gives an
                ' empty string. Either way psw ends up empty.
                If Not leggi.Fields("psw").Value Is Nothing Then
                    psw = leggi.Fields("psw").Value.ToString
                Else
                    psw = ""
                End If

                nprot = leggi.Fields("id").Value
                titolo = leggi.Fields("descrizione").Value

                loading.Pausa(300)


                leggi.Close()

                Try
                    ' Sub-item 14 holds "title&&file" pairs separated by "|"; a value of two
                    ' characters or fewer means there are no attachments.
                    If Len(lista_documenti_da_salvare.Items(conta).SubItems(14).Text) > 2 Then
                        rs1.Open("Select * From allegati", conn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
                        Dim elencoallegati As New ArrayList(lista_documenti_da_salvare.Items(conta).SubItems(14).Text.Split("|"))
                        Dim cont As Integer = 0

                        For Each testo As String In elencoallegati
                            ' Skips the empty pieces that a leading, trailing or doubled "|"
                            ' leaves after Split.
                            If Len(testo) > 1 Then
                                Dim filename As String() = Split(testo, "&&")

                                loading.Pausa(9000)

                                rs1.AddNew()
                                rs1.Fields("id_documento").Value = nprot
                                rs1.Fields("titoloallegato").Value = filename(0)
                                Try
                                    ' With nprot 57, protocol value 12 and title "Fattura mensile"
                                    ' for file abc.pdf, the name becomes
                                    ' ID57-prot.12_<year>-Fattura_mensile_abc.pdf, provided
                                    ' rimuovicaratterinonvalidi leaves the title unchanged.
                                    nuovonomeallegato = "ID" & nprot & "-prot." & principale.ritornaultimonumeroprograssivoprotocollo(Year(Now)) & "_" & Year(Now) & "-" & loading.rimuovicaratterinonvalidi(filename(0)).replace(" ", "_") & "_" & filename(1)


                                    My.Computer.FileSystem.RenameFile(loading.percorsodoc.Text &
                                     "\" & filename(1), nuovonomeallegato)


                                    rs1.Fields("percorso_allegato").Value = nuovonomeallegato
                                    rs1.Fields("documento_md5").Value = principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & nuovonomeallegato)
                                Catch ex As Exception
                                    rs1.Fields("percorso_allegato").Value = filename(1)
                                End Try

                                rs1.Update()
                                cont = cont + 1
                            End If
                        Next

                        rs1.Close()
                    End If
                Catch ex As Exception
                    ' Cancels any half-filled attachment row and closes rs1 so the next document
                    ' can open it again, then logs the error. The document itself is not rolled
                    ' back.
                    chiudirecordset(rs1)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                End Try

                cmdid.CommandText = "SELECT doc.id, documento, documento_md5, numeroprotocollo, annoprotocollo, descrizione FROM doc LEFT JOIN categorie ON doc.id_carpetta=categorie.id WHERE doc.id=?"
                leggi.Open(cmdid, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

                ' Takes the file name set from sub-item 1 when the row was added. autosave_cloud
                ' runs next, before any stamping or renaming.
                Dim nomefiledocumento As String = rs.Fields("documento").Value.ToString
                x = nomefiledocumento

                autosave_cloud(nprot)

                Try
                    ' And evaluates both sides, so a missing sub-item 26 raises an error even for
                    ' files that are not PDFs. The catch below handles it and leaves the file
                    ' unrenamed.
                    If Path.GetExtension(loading.percorsodoc.Text & "\" & nomefiledocumento).ToLower = ".pdf" And lista_documenti_da_salvare.Items(conta).SubItems(26).Text = "True" Then
                        Dim n_prot As Object = principale.ritornaultimonumeroprograssivoprotocollo(Year(Now)) & "/" & Year(Now)
                        loading.Alert("IMPRIMO PROTOCOLLO.", "Doc.Num." & nprot & " -N.Prot. " & n_prot, frmAlert.alertTypeEnum.Info)
                        loading.Pausa(0)
                        scrivisupdf(loading.percorsodoc.Text & "\" & nomefiledocumento, loading.percorsodoc.Text & "\" & nomefiledocumento.Replace(".pdf", "") & "timbro.pdf", "Doc.Num." & nprot & " -N.Prot. " & n_prot & " - " & lista_documenti_da_salvare.Items(conta).SubItems(6).Text)

                        ' Waits with no pause and no time limit until scrivisupdf's output file
                        ' exists. The stamped copy then replaces the original name for the rename.
                        Do
                        Loop While Not System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomefiledocumento.Replace(".pdf", "") & "timbro.pdf")

                        ' Replace removes every ".pdf" in the name, so lettera.pdf becomes
                        ' letteratimbro.pdf.
                        nomefiledocumento = nomefiledocumento.Replace(".pdf", "") & "timbro.pdf"

                        loading.Pausa(0)
                    End If

                    ' For nprot 57 and protocol value 12, letteratimbro.pdf becomes
                    ' ID57-prot.12_<year>-letteratimbro.pdf. x keeps this name for the summary and
                    ' the report.
                    x = "ID" & nprot & "-prot." & principale.ritornaultimonumeroprograssivoprotocollo(Year(Now)) & "_" & Year(Now) & "-" & nomefiledocumento


                    My.Computer.FileSystem.RenameFile(loading.percorsodoc.Text &
                    "\" & nomefiledocumento, x)

                    leggi.Fields("documento").Value = x
                    ' The row keeps its saved name, by which the report finds its own ID.
                    lista_documenti_da_salvare.Items(conta).SubItems(1).Text = x
                    leggi.Fields("documento_md5").Value = principale.CreateMD5StringFromFile(loading.percorsodoc.Text & "\" & x)
                    ' The protocol number is asked for again here rather than reused from the name
                    ' built above.
                    leggi.Fields("numeroprotocollo").Value = principale.ritornaultimonumeroprograssivoprotocollo(Year(Now))
                    leggi.Fields("annoprotocollo").Value = Year(Now)

                    leggi.Update()

                    loading.Pausa(90)

                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & " Ha aggiunto un Documento " & leggi.Fields("descrizione").Value & "  -  " & x, True)
                Catch ex As Exception
                    ' On failure the pending edit is cancelled and the error logged. The loop then
                    ' goes on with the next document, with x possibly still holding the unrenamed
                    ' name.
                    If leggi.EditMode <> EditModeEnum.adEditNone Then leggi.CancelUpdate()
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                End Try

                ' Each saved document adds "protocol/year|description" under its row index. The
                ' summary window reads this list together with the extension list on the next
                ' line.
                listafilesalvati.Add(conta, leggi.Fields("numeroprotocollo").Value.ToString & "/" & Year(Now) & "|" & leggi.Fields("descrizione").Value.ToString)
                listafilesalvatiicona.Add(conta, Path.GetExtension(loading.percorsodoc.Text & "\" & x).ToLower)

                leggi.Close()
            Next
            Catch
                ' Closes whatever is still open, ignoring recordsets that were never opened, then
                ' rethrows so the outer handler logs the error and shows it.
                chiudirecordset(leggi)
                chiudirecordset(rs1)
                chiudirecordset(rs)
                If conn.State <> ObjectStateEnum.adStateClosed Then conn.Close()
                Throw
            End Try

            conn.Close()

            ' The main view is refreshed only when the save did not start from a folder, subfolder
            ' or multi-page view. Those views reload themselves further down.
            If Not pagina = "fascicoli" And Not pagina = "piupagine" And Not pagina = "sottofascicoli" Then
                ' psw comes from the last document's category. When it is set, the main view is
                ' refreshed only if it already shows the category picked in the combo, so no other
                ' category is opened.
                If Len(psw) > 0 Then
                    If principale.appoggiocategoria = combo_carpetta.Text Then
                        Dim recuperocategoria As ExtendComboBox = combo_carpetta.SelectedItem
                        principale.appoggiocategoria = lista_documenti_da_salvare.Items(0).SubItems(6).Text
                        principale.appoggio_idcarpetta = lista_documenti_da_salvare.Items(0).SubItems(12).Text
                        principale.flag = 1
                        principale.visualizzadocumenti()
                    End If
                Else
                    Dim recuperocategoria As ExtendComboBox = combo_carpetta.SelectedItem
                    ' The refresh uses the first row's category and folder id, not those of the
                    ' last row.
                    principale.appoggiocategoria = lista_documenti_da_salvare.Items(0).SubItems(6).Text
                    principale.appoggio_idcarpetta = lista_documenti_da_salvare.Items(0).SubItems(12).Text
                    principale.flag = 1
                    principale.visualizzadocumenti()
                End If
            End If

            principale.chiudiattendere()
            attendere.Close()

            If ComboBoxItem1.Text = "Visualizza schermata riepilogo dopo il Salvataggio" Then
                anteprima_inser_proto.Dispose()
                anteprima_inser_proto.Show()
            End If

            flagchiusura = 1

            loading.Pausa(9000)
            principale.aggiorna_recenti.Start()
            ' Reloads the view the form was opened from, as named by pagina.
            If pagina = "piupagine" Then visualizza_sottocarpette.caricadocumenti()
            If pagina = "fascicoli" Then visualizza_fascicoli.caricadocumenti()
            If pagina = "sottofascicoli" Then visualizza_sottofascicoli.caricadocumenti()

            ' When a report is requested the form stays open, and the report is built from x, the
            ' last document's name.
            If report = "si" Then
                attendere.Close()
                loading.Alert("Report.", "Sto creando il report desiderato.", frmAlert.alertTypeEnum.Info)
                creoilreport(x)
                principale.operazioneconclusa()
            Else
                principale.operazioneconclusa()
                Me.Close()
            End If

            loading.Pausa(900)
            attendere.Close()
            principale.chiudiattendere()

        Catch ex As Exception
            attendere.Close()
            principale.chiudiattendere()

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

    ''' <summary>
    ''' Cancels a pending AddNew or edit before closing, because ADO raises an error when a
    ''' recordset is closed mid-edit. It does nothing for a recordset that is already closed or was
    ''' never opened.
    ''' </summary>
    Private Sub chiudirecordset(ByVal r As Recordset)
        If r.State <> ObjectStateEnum.adStateClosed Then
            If r.EditMode <> EditModeEnum.adEditNone Then r.CancelUpdate()
            r.Close()
        End If
    End Sub


End Class
