Imports ADODB

Public Class posta_in_uscita
    ' Il server di posta in uscita è la riga id=1 di parametri_posta_uscita (host, nome_utente e
    ' passw cifrati con loading.Crypt, come li legge loading.passi_avvio.vb al passo 8). Le due parti della
    ' firma non hanno una colonna nella tabella: stanno in impostazioni.ini, sezione
    ' [Gestione email], con gli a capo scritti come <br>.
    Private Const sezione_firma As String = "Gestione email"

    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Load and save both use this path, so the signature is read from the same file it was written
    ''' to, in the executable's folder.
    ''' </summary>
    Private Function file_ini() As String
        Return Application.StartupPath & "\impostazioni.ini"
    End Function

    ''' <summary>
    ''' Turns Nothing and DBNull into an empty string, so Decrypt and the text boxes never receive a
    ''' null.
    ''' </summary>
    Private Shared Function testo_campo(ByVal valore As Object) As String
        If valore Is Nothing OrElse IsDBNull(valore) Then Return ""
        Return valore.ToString
    End Function

    ''' <summary>
    ''' CBool on the text accepts True or False in any letter case, and also numeric text, where any
    ''' nonzero number is True. So "-1" gives True and "0" gives False. Null gives False, and empty
    ''' or other text makes CBool throw, which also ends as False.
    ''' </summary>
    Private Shared Function vero(ByVal valore As Object) As Boolean
        Try
            If valore Is Nothing OrElse IsDBNull(valore) Then Return False
            Return CBool(valore.ToString)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' If row id=1 does not exist, the fields stay empty and unchecked. bt_salva_Click later
    ''' creates the row.
    ''' </summary>
    Private Sub posta_in_uscita_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Icon = loading.Icon
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            rs.Open("Select * From parametri_posta_uscita where id=1", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                ' Values are stored encrypted, so each one is decrypted after a null is replaced
                ' by empty text.
                txt_host.Text = loading.Decrypt(testo_campo(rs.Fields("host").Value))
                txt_nome_utente.Text = loading.Decrypt(testo_campo(rs.Fields("nome_utente").Value))
                txt_passw.Text = loading.Decrypt(testo_campo(rs.Fields("passw").Value))
                txt_porta.Text = testo_campo(rs.Fields("porta").Value)
                ck_protezione.Checked = vero(rs.Fields("protezione").Value)
                ck_attiva.Checked = vero(rs.Fields("attiva").Value)
            End If
            rs.Close()
            cn.Close()

            ' The <br> markers are turned back into line breaks. bt_salva_Click does the reverse
            ' when saving.
            txt_superiore.Text = loading.leggi_ini(file_ini(), sezione_firma, "firma_superiore").ToString.Replace("<br>", vbCrLf)
            txt_inferiore.Text = loading.leggi_ini(file_ini(), sezione_firma, "firma_inferiore").ToString.Replace("<br>", vbCrLf)
        Catch ex As Exception
            ' Any failure above, including one in Decrypt or in the ini read, ends here. The form
            ' still opens with whatever was filled in before the failure.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub bt_anteprima_Click(sender As Object, e As EventArgs) Handles bt_anteprima.Click
        ' Disposing before ShowDialog gives a fresh preview dialog each time.
        posta_in_uscita_anteprimafirma.Dispose()
        posta_in_uscita_anteprimafirma.ShowDialog()
    End Sub

    Private Sub bt_salva_Click(sender As Object, e As EventArgs) Handles bt_salva.Click
        Dim porta As Integer
        ' The port is checked before anything is written. "587" passes, while "0", "70000" or
        ' "abc" stop the save.
        If Not Integer.TryParse(Trim(txt_porta.Text), porta) OrElse porta < 1 OrElse porta > 65535 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "La porta deve essere un numero da 1 a 65535."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If
        ' The host is required only when the server is active, so an inactive setup can be saved
        ' without one.
        If ck_attiva.Checked AndAlso Len(Trim(txt_host.Text)) < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Inserire il server SMTP."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        Try
            Dim cn As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            cn.ConnectionString = loading.stringa_connect_db
            cn.Open()
            rs.Open("Select * From parametri_posta_uscita where id=1", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            ' A missing row is added here. The fields below are then set the same way for an
            ' insert and for an update.
            If rs.EOF = True Then rs.AddNew()
            rs.Fields("host").Value = loading.Crypt(Trim(txt_host.Text))
            rs.Fields("nome_utente").Value = loading.Crypt(Trim(txt_nome_utente.Text))
            ' Unlike the host and user name, the password is not trimmed, so any leading or
            ' trailing spaces are kept.
            rs.Fields("passw").Value = loading.Crypt(txt_passw.Text)
            rs.Fields("porta").Value = porta
            rs.Fields("protezione").Value = ck_protezione.Checked
            rs.Fields("attiva").Value = ck_attiva.Checked
            rs.Update()
            rs.Close()
            cn.Close()

            ' CrLf is replaced before a lone Lf, so each CrLf pair becomes a single <br>.
            ' Replacing Lf first would leave a stray CR before each <br>.
            loading.scrivi_ini(file_ini(), sezione_firma, "firma_superiore", txt_superiore.Text.Replace(vbCrLf, "<br>").Replace(vbLf, "<br>"))
            loading.scrivi_ini(file_ini(), sezione_firma, "firma_inferiore", txt_inferiore.Text.Replace(vbCrLf, "<br>").Replace(vbLf, "<br>"))

            ' Rende subito effettive le impostazioni, come fa l'avvio al passo 8: il server del
            ' database se attivo, altrimenti quello di System.invio.dll.
            If ck_attiva.Checked Then
                ' The live settings on loading receive the plain values, not the encrypted ones,
                ' with the port and the SSL flag as text.
                loading.smtp.Text = Trim(txt_host.Text)
                loading.smtp_user.Text = Trim(txt_nome_utente.Text)
                loading.smtp_psw.Text = txt_passw.Text
                loading.smtp_porta.Text = porta.ToString
                loading.smtp_EnableSsl.Text = ck_protezione.Checked.ToString
            Else
                loading.caricaparametridipostadafile()
            End If

            ' Logging, notification and closing run only when every write above has succeeded.
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Parametri della posta in uscita salvati ", True)
            principale.operazioneconclusa()
            Me.Close()
        Catch ex As Exception
            ' On failure the form stays open, so the typed values are not lost. If the error came
            ' from the ini writes, the database row is already saved.
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub
End Class
