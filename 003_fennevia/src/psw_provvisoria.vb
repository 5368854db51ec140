Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports System.Drawing.Drawing2D
Imports ComponentFactory.Krypton.Toolkit
Imports DevComponents.DotNetBar.Controls
Imports ComponentFactory.Krypton.Ribbon
Imports DevComponents.DotNetBar

''' <summary>
''' Shows a one-time code when the form loads, and resets the stored administrative password and
''' restarts the application when the user enters the matching response. On load, a random string is
''' hashed with loading.MD5 and then loading.SHA1, and the first 10 characters are shown in
''' id_provvisorio. bt_login_Click repeats the same MD5, SHA1 and 10-character step on that shown
''' code and compares the result with psw. On a match, row id=2 of attivazione gets the hash of
''' "admin"; failures are logged and reported through msg_show.
''' </summary>
Public Class psw_provvisoria
    Private Sub psw_provvisoria_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost and then clearing it brings the window to the front without keeping it
        ' above other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' Any version suffix already in the title is stripped first, so reopening the form does
        ' not append it twice.
        Me.Text = Replace(Me.Text, " - v." + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text + " - v." + FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion
        KryptonPanel3.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel3.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel2.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel2.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        Dim Porssw As String
        Dim GrChar() As Char
        Dim Crepta As New StringBuilder()
        Dim generatore As New Random()
        GrChar = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLOMNOPQRSTUVWXYZ0123456789".ToCharArray
        For Each i As Integer In Enumerable.Range(0, 8)
            ' Next(Length - 2) returns 0 to Length - 3, so the last two characters of GrChar are
            ' never chosen; eight picks give an 8-character string.
            Crepta.Append(GrChar(generatore.Next(GrChar.Length - 2)))
        Next
        Porssw = Crepta.ToString()
        ' Mid from position 3 with length 7 on an 8-character string returns only 6 characters,
        ' positions 3 to 8.
        Porssw = Mid(Porssw, 3, 7)
        ' The shown code is the first 10 characters of SHA1(MD5(random)), so the random seed
        ' string itself never appears on screen.
        Dim sec_password As Object = loading.MD5(Porssw)
        id_provvisorio.Text = Mid(loading.SHA1(sec_password), 1, 10)
    End Sub
    Sub chiudi_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
        End If
    End Sub

    Private Sub bt_login_Click(sender As Object, e As EventArgs) Handles bt_login.Click
        Try
            ' The expected response is derived from the shown code by the same MD5, SHA1 and
            ' first-10-characters chain used at load, so psw must equal a second-generation hash
            ' of id_provvisorio.
            Dim sec_password As Object = loading.MD5(id_provvisorio.Text)
            sec_password = Mid(loading.SHA1(sec_password), 1, 10)
            If psw.Text = sec_password Then
                'imposto la variabile contenente la connessione al database
                Dim DBatt As New ADODB.Connection
                Dim rs1att As New ADODB.Recordset
                Try
                    DBatt.ConnectionString = loading.stringa_connect_db
                    Try
                        DBatt.Open()
                    Catch ex As Exception
                        ' Execution continues after this message, so the recordset Open below
                        ' fails on the closed connection and control reaches the outer handler.
                        MessageBox.Show("Connessione non stabilita")
                    End Try
                    'resetto la password amministrativa ad admin
                    Dim sqlatt As String
                    ' The new value is the full SHA1 of MD5("admin"), not truncated, unlike the
                    ' one-time codes.
                    Dim sec_password1 As Object = loading.MD5("admin")
                    sec_password1 = loading.SHA1(sec_password1)
                    sqlatt = "Select * From attivazione WHERE id=2"
                    ' A keyset cursor with optimistic locking lets the field be edited in place
                    ' and written back by Update.
                    rs1att.Open(sqlatt, DBatt, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    rs1att.Fields("codiceattivazione").Value = sec_password1
                    rs1att.Update()
                    rs1att.Close()
                    DBatt.Close()
                    principale.operazioneconclusa()
                    ' The flag is set before Restart so that principale can tell this restart
                    ' apart from a normal close.
                    principale.controllochiusura = "saltacontrollo"
                    Application.Restart()
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim & "", True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    ' Cleanup cancels a pending edit and closes the recordset and connection only
                    ' if they are still open, since the failure may have happened before or after
                    ' Open.
                    If rs1att.State = ADODB.ObjectStateEnum.adStateOpen Then
                        If rs1att.EditMode <> ADODB.EditModeEnum.adEditNone Then rs1att.CancelUpdate()
                        rs1att.Close()
                    End If
                    If DBatt.State = ADODB.ObjectStateEnum.adStateOpen Then DBatt.Close()
                    ' Disposing the default instance makes the next access create a new msg_show
                    ' form, so the title, text and icon are set on a fresh dialog.
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Errore."
                    msg_show.testo.Text = "La password amministrativa non è stata reimpostata"
                    msg_show.icona = "errore"
                    msg_show.ShowDialog()
                End Try
            Else
                ' A wrong response is logged with the current user name before the error is shown,
                ' and the form stays open for another try.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore password al reset password provvisoria ", True)
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "La password non è corretta"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub psw_TextChanged(sender As Object, e As EventArgs) Handles psw.TextChanged

    End Sub
End Class
