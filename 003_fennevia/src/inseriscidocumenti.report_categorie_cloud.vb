' Builds a PDF report of the documents queued in lista_documenti_da_salvare, fills the category
' combo from the database, produces random alphanumeric strings, decides from the stored document
' count whether to show splashdonazione, and copies a saved document into each cloud folder
' enabled in impostazioni.ini. Each database step opens its own ADODB connection from
' loading.stringa_connect_db rather than sharing one. The report depends on the four
' stampalista.ricava* calls having filled the lookup lists before rows are built. Failures are
' written as a four-line block through loading.ScriviLogErroreData, and most paths also show the
' gestione_errore dialog.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.IO.Compression
Imports ADODB
Imports Bunifu.UI.WinForms
Imports Bunifu.UI.WinForms.BunifuAnimatorNS
Imports Bunifu.UI.WinForms.BunifuButton
Imports Bunifu.UI.WinForms.BunifuDropdown
Imports Bunifu.UI.WinForms.BunifuSnackbar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors.DateTimeAdv
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports Microsoft.Office.Interop
Imports PdfiumViewer
Imports Saraff.Twain
Imports System.Text
Imports System.Threading
Imports ZXing
Imports ZXing.QrCode

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    ''' <summary>
    ''' Writes one table row per queued list item into a timestamped PDF under percorsodoc\temp,
    ''' opens it with ApriIndirizzo and then closes this form. Any exception outside the per-row
    ''' guards is logged and shown, and attendere is closed in every case.
    ''' </summary>
    Public Sub creoilreport(nomedocumentofile As String)
        Dim nome_file_report As String

        loading.Pausa(9000)

        ' The name has one-second resolution, so two reports started within the same second share
        ' a name, and FileMode.Create below replaces the first file.
        nome_file_report = "report_inserimento_" + Strings.Format(DateTime.Now, "dd_MM_yyyy_HH_mm_ss") + ".pdf"

        ' These fill the stampalista.listacarpette, listasottocarpette, listafascicolo and
        ' listasottofascicolo lookups that the contenitore text reads by id later in the loop.
        stampalista.ricavacarpette()
        stampalista.ricavasottocarpette()
        stampalista.ricavafascicolo()
        stampalista.ricavasottofascicolo()
        loading.Pausa(9000)
        loading.Pausa(9000)

        Try
            Dim tabella As New PdfPTable(7)
            tabella.WidthPercentage = 100
            ' Widths are relative and shared out over the full page width: they sum to 9800, so ID
            ' gets about 10%, the four middle columns about 16% each and the last two about 12%
            ' each.
            Dim larghezze1 As Single() = {1000, 1600, 1600, 1600, 1600, 1200, 1200}
            tabella.SetWidths(larghezze1)
            tabella.HorizontalAlignment = Element.ALIGN_CENTER

            Dim ftintestazione = FontFactory.GetFont("Arial", 8, iTextSharp.text.Font.BOLD)
            tabella.AddCell(New Phrase("ID", ftintestazione))
            tabella.AddCell(New Phrase("Titolo", ftintestazione))
            tabella.AddCell(New Phrase("Scadenza", ftintestazione))
            tabella.AddCell(New Phrase("Memo", ftintestazione))
            tabella.AddCell(New Phrase("Contenitore", ftintestazione))
            tabella.AddCell(New Phrase("Allegati", ftintestazione))
            tabella.AddCell(New Phrase("Data Documento", ftintestazione))
            Dim FT7 = FontFactory.GetFont("Arial", 7, iTextSharp.text.Font.NORMAL)


            ' Cells are added in header order, seven per item, so iTextSharp wraps each item onto
            ' its own row; changing the number of cells per item would shift every later row.
            For i As Integer = 0 To lista_documenti_da_salvare.Items.Count - 1
                Dim promemoria As String = ""
                Dim contenitore As String = ""
                Dim idfile As Int32 = 0
                ' Any value in column 3 other than "No" is treated as an active reminder, and its
                ' text, date and days-before values from columns 7, 5 and 8 are shown stacked in
                ' the Scadenza cell.
                If lista_documenti_da_salvare.Items(i).SubItems(3).Text <> "No" Then
                    promemoria = "Testo: " + lista_documenti_da_salvare.Items(i).SubItems(7).Text + vbLf
                    promemoria = promemoria + "Data: " + lista_documenti_da_salvare.Items(i).SubItems(5).Text + vbLf
                    promemoria = promemoria + "Giorni prima: " + lista_documenti_da_salvare.Items(i).SubItems(8).Text + vbLf
                Else
                    promemoria = "Promemoria" + vbLf + "Non Attivo"
                End If

                ' A fresh connection is opened for every row. A failed open or query leaves idfile
                ' at 0, so the row still prints with ID 0.
                Dim con As ADODB.Connection = New ADODB.ConnectionClass()
                Try
                    Dim rs As ADODB.Recordset = New ADODB.RecordsetClass()
                    con.ConnectionString = loading.stringa_connect_db
                    con.Open("", "", "", -1)
                    ' Single quotes in the text values are doubled to keep the SQL literal intact.
                    ' The folder id goes through CInt, so a non-numeric column 12 throws here and
                    ' is caught below.
                    Dim Query = "Select * From doc where documento='" + Replace(lista_documenti_da_salvare.Items(i).SubItems(1).Text, "'", "''") + "' and categorie='" + Replace(lista_documenti_da_salvare.Items(i).SubItems(6).Text, "'", "''") + "' and id_carpetta=" + CStr(CInt(lista_documenti_da_salvare.Items(i).SubItems(12).Text)) + ""
                    rs.Open(Query, con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, -1)
                    ' When several doc rows match, each pass overwrites idfile, so the id of the
                    ' last row returned is the one printed.
                    While Not rs.EOF

                        idfile = CInt(rs.Fields("id").Value)

                        rs.MoveNext()
                    End While
                    rs.Close()
                    con.Close()
                Catch ex As Exception
                    ' Only closes if the failure happened after the open succeeded.
                    If con.State <> CInt(ObjectStateEnum.adStateClosed) Then con.Close()

                End Try
                ' The promemoria text goes under the "Scadenza" header and column 9 under "Memo",
                ' following the header order above.
                tabella.AddCell(New Phrase(CStr(idfile), FT7))
                tabella.AddCell(New Phrase(lista_documenti_da_salvare.Items(i).SubItems(2).Text, FT7))
                tabella.AddCell(New Phrase(promemoria, FT7))
                tabella.AddCell(New Phrase(lista_documenti_da_salvare.Items(i).SubItems(9).Text, FT7))

                Try
                    ' Each container level is added only when its id is non-zero. A failed CInt or
                    ' a missing key in the stampalista list skips just that level, so a partial
                    ' path can still print.
                    If CInt(lista_documenti_da_salvare.Items(i).SubItems(12).Text) <> 0 Then
                        contenitore = "Carpetta : " & stampalista.listacarpette(CInt(lista_documenti_da_salvare.Items(i).SubItems(12).Text))
                    End If
                Catch ex As Exception

                End Try
                Try
                    If CInt(lista_documenti_da_salvare.Items(i).SubItems(10).Text) <> 0 Then
                        ' Levels are separated by two line feeds. If the folder id is 0 but the
                        ' subfolder id is set, the cell therefore begins with two blank lines.
                        contenitore = contenitore & vbLf & vbLf & "Sottocarpetta : " & stampalista.listasottocarpette(CInt(lista_documenti_da_salvare.Items(i).SubItems(10).Text))
                    End If
                Catch ex As Exception

                End Try

                Try
                    If CInt(lista_documenti_da_salvare.Items(i).SubItems(11).Text) <> 0 Then
                        contenitore = contenitore & vbLf & vbLf & "Fascicolo : " & stampalista.listafascicolo(CInt(lista_documenti_da_salvare.Items(i).SubItems(11).Text))
                    End If
                Catch ex As Exception

                End Try


                Try
                    If CInt(lista_documenti_da_salvare.Items(i).SubItems(13).Text) <> 0 Then
                        contenitore = contenitore & vbLf & vbLf & "Sottofascicolo : " & stampalista.listasottofascicolo(CInt(lista_documenti_da_salvare.Items(i).SubItems(13).Text))
                    End If
                Catch ex As Exception

                End Try


                tabella.AddCell(New Phrase(contenitore, FT7))

                ' Column 19 holds the attachment value and column 17 the document date shown in
                ' the last cell.
                tabella.AddCell(New Phrase("Allegati : " & lista_documenti_da_salvare.Items(i).SubItems(19).Text, FT7))

                tabella.AddCell(New Phrase(lista_documenti_da_salvare.Items(i).SubItems(17).Text, FT7))

            Next
            ' A4 with 100-point left and right margins and 25-point top and bottom margins.
            Dim PDFDOC As New Document(PageSize.A4, 100, 100, 25, 25)
            ' FileShare.None keeps other processes from opening the file while it is written, so
            ' it stays locked until output.Close below.
            Dim output As New FileStream(loading.percorsodoc.Text + "\temp\" + nome_file_report, FileMode.Create, FileAccess.Write, FileShare.None)
            Dim scrivipdf As PdfWriter = PdfWriter.GetInstance(PDFDOC, output)
            PDFDOC.Open()

            ' The logo is read from the icon folder under the application start-up path. If the
            ' file is absent, the exception goes to the outer Catch and no report is opened.
            Dim LOGOKRISP As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(System.Windows.Forms.Application.StartupPath & "\icon\icone_grandi\icon_fennevia.png")
            LOGOKRISP.Alignment = iTextSharp.text.Image.ALIGN_CENTER
            PDFDOC.Add(LOGOKRISP)

            'inizio da qui 
            Dim scrittetitolo As New Paragraph("REPORT INSERIMENTO")
            scrittetitolo.Alignment = Element.ALIGN_CENTER
            PDFDOC.Add(scrittetitolo)

            Dim Paragrafo As New Paragraph("Fennevia Software Documentale")
            Paragrafo.Alignment = Element.ALIGN_CENTER
            Paragrafo.Font.Size = 7
            PDFDOC.Add(Paragrafo)

            ' The version line shows the FileVersion of the running executable.
            Dim Paragrafoversione As New Paragraph("Versione " & FileVersionInfo.GetVersionInfo(System.Windows.Forms.Application.ExecutablePath).FileVersion)
            Paragrafoversione.Alignment = Element.ALIGN_CENTER
            Paragrafoversione.Font.Size = 7
            PDFDOC.Add(Paragrafoversione)

            Dim Paragrafodata As New Paragraph(FormatDateTime(Now, DateFormat.ShortDate))
            Paragrafodata.Alignment = Element.ALIGN_CENTER
            Paragrafodata.Font.Size = 5
            PDFDOC.Add(Paragrafodata)

            PDFDOC.Add(Chunk.NEWLINE)

            PDFDOC.Add(tabella)

            PDFDOC.Close()
            ' The LGPL iTextSharp leaves the stream open (locked by FileShare.None) when the document closes.
            output.Close()

            ' Spins without delay until the file is visible on disk before handing its path to
            ' ApriIndirizzo.
            Do
            Loop Until File.Exists(loading.percorsodoc.Text + "\temp\" + nome_file_report)
            ' Backslashes are converted to the platform directory separator, which on Windows
            ' leaves the path unchanged.
            ApriIndirizzo((loading.percorsodoc.Text + "\temp\" + nome_file_report).Replace("\"c, IO.Path.DirectorySeparatorChar))

            loading.Pausa(9000)
            Me.Close()


        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente:  " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance first means the next reference gets a newly
            ' created dialog, so the texts set below start from a clean form.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' Runs on success and on failure, so the wait form never stays open after the report
            ' attempt.
            attendere.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Adds every category except "Eventi da ricordare" and "Memo" to combo_carpetta in
    ''' alphabetical order, then preselects principale.appoggiocategoria when it is usable.
    ''' </summary>
    Public Sub caricacat()
        Try


            Dim con As ADODB.Connection = New ADODB.ConnectionClass()
            Dim rs As ADODB.Recordset = New ADODB.RecordsetClass()
            Try
                con.ConnectionString = loading.stringa_connect_db
                con.Open("", "", "", -1)
            Catch ex As Exception
                ' A failed open pauses, counts the failure and calls caricacat again. The error
                ' dialog appears on the 30th consecutive failure, which ends the retries.
                loading.Pausa(900000000000000000L)
                controlloerrore += 1
                If controlloerrore = 30 Then

                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End If

                attendere.Close()
                If controlloerrore < 30 Then caricacat() Else controlloerrore = 0
                Exit Sub
            End Try
            ' A successful open clears the failure count, so a later outage gets a full 30 retries
            ' again.
            controlloerrore = 0

            Dim Query = "Select * From categorie where (not(categorie='Eventi da ricordare') and not(categorie='Memo')) ORDER BY categorie Asc"
            rs.Open(Query, con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, -1)
            While Not rs.EOF

                ' Each item keeps the database id with the displayed name, so callers can read the
                ' id from the selected item rather than looking it up by text.
                combo_carpetta.Items.Add(New ExtendComboBox(CInt(rs.Fields("id").Value), rs.Fields("categorie").Value.ToString))
                rs.MoveNext()
            End While
            rs.Close()
            con.Close()

            Try
                If combo_carpetta.Items.Count > 0 Then
                    ' An empty remembered category, or the excluded "Eventi da ricordare", falls
                    ' back to the first (alphabetically lowest) item.
                    If principale.appoggiocategoria = "" Or principale.appoggiocategoria = "Eventi da ricordare" Then
                        combo_carpetta.SelectedIndex = 0
                    Else
                        combo_carpetta.Text = principale.appoggiocategoria
                        ' Assigning Text does not guarantee a match. If the resulting text has
                        ' fewer than two characters, the first item is selected instead.
                        If (Len(combo_carpetta.Text) < 2) Then
                            combo_carpetta.SelectedIndex = 0
                        End If
                    End If
                End If
            Catch ex As Exception
                attendere.Close()
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)

            End Try
        Catch ex As Exception
            attendere.Close()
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
    ''' Returns a string of the requested length made only of digits and ASCII letters. A length of
    ''' 0 or less skips the loop and returns an empty string.
    ''' </summary>
    Public Function Genera(ByVal lunghezzaPassword As Integer) As String
        ' Static keeps one generator instance across all calls instead of creating one each time.
        Static s As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim builder As New System.Text.StringBuilder(lunghezzaPassword)
        For i As Integer = 1 To lunghezzaPassword
            Dim ch As Integer
            Dim casuale(3) As Byte
            ' Four random bytes are read as an unsigned integer and reduced mod 75 to the range
            ' 48–122. Draws landing on punctuation (58–64 or 91–96) are discarded and redrawn, so
            ' only 0–9, A–Z and a–z reach the builder. For example, 100 gives 48+25=73 ('I') and
            ' is kept, while 10 gives 58 (':') and is redrawn.
            Do
                s.GetBytes(casuale)
                ch = 48 + CInt(BitConverter.ToUInt32(casuale, 0) Mod 75UI)
            Loop While Not ((ch >= 48 AndAlso ch <= 57) OrElse (ch >= 65 AndAlso ch <= 90) OrElse (ch >= 97 AndAlso ch <= 122))
            builder.Append(Convert.ToChar(ch))
        Next
        Return builder.ToString
    End Function
    ''' <summary>
    ''' Counts all rows in doc and, once the count reaches principale.maxinserimentigratis, sets
    ''' splashdonazione.conta from the count and shows that dialog modally.
    ''' </summary>
    Public Sub controlloattivazione()
        Try
            Dim con As ADODB.Connection = New ADODB.ConnectionClass()
            Dim rs As ADODB.Recordset = New ADODB.RecordsetClass()
            con.ConnectionString = loading.stringa_connect_db
            con.Open("", "", "", -1)
            Dim query = "Select COUNT(*) as TotalRecords From doc"
            rs.Open(query, con, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic, -1)
            If rs.Fields("TotalRecords").Value >= principale.maxinserimentigratis Then
                ' Disposing first makes the following conta assignment and ShowDialog act on a
                ' newly created default instance.
                splashdonazione.Dispose()
                ' The divisor depends on the count band. Since "/" yields a Double and CInt rounds
                ' half to even, 125 rows give 125/50=2.5 → 2, 175 rows give 175/20=8.75 → 9 and
                ' 2000 rows give 2000/7≈285.7 → 286.
                If CInt(rs.Fields("TotalRecords").Value) <= 150 Then
                    splashdonazione.conta = CInt(CInt(rs.Fields("TotalRecords").Value) / 50)
                ElseIf CInt(rs.Fields("TotalRecords").Value) > 150 And CInt(rs.Fields("TotalRecords").Value) <= 760 Then
                    splashdonazione.conta = CInt(CInt(rs.Fields("TotalRecords").Value) / 20)
                ElseIf CInt(rs.Fields("TotalRecords").Value) > 760 And CInt(rs.Fields("TotalRecords").Value) <= 1600 Then
                    splashdonazione.conta = CInt(CInt(rs.Fields("TotalRecords").Value) / 10)
                ElseIf CInt(rs.Fields("TotalRecords").Value) > 1600 Then
                    splashdonazione.conta = CInt(CInt(rs.Fields("TotalRecords").Value) / 7)
                End If

                loading.Pausa(9000)
                splashdonazione.ShowDialog()
                loading.Pausa(9000)
            End If
            rs.Close()
            con.Close()
        Catch ex As Exception
            ' Errors here are only logged; no dialog is shown, so a failed count just skips the
            ' splash.
            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try

    End Sub

    Private Sub nome_KeyPress(sender As Object, e As KeyPressEventArgs)
        loading.controllo_inserimento(e)
    End Sub
    ''' <summary>
    ''' Copies the document id_doc through principale.condivididocumentosucloud into the Dropbox,
    ''' OneDrive, custom and Google Drive folders, in that order. A target is processed only when
    ''' its Autosave key in impostazioni.ini reads 0.
    ''' </summary>
    Private Sub autosave_cloud(id_doc As Integer)
        ' Sleep(0) gives up the rest of the current time slice before the pause and the copies
        ' start.
        System.Threading.Thread.Sleep(0)
        loading.Pausa(9000)

        If CInt(loading.leggi_ini(principale.patch_avvioapplicazione + "\impostazioni.ini", "Autosave", "autosavedropbox")) = 0 Then
            If Not Directory.Exists(loading.percorsodropbox.Text) Then
                ' The same dispose-then-configure pattern gives a fresh message box showing only
                ' the OK button.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel percorso."
                msg_show.testo.Text = "Percorso di <b>DropBox</b> non valido per il salvataggio sul cloud. Verifica il percorso dalle impostazioni del programma e riprova."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()
                ' Leaving here means a missing Dropbox folder also skips OneDrive, custom and
                ' Google Drive, even when those are enabled and valid.
                Exit Sub
            Else
                principale.condivididocumentosucloud(id_doc, loading.percorsodropbox.Text, "")
            End If
        End If

        ' Reached only if the Dropbox step was disabled or succeeded. A missing OneDrive folder
        ' likewise stops the custom and Google Drive steps.
        If CInt(loading.leggi_ini(principale.patch_avvioapplicazione + "\impostazioni.ini", "Autosave", "autosaveonedrive")) = 0 Then
            If Not Directory.Exists(loading.percorso_onedrive.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel percorso."
                msg_show.testo.Text = "Percorso di <b>OneDrive</b> non valido per il salvataggio sul cloud. Verifica il percorso dalle impostazioni del programma e riprova."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()
                Exit Sub
            Else
                principale.condivididocumentosucloud(id_doc, loading.percorso_onedrive.Text, "")
            End If
        End If

        ' A missing custom folder stops the method before Google Drive is tried.
        If CInt(loading.leggi_ini(principale.patch_avvioapplicazione + "\impostazioni.ini", "Autosave", "autosavepersonalizzato")) = 0 Then
            If Not Directory.Exists(loading.percorso_personalizzato.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel percorso."
                msg_show.testo.Text = "Percorso di <b>Cloud Personalizzato</b> non valido per il salvataggio sul cloud. Verifica il percorso dalle impostazioni del programma e riprova."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()
                Exit Sub
            Else
                principale.condivididocumentosucloud(id_doc, loading.percorso_personalizzato.Text, "")
            End If
        End If

        ' Google Drive is tried last, so it runs only when every earlier enabled target had a
        ' valid folder.
        If CInt(loading.leggi_ini(principale.patch_avvioapplicazione + "\impostazioni.ini", "Autosave", "autosavegoogledrive")) = 0 Then
            If Not Directory.Exists(loading.percorso_googledrive.Text) Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel percorso."
                msg_show.testo.Text = "Percorso di <b>Google Drive</b> non valido per il salvataggio sul cloud. Verifica il percorso dalle impostazioni del programma e riprova."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_annulla.Enabled = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()
                Exit Sub
            Else
                principale.condivididocumentosucloud(id_doc, loading.percorso_googledrive.Text, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The save button delegates all the work to salvadocumento.
    ''' </summary>
    Private Sub salva_Click_1(sender As Object, e As EventArgs) Handles salva.Click
        salvadocumento()
    End Sub

End Class
