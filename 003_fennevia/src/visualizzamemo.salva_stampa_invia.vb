' Saves, prints and e-mails a single memo record from this form. Saving writes the edited fields
' back to its row in the doc table through ADODB, then aggiornaliste refreshes whichever window
' opened the form, chosen by the page field. Printing and mailing both first call creahtml, which
' writes a PDF of the memo into the temp folder; printing hands that file to the shell's PrintTo
' verb, while mailing moves it into the documents folder under a protocol-based name. The fields
' idsotto, idfascicolo and idsottofascicolo are set by the save and then read by the refresh, so
' the save must assign them before calling aggiornaliste.
Imports System.Data.OleDb
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class visualizzamemo
    Inherits System.Windows.Forms.Form

#Region "aggiornaliste"

    ''' <summary>
    ''' Refreshes the calling window after a save, choosing the branch from page. For "cercadoc" it
    ''' only rewrites the selected search row. Most other pages either reload their list or patch
    ''' the selected row in place and return early. "lista_preferiti" restarts that form's timer
    ''' when the form is open. Any unlisted page falls through to reloading the main window with the
    ''' category from combo_carpetta.
    ''' </summary>
    Private Sub aggiornaliste()
        If page <> "cercadoc" Then
            If page = "recenti" Then
                principale.appoggiocategoria = "Memo"

                principale.caricacat()
                principale.nomecarpetta.Text = ""
                principale.nomecarpetta.Text = ""
                Return
            End If
            If page = "organigramma" Then

                principale.appoggiocategoria = "Memo"
                Return
            End If
            If page = "vis_sottocarpette" Then
                ' Reloads the main document list under the memo's chosen category, then closes the
                ' subfolder window that opened this form.
                principale.appoggiocategoria = combo_carpetta.Text
                principale.flag = 1
                principale.visualizzadocumenti()
                visualizza_sottocarpette.Close()
                Return
            End If
            If page = "stampalista" Then
                ' Patches the selected row's subitems 1, 3, 4 and 5 with the new values instead of
                ' reloading. This needs a selected row; with none, SelectedItems(0) throws, and
                ' because Button1_Click calls this method inside its Try, the error is reported
                ' there.
                stampalista.ListView1.SelectedItems(0).SubItems(1).Text = titolo.Text
                stampalista.ListView1.SelectedItems(0).SubItems(3).Text = combo_sottocarpetta.Text
                stampalista.ListView1.SelectedItems(0).SubItems(4).Text = combo_fascicoli.Text
                stampalista.ListView1.SelectedItems(0).SubItems(5).Text = combo_sottofascicoli.Text

                Return
            End If
            ' This Else belongs to this If. "lista_preferiti" restarts the timer and reaches the
            ' Return below, skipping the default reload at the end.
            If page = "lista_preferiti" Then
                If principale.VerificaFormAperto("lista_preferiti") = True Then
                    lista_preferiti.Timer1.Start()

                End If

            Else
                If page = "vis_fascicolo" Then
                    ' An idfascicolo of 0 after the save means the memo is no longer in any
                    ' dossier, so its row is removed from the dossier view rather than reloading
                    ' the view.
                    If idfascicolo = 0 Then
                        visualizza_fascicoli.ListView1.SelectedItems(0).Remove()
                    Else
                        Call visualizza_fascicoli.caricadocumenti()
                    End If

                    loading.Pausa(9000)
                    Return
                End If
                If page = "vis_sottofascicolo" Then
                    ' The same rule one level down: a memo taken out of its sub-dossier loses its
                    ' row. The memo's new dossier or subfolder, when it has one, is then reloaded
                    ' in the window that shows it.
                    If idsottofascicolo = 0 Then
                        visualizza_sottofascicoli.ListView1.SelectedItems(0).Remove()
                        'se modifica un doc che è dentro un fasc ricarico la listview
                        If idfascicolo > 0 Then
                            Call visualizza_fascicoli.caricadocumenti()
                        End If
                        'se modifica un doc che è dentro una subcat ma non è fasc ricarico la listview delle substack
                        If idsotto > 0 Then
                            Call principale.visualizzadocumenti()
                        End If


                    Else
                        Call visualizza_sottofascicoli.caricadocumenti()
                    End If


                    loading.Pausa(9000)
                    Return
                End If
                principale.appoggiocategoria = combo_carpetta.Text
                principale.flag = 1
                principale.visualizzadocumenti()
            End If
            Return
        End If
        ' Only reached when page is "cercadoc": the search row shows the title and the date joined
        ' by a single space.
        cercadoc.ListView1.SelectedItems(0).SubItems(0).Text = titolo.Text & " " & txt_data.Text

    End Sub

#End Region

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        Try
            ' Both texts must be short for the error to show, because of the And: a one-character
            ' title with an empty note is rejected, but a two-character title with an empty note
            ' passes.
            If Len(titolo.Text) <= 1 And Len(note_file.Text) <= 1 Then
                ' Disposing the default form instance makes the next access create a fresh one, so
                ' the dialog opens without leftover state.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Verificare la corretta compilazione di tutti i campi"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            conn.ConnectionString = loading.stringa_connect_db
            conn.Open()
            Dim c_memo As Integer
            ' Reads the id of the category named Memo. If several rows match, the last one read
            ' wins; if none match, c_memo stays 0 and 0 is written as the folder id.
            rs.Open("Select * From categorie where categorie='Memo'", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Do While rs.EOF = False
                c_memo = rs.Fields("id").Value
                rs.Update()
                rs.MoveNext()
            Loop
            rs.Close()

            ' Opens the memo's row for editing. The changes take effect only at rs.Update further
            ' down; if no row matches, the first field assignment fails and the Catch reports it.
            rs.Open("Select * From doc where id = " & id_item, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)

            rs.Fields("descrizione").Value = titolo.Text
            rs.Fields("testo").Value = testo.Text
            ' CDate parses the text with the current culture and throws on text it cannot parse.
            ' The value is stored as a string formatted as day/month/year hours:minutes.
            rs.Fields("datascadenza").Value = Format(CDate(txt_data.Text), "dd/MM/yyyy HH:mm")
            ' The reminder flag is on exactly when the memo body has at least one character.
            If Len(testo.Text) >= 1 Then
                rs.Fields("ricorda").Value = True
            Else
                rs.Fields("ricorda").Value = False
            End If

            rs.Fields("giorni_promemoria").Value = giorni.Text
            rs.Fields("nota_file").Value = note_file.Text
            rs.Fields("in_rilievo").Value = ck_rilievo.Checked

            Try
                ' Each of the three combos is resolved on its own. An empty combo, or a selected
                ' item that does not cast to ExtendComboBox, is silently skipped, and the matching
                ' id field keeps whatever value it already had.
                If Len(combo_sottocarpetta.Text) > 0 Then
                    Dim selectedItemd As inseriscidocumenti.ExtendComboBox = CType(combo_sottocarpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
                    idsotto = selectedItemd.Value
                End If
            Catch ex As Exception

            End Try

            Try
                If Len(combo_fascicoli.Text) > 0 Then
                    Dim selectedItemd As inseriscidocumenti.ExtendComboBox = CType(combo_fascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
                    idfascicolo = selectedItemd.Value
                End If
            Catch ex As Exception

            End Try
            Try
                If Len(combo_sottofascicoli.Text) > 0 Then
                    Dim selectedItemd As inseriscidocumenti.ExtendComboBox = CType(combo_sottofascicoli.SelectedItem, inseriscidocumenti.ExtendComboBox)
                    idsottofascicolo = selectedItemd.Value
                End If
            Catch ex As Exception

            End Try
            ' The three ids written here are the same fields that aggiornaliste reads to decide
            ' which lists to reload or trim.
            rs.Fields("id_carpetta").Value = c_memo
            rs.Fields("id_associato").Value = idsotto
            rs.Fields("id_fascicolo").Value = idfascicolo
            rs.Fields("id_sottofascicolo").Value = idsottofascicolo

            ' combo_carpetta must have a selected item: CType of Nothing gives Nothing, and
            ' reading .Value then throws into the Catch before anything is saved.
            Dim selectedItem As inseriscidocumenti.ExtendComboBox = CType(combo_carpetta.SelectedItem, inseriscidocumenti.ExtendComboBox)
            rs.Fields("id_legame_memo").Value = selectedItem.Value
            rs.Fields("legame_memo").Value = combo_carpetta.Text
            ' The change log entry is written before rs.Update, so it is recorded even if the
            ' update itself then fails.
            principale.salvalogmodifica(id_item, "")
            rs.Update()
            rs.Close()
            conn.Close()

            ' The lists are refreshed only after the row is committed and the connection is
            ' closed, so any reload reads the saved data.
            aggiornaliste()

            principale.aggiorna_recenti.Start()

            loading.Pausa(9000)
            principale.operazioneconclusa()
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Memo '" + titolo.Text + "' modificato correttamente ", True)

            Close()
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Closing the connection also closes its open recordset.
            If conn.State <> ADODB.ObjectStateEnum.adStateClosed Then conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a report PDF named stampa.pdf in the documents folder, containing a logo, centred
    ''' title lines and a seven-column table with a header row. A previous file is deleted first,
    ''' and any failure there is ignored. The waiting form is shown at the start and closed in
    ''' Finally on every path.
    ''' </summary>
    Sub creadocumento()
        attendere.Show()
        loading.Pausa(9000)

        'rimuovi
        Try
            If IO.File.Exists(loading.percorsodoc.Text + "\stampa.pdf") Then
                IO.File.Delete(loading.percorsodoc.Text + "\stampa.pdf")
            End If
        Catch ex As Exception

        End Try
        loading.Pausa(9000)
        Dim fileotto As FileStream = Nothing
        Try
            Dim pdftable As New PdfPTable(7)
            pdftable.WidthPercentage = 100



            ' These are relative widths that sum to 11000. For example, "N.Doc" gets 800/11000,
            ' about 7.3% of the table, and "Nome Documento" gets 2600/11000, about 23.6%.
            Dim columnWidths() As Single = {800, 2600, 1600, 1600, 1600, 1600, 1200}
            pdftable.SetWidths(columnWidths)
            pdftable.HorizontalAlignment = iTextSharp.text.Element.ALIGN_CENTER
            Dim fnt As Font = FontFactory.GetFont("Arial", 8, iTextSharp.text.Font.BOLD)

            pdftable.AddCell(New Phrase("N.Doc", fnt))
            pdftable.AddCell(New Phrase("Nome Documento", fnt))
            pdftable.AddCell(New Phrase("Carpetta", fnt))
            pdftable.AddCell(New Phrase("Sotto Carpetta", fnt))
            pdftable.AddCell(New Phrase("Fascicolo", fnt))
            pdftable.AddCell(New Phrase("Sotto Fascicolo", fnt))
            pdftable.AddCell(New Phrase("Data", fnt))

            Dim fonte As iTextSharp.text.Font = FontFactory.GetFont("Arial", 7, iTextSharp.text.Font.NORMAL)

            ' An A4 page with 100-point left and right margins and 25-point top and bottom
            ' margins. The same layout is used in creahtml.
            Dim documento As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 100.0F, 100.0F, 25.0F, 25.0F)
            fileotto = New FileStream(loading.percorsodoc.Text + "\stampa.pdf", FileMode.Create, FileAccess.Write, FileShare.None)
            Dim scriviotto = PdfWriter.GetInstance(documento, fileotto)
            documento.Open()

            Dim LOGO As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Application.StartupPath + "\icon\icone_grandi\icon_fennevia.png")
            LOGO.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            documento.Add(LOGO)
            'stampa titolo
            Dim testo1 As New Paragraph("REPORT DOCUMENTI")
            testo1.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            documento.Add(testo1)

            Dim testo2 As New Paragraph("Fennevia Software Documentale")
            testo2.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo2.Font.Size = 7
            documento.Add(testo2)

            ' The version shown in the report is the running executable's file version.
            Dim testo2_1 As New Paragraph("Versione " + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
            testo2_1.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo2_1.Font.Size = 7
            documento.Add(testo2_1)

            Dim testo2_2 As New Paragraph(Format(Now, "dd/MM/yyyy HH:mm"))
            testo2_2.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo2_2.Font.Size = 5
            documento.Add(testo2_2)

            documento.Add(Chunk.NEWLINE)
            documento.Add(pdftable)
            documento.Close()

            Do While IO.File.Exists(loading.percorsodoc.Text + "\stampa.pdf") = False

            Loop
            loading.Pausa(9000)
        Catch ex As Exception

            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            If fileotto IsNot Nothing Then fileotto.Close()
            attendere.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Writes the memo as a PDF at temp\&lt;nomefile&gt;.pdf under the documents folder, with a
    ''' logo, ID and protocol line, date, title and the note text. It also sets nomefilefinale as a
    ''' side effect. On failure it reports the error and returns early, so callers check whether the
    ''' file exists rather than relying on a return value.
    ''' </summary>
    Sub creahtml(nomefile As String)
        attendere.Show()
        loading.Pausa(9000)

        'rimuovi
        Try
            If IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf") Then
                IO.File.Delete(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf")
            End If

        Catch ex As Exception

        End Try
        loading.Pausa(9000)
        Dim disco As String
        Dim fileotto As FileStream = Nothing
        Try
            disco = Application.StartupPath.Substring(0, 3)
            Dim appoggio = disco.Split("\")
            Dim nota = titolo.Text
            ' Angle brackets are stripped from the title before it is printed in the PDF.
            nota = Regex.Replace(nota, "<", "")
            nota = Regex.Replace(nota, ">", "")
            Dim documento = New iTextSharp.text.Document(iTextSharp.text.PageSize.A4, 100.0F, 100.0F, 25.0F, 25.0F)
            fileotto = New FileStream(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf", FileMode.Create, FileAccess.Write, FileShare.None)
            Dim scriviotto = PdfWriter.GetInstance(documento, fileotto)
            documento.Open()

            Dim LOGO As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(Application.StartupPath & "/icon/icone_grandi/memo.png")
            LOGO.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            documento.Add(LOGO)
            'stampa titolo
            nomefilefinale = "memo_id_" & id_allegato & "-proto_" & numprotocollo & ".pdf"
            ' Underscores in the protocol number are shown as slashes, so "7_3" prints as "7/3".
            Dim testo1 As New Paragraph("Memo con ID " & id_allegato.ToString & " prot." & numprotocollo.Replace("_", "/"))
            testo1.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            documento.Add(testo1)


            Dim testo3 As New Paragraph("Data Inserimento : " & txt_data.Text)
            'centra il testo
            testo3.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo3.Font.Size = 7
            documento.Add(testo3)
            Dim testo2 As New Paragraph("Titolo : " & nota)
            'centra il testo
            testo2.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo2.Font.Size = 7
            documento.Add(testo2)

            documento.Add(Chunk.NEWLINE)
            Dim appoggio_doc As String = ""
            Dim par_lines() As String = note_file.Text.Split(Chr(13))
            For Each line In par_lines
                appoggio_doc = appoggio_doc & line

            Next

            Dim testo4 As New Paragraph("Testo")
            testo4.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo4.Font.Size = 9
            documento.Add(testo4)
            documento.Add(Chunk.NEWLINE)

            ' The paragraph holds the full note text, with a carriage return placed in front of
            ' it.
            Dim testo5 As New Paragraph(Chr(13) & note_file.Text)
            testo5.Alignment = iTextSharp.text.Element.ALIGN_CENTER
            testo5.Font.Size = 7
            documento.Add(testo5)
            documento.Add(Chunk.NEWLINE)

            documento.Close()
            ' The iTextSharp in use leaves the file open after Close; the copy, move or mail of
            ' the PDF needs it closed.
            fileotto.Close()

            Do While IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf") = False
            Loop

            loading.Pausa(9000)

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            ' Returning here, after Finally has run, skips the wait loop at the end of the method.
            ' That loop would never end when the PDF was not created.
            Return
        Finally
            If fileotto IsNot Nothing Then fileotto.Close()
            attendere.Close()
        End Try

        Do While IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf") = False
        Loop
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click

        Dim nomefile As String
        'inserisco data per differenziare il nome dei documenti

        nomefile = "memo_stampa_" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"
        creahtml(nomefile)

        'stampa
        Try
            ' creahtml has already reported a failed PDF: there is nothing to print.
            If IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf") = False Then Exit Try
            Dim printer As String
            Dim dlgr As PrintDialog = New PrintDialog
            ' The printer name is read whatever the dialog returns, but it is only used when the
            ' user confirms with OK.
            Dim result As DialogResult = dlgr.ShowDialog()


            printer = dlgr.PrinterSettings.PrinterName
            If result = DialogResult.OK Then
                ' The PDF is printed through the shell's PrintTo verb, with the chosen printer
                ' name passed in quotes so that names containing spaces stay a single argument.
                Dim p As Process = New Process With {
                    .StartInfo = New ProcessStartInfo With {
                        .FileName = loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf",
                        .Verb = "PrintTo",
                        .Arguments = """" + printer + """"
                    }
                }
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                p.StartInfo.UseShellExecute = True
                p.StartInfo.CreateNoWindow = True

                ' The configured process is passed to StampaFile. WaitForExit then blocks this
                ' handler until that process ends, so the success message and log entry follow the
                ' print handler's exit.
                StampaFile(p)
                p.WaitForExit()

                principale.operazioneconclusa()
                loading.ScriviLogErroreData("  - Utente " + principale.label_txt_user.Text + "  Stampanta memo '" + titolo.Text + "'", True)

            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try


        ' This closes after any outcome, including a cancelled or failed print, but only when
        ' opened with "stampa", once its Load is over (Mono would dispose it inside Load).
        If estraiunastampa = "stampa" Then
            BeginInvoke(New MethodInvoker(AddressOf Close))
        End If

    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Dim nomefile As String
        'inserisco data per differenziare il nome dei documenti

        nomefile = "memo_stampa_" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"
        ' The file name given here is reused below to find the generated PDF, so both places must
        ' build the path the same way.
        creahtml(nomefile)
        loading.Pausa(9000)

        ' The mail form's default instance is disposed so that the fields set below go into a
        ' fresh instance.
        gestione_mail.Dispose()
        ' creahtml has already reported a failed PDF: there is nothing to send.
        If IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf") = False Then Exit Sub
        ' The final name joins the memo id, the protocol number and year returned for that id, and
        ' a timestamp with slashes and colons replaced. Moving the file under this name frees the
        ' temp path.
        Dim nomedefinitivo = "memo_id_" & id_allegato & "-proto_" & principale.ritornanumeroprotocollo(CInt(id_allegato)) & "_" & principale.ritornaannoprotocollo(CInt(id_allegato)) & "-" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"
        'sposto il file nella cartella documento e lo rinomino
        IO.File.Move(loading.percorsodoc.Text & "\temp\" & nomefile & ".pdf", loading.percorsodoc.Text & "\" & nomedefinitivo)
        ' The attachment name is passed through the main form's field; the mail form gets the
        ' subject, id and body text directly.
        principale.nomeallegatomail = nomedefinitivo
        gestione_mail.oggetto = titolo.Text
        gestione_mail.iddi = CInt(id_allegato)
        gestione_mail.testo.Text = note_file.Text
        gestione_mail.ShowDialog()
        ' Runs only after the modal mail dialog has closed, so it sees whatever the user just
        ' sent.
        verificaemailinviate(CInt(id_allegato))
    End Sub


    ''' <summary>
    ''' Looks up a folder row by id and shows its name as the subfolder combo's text. The id is
    ''' converted with CInt, which throws on values it cannot convert. There is no Try here, so a
    ''' missing row or a database error reaches the caller.
    ''' </summary>
    Sub cercasottocarpetta(cerca As Object)
        Dim conn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        conn.ConnectionString = loading.stringa_connect_db
        conn.Open()

        Dim query As String
        query = "Select * From carpette where id= " & CInt(cerca)
        rs.Open(query, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        combo_sottocarpetta.Text = rs.Fields("nomecarpetta").Value

        rs.Close()
        conn.Close()
    End Sub


End Class
