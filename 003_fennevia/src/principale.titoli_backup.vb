' Wires the main ribbon form's buttons, context-menu items and option checkboxes to their actions.
' Many handlers dispose a default form instance and reopen it as a dialog. Others start helper
' executables from the application folder and first log the user's action through
' loading.ScriviLogErroreData. Shared state lives in the loading module (the impostazioni.ini
' settings file, document and backup paths) and in form fields such as ordinaper, ordinaper1 and
' nomeallegatomail, which are set here before visualizzadocumenti or gestione_mail run. The memo
' export path removes old PDFs and has visualizzamemo produce a PDF. It then moves that PDF into
' the document folder under a name built from the document id, protocol and time, and hands it to
' the mail dialog.
Imports System.Data.OleDb
Imports System.Windows.Forms.ListView
Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

	Private Sub ButtonItem60_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem60.Click
        ' Disposing a VB default form instance makes the next reference create a fresh one, so the
        ' dialog opens without controls or fields left over from an earlier use.
        riorganizza_documenti.Dispose()
        riorganizza_documenti.ShowDialog()
    End Sub

    ''' <summary>
    ''' The seven ck_titolo handlers act as one exclusive choice. Each unchecks the other six and
    ''' stores its own number, 1 to 7, in the settings file and in memory.
    ''' </summary>
    Private Sub ck_titolo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo1.Click
        ck_titolo2.Checked = False
        ck_titolo3.Checked = False
        ck_titolo4.Checked = False
        ck_titolo5.Checked = False
        ck_titolo6.Checked = False
        ck_titolo7.Checked = False

        ' The value is written to section "generale", key "visulizzatitolodeidocumenti", of
        ' impostazioni.ini in the startup folder, so the choice survives a restart. The next line
        ' keeps the running value in step.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 1)
        loading.visulizzatitolodeidocumenti = 1

    End Sub
    Private Sub ck_titolo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo2.Click
        ck_titolo1.Checked = False
        ck_titolo3.Checked = False
        ck_titolo4.Checked = False
        ck_titolo5.Checked = False
        ck_titolo6.Checked = False
        ck_titolo7.Checked = False

        ' Same persistence as option 1, with value 2. The ini file and the in-memory field must
        ' always be given the same number.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 2)
        loading.visulizzatitolodeidocumenti = 2

    End Sub
    Private Sub ck_titolo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo3.Click
        ck_titolo1.Checked = False
        ck_titolo2.Checked = False
        ck_titolo4.Checked = False
        ck_titolo5.Checked = False
        ck_titolo6.Checked = False
        ck_titolo7.Checked = False

        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 3)
        loading.visulizzatitolodeidocumenti = 3

    End Sub
    Private Sub ck_titolo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo4.Click
        ck_titolo1.Checked = False
        ck_titolo2.Checked = False
        ck_titolo3.Checked = False
        ck_titolo5.Checked = False
        ck_titolo6.Checked = False
        ck_titolo7.Checked = False
        ' Option 4 persists 4, both to the ini key and to loading.visulizzatitolodeidocumenti.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 4)
        loading.visulizzatitolodeidocumenti = 4

    End Sub
    Private Sub ck_titolo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo5.Click
        ck_titolo1.Checked = False
        ck_titolo2.Checked = False
        ck_titolo3.Checked = False
        ck_titolo4.Checked = False
        ck_titolo6.Checked = False
        ck_titolo7.Checked = False
        ' Option 5 persists 5 the same way.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 5)
        loading.visulizzatitolodeidocumenti = 5
    End Sub

    Private Sub ck_titolo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo6.Click
        ck_titolo1.Checked = False
        ck_titolo2.Checked = False
        ck_titolo3.Checked = False
        ck_titolo4.Checked = False
        ck_titolo5.Checked = False
        ck_titolo7.Checked = False

        ' Option 6 persists 6 the same way.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 6)
        loading.visulizzatitolodeidocumenti = 6

    End Sub
    Private Sub ck_titolo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ck_titolo7.Click
        ck_titolo1.Checked = False
        ck_titolo2.Checked = False
        ck_titolo3.Checked = False
        ck_titolo4.Checked = False
        ck_titolo5.Checked = False
        ck_titolo6.Checked = False

        ' Option 7 persists 7, the highest value any of these handlers writes.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visulizzatitolodeidocumenti", 7)
        loading.visulizzatitolodeidocumenti = 7

    End Sub
    Private Sub ButtonItem63_Click_3(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem63.Click
        organigramma.Dispose()
        ' Unlike most handlers here, organigramma opens modeless with Show, so the main form stays
        ' usable while it is open.
        organigramma.Show()
    End Sub

    Private Sub BunifuTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
  

    Private Sub BunifuTextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BunifuTextBox1.TextChanged

    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        inseriscidocumenti.Dispose()
        ' The flag is set after Dispose on purpose. Setting it before would put it on the instance
        ' that is about to be thrown away, and the new dialog would not see it.
        inseriscidocumenti.avvia_drag_aperturaform = "1"
        loading.Pausa(9000)
        inseriscidocumenti.ShowDialog()

    End Sub

    Private Sub EffettuaBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffettuaBackupToolStripMenuItem.Click
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Avviato Backup Manuale ", True)
        ' Starts the manual backup program from the application folder and returns at once,
        ' without waiting for it to finish.
        Process.Start(IO.Path.Combine(Application.StartupPath, "backup_manuale.exe"))

    End Sub

    Private Sub RipristinaBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaBackupToolStripMenuItem.Click
        ' Glass styling is turned off before anything in this handler can raise a message box
        ' through segnala_errore.
        DevComponents.DotNetBar.MessageBoxEx.EnableGlass = False
        Try
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Avviato modulo ripristino backup ", True)
            ' The restore program gets loading.id_installazione as its only command-line argument.
            ' A failure to start it is passed to segnala_errore rather than left to propagate.
            Process.Start(IO.Path.Combine(Application.StartupPath, "ripristinabackup.exe"), loading.id_installazione)
            loading.Pausa(9000)

        Catch ex As Exception
            segnala_errore(ex)
        End Try
    End Sub

    Private Sub ButtonItem58_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs)
        verifica_categorie_mancanti.Dispose()
        verifica_categorie_mancanti.ShowDialog()
    End Sub

    Private Sub ButtonItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_web.Click
        ' When partner mode is on, the partner's own web address is opened. Otherwise a fixed
        ' default site is used.
        If loading.attivapartner = True Then
            ApriIndirizzo(loading.partner_sitoweb)

        Else
            ApriIndirizzo("https://www.software-documenti.example")
        End If

    End Sub

    Private Sub Combo_visu_categorie_carpette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles combo_visu_categorie_carpette.Click
        ' Only the two exact combo texts are acted on, and any other text does nothing. The stored
        ' value runs opposite to the wording: "Visualizza…" stores 0 and "Non visualizza…" stores
        ' 1. The value goes both to the loading field and to the ini key "visualizzacat_carpette",
        ' and then the list is refreshed.
        If combo_visu_categorie_carpette.Text = "Visualizza carpette divise per categoria" Then
            loading.vis_categorie_carpette.Text = 0
            loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visualizzacat_carpette", 0)
            visualizzadocumenti()

        ElseIf combo_visu_categorie_carpette.Text = "Non visualizza carpette divise per categoria" Then
            loading.vis_categorie_carpette.Text = 1
            loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "generale", "visualizzacat_carpette", 1)
            visualizzadocumenti()
        End If
    End Sub

    Private Sub ConvertiInSottocarpettaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConvertiInSottocarpettaToolStripMenuItem.Click
   

        ' A folder is treated as locked when column 2 of the first selected row holds more than
        ' one character and controllopassword does not match column 1. For example, with column 2
        ' "ab" and no matching password, the unlock dialog opens instead of the conversion. A
        ' single-character or empty column 2 goes straight to the conversion dialog.
        If Len(ListView1.SelectedItems(0).SubItems(2).Text) > 1 And Not controllopassword = ListView1.SelectedItems(0).SubItems(1).Text Then
			password_carpetta.Dispose()
			' The page value tells the password dialog which action it is serving. Like the other
			' settings here, it is assigned after Dispose so the new instance receives it.
			password_carpetta.page = "sbloccacarpetta"
			password_carpetta.ShowDialog()
		Else

            converti_carpetta_in_sottocarpetta.Dispose()
            converti_carpetta_in_sottocarpetta.ShowDialog()
        End If
	End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        converti_sottocarpetta_in_carpetta.Dispose()
        converti_sottocarpetta_in_carpetta.ShowDialog()

    End Sub


    Private Sub ribbonTabItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RibbonTabItem3.Click

    End Sub

    Private Sub StampaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaToolStripMenuItem.Click
       
        visualizzamemo.Dispose()
        ' The memo viewer is given its caller and the "stampa" mode before it is shown, because
        ' the fresh instance has no state until these are set.
        visualizzamemo.page = "principale."
        visualizzamemo.estraiunastampa = "stampa"
        visualizzamemo.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim pd As New PrintDialog()
            ' The printer name is read from the dialog's settings right after it closes, and the
            ' print job only runs when the result is OK.
            Dim DialRes As DialogResult = pd.ShowDialog()
            Dim NomeStampante As String = pd.PrinterSettings.PrinterName
            If DialRes = DialogResult.OK Then
                Dim ps As New Process()
                ' The file path is the document folder plus the file name in column 1 of the first
                ' selected row. The shell "PrintTo" verb sends it to the quoted printer name using
                ' the file's associated program, in a hidden window.
                ps.StartInfo.FileName = loading.percorsodoc.Text & "\" & ListView1.SelectedItems(0).SubItems(1).Text
                ps.StartInfo.Verb = "PrintTo"
                ps.StartInfo.Arguments = ControlChars.Quote & NomeStampante & ControlChars.Quote
                ps.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                ps.StartInfo.UseShellExecute = True
                ps.StartInfo.CreateNoWindow = True
                StampaFile(ps)
            End If
            ' The print is logged and operazioneconclusa is called after the If, so both happen
            ' whether or not a job was sent.
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Documento '" & ListView1.SelectedItems(0).SubItems(1).Text & "' stampato ", True)

            operazioneconclusa()
        Catch ex As Exception
            ' The error block used across this file writes a "***" line, the message, the stack
            ' trace with every space removed, and another "***" line. It then shows the same
            ' message and trace in gestione_errore.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
			gestione_errore.Dispose()
			gestione_errore.testo.Text = ex.Message
			gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub


    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
		Dim nomefilememo As String
		Dim nomefinale As Object

		Try

            ' Leftover stampa.pdf and temp\memo.pdf are sent to the Recycle Bin before a new memo
            ' is produced. Any failure here, including a cancel raised by ThrowException, is
            ' swallowed by the empty Catch so the export continues.
            If System.IO.File.Exists(loading.percorsodoc.Text & "\stampa.pdf") = True Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\stampa.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
            If System.IO.File.Exists(loading.percorsodoc.Text & "\temp\memo.pdf") = True Then
                My.Computer.FileSystem.DeleteFile(loading.percorsodoc.Text & "\temp\memo.pdf", Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
            End If
        Catch ex As Exception

        End Try

        nomeallegatomail = ListView1.SelectedItems(0).SubItems(1).Text

        visualizzamemo.Dispose()
		visualizzamemo.page = "principale."
		' The viewer is shown modeless so that creahtml can run on the open instance while this
		' method goes on.
		visualizzamemo.Show()
		gestione_mail.Dispose()
		' Slashes and colons in the current time text are replaced by underscores, because they
		' cannot appear in a Windows file name. A time such as "d/m/y h:m:s" becomes "d_m_y
		' h_m_s".
		nomefilememo = "memo_stampa_" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"

		visualizzamemo.creahtml(nomefilememo)

		loading.Pausa(9000)
        ' The final name joins the document id from column 3, its protocol number and protocol
        ' year, and the cleaned time. For id 42 and protocol 7, it becomes
        ' "memo_id_42-proto_7_<year>-<time>.pdf".
        nomefinale = "memo_id_" & ListView1.SelectedItems(0).SubItems(3).Text & "-proto_" & ritornanumeroprotocollo(ListView1.SelectedItems(0).SubItems(3).Text) & "_" & ritornaannoprotocollo(ListView1.SelectedItems(0).SubItems(3).Text) & "-" & Now.ToString.Replace("/", "_").Replace(":", "_") & ".pdf"

        gestione_mail.Dispose()
		' creahtml has already reported a failed PDF: there is nothing to send.
		visualizzamemo.Close()
		If Not System.IO.File.Exists(loading.percorsodoc.Text & "\temp\" & nomefilememo & ".pdf") Then Return
		Try
            ' A failed move is logged and ends the export; otherwise the loop that follows waits
            ' for the target file.
            System.IO.File.Move(loading.percorsodoc.Text & "\temp\" & nomefilememo & ".pdf", loading.percorsodoc.Text & "\" & nomefinale)
        Catch ex As Exception
            segnala_errore(ex)
            Return
		End Try
		' This loop spins on the calling thread, with no delay or time limit, until the moved file
		' is visible at its target path.
		Do While Not System.IO.File.Exists(loading.percorsodoc.Text & "\" & nomefinale)

        Loop

        nomeallegatomail = nomefinale
        ' The mail dialog gets the subject from column 5, the document id from column 3 and the
        ' body from the notes returned by ritornanotefile. gestione_mail was disposed just above,
        ' so these values land on a fresh instance.
        gestione_mail.oggetto = ListView1.SelectedItems(0).SubItems(5).Text
        gestione_mail.iddi = ListView1.SelectedItems(0).SubItems(3).Text
        gestione_mail.testo.Text = ritornanotefile(ListView1.SelectedItems(0).SubItems(3).Text)
        gestione_mail.ShowDialog()
    End Sub

    Private Sub AggiungiUnaMemoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggiungiUnaMemoToolStripMenuItem.Click

        inseriscimemo.Dispose()
        inseriscimemo.page = "principale"
        inseriscimemo.pagecontrollosottocarpetta = "principale"
        inseriscimemo.ShowDialog()

    End Sub

    Private Sub KryptonLabel8_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub ordina_data_da_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ordina_data_da.KeyUp
        ' The sort field is mapped from the combo index: 0 gives "descrizione", 1 gives "data" and
        ' 2 gives "datascadenza". Any other index keeps the previous value of ordinaper.
        If ordinamento.SelectedIndex = 0 Then
            ordinaper = "descrizione"

        End If
        If ordinamento.SelectedIndex = 1 Then

            ordinaper = "data"

        End If
        If ordinamento.SelectedIndex = 2 Then
            ordinaper = "datascadenza"
        End If

        ' Index 0 gives ascending and 1 gives descending. Any other index keeps the previous value
        ' of ordinaper1, and the list is then reloaded on every key release in the start-date
        ' field.
        If ordinamento1.SelectedIndex = 0 Then

            ordinaper1 = "Asc"
        End If
        If ordinamento1.SelectedIndex = 1 Then

            ordinaper1 = "Desc"

        End If

        visualizzadocumenti()
    End Sub

    Private Sub ordina_data_a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ordina_data_a.KeyUp
        ' This repeats the end-date field's mapping: fields 0 "descrizione", 1 "data", 2
        ' "datascadenza", directions 0 "Asc", 1 "Desc". The two handlers must be kept in step.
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

    Private Sub ButtonItem56_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        impostazioni.Dispose()
        ' The settings dialog's main table is brought to the front before the dialog is shown, so
        ' it opens on that page.
        impostazioni.tabella_principale.BringToFront()

        impostazioni.ShowDialog()

    End Sub


    Private Sub backdoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_backdoc.Click
        loading.ScriviLogErroreData("  - Utente:   " & label_txt_user.Text & "  Avviato Backup Manuale ", True)
       
        ' The automatic-backup program is started with the argument "manuale", which sets it apart
        ' from its scheduled runs.
        Process.Start(IO.Path.Combine(Application.StartupPath, "autobackup.exe"), "manuale")

    End Sub

    Private Sub ButtonItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      
    End Sub

    Private Sub ButtonItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_esporta_importa.Click
        Try
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Avviato esporta archivi e documenti ", True)
            ' The export program is started with a fixed command-line argument. A failure is only
            ' logged here and not shown to the user.
            Process.Start(IO.Path.Combine(Application.StartupPath, "esporta.exe"), "PASSWORD_ESPORTA")
            loading.Pausa(9000)

        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    Private Sub Del_all_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_Del_all_back.Click
        msg_show.Dispose()
		msg_show.titolo.Text = "Elimina tutti i backup."
		msg_show.testo.Text = "Sicuro di voler eliminare tutti i backup presenti nella cartella ?!?"
		msg_show.icona = "interrogativo"
		msg_show.bt_Si.Visible = True
		msg_show.bt_no.Visible = True
		msg_show.bt_annulla.Visible = True
		msg_show.bt_annulla.Enabled = True
		msg_show.bt_ok.Visible = False
		msg_show.ShowDialog()
		' The confirmation dialog reports through its si and no flags. Cancel sets neither, so it
		' falls past both checks and nothing is deleted.
		If msg_show.no = 1 Then
			Return
		End If
		If msg_show.si = 1 Then
			attendere.Show()
			Try
				' Only files directly inside the backup folder are deleted, and subfolders are
				' left alone. Because the loop sits inside the Try, the first file that cannot be
				' deleted stops the loop, and the files after it remain.
				Dim dir As New System.IO.DirectoryInfo(loading.percorsoback.Text)
				Dim files() As System.IO.FileInfo = dir.GetFiles
				For Each f As System.IO.FileInfo In files
					f.Delete()
				Next

			Catch ex As Exception
				loading.ScriviLogErroreData("  ***  ", False)
				loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
				loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
				loading.ScriviLogErroreData("  ***  ", False)
				gestione_errore.Dispose()
				gestione_errore.testo.Text = ex.Message
				gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
				gestione_errore.ShowDialog()
			Finally
				' The Finally block always closes the wait window and signals completion, even
				' when an error was reported.
				attendere.Close()
				operazioneconclusa()
			End Try

		End If
	End Sub

	Private Sub bt_attiva1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_attiva1.Click
		attiva.Dispose()
		attiva.ShowDialog()
	End Sub

	Private Sub ButtonItem69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_about.Click
		about.Dispose()
		about.ShowDialog()
	End Sub

	Private Sub ButtonItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem12.Click
		about.Dispose()
		about.ShowDialog()
	End Sub

	Private Sub ButtonItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem11.Click
		percorsi_software.Dispose()
		' flagchiusura is set to "no" before the paths dialog is shown.
		percorsi_software.flagchiusura = "no"
		percorsi_software.ShowDialog()
	End Sub

	Private Sub bt_rubrica_mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		rubrica_telefonica.Dispose()
		rubrica_telefonica.page = "principale."
		rubrica_telefonica.ShowDialog()

	End Sub

	Private Sub bt_email_inviate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		gestione_mail.Dispose()
		' The mail dialog is opened with "vuota.pdf" as the attachment name, on tab index 1, with
		' SuperTabItem5 disabled.
		nomeallegatomail = "vuota.pdf"
		gestione_mail.tabella.SelectedTabIndex = 1
		gestione_mail.SuperTabItem5.Enabled = False
		gestione_mail.ShowDialog()
	End Sub

	Private Sub bt_add_memo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_add_memo.Click
		inseriscimemo.Dispose()
		inseriscimemo.ShowDialog()
	End Sub

	Private Sub bt_add_sottocarpette_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		crea_sottocarpetta.Dispose()
		crea_sottocarpetta.ShowDialog()

	End Sub

	Private Sub ButtonItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem9.Click
        stampalista.Dispose()
		stampalista.ShowDialog()
	End Sub

	Private Sub bt_impost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_impost.Click
		impostazioni.Dispose()
		' The same three steps as the other settings handlers: reset the instance, bring the main
		' table to the front, then show it as a dialog.
		impostazioni.tabella_principale.BringToFront()
		impostazioni.ShowDialog()
	End Sub

    Private Sub ButtonItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem13.Click
        impostazioni.Dispose()
        impostazioni.tabella_principale.BringToFront()

        impostazioni.ShowDialog()
    End Sub

    Private Sub ButtonItem67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem62.Click
        ' Application.Exit closes every open form of the program, not just this one.
        System.Windows.Forms.Application.Exit()

    End Sub

    Private Sub ButtonItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem68.Click
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  App aggiornamento avviata ", True)
        ' The updater is started from the application folder and runs on its own. ButtonItem10
        ' starts the same program.
        Process.Start(IO.Path.Combine(Application.StartupPath, "aggiorna.exe"))

    End Sub
    Private Sub ButtonItem63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonItem10.Click
        loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  App aggiornamento avviata ", True)
        Process.Start(IO.Path.Combine(Application.StartupPath, "aggiorna.exe"))

    End Sub

    Private Sub button_log_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_log.Click
        gestione_log.Dispose()
        gestione_log.ShowDialog()
    End Sub

    Private Sub ButtonItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        crea_fascicolo.Dispose()
        crea_fascicolo.ShowDialog()
    End Sub

    Private Sub CreaFascicoloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaFascicoloToolStripMenuItem.Click
        crea_fascicolo.Dispose()
        ' loading.Pausa is called with 900 between disposing crea_fascicolo and assigning its page
        ' value.
        loading.Pausa(900)
        ' The page value "crea_fascicoli_listview" is assigned to the fresh crea_fascicolo
        ' instance just before it is shown.
        crea_fascicolo.page = "crea_fascicoli_listview"
        crea_fascicolo.ShowDialog()

    End Sub

    Private Sub ribbonControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ribbonControl1.Click

    End Sub
End Class
