' Handles the toolbar and title-bar actions of the stampalista list form. Each of the four toolbar
' buttons first rebuilds the document with creadocumento, then prints, previews, exports or mails
' the stampa.pdf file kept in the folder named by loading.percorsodoc. Errors caught in these
' handlers are written to the error log together with the user name and shown in a fresh
' gestione_errore dialog. Double-clicking a list row opens a viewer form chosen from the row's
' columns, unless the row's folder has a password. The other handlers sort the list, maximise the
' form and recentre its title, move a hover marker beside the toolbar buttons, cascade the folder
' combo boxes, and set stopciclo to halt a running search.
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports Bunifu.Framework.UI
Imports Bunifu.Framework.Lib

Partial Public Class stampalista
    Inherits System.Windows.Forms.Form

    ' ------------------------------------------------------------------------------------------
    'variabili
    '---------------------------------------------------------------


    '-----------------------------------------------------------------------------------
    '------------------OPERAZIONI SULLA BARRA DEI MENU'-------------------------(INIZIO)-
    '-----------------------------------------------------------------------------------

    '----stampa----
    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles print.Click
        ' This call sits outside the Try, so an exception raised while the PDF is built is not
        ' logged or shown by this handler's error dialog.
        creadocumento()
        Try

            Dim pr As New Process()
            Dim p As New PrintDialog()
            Dim r As DialogResult = p.ShowDialog()
            ' The printer name is read whatever the dialog result, but it is only used when the
            ' user confirms with OK.
            Dim printername As String = p.PrinterSettings.PrinterName
            If (r = DialogResult.OK) Then
                Dim prc As New Process()
                prc.StartInfo.FileName = loading.percorsodoc.Text & "\stampa.pdf"
                ' The shell verb PrintTo hands printing to the application registered for .pdf
                ' files, and the quoted printer name passed as an argument selects the target
                ' printer; shell verbs need UseShellExecute set to True.
                prc.StartInfo.Verb = "PrintTo"
                prc.StartInfo.Arguments = """" & printername & """"
                prc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                prc.StartInfo.UseShellExecute = True
                prc.StartInfo.CreateNoWindow = True
                ' The process is only configured here; starting it and waiting on it are left to
                ' StampaFile.
                StampaFile(prc)
                principale.operazioneconclusa()
            End If

        Catch ex As Exception
            ' The log entry is framed by two marker lines written with False, while the user's
            ' error lines are written with True.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            ' All spaces are stripped from the stack trace before it is logged, so the trace text
            ' is compacted rather than kept verbatim.
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            ' Disposing the default form instance first means the next access creates a new one,
            ' so no text from an earlier error remains when the fields are filled.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    '----visualizza----
    Private Sub KryptonButton4_Click(sender As Object, e As EventArgs) Handles vis.Click
        creadocumento()
        Try
            ' The preview opens the same fixed path that print and export use, so it always shows
            ' the document just regenerated above.
            ApriIndirizzo(loading.percorsodoc.Text & "\stampa.pdf")
        Catch ex As Exception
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
    '----esporta----
    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles save.Click
        creadocumento()
        Try
            SaveFileDialog1.Filter = "Pdf Files (*.pdf*)|*.pdf"
            ' The suggested file name comes from principale.nomeallegatomail; after the mail
            ' button below has run, this is stampa.pdf.
            SaveFileDialog1.FileName = principale.nomeallegatomail
            If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Passing True overwrites a file that already exists at the chosen destination
                ' instead of throwing.
                File.Copy(loading.percorsodoc.Text & "\stampa.pdf", SaveFileDialog1.FileName.ToString, True)
                ''----aspetta che il file venga copiato
Aspetta:        If Not File.Exists(SaveFileDialog1.FileName.ToString) Then GoTo Aspetta
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Esportato file di stampa ", True)
                principale.operazioneconclusa()
            End If

        Catch ex As Exception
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
    '----invia mail----
    Private Sub KryptonButton3_Click(sender As Object, e As EventArgs) Handles send.Click
        creadocumento()
        Try
            ' The attachment name is set before the mail form opens, so the mail dialog gets
            ' stampa.pdf as its attachment name.
            principale.nomeallegatomail = "stampa.pdf"
            ' Disposing the default instance makes ShowDialog open a new mail form instead of
            ' reusing state from an earlier send.
            gestione_mail.Dispose()
            gestione_mail.ShowDialog()
        Catch ex As Exception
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
    '-------------------------------------------------------------------------------
    '------------------OPERAZIONI SULLA BARRA DEI MENU'------------------FINE-------
    '-------------------------------------------------------------------------------
    '********************************
    '-------ORDINA LISTVIEW---INIZIO--
    '********************************
    Public Sub ListView1ColumnClick0(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Sorting on a column-header click is left entirely to loading.ordina_listview, which
        ' receives the clicked column in e.
        Call loading.ordina_listview(ListView1, e)
    End Sub
    '********************************
    '-------ORDINA LISTVIEW----FINE--
    '********************************
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' The timer is stopped before loading, so caricacat runs once for each start of the timer
        ' rather than on every interval.
        Timer2.Stop()
        Call caricacat()
    End Sub
    '-----------------------------------------------------------------------------------
    '------------------OPERAZIONI SULLA BARRA DEL TITOLO'---------------(INIZIO)-------
    '-----------------------------------------------------------------------------------
    '-----chiudi------
    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        ' The stop flag is set before closing, so a search loop that checks stopciclo can end
        ' instead of running on against a closing form.
        stopciclo = 1
        Me.Close()
    End Sub
    Private Sub Label3_Click(sender As Object, e As EventArgs)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        ' The title is recentred with integer division: with a parent 800 wide and a title 200
        ' wide, Left = 400 - 100 = 300.
        Me.titolo_form.Left = ((Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2))

    End Sub
    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        ' Right-button double-clicks are ignored; only other buttons open a document.
        If e.Button = Windows.Forms.MouseButtons.Right Then Return
        ' Rows whose third column (index 2) reads "Eventi da ricordare" open the event viewer,
        ' which shares this form's MDI parent and is told it was opened from stampalista.
        If ListView1.SelectedItems(0).SubItems(2).Text = "Eventi da ricordare" Then
            Dim f4 As New visualizzaunevento()
            f4.MdiParent = MdiParent
            f4.page = "stampalista"
            f4.Show()
            Return
        End If
        Try
            ' Column index 11 holds the folder id. A returned password longer than one character
            ' marks the folder as protected and stops the opening, so a one-character value is
            ' treated as no password.
            If Len(principale.restituiscipasswordcarpetta(ListView1.SelectedItems(0).SubItems(11).Text)) > 1 Then
                msg_show.Dispose()
                msg_show.titolo.Text = "Protezione da Password."
                msg_show.testo.Text = "Non puoi effettuare l'operazione su documenti protetti da password"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                Return
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            ' After the error dialog closes, the handler either returns or goes on to open the
            ' viewer, depending on whether the folder id is still a key of listacarpette.
            gestione_errore.ShowDialog()
            ' Only a folder that no longer exists (a red row) has no password: its document still
            ' opens, so that it can be linked to another folder.
            If listacarpette.ContainsKey(CInt(ListView1.SelectedItems(0).SubItems(11).Text)) Then Return
        End Try
        ' Column index 8 picks the viewer: "Memo" rows open visualizzamemo, and every other row
        ' opens visualizza, each marked as opened from stampalista.
        If ListView1.SelectedItems(0).SubItems(8).Text = "Memo" Then
            Dim f3 As New visualizzamemo
            f3.MdiParent = MdiParent
            f3.page = "stampalista"
            f3.Show()
        Else
            Dim f3 As New visualizza()
            f3.MdiParent = MdiParent
            f3.page = "stampalista"
            f3.Show()
        End If
    End Sub

    Private Sub sopra_Paint(sender As Object, e As PaintEventArgs)
    End Sub
    Private Sub sopra_MouseDoubleClick(sender As Object, e As MouseEventArgs)
        If Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
        Else
            Me.WindowState = FormWindowState.Maximized
        End If
        Me.titolo_form.Left = ((Me.titolo_form.Parent.Width \ 2) - (Me.titolo_form.Width \ 2))
    End Sub

    Private Sub vis_MouseHover(sender As Object, e As EventArgs) Handles vis.MouseHover
        ' The marker panel takes the hovered button's height and sits 8 pixels to its left, so the
        ' same panel can follow whichever toolbar button is under the mouse.
        SidePanel_button.Height = vis.Height
        SidePanel_button.Left = vis.Left - 8
        SidePanel_button.Visible = True
    End Sub
    Private Sub vis_MouseLeave(sender As Object, e As EventArgs) Handles vis.MouseLeave
        SidePanel_button.Visible = False
    End Sub
    Private Sub save_MouseHover(sender As Object, e As EventArgs) Handles save.MouseHover
        SidePanel_button.Height = save.Height
        SidePanel_button.Left = save.Left - 8
        SidePanel_button.Visible = True
    End Sub
    Private Sub save_MouseLeave(sender As Object, e As EventArgs) Handles save.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub send_MouseHover(sender As Object, e As EventArgs) Handles send.MouseHover
        SidePanel_button.Height = send.Height
        SidePanel_button.Left = send.Left - 8
        SidePanel_button.Visible = True
    End Sub
    Private Sub send_MouseLeave(sender As Object, e As EventArgs) Handles send.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub print_MouseHover(sender As Object, e As EventArgs) Handles print.MouseHover
        SidePanel_button.Height = print.Height
        SidePanel_button.Left = print.Left - 8
        SidePanel_button.Visible = True
    End Sub
    Private Sub print_MouseLeave(sender As Object, e As EventArgs) Handles print.MouseLeave
        SidePanel_button.Visible = False
    End Sub

    Private Sub combo_sottocarpetta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles combo_sottocarpetta.SelectedIndexChanged
        ' The single-space entry stands for no subfolder. It resets the folder, file and subfile
        ' ids to "0" and empties and disables the dependent combo boxes, so no stale choice stays
        ' selected.
        If combo_sottocarpetta.Text = " " Then
            principale.flag_aggiungifascicolo_idassociato = "0"
            combo_fascicoli.Enabled = False
            combo_fascicoli.Items.Clear()
            principale.flag_aggiungicarpetta_idassociato = "0"
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            combo_sottofascicoli.Enabled = False
            combo_sottofascicoli.Items.Clear()
            principale.flag_aggiungisottofascicolo_idassociato = "0"
            Return
        End If
        ' Items are ExtendComboBox objects, and their Value is stored as the associated folder id
        ' before caricafascicoli is called.
        Dim selected_cat_combo_apt As inseriscidocumenti.ExtendComboBox = CType(combo_sottocarpetta.SelectedItem,
                                                                                inseriscidocumenti.ExtendComboBox)
        principale.flag_aggiungicarpetta_idassociato = selected_cat_combo_apt.Value
        '-------carica fascicoli----
        caricafascicoli()
        '-----------------------------
        If combo_fascicoli.Items.Count > 0 Then
            ' When any files were loaded, the first one is selected automatically; an empty list
            ' leaves combo_fascicoli with no selection.
            combo_fascicoli.SelectedIndex = 0
        End If
    End Sub

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_cerca.Click
        ' The search button reruns ordinevisualizzazione, which reloads the list with the current
        ' choices.
        Call ordinevisualizzazione()
    End Sub

    Private Sub bt_ferma_ricerca_Click(sender As Object, e As EventArgs) Handles bt_ferma_ricerca.Click
        ' This only raises the stop flag; the running search ends when its loop next reads
        ' stopciclo.
        stopciclo = 1
    End Sub

    Private Sub ck_vis_allegati_CheckedChanged_1(sender As Object, e As EventArgs) Handles ck_vis_allegati.CheckedChanged
    End Sub

    Private Sub ListView1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView1.SelectedIndexChanged
    End Sub


    Private Sub Timer1_Tick_1(sender As Object, e As EventArgs)
    End Sub


End Class
