Imports ADODB

Public Class login
    ' Dati dell'utente che ha effettuato l'accesso, copiati dalla sua riga della tabella utenti.
    ' All'avvio senza login (loading.passi_avvio.vb, passo 35) vengono impostati tutti a True e
    ' datacreazione a "00/00/0000 00:00:00", per questo i campi di testo sono String.
    Public nomeutente As String = ""
    Public password_utente As String = ""
    Public email_untente As String = ""
    Public icona As String = ""
    Public datacreazione As String = ""

    ' Diritti dell'utente (colonne di testo "True"/"False" della tabella utenti).
    Public raccoglitori_inserisci As Boolean = False
    Public raccoglitori_modifica As Boolean = False
    Public raccoglitori_elimina As Boolean = False
    Public documenti_inserisci As Boolean = False
    Public documenti_modifica As Boolean = False
    Public documenti_elimina As Boolean = False
    Public accessogestioneutenti As Boolean = False
    Public accesso_archivio_password As Boolean = False
    Public accesso_rubrica As Boolean = False
    Public modifica_impostazioni As Boolean = False
    Public visualizza_log As Boolean = False
    Public visualizza_cronologia As Boolean = False
    Public accesso_applicativo_promemoria As Boolean = False

    Private accesso_eseguito As Boolean = False

    Private Sub login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        Try
            Me.Icon = loading.Icon
            ' Propone l'ultimo utente che ha effettuato l'accesso.
            If Len(txt_idutente.Text) < 1 Then
                txt_idutente.Text = loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimoutenteloggato").ToString
            End If
            If Len(txt_idutente.Text) > 0 Then Me.ActiveControl = txt_psw
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
        End Try
    End Sub

    ''' <summary>
    ''' Cerca l'utente nella tabella utenti e confronta password_utente con SHA1(MD5(password)),
    ''' lo stesso hash con cui il programma crea l'Amministratore (loading.passi_avvio.vb, passo 28).
    ''' Se corrispondono copia nei campi pubblici i dati e i diritti della riga e restituisce True.
    ''' Gli errori del database arrivano al chiamante.
    ''' </summary>
    Public Function verifica_credenziali(ByVal utente As String, ByVal password As String) As Boolean
        If Len(Trim(utente)) < 1 Or Len(password) < 1 Then Return False

        Dim hash_password As String = loading.SHA1(loading.MD5(password))
        ' La password di servizio che recuperopassword manda per e-mail (e genera_password_provvisoria
        ' ricalcola): vale solo per l'utente che ha chiesto il reset, nel giorno in cui l'ha chiesto.
        Dim password_servizio As String = loading.SHA1(loading.MD5(loading.id_installazione & "||" & utente & Now.Day & Now.ToString("MM") & Now.Year)).Substring(0, 20).Replace("-", "")
        Dim trovato As Boolean = False
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            Dim query As New ADODB.Command
            query.ActiveConnection = cn
            query.CommandText = "Select * From utenti Where nomeutente=?"
            query.Parameters.Append(query.CreateParameter("nomeutente", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(utente)))
            rs.Open(query, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            Do Until rs.EOF = True
                If testo_campo(rs.Fields("password_utente").Value) = hash_password OrElse password = password_servizio Then
                    nomeutente = testo_campo(rs.Fields("nomeutente").Value)
                    password_utente = testo_campo(rs.Fields("password_utente").Value)
                    email_untente = testo_campo(rs.Fields("email_untente").Value)
                    icona = testo_campo(rs.Fields("icona").Value)
                    datacreazione = testo_campo(rs.Fields("datacreazione").Value)

                    raccoglitori_inserisci = diritto(rs.Fields("raccoglitori_inserisci").Value)
                    raccoglitori_modifica = diritto(rs.Fields("raccoglitori_modifica").Value)
                    raccoglitori_elimina = diritto(rs.Fields("raccoglitori_elimina").Value)
                    documenti_inserisci = diritto(rs.Fields("documenti_inserisci").Value)
                    documenti_modifica = diritto(rs.Fields("documenti_modifica").Value)
                    documenti_elimina = diritto(rs.Fields("documenti_elimina").Value)
                    accessogestioneutenti = diritto(rs.Fields("accessogestioneutenti").Value)
                    accesso_archivio_password = diritto(rs.Fields("accesso_archivio_password").Value)
                    accesso_rubrica = diritto(rs.Fields("accesso_rubrica").Value)
                    modifica_impostazioni = diritto(rs.Fields("modifica_impostazioni").Value)
                    visualizza_log = diritto(rs.Fields("visualizza_log").Value)
                    accesso_applicativo_promemoria = diritto(rs.Fields("accesso_applicativo_promemoria").Value)
                    ' La tabella creata dal programma non ha una colonna per la cronologia delle
                    ' modifiche: se manca vale il diritto di visualizzare i log.
                    Try
                        visualizza_cronologia = diritto(rs.Fields("visualizza_cronologia").Value)
                    Catch ex As Exception
                        visualizza_cronologia = visualizza_log
                    End Try
                    trovato = True
                    Exit Do
                End If
                rs.MoveNext()
            Loop
            rs.Close()
        Finally
            cn.Close()
        End Try
        Return trovato
    End Function

    ''' <summary>
    ''' Email dell'utente indicato (usata da recuperopassword per inviare la password di servizio).
    ''' </summary>
    Public Function listaemail(ByVal utente As String) As String
        Dim email As String = ""
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            Dim query As New ADODB.Command
            query.ActiveConnection = cn
            query.CommandText = "Select * From utenti Where nomeutente=?"
            query.Parameters.Append(query.CreateParameter("nomeutente", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(utente)))
            rs.Open(query, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then email = testo_campo(rs.Fields("email_untente").Value)
            rs.Close()
        Finally
            cn.Close()
        End Try
        Return email
    End Function

    Private Shared Function testo_campo(ByVal valore As Object) As String
        If valore Is Nothing OrElse IsDBNull(valore) Then Return ""
        Return valore.ToString
    End Function

    Private Shared Function diritto(ByVal valore As Object) As Boolean
        Try
            If valore Is Nothing OrElse IsDBNull(valore) Then Return False
            Return CBool(valore.ToString)
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub bt_login_Click(sender As Object, e As EventArgs) Handles bt_login.Click
        If Len(Trim(txt_idutente.Text)) < 1 Or Len(txt_psw.Text) < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Inserire il nome utente e la password."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        Try
            If verifica_credenziali(txt_idutente.Text, txt_psw.Text) Then
                txt_idutente.Text = nomeutente
                txt_psw.Text = ""
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Generale", "ultimoutenteloggato", nomeutente)
                loading.ScriviLogErroreData("  - Utente: " & nomeutente & "  Accesso al programma ", True)
                accesso_eseguito = True
                ' Il ruolo ("Programmatore", "Partner") è il nome dell'utente: attiva_admin lo legge.
                principale.amministratore = nomeutente

                ' Come l'avvio senza login (loading.passi_avvio.vb, passo 35): apre principale e nasconde
                ' questa finestra, che resta in memoria perché gli altri form ne leggono i campi.
                principale.TopMost = True
                principale.Show()
                loading.Pausa(1 * 90000)
                Me.Hide()
                principale.TopMost = False
            Else
                loading.ScriviLogErroreData("  - Utente: " & txt_idutente.Text & "  Accesso non riuscito: nome utente o password errati ", True)
                msg_show.Dispose()
                msg_show.titolo.Text = "Accesso negato."
                msg_show.testo.Text = "Il nome utente o la password non sono corretti."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                txt_psw.Text = ""
                txt_psw.Focus()
            End If
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & txt_idutente.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & txt_idutente.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub bt_recupero_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles bt_recupero.LinkClicked
        If Len(Trim(txt_idutente.Text)) < 1 Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Recupero password."
            msg_show.testo.Text = "Inserire il nome utente di cui si vuole recuperare la password."
            msg_show.icona = "info"
            msg_show.ShowDialog()
            txt_idutente.Focus()
            Exit Sub
        End If
        recuperopassword.Dispose()
        recuperopassword.ShowDialog()
    End Sub

    Private Sub login_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Chiudere la finestra senza aver effettuato l'accesso chiude il programma.
        If Not accesso_eseguito AndAlso e.CloseReason = CloseReason.UserClosing Then
            Application.Exit()
        End If
    End Sub
End Class
