Imports ADODB

Public Class convalidapassword
    ''' <summary>
    ''' Chi apre il form dice a cosa serve la conferma:
    ''' "" (impostazioni, Gestione Login): con la password giusta attiva o disattiva il login
    '''    all'avvio (impostazioni id=1, loginattiva); impostazioni rilegge poi il valore dal database;
    ''' "resetpswcarpetta" (password_carpetta): con la password giusta imposta
    '''    password_carpetta.convalidapasswordadmin = "pswaccettata".
    ''' La password dell'amministratore è quella che il programma tiene in attivazione id=2
    ''' (cambiata da cambiapasswordutente, riportata ad "admin" da psw_provvisoria).
    ''' </summary>
    Public flag As String = ""

    Private Sub convalidapassword_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Try
            Me.Icon = loading.Icon
        Catch ex As Exception
        End Try
        If flag = "resetpswcarpetta" Then
            password_carpetta.convalidapasswordadmin = ""
        End If
    End Sub

    ''' <summary>
    ''' True se la password coincide con quella dell'amministratore (SHA1(MD5(password))).
    ''' </summary>
    Public Function password_amministratore_corretta(ByVal password As String) As Boolean
        If Len(password) < 1 Then Return False
        Dim corretta As Boolean = False
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            rs.Open("Select * From attivazione WHERE id=2", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.EOF = False Then
                corretta = (rs.Fields("codiceattivazione").Value.ToString = loading.SHA1(loading.MD5(password)))
            End If
            rs.Close()
        Finally
            cn.Close()
        End Try
        Return corretta
    End Function

    ''' <summary>
    ''' Inverte il login all'avvio: se è disattivato lo attiva, altrimenti lo disattiva.
    ''' </summary>
    Private Sub cambia_login_attivo()
        Dim cn As New ADODB.Connection
        Dim rs As New ADODB.Recordset
        cn.ConnectionString = loading.stringa_connect_db
        cn.Open()
        Try
            rs.Open("impostazioni WHERE id=1", cn, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockOptimistic)
            If rs.Fields("loginattiva").Value.ToString = loading.SHA1(loading.MD5("disabledlogin")) Then
                rs.Fields("loginattiva").Value = loading.SHA1(loading.MD5("Abilitalogin"))
                loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Login all'avvio attivato ", True)
            Else
                rs.Fields("loginattiva").Value = loading.SHA1(loading.MD5("disabledlogin"))
                loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Login all'avvio disattivato ", True)
            End If
            rs.Update()
            rs.Close()
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub bt_conferma_Click(sender As Object, e As EventArgs) Handles bt_conferma.Click
        Try
            If Not password_amministratore_corretta(psw.Text) Then
                loading.ScriviLogErroreData("  - Utente: " & login.txt_idutente.Text & "  Convalida password: password errata ", True)
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password non è corretta."
                msg_show.icona = "errore"
                msg_show.ShowDialog()
                psw.Text = ""
                psw.Focus()
                Exit Sub
            End If

            If flag = "resetpswcarpetta" Then
                password_carpetta.convalidapasswordadmin = "pswaccettata"
            Else
                cambia_login_attivo()
            End If
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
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

    Private Sub bt_annulla_Click(sender As Object, e As EventArgs) Handles bt_annulla.Click
        Me.Close()
    End Sub
End Class
