' Partial class of the main ribbon form that handles shutdown, administrator features and a few
' lookups. When the form closes it either asks for confirmation or skips the prompt, depending on
' the shared controllochiusura flag. It then runs the program at filechiusura, pauses, and exits
' the application. Other methods read settings held on the loading form to turn administrator
' panels, cloud menu entries and theme colours on or off. Two helpers query the doc table through
' ADODB for protocol numbers and years.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports DevComponents.DotNetBar
Imports DevComponents.Editors
Imports DevComponents.Tree
Imports System.Drawing.Drawing2D

Partial Public Class principale
    Inherits DevComponents.DotNetBar.RibbonForm

#Region "Alert NEWS"
    Private Sub AlertClicked(ByVal alertId As Long)
    End Sub
#End Region


    ''' <summary>
    ''' Returns the zero-based position of testo inside stringa, or -1 when it is absent. For
    ''' example, ("ab", "xxab") gives 2. An empty testo gives 0. The return type is untyped, so
    ''' callers receive the Integer boxed as Object.
    ''' </summary>
    Public Function ricercastringa(ByVal testo As String, ByVal stringa As String)
        Dim pos As Integer = stringa.IndexOf(testo) 'cerco il testo

        Return pos
    End Function
    ''' <summary>
    ''' Acts only when amministratore is "Programmatore" or "Partner"; any other value leaves every
    ''' control untouched. Both roles show the unprotect buttons on three forms and reset
    ''' Verifica_Installazione to "0" in impostazioni.ini.
    ''' </summary>
    Public Sub attiva_admin()
        If amministratore = "Programmatore" Then

            sproteggi_doc.Visible = True
            visualizza_sottocarpette.sproteggi_doc.Visible = True
            visualizza_fascicoli.sproteggi_doc.Visible = True
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "Verifica_Installazione", "0")
            ' Only the Programmatore role gets this copy of the SMTP and update settings from
            ' loading into the settings form, plus the admin panel.
            impostazioni.smtp.Text = loading.smtp.Text
            impostazioni.smtp_user.Text = loading.smtp_user.Text
            impostazioni.smtp_psw.Text = loading.smtp_psw.Text
            impostazioni.smtp_porta.Text = loading.smtp_porta.Text
            impostazioni.smtp_enabledssl.Items.Add("True")
            impostazioni.smtp_enabledssl.Items.Add("False")
            impostazioni.smtp_enabledssl.Text = loading.smtp_EnableSsl.Text
            impostazioni.percorsoupdate.Text = loading.percorsoupdate.Text
            impostazioni.percorsoversione.Text = loading.percorsoversione.Text
            impostazioni.controlloaggok.Text = loading.controlloaggok.Text
            impostazioni.reportupdate.Text = loading.reportupdate.Text

            impostazioni.Admin.Visible = True
            impostazioni.Bt_admin.Visible = True
            'db_sql
            If loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Percorsi", "db_sql") = 1 Then
                impostazioni.ck_db_sql.Checked = True
            Else
                impostazioni.ck_db_sql.Checked = False
            End If

            ' update.dll is read as an INI file here, and its Blocco key drives the update-lock
            ' checkbox.
            If loading.leggi_ini(Application.StartupPath & "\update.dll", "Percorsi", "Blocco") = True Then
                impostazioni.bloccaupdate.Checked = True
            Else
                impostazioni.bloccaupdate.Checked = False
            End If

            impostazioni.bt_partner.Visible = True
            impostazioni.Panel_partner.Visible = True
            ' The partner panel is shown before loadpartner runs, in both branches.
            impostazioni.loadpartner()

        ElseIf amministratore = "Partner" Then
            sproteggi_doc.Visible = True
            visualizza_sottocarpette.sproteggi_doc.Visible = True
            visualizza_fascicoli.sproteggi_doc.Visible = True
            loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "Verifica_Installazione", "0")
            impostazioni.bt_partner.Visible = True
            impostazioni.Panel_partner.Visible = True
            impostazioni.loadpartner()

        End If
    End Sub

    ''' <summary>
    ''' Two paths lead to shutdown. When controllochiusura is anything other than "saltacontrollo",
    ''' a Yes/No/Backup prompt is shown first. When it is "saltacontrollo", the prompt is skipped
    ''' and the external program may be started with the "riavvia" argument.
    ''' </summary>
    Private Sub principale_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not controllochiusura = "saltacontrollo" Then
            ' Disposing the default instance makes the next reference build a fresh dialog, so
            ' flags such as si and no from an earlier showing are not carried over.
            msg_show.Dispose()
            msg_show.titolo.Text = "Chiusura del programma."
            msg_show.testo.Text = "Sicuro di voler chiudere il programma ed uscire da <b>Fennevia</b>?"
            msg_show.icona = "interrogativo"
            msg_show.bt_Si.Visible = True
            msg_show.bt_no.Visible = True
            msg_show.bt_annulla.Visible = False
            msg_show.bt_backup.Visible = True
            msg_show.bt_ok.Visible = False
            msg_show.ShowDialog()

            ' Answering No cancels the close. If neither si nor no is set and the flag is
            ' unchanged, the form closes normally without running filechiusura.
            If msg_show.no = 1 Then
                e.Cancel = True
            End If
            ' "Backup e Chiudi" chiude principale dal dialogo: Mono non rilancia questa FormClosing già in corso, la chiusura segue qui.
            If msg_show.si = 1 Or (controllochiusura = "saltacontrollo" And Not IsDisposed) Then
                loading.Pausa(9000)
                ' When the file at filechiusura is missing, the user is told to exclude the folder
                ' from antivirus. The program folder is then opened so Update.exe can be run by
                ' hand.
                If File.Exists(filechiusura) Then
                    System.Diagnostics.Process.Start(filechiusura)
                Else
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Problemi sulla chiusura del programma."
                    msg_show.testo.Text = "Ho riscontrato un problema sulla chiusura del programma, si consiglia di forzare nuovamento l'ultimo aggiornamento aggiugendo la cartella del programma tra le sclusioni dell'antivirus." & vbLf & vbLf & "Per lanciare nuovamento l'aggiornamento dai ok e lancia il file 'Update.exe' presente nella cartella che si aprira' al termine." & vbLf & vbLf & "Ricordati che prima di proseguire devi escludere la cartella dal controllo Antivurs."
                    msg_show.icona = "interrogativo"
                    msg_show.bt_Si.Visible = False
                    msg_show.bt_no.Visible = False
                    msg_show.bt_annulla.Visible = False
                    msg_show.bt_backup.Visible = False
                    msg_show.bt_ok.Visible = True
                    msg_show.ShowDialog()

                    ApriIndirizzo(Application.StartupPath)
                End If
                ' Any exception from hiding, disposing or exiting is swallowed, so shutdown never
                ' surfaces an error here.
                Try

                    loading.Pausa(90000)
                    Me.Hide()
                    Me.Dispose()
                    Application.Exit()
                Catch ex As Exception
                End Try

            End If

        Else ' salta controllo
            loading.Pausa(9000)
            If File.Exists(filechiusura) Then
                ' The "riavvia" argument is passed only when forzariavvioarkiv is exactly "si".
                If forzariavvioarkiv = "si" Then
                    System.Diagnostics.Process.Start(filechiusura, "riavvia")
                Else
                    System.Diagnostics.Process.Start(filechiusura)
                End If

            Else
                msg_show.Dispose()
                msg_show.titolo.Text = "Problemi sulla chiusura del programma."
                msg_show.testo.Text = "Ho riscontrato un problema sulla chiusura del programma, si consiglia di forzare nuovamento l'ultimo aggiornamento aggiugendo la cartella del programma tra le sclusioni dell'antivirus." & vbLf & vbLf & "Per lanciare nuovamento l'aggiornamento dai ok e lancia il file 'Update.exe' presente nella cartella che si aprira' al termine." & vbLf & vbLf & "Ricordati che prima di proseguire devi escludere la cartella dal controllo Antivurs."
                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = False
                msg_show.bt_no.Visible = False
                msg_show.bt_annulla.Visible = False
                msg_show.bt_backup.Visible = False
                msg_show.bt_ok.Visible = True
                msg_show.ShowDialog()

                ApriIndirizzo(Application.StartupPath)
            End If

            loading.Pausa(9000)
            Try

                loading.Pausa(90000)
                Me.Hide()
                Me.Dispose()
                Application.Exit()
            Catch ex As Exception
            End Try
        End If
    End Sub


    ''' <summary>
    ''' F1 recreates the settings dialog, puts its main table in front, and shows it modally.
    ''' Handled stops further processing of the key.
    ''' </summary>
    Private Sub principale_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyValue
            Case Keys.F1
                e.Handled = True
                impostazioni.Dispose()
                impostazioni.tabella_principale.BringToFront()
                impostazioni.ShowDialog()

        End Select
    End Sub








    ''' <summary>
    ''' Each cloud provider's two menu items and toolbar button are enabled only when the matching
    ''' folder path stored on loading exists on disk. The check is repeated on every call, so it can
    ''' follow path changes.
    ''' </summary>
    Public Sub verificacloud()

        If Directory.Exists(loading.percorsodropbox.Text) = False Then
            condividisuDropBoxToolStripMenuItem.Enabled = False
            DropBoxToolStripMenuItem.Enabled = False
            bt_drop_cloud.Enabled = False
        Else
            condividisuDropBoxToolStripMenuItem.Enabled = True
            DropBoxToolStripMenuItem.Enabled = True
            bt_drop_cloud.Enabled = True
        End If

        If Directory.Exists(loading.percorso_onedrive.Text) = False Then
            OneDriveToolStripMenuItem.Enabled = False
            OneDriveToolStripMenuItem1.Enabled = False
            bt_onedrive_cloud.Enabled = False
        Else
            OneDriveToolStripMenuItem.Enabled = True
            OneDriveToolStripMenuItem1.Enabled = True
            bt_onedrive_cloud.Enabled = True
        End If


        If Directory.Exists(loading.percorso_googledrive.Text) = False Then
            GoogleDriveToolStripMenuItem.Enabled = False
            GoogleDriveToolStripMenuItem1.Enabled = False
            bt_googledrive_cloud.Enabled = False
        Else
            GoogleDriveToolStripMenuItem.Enabled = True
            GoogleDriveToolStripMenuItem1.Enabled = True
            bt_googledrive_cloud.Enabled = True
        End If

        If Directory.Exists(loading.percorso_personalizzato.Text) = False Or loading.percorso_personalizzato.Text = "" Then
            CloudPersonalizzatoToolStripMenuItem.Enabled = False
            CloudPersonalizzatoToolStripMenuItem1.Enabled = False
            bt_personalizzato_cloud.Enabled = False
        Else
            CloudPersonalizzatoToolStripMenuItem.Enabled = True
            CloudPersonalizzatoToolStripMenuItem1.Enabled = True
            bt_personalizzato_cloud.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' The indicator colour is the base colour shifted by 65 on each channel. For example, (40, 60,
    ''' 80) becomes (105, 125, 145). Color.FromArgb accepts only 0–255, so each base component must
    ''' be at most 190.
    ''' </summary>
    Public Sub coloreform()

        bar1.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        cercaper.IndicatorColor = Color.FromArgb(loading.coloreuno + 65, loading.coloredue + 65, loading.coloretre + 65)
        cercaper.ForeColor = Color.Silver
        nomecarpetta.BackColor = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

    End Sub

    ''' <summary>
    ''' Adding &amp;H20000, the Win32 CS_DROPSHADOW class style, gives the window a drop shadow.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H20000
            Return cp
        End Get
    End Property


#Region "info ritorna"

    ''' <summary>
    ''' Takes the highest numeroprotocollo recorded for the given year and returns the next one. If
    ''' 41 is the top number for 2023, the result is 42; a year with no rows yields 1.
    ''' </summary>
    Public Function ritornaultimonumeroprograssivoprotocollo(anno As Integer)
        Dim ritorna As Integer = 0
        Dim ConnSalva As New ADODB.Connection
        Dim RS As New ADODB.Recordset
        Try

            ConnSalva.ConnectionString = loading.stringa_connect_db
            ConnSalva.Open()
            ' A keyset cursor is used so RecordCount reports the real row count; a forward-only
            ' cursor would report -1.
            RS.Open("Select TOP 1 * From doc where annoprotocollo =" & anno & " ORDER BY numeroprotocollo DESC", ConnSalva, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            If RS.RecordCount >= 1 Then
                ritorna = CInt(RS.Fields("numeroprotocollo").Value.ToString()) + 1
            Else
                ritorna = 1
            End If
            RS.Close()
            ConnSalva.Close()
        Catch ex As Exception
            ' On failure the error is written to the log and shown in the error dialog, and the
            ' function returns 0.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        Finally
            ' These run on both success and failure; the state checks prevent a second Close on
            ' objects already closed.
            If RS.State <> ADODB.ObjectStateEnum.adStateClosed Then RS.Close()
            If ConnSalva.State <> ADODB.ObjectStateEnum.adStateClosed Then ConnSalva.Close()
        End Try

        Return ritorna
    End Function

    ''' <summary>
    ''' Returns the annoprotocollo of the doc row with this id. When no row matches or any error
    ''' occurs, the failure is swallowed and the Integer default of 0 is returned.
    ''' </summary>
    Public Function ritornaannoprotocollo(id As Integer)

        Dim ritorna As Integer
        Dim ConnSalva As New ADODB.Connection
        Dim RS As New ADODB.Recordset
        Try
            ConnSalva.ConnectionString = loading.stringa_connect_db
            ConnSalva.Open()
            RS.Open("Select * From doc where id =" & id, ConnSalva, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            Try
                ' The inner Try catches the error raised when reading a field on an empty
                ' recordset. The string value is converted implicitly to Integer.
                ritorna = RS.Fields("annoprotocollo").Value.ToString()
            Catch ex As Exception
            End Try
            RS.Close()
            ConnSalva.Close()
        Catch ex As Exception
        Finally
            If RS.State <> ADODB.ObjectStateEnum.adStateClosed Then RS.Close()
            If ConnSalva.State <> ADODB.ObjectStateEnum.adStateClosed Then ConnSalva.Close()
        End Try

        Return ritorna

    End Function

#End Region

End Class
