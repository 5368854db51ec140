' Lets the user view and change three folders, for the database, documents and backups, kept in
' the Percorsi section of impostazioni.ini. On load the text boxes are filled from controls on the
' loading form, and three browse buttons replace them with a folder picked in a
' FolderBrowserDialog. Save checks that every folder exists before writing all three keys, while
' the reset button writes defaults under the startup folder. Both then log, call
' principale.operazioneconclusa, pause and launch principale.filechiusura with "riavvia" when that
' file exists. The borderless form is dragged through the shared trascinamento flag and the X, Y
' offsets.
Imports System.IO

Public Class percorsi_software
    ''' <summary>
    ''' Untyped, so it is compared late-bound. The value "no" makes percorso_database_FormClosed
    ''' just close the form instead of ending the application.
    ''' </summary>
    Public flagchiusura
    ''' <summary>
    ''' trascinamento is set on a left-button press and cleared on release. X and Y hold the
    ''' cursor's offset from the form's top-left corner at the press, so the grabbed point stays
    ''' under the cursor. For example, with Left 100 and the cursor at 130, X is 30; moving the
    ''' cursor to 200 puts Left at 170.
    ''' </summary>
    Private trascinamento As Boolean
    Private X, Y As Integer

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs)
        Close()
    End Sub

    Private Sub percorso_database_FormClosed(sender As Object, e As FormClosedEventArgs)
        ' Any value other than "no" falls through to the application exit below.
        If flagchiusura = "no" Then
            Me.Close()
            Exit Sub
        End If

        'viene gestita la chiusura del programma
        principale.controllochiusura = "saltacontrollo"
        Application.Exit()
    End Sub
    Private Sub Form1_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            ' The offset comes from screen coordinates in Cursor.Position rather than e.X, so the
            ' form and panel handlers compute the same offset whichever control is pressed.
            X = Windows.Forms.Cursor.Position.X - Me.Left
            Y = Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub
    ''' <summary>
    ''' The form is dragged only while trascinamento is True, that is, between a left-button press and its
    ''' release.
    ''' </summary>
    Private Sub Form1_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If trascinamento Then
            Me.Top = Windows.Forms.Cursor.Position.Y - Y
            Me.Left = Windows.Forms.Cursor.Position.X - X
        End If
    End Sub
    Private Sub Form1_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        trascinamento = False
    End Sub

    ''' <summary>
    ''' Same drag logic as the form handlers, sharing the same flag and offsets.
    ''' </summary>
    Private Sub GunaPanel1_MouseDown(sender As Object, e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True
            X = Windows.Forms.Cursor.Position.X - Me.Left
            Y = Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub GunaPanel1_MouseMove(sender As Object, e As MouseEventArgs)
        If trascinamento Then
            Me.Top = Windows.Forms.Cursor.Position.Y - Y
            Me.Left = Windows.Forms.Cursor.Position.X - X
        End If
    End Sub
    Private Sub GunaPanel1_MouseUp(sender As Object, e As MouseEventArgs)
        trascinamento = False
    End Sub

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Any exception from Hide is caught and discarded.
        Try
            Me.Hide()
        Catch ErrSub As Exception
        End Try
    End Sub

    Public page As Object
    Private Sub percorso_database_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting TopMost on and straight off brings the form in front of other windows without
        ' leaving it always on top.
        Me.TopMost = True
        Me.TopMost = False

        Me.Icon = loading.Icon

        ' Panels and hover colours use the theme colour lightened by 35 per channel.
        ' Color.FromArgb throws if a result passes 255, so each base component must be at most
        ' 220; for example, base (0, 120, 215) gives (35, 155, 250).
        Panel_button.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        KryptonButton1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        Panel2.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        ButtonX1.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        ' Strips "\fennevia.dan" so the box shows only the database folder, e.g. "C:\dati\fennevia.dan"
        ' becomes "C:\dati". Save writes this folder back as Percorso_Database. Replace is
        ' case-sensitive and removes every occurrence.
        stringadb.Text = loading.percorsodatabase.Text.Replace("\" + "fennevia" + ".dan", "")
        documenti.Text = loading.percorsodoc.Text
        backup.Text = loading.percorsoback.Text

        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)

        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent with integer division: parent width 400 and label width
        ' 120 give Left = 200 - 60 = 140.
        titolo_form.Left = (titolo_form.Parent.Width \ 2) - (titolo_form.Width \ 2)
        titolo_form.Top = (titolo_form.Parent.Height \ 2) - (titolo_form.Height \ 2)
        titolo_form.ForeColor = Color.White

    End Sub
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            ' On OK only stringadb changes; cancelling leaves the current text. Nothing reaches
            ' the ini until Save.
            Dim folder1 As New FolderBrowserDialog
            Dim result As DialogResult = folder1.ShowDialog
            If (result = DialogResult.OK) Then
                stringadb.Text = folder1.SelectedPath
            End If
        Catch ex As Exception
            ' Failures are logged as a block framed by *** lines, with every space stripped from
            ' the stack trace, and are then shown in the error dialog.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            ' Disposing the default instance first makes the next reference create a fresh
            ' gestione_errore form, so the dialog opens with only this error's text.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
    Private Sub KryptonButton2_Click(sender As Object, e As EventArgs) Handles KryptonButton2.Click
        Try
            ' Same flow as Button1_Click, for the documents folder.
            Dim folder1 As New FolderBrowserDialog
            Dim result As DialogResult = folder1.ShowDialog
            If (result = DialogResult.OK) Then
                documenti.Text = folder1.SelectedPath
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub KryptonButton3_Click(sender As Object, e As EventArgs) Handles KryptonButton3.Click
        Try
            ' Same flow as Button1_Click, for the backup folder.
            Dim folder1 As New FolderBrowserDialog
            Dim result As DialogResult = folder1.ShowDialog
            If (result = DialogResult.OK) Then
                backup.Text = folder1.SelectedPath
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Errore : " + ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Errore Trace : " + ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)

            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub KryptonButton1_Click(sender As Object, e As EventArgs) Handles KryptonButton1.Click

        ' Writes the defaults without checking that the folders exist. The database key gets the
        ' startup folder itself, with no file name, matching what Load strips, and documents and
        ' backup get subfolders of it.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Database", Application.StartupPath)
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Documenti", Application.StartupPath + "\documenti")
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Backup", Application.StartupPath + "\backup")
        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Percorsi resettati ", True)
        ' After the scrivi_ini calls, the code waits in loading.Pausa before restarting through
        ' principale.filechiusura. If that file is missing, the form simply stays open.
        principale.operazioneconclusa()
        loading.Pausa(9000)

        If System.IO.File.Exists(principale.filechiusura) Then
            Process.Start(principale.filechiusura, "riavvia")
        End If
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click

        ' The three checks run in order, and the first missing folder stops the save with its
        ' message, so the ini is written only when all three exist. An empty box fails
        ' Directory.Exists.
        If Not Directory.Exists(stringadb.Text) Then
            ' msg_show is disposed before use for the same reason as gestione_errore: the default
            ' instance is rebuilt with fresh fields.
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "La directory del database non e' stata trovata"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        If Not Directory.Exists(documenti.Text) Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "La directory dei documenti non e' stata trovata"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        If Not Directory.Exists(backup.Text) Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "La directory dei backup non e' stata trovata"
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        ' stringadb holds the folder only, since Load stripped the file name.
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Database", stringadb.Text)
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Documenti", documenti.Text)
        loading.scrivi_ini(Application.StartupPath + "\impostazioni.ini", "Percorsi", "Percorso_Backup", backup.Text)
        loading.ScriviLogErroreData("  - Utente: " + principale.label_txt_user.Text + "  " + "Salvati i nuovi percorsi ", True)
        principale.operazioneconclusa()
        loading.Pausa(9000)

        If System.IO.File.Exists(principale.filechiusura) Then
            Process.Start(principale.filechiusura, "riavvia")
        End If
    End Sub

    Private Sub Button1_MouseHover(sender As Object, e As EventArgs) Handles Button1.MouseHover
        ' The side panel takes the button's height and sits 8 pixels left of it, coloured with the
        ' unlightened theme colour. MouseLeave turns it back to silver but leaves its size and
        ' position.
        SidePanel_button.Height = Button1.Height
        SidePanel_button.Left = Button1.Left - 8
        SidePanel_button.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub
    Private Sub Button1_MouseLeave(sender As Object, e As EventArgs) Handles Button1.MouseLeave
        SidePanel_button.BackColor = Color.Silver
    End Sub

    Private Sub KryptonButton2_MouseHover(sender As Object, e As EventArgs) Handles KryptonButton2.MouseHover
        ' Same indicator behaviour for the documents button, using Panel1.
        Panel1.Height = KryptonButton2.Height
        Panel1.Left = KryptonButton2.Left - 8
        Panel1.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub
    Private Sub KryptonButton2_MouseLeave(sender As Object, e As EventArgs) Handles KryptonButton2.MouseLeave
        Panel1.BackColor = Color.Silver
    End Sub

    Private Sub KryptonButton3_MouseHover(sender As Object, e As EventArgs) Handles KryptonButton3.MouseHover
        ' Same indicator behaviour for the backup button, using Panel3.
        Panel3.Height = KryptonButton3.Height
        Panel3.Left = KryptonButton3.Left - 8
        Panel3.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
    End Sub
    Private Sub KryptonButton3_MouseLeave(sender As Object, e As EventArgs) Handles KryptonButton3.MouseLeave
        Panel3.BackColor = Color.Silver
    End Sub

End Class
