' Takes the file named in FileName, checks it, stores a copy under a generated name in the
' loading.percorsodoc folder, and queues it as a row in lista_documenti_da_salvare. When the
' setting allows it, the file is first converted to PDF through conversione_pdf. The row's columns
' come from the form's title, reminder, folder, attachment and option fields. The form is then
' cleared for the next document. Shared state carries values between calls: nomedelfileacquisito
' holds the stored name, legameconmail and lista_allegati are used and then emptied, and
' falg_versione_trial counts calls while the program is not activated.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Security.Cryptography
Imports System.Net.Mail

Imports ComponentFactory.Krypton.Toolkit
Imports System.Media
Imports System.Drawing.Drawing2D
Imports Saraff.Twain
Imports System.Security.AccessControl
Imports System.Management
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports DevComponents.DotNetBar.Controls
Imports System.Windows.Forms.ListView
Imports Microsoft.Office.Interop
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib
Imports ADODB
Imports zxing
Imports zxing.QrCode
Imports zxing.Common
Imports System.Web
Imports PdfName = iTextSharp.text.pdf.PdfName
Imports PdfReader = iTextSharp.text.pdf.PdfReader
Imports DevComponents.DotNetBar
Imports System.Xml.Schema
Imports System.Security.Cryptography.Pkcs
Imports System.Runtime.InteropServices.ComTypes
Imports System.Diagnostics.PerformanceData
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Runs as one pass: three guards that return with a message, then storing the file, then
    ''' building the row, then resetting the form. The early Exit Sub statements and the jump to
    ''' FINE skip every later step, including the trial counter at the end. Errors caught by the
    ''' outer handler still reach that counter.
    ''' </summary>
    Public Sub salvataggiodocumento()
        Try

            ' An exception from the open-file check is swallowed by the empty handler, so
            ' processing goes on to the remaining guards.
            If ControlloFileAperto(FileName.Text) = True Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore sul file."
                msg_show.testo.Text = "Il file " & Path.GetFileName(FileName.Text) & " risulta aperto da un'altra applicazione e non può essere caricato fin quando non verra' chiuso."
                msg_show.icona = "autoclose"
                msg_show.contatorechiusura = 10
                msg_show.ShowDialog()
                ' Skips everything below, the trial counter included, and goes straight to the end
                ' of the method.
                GoTo FINE
            End If

        Catch ex As Exception

        End Try
        ' A blank title passes only when ck_titolo is checked; in that case the row's title column
        ' is empty.
        If titolo_documento.Text = "" And ck_titolo.Checked = False Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore nella compilazione del modulo."
            msg_show.testo.Text = "Per poter proseguire devi inserire un titolo al documento."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
            Exit Sub
        End If
        ' Checked before any name is generated or any folder is written to, so a failed guard
        ' leaves nothing behind.
        If File.Exists(FileName.Text) = False Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore nella compilazione del modulo."
            msg_show.testo.Text = "Per poter proseguire devi aggiungere un file al documento."
            msg_show.icona = "autoclose"
            msg_show.contatorechiusura = 10
            msg_show.ShowDialog()
            Exit Sub
        End If


        Try
            Dim mylvi As ListViewItem

            ck_documenti.Checked = True
            Panel_principale.BringToFront()

            ' Every file written for this document, converted or copied, is named with this stem
            ' plus an extension. That shared stem is what links the stored file to its list row.
            Dim nomedelfilesalvato As String = Genera(9) & "-"
            ' Full destination path without an extension; the image converter and the PDF copy
            ' both use it.
            Dim nomedelfile_da_spostare_nel_percorso_del_doc = loading.percorsodoc.Text & "\" & nomedelfilesalvato

            ' Checked again because the file can disappear after the guards; the Else near the end
            ' reports that case as an invalid file.
            If File.Exists(FileName.Text) = True Then
                loading.Pausa(3000)
                Application.DoEvents()

                ' The lowercased extension is both the ImageList key and the row's image key. So
                ' the row shows the icon of the source type even when the stored file is a PDF.
                Dim estensione As String = Path.GetExtension(FileName.Text).ToLower

                If ImageList1.Images.ContainsKey(Path.GetExtension(FileName.Text)) = False Then
                    ' The icon file name is the extension without its dot, so ".DOCX" looks for
                    ' "icon\icons\docx.png". When no such file exists, a generic icon is
                    ' registered under the same key instead.
                    If File.Exists(Application.StartupPath & "\icon\icons\" & Path.GetExtension(FileName.Text).ToLower.Replace(".", "") & ".png") = True Then
                        If ImageList1.Images.ContainsKey(estensione) = False Then
                            ImageList1.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(FileName.Text).ToLower.Replace(".", "") & ".png"))
                            ImageList1.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\" & Path.GetExtension(FileName.Text).ToLower.Replace(".", "") & ".png"))
                        End If
                    Else
                        If ImageList1.Images.ContainsKey(estensione) = False Then
                            ImageList1.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                            ImageList1.Images.Add(estensione, ImmagineDaFile(Application.StartupPath & "\icon\icons\estensionenonpresente.png"))
                        End If

                    End If
                End If

                ' Conversion runs only when the setting is "si", the file is not already a PDF and its
                ' extension is one the converters handle.
                ' Otherwise the file is copied unchanged, keeping its lowercased extension.
                If attivaconversioneinpdfperalcunifile = "si" And Not Path.GetExtension(FileName.Text).ToLower = ".pdf" And Array.IndexOf(New String() {".bmp", ".jpg", ".png", ".jpeg", ".tif", ".tiff", ".doc", ".docx", ".txt", ".xps", ".oxps", ".xls", ".xlsx"}, estensione) >= 0 Then

                    If Path.GetExtension(FileName.Text).ToLower = ".pdf" Or Path.GetExtension(FileName.Text).ToLower = ".bmp" Or Path.GetExtension(FileName.Text).ToLower = ".jpg" Or Path.GetExtension(FileName.Text).ToLower = ".png" Or Path.GetExtension(FileName.Text).ToLower = ".jpeg" Or Path.GetExtension(FileName.Text).ToLower = ".tif" Or Path.GetExtension(FileName.Text).ToLower = ".tiff" _
                            Or Path.GetExtension(FileName.Text).ToLower = ".doc" Or Path.GetExtension(FileName.Text).ToLower = ".docx" Or Path.GetExtension(FileName.Text).ToLower = ".txt" Or Path.GetExtension(FileName.Text).ToLower = ".xps" Or Path.GetExtension(FileName.Text).ToLower = ".oxps" _
                            Or Path.GetExtension(FileName.Text).ToLower = ".xls" Or Path.GetExtension(FileName.Text).ToLower = ".xlsx" Then


                        ' Picks a converter family by extension: images, Word/text/XPS documents,
                        ' or spreadsheets. The existence check after each call ends the method
                        ' without adding a row when no "<stem>.pdf" appears.
                        If Path.GetExtension(FileName.Text).ToLower = ".bmp" Or Path.GetExtension(FileName.Text).ToLower = ".jpg" Or Path.GetExtension(FileName.Text).ToLower = ".png" Or Path.GetExtension(FileName.Text).ToLower = ".jpeg" Or Path.GetExtension(FileName.Text).ToLower = ".tif" Or Path.GetExtension(FileName.Text).ToLower = ".tiff" Then
                            ' The image converter gets the full destination path without
                            ' extension. When no "<stem>.pdf" exists in percorsodoc afterwards, the
                            ' conversion failed and nothing is added.
                            conversione_pdf.converti_bmp_jpg_png_tif(FileName.Text, nomedelfile_da_spostare_nel_percorso_del_doc, "")
                            If System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomedelfilesalvato & ".pdf") = False Then Exit Sub
                        ElseIf Path.GetExtension(FileName.Text).ToLower = ".doc" Or Path.GetExtension(FileName.Text).ToLower = ".docx" Or Path.GetExtension(FileName.Text).ToLower = ".txt" Or Path.GetExtension(FileName.Text).ToLower = ".xps" Or Path.GetExtension(FileName.Text).ToLower = ".oxps" Or Path.GetExtension(FileName.Text).ToLower = ".pdf" Then
                            ' Only the stem is passed here, yet the check still looks in
                            ' percorsodoc, so the converter is expected to write "<stem>.pdf"
                            ' there.
                            conversione_pdf.converti_doc_txt_xps(FileName.Text, nomedelfilesalvato, "")
                            If System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomedelfilesalvato & ".pdf") = False Then Exit Sub
                        ElseIf Path.GetExtension(FileName.Text).ToLower = ".xls" Or Path.GetExtension(FileName.Text).ToLower = ".xlsx" Then
                            ' Spreadsheets also pass only the stem, and the result is looked for
                            ' in percorsodoc as in the branch above.
                            conversione_pdf.converti_xls(FileName.Text, nomedelfilesalvato)
                            If System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomedelfilesalvato & ".pdf") = False Then Exit Sub
                        ElseIf Path.GetExtension(FileName.Text).ToLower = ".pdf" Then
                            Try
                                unlock_pdf.sblocca_pdf(FileName.Text, loading.percorsodoc.Text & "\temp\" & nomedelfilesalvato & "filetmp.pdf")
                            Catch ex As Exception
                                conversione_pdf.converti_pdf_to_pdf(FileName.Text, nomedelfilesalvato)
                            End Try

                            Do While System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomedelfilesalvato & "filetmp.pdf") = False
                            Loop

                            Try
                                bt_aggiungi_documento.Enabled = False
                                Dim progressBarStartValue As Integer = 0     ' value when the progress bar starts off
                                Dim progressBarMaximum As Integer = 100      ' maximum value of the progress bar
                                ' the application copies the file to the folder selected by user and updates the
                                ' progress bar accordingly...
                                loading.Pausa(900)
                                With barra_scorrevole
                                    .Minimum = progressBarStartValue
                                    .Maximum = progressBarMaximum
                                    .Value = .Minimum
                                End With
                                If principale.trasfermento_file_windows = 0 Then

                                    Using src As New IO.FileStream(loading.percorsodoc.Text & "\temp\" & nomedelfilesalvato & "filetmp.pdf", IO.FileMode.Open)
                                    Using dst As New IO.FileStream(nomedelfile_da_spostare_nel_percorso_del_doc & ".pdf", IO.FileMode.Create)

                                    Dim length As Long = src.Length
                                    Dim buffer(4096) As Byte
                                    Dim byteRead As Integer

                                    While src.Position < length
                                        byteRead = src.Read(buffer, 0, 1024)
                                        dst.Write(buffer, 0, byteRead)
                                        barra_scorrevole.Value = (src.Position / length) * 100
                                        Application.DoEvents()
                                    End While

                                    dst.Flush()
                                    dst.Close()
                                    src.Close()
                                    End Using
                                    End Using
                                Else
                                    FileIO.FileSystem.CopyFile(loading.percorsodoc.Text & "\temp\" & nomedelfilesalvato & "filetmp.pdf", nomedelfile_da_spostare_nel_percorso_del_doc & ".pdf", Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)


                                End If

                            Catch ex As OperationCanceledException
                                loading.Alert("Caricamento file..", "Trasferimento annullato.", frmAlert.alertTypeEnum.Error)
                                loading.Pausa(0)
                                disabilatasti()
                                Exit Sub
                            Catch ex As Exception
                            Finally
                                barra_scorrevole.Visible = False
                                barra_scorrevole.Value = 0
                            End Try


                            Do While System.IO.File.Exists(nomedelfile_da_spostare_nel_percorso_del_doc & ".pdf") = False
                            Loop
                            If File.Exists(loading.percorsodoc.Text & "\temp\allegato.txt") Then
                                File.Delete(loading.percorsodoc.Text & "\temp\allegato.txt")
                            End If
                            loading.Pausa(9000)

                        End If


                        ' From here on nomedelfileacquisito names the stored file. The visualizza
                        ' list below reads it, so it must be set before the rows are added.
                        nomedelfileacquisito = nomedelfilesalvato & ".pdf"

                        ' Busy-waits on the UI thread until the PDF exists; after the checks in
                        ' each converter branch, the file is normally already there.
                        Do While System.IO.File.Exists(nomedelfile_da_spostare_nel_percorso_del_doc & ".pdf") = False
                        Loop

                        ' The item text is the full stored path and SubItems(1) the stored name.
                        ' Each later Add appends in order, so a column's index is fixed by its
                        ' position in this method, and inserting one shifts every column after it.
                        mylvi = lista_documenti_da_salvare.Items.Add(loading.percorsodoc.Text & "\" & nomedelfilesalvato & ".pdf", estensione)
                        mylvi.SubItems.Add(nomedelfilesalvato & ".pdf")


                    End If
                Else


                    ' The copy keeps the lowercased extension, so "Report.PDF" is stored as the
                    ' stem followed by ".pdf".
                    nomedelfileacquisito = nomedelfilesalvato & Path.GetExtension(FileName.Text).ToLower


                    Try
                        Dim progressBarStartValue As Integer = 0     ' value when the progress bar starts off
                        Dim progressBarMaximum As Integer = 100      ' maximum value of the progress bar
                        ' the application copies the file to the folder selected by user and updates the
                        ' progress bar accordingly...
                        bt_aggiungi_documento.Enabled = False
                        barra_scorrevole.Visible = True
                        loading.Pausa(900)
                        With barra_scorrevole
                            .Minimum = progressBarStartValue
                            .Maximum = progressBarMaximum
                            .Value = .Minimum
                        End With
                        ' With trasfermento_file_windows at 0, the copy runs chunk by chunk here
                        ' so barra_scorrevole can show progress. Any other value hands the copy to
                        ' the Windows copy dialog, which raises OperationCanceledException when
                        ' the user cancels.
                        If principale.trasfermento_file_windows = 0 Then

                            ' The source is opened with read access and lets others only
                            ' read, so a source held open elsewhere for writing fails here and
                            ' reaches the general handler below. The open-file check at the
                            ' top screens for that case.
                            Using src As New IO.FileStream(FileName.Text, IO.FileMode.Open, IO.FileAccess.Read)
                            Using dst As New IO.FileStream(loading.percorsodoc.Text & "\" & nomedelfileacquisito, IO.FileMode.Create)

                            Dim length As Long = src.Length
                            Dim buffer(4096) As Byte
                            Dim byteRead As Integer

                            ' Each pass reads at most 1024 bytes and writes only the bytes read.
                            ' Progress is the percentage of the source consumed: a 10,240-byte
                            ' file shows 10 after the first pass and 100 after the tenth. A
                            ' zero-length file skips the loop, giving an empty destination with no
                            ' division by zero.
                            While src.Position < length
                                byteRead = src.Read(buffer, 0, 1024)
                                dst.Write(buffer, 0, byteRead)
                                barra_scorrevole.Value = (src.Position / length) * 100
                                ' DoEvents lets the bar repaint during the copy, but it also lets
                                ' other form events run while this method is part-way through.
                                Application.DoEvents()
                            End While

                            dst.Flush()
                            dst.Close()
                            src.Close()
                            End Using
                            End Using
                        Else
                            FileIO.FileSystem.CopyFile(FileName.Text, loading.percorsodoc.Text & "\" & nomedelfileacquisito, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs)


                        End If

                    Catch ex As OperationCanceledException
                        ' Cancelling in the copy dialog ends the method with no row added and no
                        ' form reset.
                        loading.Alert("Caricamento file..", "Trasferimento annullato.", frmAlert.alertTypeEnum.Error)
                        loading.Pausa(0)
                        disabilatasti()
                        Exit Sub

                    Catch ex As Exception

                        ' Any other copy failure is logged with the user and trace, shown in
                        ' gestione_errore, and ends the method; the Finally block still hides the
                        ' bar.
                        attendere.Close()
                        loading.ScriviLogErroreData("  ***  ", False)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                        loading.ScriviLogErroreData("  ***  ", False)
                        gestione_errore.Dispose()
                        gestione_errore.testo.Text = ex.Message
                        gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
                        gestione_errore.ShowDialog()
                        Exit Sub
                    Finally

                        barra_scorrevole.Visible = False
                        barra_scorrevole.Value = 0

                    End Try




                    ' Busy-waits until the copied file is visible at its destination before the
                    ' row is added.
                    Do While System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomedelfileacquisito) = False
                    Loop
                    loading.Pausa(90)

                    mylvi = lista_documenti_da_salvare.Items.Add(loading.percorsodoc.Text & "\" & nomedelfileacquisito, estensione)
                    mylvi.SubItems.Add(nomedelfilesalvato & Path.GetExtension(FileName.Text).ToLower)


                End If

                loading.Pausa(9000)

                ' nomeallegato1 gets a fresh value built from three Genera results for each
                ' document; nothing later in this method reads it.
                nomeallegato1 = "allegato_" & Genera(3) & "-" & Genera(8) & "-" & Genera(10)
                Dim nomedelallegato As String = ""

                ' Attachments are flattened into one string: for each row, its first column, "&&",
                ' its second column and a trailing "|". Rows (a.pdf, 1) and (b.pdf, 2) give
                ' "a.pdf&&1|b.pdf&&2|"; an empty list gives an empty string.
                For k As Integer = 0 To lista_allegati.Items.Count - 1

                    nomedelallegato = nomedelallegato & (lista_allegati.Items.Item(k).SubItems.Item(0).Text) & "&&" & lista_allegati.Items.Item(k).SubItems.Item(1).Text & "|"

                    loading.Pausa(10)
                Next


                mylvi.SubItems.Add(titolo_documento.Text)
                ' The reminder status column is "Attivo" whenever the reminder text has at least
                ' one character, whatever the state of the ricorda checkbox.
                If Len(testo_promemoria.Text) >= 1 Then
                    mylvi.SubItems.Add("Attivo")
                Else
                    mylvi.SubItems.Add("No")
                End If

                mylvi.SubItems.Add(testo_promemoria.Text)
                mylvi.SubItems.Add(Format(data_promemoria.Value, "dd/MM/yyyy HH:mm"))

                mylvi.SubItems.Add(combo_carpetta.Text)

                ' Column 7 repeats the reminder text but blanks it when it equals the prompt
                ' string, while column 4 keeps the text exactly as typed.
                If testo_promemoria.Text <> "Ricorda la scadenza digitando una descrizione" Then
                    mylvi.SubItems.Add(testo_promemoria.Text)
                Else
                    mylvi.SubItems.Add("")
                End If

                mylvi.SubItems.Add(giorni_prima_da_ricordare.Text)
                mylvi.SubItems.Add(note_del_documento.Text)

                ' Each selected entry is cast to ExtendComboBox, and its Value fills the id
                ' columns. With nothing selected, the variable is Nothing.
                Dim carpetta As ExtendComboBox = combo_carpetta.SelectedItem
                Dim sottocarpetta As ExtendComboBox = combo_sottocarpetta.SelectedItem
                Dim fascicolo As ExtendComboBox = combo_fascicoli.SelectedItem
                Dim sottofascicoli As ExtendComboBox = combo_sottofascicoli.SelectedItem


                Dim Str1 As String
                Dim Str2 As String
                Dim Str5 As String

                ' When a combo has no selection, reading Value throws and the handler stores 0,
                ' which becomes the string "0". So columns 10, 11 and 13 hold "0" rather than
                ' failing.
                Str1 = "0"
                Try
                    Str1 = sottocarpetta.Value
                Catch ex As Exception
                    Str1 = 0
                End Try

                Str2 = "0"
                Try
                    Str2 = fascicolo.Value
                Catch ex As Exception
                    Str2 = 0
                End Try
                Str5 = "0"
                Try
                    Str5 = sottofascicoli.Value
                Catch ex As Exception
                    Str5 = 0
                End Try

                mylvi.SubItems.Add(Str1)
                mylvi.SubItems.Add(Str2)
                ' The folder value has no fallback. With no folder selected, the exception reaches
                ' the outer handler after the row is already in the list, so that row keeps only
                ' the columns added so far.
                mylvi.SubItems.Add(carpetta.Value)
                mylvi.SubItems.Add(Str5)
                mylvi.SubItems.Add(nomedelallegato)


                mylvi.SubItems.Add("")
                mylvi.SubItems.Add("")


                ' The document date is stored as text in day/month/year hour:minute form, the same
                ' format as the reminder date in column 5.
                mylvi.SubItems.Add(Format(txt_data.Value, "dd/MM/yyyy HH:mm"))
                mylvi.SubItems.Add(legameconmail)
                mylvi.SubItems.Add(lista_allegati.Items.Count)
                ' Direction column: "E" when ck_entrata is checked, otherwise "U".
                If ck_entrata.Checked = True Then
                    mylvi.SubItems.Add("E")
                Else
                    mylvi.SubItems.Add("U")

                End If


                ' Boolean options are stored as their text form, "True" or "False", in columns 21
                ' and 26.
                mylvi.SubItems.Add(ck_rilievo.Checked)

                mylvi.SubItems.Add(combo_carpetta.Text)
                mylvi.SubItems.Add(combo_sottocarpetta.Text)
                mylvi.SubItems.Add(combo_fascicoli.Text)
                mylvi.SubItems.Add(combo_sottofascicoli.Text)


                mylvi.SubItems.Add(ck_timbro_protocollo.Checked)

                ' The alert shows at most 55 title characters: a 60-character title becomes its
                ' first 55 followed by " ...", while a 55-character title is shown whole. Failures
                ' here are only logged, so the reset below still runs.
                Try
                    If Len(FileName.Text) > 0 Then
                        If Len(titolo_documento.Text) >= 56 Then
                            loading.Alert("Aggiunto nella lista da salvare.", titolo_documento.Text.Substring(0, 55) & " ...", frmAlert.alertTypeEnum.Success)
                        Else
                            loading.Alert("Aggiunto nella lista da salvare.", titolo_documento.Text.Substring(0, Len(titolo_documento.Text)), frmAlert.alertTypeEnum.Success)
                        End If
                    End If

                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
                    loading.ScriviLogErroreData("  ***  ", False)
                End Try

                ' From here the form is cleared for the next document. The row already holds its
                ' own text for every value, so clearing the fields leaves it unchanged.
                legameconmail = ""
                lista_allegati.Items.Clear()
                note_del_documento.Text = ""
                titolo_documento.Text = ""


                ck_entrata.Checked = True
                ' The highlight flag carries over to the next document only when
                ' ck_ricorda_rilievo is checked.
                If ck_ricorda_rilievo.Checked = False Then

                    ck_rilievo.Checked = False
                End If

                ' Reads pdf/numero_protocollo from impostazioni.ini. A value of 0 clears the stamp
                ' option, and a non-numeric value makes CInt throw into the outer handler.
                If CInt(loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "pdf", "numero_protocollo")) = 0 Then

                    ck_timbro_protocollo.Checked = False
                End If

                ' The reminder fields are cleared only when ck_reset_promemoria is unchecked; the
                ' lead-time choice then returns to index 4.
                If ck_reset_promemoria.Checked = False Then
                    ricorda.Checked = False
                    testo_promemoria.Text = ""
                    data_promemoria.Value = Now


                    giorni_prima_da_ricordare.SelectedIndex = 4
                End If

                loading.Pausa(9000)

                Dim mylvi5 As ListViewItem
                ' The stored file is also listed in visualizza.lista_documenti, with its full path
                ' and stored name.
                mylvi5 = visualizza.lista_documenti.Items.Add(loading.percorsodoc.Text & "\" & nomedelfileacquisito)
                mylvi5.SubItems.Add(nomedelfileacquisito)
                ' A checked ck_reset_cat sets the flag to "no", which keeps the folder selections;
                ' unchecked, it sets "si" and allows the reset below.
                If ck_reset_cat.Checked = True Then
                    flagdiresetcategoriapermultifile = "no"
                Else
                    flagdiresetcategoriapermultifile = "si"
                End If
                ' The folder combos return to their first entry only when controllocaricacategoria
                ' and pagina are empty, page is not "s" and the flag is "si". The subfolder is
                ' reset before the folder.
                If controllocaricacategoria = "" And pagina = "" And Not page = "s" And flagdiresetcategoriapermultifile = "si" Then
                    combo_sottocarpetta.SelectedIndex = 0
                    combo_carpetta.SelectedIndex = 0
                End If

                loading.Pausa(9000)

            Else
                ' Reached only when the file disappeared between the guard and the check at the
                ' start of this block.
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore nel file."
                msg_show.testo.Text = "Il file selezionato non e' valido!"
                msg_show.icona = "errore"
                msg_show.ShowDialog()


            End If


            loading.Pausa(9000)
            ' Saving is enabled whenever at least one row is queued, counting rows from earlier
            ' calls.
            If lista_documenti_da_salvare.Items.Count >= 1 Then
                salva.Enabled = True
            Else
                salva.Enabled = False
            End If

            drag_and_drop.reflectionImage1.Enabled = True
            titolo_documento.PlaceholderForeColor = Color.Silver


            loading.Pausa(19000)
            ' With FileName cleared, the next call fails the file-exists guard until a new file is
            ' chosen.
            FileName.Text = ""


            txt_data.Value = Now

            ' Recolours the path and name columns of every queued row, earlier ones included.
            For jj = 0 To lista_documenti_da_salvare.Items.Count - 1
                lista_documenti_da_salvare.Items(jj).SubItems(0).ForeColor = Color.White
                lista_documenti_da_salvare.Items(jj).SubItems(1).ForeColor = Color.White
            Next

        Catch ex As Exception

            attendere.Close()
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()

        End Try

        ' Runs after success and after errors caught by the outer handler alike, so the first
        ' column is recoloured even when the method stopped part-way.
        For jj = 0 To lista_documenti_da_salvare.Items.Count - 1
            lista_documenti_da_salvare.Items(jj).SubItems(0).ForeColor = Color.White

        Next
        ' While principale.verificaattivazione is "no", each call that gets this far adds one to
        ' the counter. When the counter passes 5, drag_and_drop is closed, controlloattivazione
        ' runs and the count returns to 0. Calls that returned early are not counted.
        If principale.verificaattivazione = "no" Then


            loading.Pausa(90)
            falg_versione_trial += 1
            If falg_versione_trial > 5 Then
                drag_and_drop.Close()

                controlloattivazione()
                falg_versione_trial = 0

            Else
                loading.Pausa(90)
            End If
        End If

' Jump target for the open-file case; nothing runs after it.
FINE:
    End Sub

End Class
