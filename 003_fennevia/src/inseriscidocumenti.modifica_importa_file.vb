' Partial code of the document insertion form, covering how a document gets into its edit fields
' and how it is filed. It can pull a queued row of lista_documenti_da_salvare back into the
' fields, take a file from an open dialog, or open the multi-document dialog. It also drives the
' four-level category cascade, in which each combo stores its selected id in a principale flag and
' loads the next level. Shared state is the list's fixed subitem column layout and the
' attivaconversioneinpdfperalcunifile flag, which is set to "si" or "no" before each flow. The
' salva button is enabled only while the list holds at least one row.
Imports System.IO

Imports Microsoft.VisualBasic.FileIO
Imports ComponentFactory.Krypton.Toolkit
Imports DevComponents.DotNetBar
Imports Bunifu.UI.WinForms.BunifuTextBox
Imports Bunifu.UI.WinForms
Imports Bunifu.UI.WinForms.BunifuSnackbar

Imports Guna.UI.WinForms
Imports System.Diagnostics
Imports ADODB
Imports Twain
Imports Microsoft.Office.Interop
Imports DevComponents.DotNetBar.Controls
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports iTextSharp
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D

Partial Public Class inseriscidocumenti
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


    '''' sezione modifica documenti dentro allista
    Private Sub ModificaInserimentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModificaInserimentoToolStripMenuItem.Click
        ' Copies the first selected row back into the edit fields. The row is removed only as the
        ' last step, so any exception leaves it in the list and goes to the log and error dialog
        ' instead. Columns used: 1 file, 2 title, 3 reminder state, 5 reminder date, 7 reminder
        ' text, 8 days before, 9 notes, 10 to 13 ids, 14 attachments, 17 date, 18 mail link, 20
        ' direction, 21 rilievo, 26 protocol stamp.
        Try
            ' notifiche 
            note_del_documento.Text = lista_documenti_da_salvare.SelectedItems(0).SubItems(9).Text
            giorni_prima_da_ricordare.Text = lista_documenti_da_salvare.SelectedItems(0).SubItems(8).Text

            'categorie
            Dim id_cat As String
            Dim id_carp As String
            Dim id_fasc As String
            Dim id_sottofasc As String

            FileName.Text = loading.percorsodoc.Text + "\" + lista_documenti_da_salvare.SelectedItems(0).SubItems(1).Text


            ' The text is parsed as a date and formatted as day/month/year. That string is
            ' converted back to a date when assigned to Value, so only the day part is kept.
            txt_data.Value = Format(CType(lista_documenti_da_salvare.SelectedItems(0).SubItems(17).Text, DateTime), "dd/MM/yyyy")
            data_promemoria.Value = Format(CType(lista_documenti_da_salvare.SelectedItems(0).SubItems(5).Text, DateTime), "dd/MM/yyyy")
            ' CType from String to Boolean accepts "True"/"False" or numeric text; anything else
            ' throws into the outer Catch.
            ck_rilievo.Checked = CType(lista_documenti_da_salvare.SelectedItems(0).SubItems(21).Text, Boolean)

            ' The reminder text is loaded only when the state column reads "Attivo"; otherwise
            ' testo_promemoria keeps what it already holds.
            If lista_documenti_da_salvare.SelectedItems(0).SubItems(3).Text = "Attivo" Then
                testo_promemoria.Text = lista_documenti_da_salvare.SelectedItems(0).SubItems(7).Text
            End If

            titolo_documento.Text = lista_documenti_da_salvare.SelectedItems(0).SubItems(2).Text

            ' Read in its own Try so that a row without column 18 leaves legameconmail as it was
            ' instead of aborting the whole load.
            Try
                legameconmail = lista_documenti_da_salvare.SelectedItems(0).SubItems(18).Text
            Catch ex As Exception
            End Try
            '' carico eventuali allegati
            mImageList.Images.Clear()
            ' Column 14 holds entries separated by "|", each "name&&file" with file relative to
            ' percorsodoc. For example, "Nota&&a.pdf|" yields "Nota&&a.pdf" and an empty entry,
            ' and the empty one is skipped by the length test. The whole entry is used as both the
            ' image key and the item's image key, which ties each list item to its icon.
            Dim allegati = New ArrayList(lista_documenti_da_salvare.SelectedItems(0).SubItems(14).Text.Split("|"))
            For Each pp As String In allegati
                If Len(pp) > 1 Then
                    Dim aalle() As String
                    aalle = Split(pp, "&&")
                    loading.Pausa(9000)

                    Dim iconaogget As Icon = System.Drawing.SystemIcons.WinLogo
                    ' ExtractAssociatedIcon throws when the file does not exist, so a missing
                    ' attachment ends the load in the outer Catch before the row is removed.
                    iconaogget = Icon.ExtractAssociatedIcon(loading.percorsodoc.Text + "\" + aalle(1))
                    mImageList.Images.Add(pp, iconaogget)
                    lista_allegati.Items.Add(aalle(0), pp).SubItems.Add(aalle(1))
                End If
            Next
            loading.Pausa(900)

            ' Turns the four stored ids into display names. CInt makes a non-numeric id throw
            ' before it reaches the SQL text.
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            id_cat = lista_documenti_da_salvare.SelectedItems(0).SubItems(12).Text
            id_carp = lista_documenti_da_salvare.SelectedItems(0).SubItems(10).Text
            id_fasc = lista_documenti_da_salvare.SelectedItems(0).SubItems(11).Text
            id_sottofasc = lista_documenti_da_salvare.SelectedItems(0).SubItems(13).Text

            With cn
                .ConnectionString = loading.stringa_connect_db
                .Open()
            End With
            Try

            ' The category lookup always runs; the carpetta, fascicolo and sottofascicolo lookups
            ' below run only for ids greater than zero, so "0" means that level is unused.
            rs.Open("Select * From categorie where id=" & CInt(id_cat), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)

            ' combo_carpetta receives the category name and combo_sottocarpetta the carpetta name,
            ' matching the cascade order of the combos.
            combo_carpetta.Text = rs.Fields("categorie").Value.ToString
            rs.Close()

            loading.Pausa(9000)
            If CDbl(id_carp) > 0 Then
                rs.Open("Select * From carpette where id=" & CInt(id_carp), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)


                combo_sottocarpetta.Text = rs.Fields("nomecarpetta").Value.ToString
                rs.Close()

            End If
            loading.Pausa(9000)
            If CDbl(id_fasc) > 0 Then
                rs.Open("Select * From fascicolo where id=" & CInt(id_fasc), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)


                combo_fascicoli.Text = rs.Fields("nomefascicolo").Value.ToString
                rs.Close()

            End If
            loading.Pausa(9000)
            If CDbl(id_sottofasc) > 0 Then
                rs.Open("Select * From sottofascicolo where id=" & CInt(id_sottofasc), cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)


                combo_sottofascicoli.Text = rs.Fields("nomesottofascicolo").Value.ToString
                rs.Close()

            End If
            cn.Close()
            Finally
                ' On the normal path both objects are already closed above; these checks matter
                ' when a lookup throws midway and the connection would otherwise stay open.
                If rs.State = ObjectStateEnum.adStateOpen Then rs.Close()
                If cn.State = ObjectStateEnum.adStateOpen Then cn.Close()
            End Try
            loading.Pausa(9000)
            Try

                ' "E" checks ck_entrata and "U" checks ck_uscita; any other value, or a missing
                ' column, leaves both boxes untouched.
                If lista_documenti_da_salvare.SelectedItems(0).SubItems(20).Text = "E" Then
                    ck_entrata.Checked = True
                ElseIf lista_documenti_da_salvare.SelectedItems(0).SubItems(20).Text = "U" Then
                    ck_uscita.Checked = True
                End If

            Catch ex As Exception
            End Try
            ck_timbro_protocollo.Checked = CType(lista_documenti_da_salvare.SelectedItems(0).SubItems(26).Text, Boolean)

            ' Removing the row only after every field loaded means the document exists in the
            ' fields while it is being edited, not in the list.
            lista_documenti_da_salvare.SelectedItems(0).Remove()
        Catch ex As Exception
            ' Error handling shared by the handlers here writes a block framed by asterisk lines
            ' with user, message and stack trace (spaces stripped), then shows gestione_errore.
            ' Dispose on the default form instance makes the next access build a fresh form, so
            ' the text is set on a clean dialog.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try

    End Sub

    ''' <summary>
    ''' Opens the multi-document dialog after three checks in order: title not read from file, a
    ''' title or the QR option, and a chosen category. Each failure shows its message and exits.
    ''' </summary>
    Private Sub ins_piu_doc_Click(sender As Object, e As EventArgs) Handles ins_piu_doc.Click
        Try
            ' Set before validation, so a rejected attempt still leaves the flag at "si";
            ' importfile resets it to "no".
            attivaconversioneinpdfperalcunifile = "si"


            If ck_titolo.Checked = True Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Per usare questa funzione devi disabilitare la lettura del titolo da file e inserirlo manualmente"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            If titolo_documento.Text = "" And ck_qrcode.Checked = False Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Devi inserire un titolo al documento per poter proseguire."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            End If

            ' After the user creates a folder the method still exits, so the button has to be
            ' pressed again.
            If combo_carpetta.Text = "" Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Devi creare una carpetta prima di inserire un documento"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                crea_carpette.Dispose()
                crea_carpette.ShowDialog()
                Exit Sub
            End If

            ck_documenti.Checked = True
            Panel_principale.BringToFront()
            bt_opzioni.Checked = False
            ' Disposing first gives a fresh dialog instance whose page is set before it is shown;
            ' ShowDialog is modal, so the count check below sees rows added by the dialog.
            inseriscipiudocumenti.Dispose()
            inseriscipiudocumenti.page = "iseriscidocumento"
            inseriscipiudocumenti.ShowDialog()

            If lista_documenti_da_salvare.Items.Count >= 1 Then
                salva.Enabled = True
            Else
                salva.Enabled = False
            End If


        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
        ' Reached only after the dialog or a handled exception; each validation Exit Sub skips
        ' this call.
        disabilatasti()
    End Sub


    Private Sub VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VisualizzaSulProgrammaPredefinitoDiWindowsToolStripMenuItem.Click
        ' Column 1 is the file name relative to percorsodoc. ApriIndirizzo opens it with the
        ' program Windows associates with its extension.
        ApriIndirizzo(loading.percorsodoc.Text + "\" + lista_documenti_da_salvare.SelectedItems(0).SubItems(1).Text)
    End Sub
    Private Sub KryptonRibbonGroupButton2_Click(sender As Object, e As EventArgs)
        attivaevento()
    End Sub

    Private Sub ButtonItem1_Click(sender As Object, e As EventArgs)
        salvadocumento()

    End Sub

    Private Sub lista_documenti_da_salvare_KeyPress(sender As Object, e As KeyPressEventArgs) Handles lista_documenti_da_salvare.KeyPress
        ' Pressing "." while the list has focus deletes through cancellaelemento.
        If e.KeyChar = "."c Then
            cancellaelemento()
        End If
    End Sub

    Private Sub combo_carpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_carpetta.SelectedIndexChanged
        caricasottocarpette()

    End Sub




    ''' <summary>
    ''' A single space is the empty entry. Choosing it clears the fascicolo and sottofascicolo
    ''' combos and resets the three lower flags to "0", so no stale id survives a cleared parent.
    ''' </summary>
    Private Sub combo_sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        Dim itemcarpetta As ExtendComboBox
        Dim itemsottocarpetta As ExtendComboBox
        If combo_sottocarpetta.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()

            principale.flag_aggiungicarpetta_idassociato = "0"
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()

            principale.flag_aggiungisottofascicolo_idassociato = "0"

            Exit Sub
        End If

        itemcarpetta = combo_carpetta.SelectedItem
        itemsottocarpetta = combo_sottocarpetta.SelectedItem
        ' The selected item's Value is the carpetta id that caricafascicoli uses to fill the next
        ' level.
        principale.flag_aggiungicarpetta_idassociato = itemsottocarpetta.Value
        caricafascicoli()
    End Sub

    Private Sub ButtonItem6_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub combo_fascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_fascicoli.SelectedIndexChanged
        Dim itemfascicolo As ExtendComboBox
        ' Same pattern one level down: the empty entry disables and clears only the sottofascicolo
        ' combo.
        If combo_fascicoli.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"

            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Exit Sub
        End If

        itemfascicolo = combo_fascicoli.SelectedItem
        principale.flag_aggiungifascicolo_idassociato = itemfascicolo.Value
        caricasottofascicoli()
    End Sub

    Private Sub testo_promemoria_KeyPress(sender As Object, e As KeyPressEventArgs) Handles testo_promemoria.KeyPress
        loading.controllo_inserimento(e)
    End Sub
    Private Sub testo_promemoria_TextChanged(sender As Object, e As EventArgs) Handles testo_promemoria.TextChanged
        disabilatasti()
    End Sub

    Private Sub ButtonItem7_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Same checks as ins_piu_doc, but the dialog also gets evento "avviadrag" and there is no QR
    ''' exception to the title rule. A missing title or category shows its message without exiting,
    ''' so the salva update below still runs.
    ''' </summary>
    Private Sub bt_drag_Click(sender As Object, e As EventArgs)
        Try
            attivaconversioneinpdfperalcunifile = "si"
            If ck_titolo.Checked = True Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Per usare questa funzione devi disabilitare la lettura del titolo da file e inserirlo manualmente"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Exit Sub
            Else
                If titolo_documento.Text = "" Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Devi inserire il titolo"
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                ElseIf combo_carpetta.Text = "" Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "Devi creare una carpetta prima di inserire un documento"
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    crea_carpette.Dispose()
                    crea_carpette.ShowDialog()
                Else
                    inseriscipiudocumenti.Dispose()
                    inseriscipiudocumenti.page = "iseriscidocumento"
                    inseriscipiudocumenti.evento = "avviadrag"
                    inseriscipiudocumenti.ShowDialog()
                End If
                If lista_documenti_da_salvare.Items.Count >= 1 Then
                    salva.Enabled = True
                Else
                    salva.Enabled = False
                End If
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim(), True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim()
            gestione_errore.ShowDialog()
        End Try
        disabilatasti()
    End Sub




    ''' <summary>
    ''' Returns True when an existing file cannot be opened with FileShare.None, which happens while
    ''' another process holds it, and also on any other open failure such as denied access. A
    ''' missing file returns False.
    ''' </summary>
    Function ControlloFileAperto(ByVal nomefile As String) As Boolean
        Dim fileaperto As Boolean

        fileaperto = False
        Try

            If File.Exists(nomefile) Then
                Dim objReader As New System.IO.FileStream(nomefile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.None)
                objReader.Close()
                objReader.Dispose()
            End If
            fileaperto = False
        Catch
            fileaperto = True
        End Try

        Return fileaperto
    End Function

    ''' <summary>
    ''' The filter picks which open dialog is shown ("tutti", "doc", "ppt", "xls"). Any other value,
    ''' or a cancelled dialog, leaves the path empty.
    ''' </summary>
    Sub importfile(ByVal filter As String)
        attivaconversioneinpdfperalcunifile = "no"

        ck_documenti.Checked = True
        Panel_principale.BringToFront()
        bt_opzioni.Checked = False

        ' Len below 2 also rejects the single-space empty entry. caricacat runs after the folder
        ' dialog so the new folder shows up in the combo.
        If Len(combo_carpetta.Text) < 2 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi creare una carpetta prima di inserire un articolo"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            crea_carpette.Dispose()
            crea_carpette.ShowDialog()
            caricacat()
            Exit Sub
        End If

        Dim apridialog As String = ""
        If filter = "tutti" Then

            If dlgapri.ShowDialog() = DialogResult.OK Then
                apridialog = dlgapri.FileName
            End If
        ElseIf filter = "doc" Then

            If apri_doc.ShowDialog() = DialogResult.OK Then
                apridialog = apri_doc.FileName
            End If
        ElseIf filter = "ppt" Then
            If apri_ppt.ShowDialog() = DialogResult.OK Then
                apridialog = apri_ppt.FileName
            End If
        ElseIf filter = "xls" Then
            If apri_xls.ShowDialog() = DialogResult.OK Then
                apridialog = apri_xls.FileName
            End If
        End If


        ' Characters that would disturb the title are turned into spaces and "£" is dropped:
        ' "Fattura #3 & co.pdf" becomes "Fattura  3   co". With an empty path the title is
        ' cleared.
        If ck_titolo.Checked = True Then
            titolo_documento.Text = System.IO.Path.GetFileNameWithoutExtension(apridialog).Replace(Chr(34), " ").Replace(Chr(126), " ").Replace(Chr(63), " ").Replace("^", " ").Replace("{", " ").Replace("=", " ").Replace("!", " ").Replace("$", " ").Replace("%", " ").Replace("£", "").Replace("#", " ").Replace("&", " ").Replace("/", " ").Replace(Chr(92), " ").Replace("'", " ")
        End If
        If ck_data_dafile.Checked = True Then
            Try
                If File.Exists(apridialog) = True Then
                    Dim fileinformazioni As New IO.FileInfo(apridialog)
                    txt_data.Value = fileinformazioni.CreationTime
                End If
            Catch ex As Exception

            End Try
        End If
        ' When both options are checked this runs second, so the last-write time replaces the
        ' creation time.
        If ck_ultimamodifica.Checked = True Then
            Try
                If File.Exists(apridialog) = True Then
                    Dim fileinformazioni As New IO.FileInfo(apridialog)
                    txt_data.Value = fileinformazioni.LastWriteTime
                End If
            Catch ex As Exception

            End Try
        End If
        ' Set even when empty after a cancel, which is why the success alert checks the length.
        FileName.Text = apridialog
        If Len(FileName.Text) > 0 Then
            loading.Alert("File preso in carico correttamente.", "File Aggiornato", frmAlert.alertTypeEnum.Success)
        End If


        ' The state of salva follows the queued rows, not whether a file was just picked.
        If lista_documenti_da_salvare.Items.Count >= 1 Then
            salva.Enabled = True
        Else
            salva.Enabled = False
        End If
        disabilatasti()
    End Sub

    Private Sub bt_ins_file_Click(sender As Object, e As EventArgs) Handles bt_ins_file.Click
        importfile("tutti")
    End Sub


    Public Sub ListView1ColumnClick0(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lista_documenti_da_salvare.ColumnClick
        loading.ordina_listview(lista_documenti_da_salvare, e)
    End Sub


    Private Sub ck_titolo_CheckedChanged(sender As Object, e As EventArgs) Handles ck_titolo.CheckedChanged
        disabilatasti()
        ' Persists the choice to impostazioni.ini next to the executable, under section
        ' Inserisci_Documenti and key ck_titolo, as "True" or "False".
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Inserisci_Documenti", "ck_titolo", CStr(ck_titolo.Checked))
    End Sub

    Private Sub note_del_documento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles note_del_documento.KeyPress
        loading.controllo_inserimento(e)
    End Sub

    ''' <summary>
    ''' The title is required here only when it will not be read from the file name. The size limit
    ''' is checked before the title or path is taken.
    ''' </summary>
    Private Sub bt_zip_rar_Click(sender As Object, e As EventArgs)
        If titolo_documento.Text = "" And ck_titolo.Checked = False Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi inserire il titolo"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
        ElseIf combo_carpetta.Text = "" Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi creare una carpetta prima di inserire un articolo"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            crea_carpette.Dispose()
            crea_carpette.ShowDialog()
        Else

            If apri_zip_rar.ShowDialog() = DialogResult.OK Then
                Dim dimensionefile As Long = My.Computer.FileSystem.GetFileInfo(apri_zip_rar.FileName).Length
                Dim dimensionemassima As String = loading.dimensioni_max_zip_import.Text
                ' Bytes become KB rounded to two decimals. Stored back in a Long, the value is
                ' rounded again to a whole number, so 1,536,000 bytes gives 1500.
                dimensionefile = CStr(Math.Round(dimensionefile / 1024, 2))
                ' dimensionemassima is text, so it is converted to a number for this comparison, and a
                ' non-numeric limit throws. The limit is in KB: with "2048", a 3072 KB file is
                ' rejected.
                If dimensionefile > dimensionemassima Then
                    msg_show.Dispose()
                    msg_show.titolo.Text = "File troppo grande per poter essere importato."
                    msg_show.testo.Text = "Il file risulta di dimensioni troppo grande." + vbCrLf + vbCrLf + "Dimensioni massime per file " + dimensionemassima + " Kb" + vbCrLf + vbCrLf + "Dimensioni del file selezionato " + CStr(dimensionefile) + " Kb"
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                    Exit Sub
                Else

                    If ck_titolo.Checked = True Then
                        ' Unlike importfile, characters are removed rather than replaced with
                        ' spaces, and "/", "\" and "'" are kept.
                        titolo_documento.Text = System.IO.Path.GetFileNameWithoutExtension(apri_zip_rar.FileName).Replace(Chr(34), "").Replace(Chr(126), "").Replace(Chr(63), "").Replace("^", "").Replace("{", "").Replace("=", "").Replace("!", "").Replace("$", "").Replace("%", "").Replace("£", "").Replace("#", "").Replace("&", "")
                    End If


                    FileName.Text = apri_zip_rar.FileName

                End If
            End If
        End If

        ' Runs after a cancel or a validation message as well; only the size rejection exits
        ' before it.
        If lista_documenti_da_salvare.Items.Count >= 1 Then
            salva.Enabled = True
        Else
            salva.Enabled = False
        End If
    End Sub


    Private Sub combo_sottofascicoli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottofascicoli.SelectedIndexChanged
        ' The lowest level has nothing below it, so the empty entry only resets its own flag.
        If combo_sottofascicoli.Text = " " Then
            principale.flag_aggiungisottofascicolo_idassociato = "0"

            Exit Sub
        End If
        Dim itemsottofascicolo As ExtendComboBox

        itemsottofascicolo = combo_sottofascicoli.SelectedItem
        principale.flag_aggiungisottofascicolo_idassociato = itemsottofascicolo.Value
    End Sub

    Private Sub ButtonItem6_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub AlertClicked(ByVal alertId As Long)

    End Sub
End Class
