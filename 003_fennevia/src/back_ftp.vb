Imports System.Net
Public Class back_ftp
    ''' <summary>
    ''' Payment amount as a string with a dot decimal, set from the exact text of the selected
    ''' donazione entry and placed in the amount parameter of the donation link.
    ''' </summary>
    Private donazione_euro
    ''' <summary>
    ''' Holds a day count, not a month count, stored as a string such as "93" for the three-month
    ''' entry; CInt converts it when the days are added to data1.
    ''' </summary>
    Private donazione_mesi
    ''' <summary>
    ''' Set once when the form instance is created, so every expiry date on this form counts from
    ''' that moment rather than from the time of a click.
    ''' </summary>
    Dim data1 As Date = DateTime.Now
    ''' <summary>
    ''' Result flag of the last UploadFile call: "1" after success and "0" after failure; testftp
    ''' reads it right after uploading.
    ''' </summary>
    Public test
    ''' <summary>
    ''' Bonus text placed in the item description of the donation link; calcoloscadenza rewrites it
    ''' each time it runs.
    ''' </summary>
    Dim verificabonus = "<< Codice Bonus non utilizzato >>"
    ''' <summary>
    ''' Holds the text that leggiscadenza downloads from the remote scadenza.txt, which testftp
    ''' shows in its confirmation message.
    ''' </summary>
    Dim scadenzaservizio

#Region "Form trascinabile senza bordi e di dimens fissa"
    ''' <summary>
    ''' True from a left-button press on the form until the button is released; MouseMove
    ''' repositions the form only while it is set.
    ''' </summary>
    Private trascinamento As Boolean

    Dim X As Integer
    Dim Y As Integer
    Public Sub chiudi_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            ' se premo esc chiudo
            Me.Close()
        End If
    End Sub
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Left Then
            trascinamento = True

            ' Store the cursor's offset from the form's corner. Example: with Left at 100 and the
            ' cursor at screen X 150, X becomes 50; moving the cursor to 300 then sets Left to
            ' 250, so the grabbed point stays under the pointer.
            X = System.Windows.Forms.Cursor.Position.X - Me.Left
            Y = Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If trascinamento = True Then
            Me.Top = Windows.Forms.Cursor.Position.Y - Y
            Me.Left = Windows.Forms.Cursor.Position.X - X
        End If
    End Sub
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        trascinamento = False
    End Sub
    Private Sub bt_chiudi_MouseHover(sender As Object, e As EventArgs) Handles bt_chiudi.MouseHover
        ' Red on hover and black again on leave marks the close button on the borderless form.
        bt_chiudi.ForeColor = Color.Red
    End Sub

    Private Sub bt_chiudi_MouseLeave(sender As Object, e As EventArgs) Handles bt_chiudi.MouseLeave
        bt_chiudi.ForeColor = Color.Black
    End Sub
#End Region

    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Try
            ' Hides the form after it has closed; any exception from this is ignored.
            Me.Hide()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub back_ftp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the same fixed window size each time the form loads.
        Me.Size = New Size(624, 376)
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Removes any existing " - v." suffix before appending the executable's file version, so
        ' the version appears only once even if the title already carries it.
        Me.Text = Replace(Me.Text, " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion, "")
        Me.Text = Me.Text & " - v." & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion


        Me.Icon = loading.Icon
        id_inst.Text = principale.id_installazione


        ' Both gradient colours of every panel and of the top bar use the same colour from
        ' loading's three components, so each renders as a flat fill.
        KryptonPanel3.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel3.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel4.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel4.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel8.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel8.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel5.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel5.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel1.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel9.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel9.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel2.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel2.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel24.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel24.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)

        barra_superiore.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        barra_superiore.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        loading.Pausa(0)

        ' The transfer button stays disabled until testftp succeeds.
        trasferimento.Enabled = False


        ' Each label must match the strings in the If chains below character for character,
        ' including spaces; an entry that matches none sets neither the amount nor the day count.
        donazione.Items.Add("1 Mese   7,20€")
        donazione.Items.Add("3 Mese  21,00€")
        donazione.Items.Add("6 Mese  40,10€")
        donazione.Items.Add("8 Mese  50,10€")
        donazione.Items.Add("12 Mese 75,10€")
        donazione.Items.Add("24 Mese 130,00€")
        donazione.Items.Add("48 Mese 199,00€")
        donazione.SelectedIndex = 0

        ' Maps the selected label to its amount. With index 0 selected, this gives "7.20" here and
        ' "31" days in the second chain.
        If donazione.Text = "1 Mese   7,20€" Then
            donazione_euro = "7.20"
        End If

        If donazione.Text = "3 Mese  21,00€" Then
            donazione_euro = "21.00"
        End If

        If donazione.Text = "6 Mese  40,10€" Then
            donazione_euro = "40.10"
        End If

        If donazione.Text = "8 Mese  50,10€" Then
            donazione_euro = "50.10"
        End If

        If donazione.Text = "12 Mese 75,10€" Then
            donazione_euro = "75.10"
        End If

        If donazione.Text = "24 Mese 130,00€" Then
            donazione_euro = "130.00"
        End If

        If donazione.Text = "48 Mese 199,00€" Then
            donazione_euro = "199.00"
        End If

        ' These day counts remain until the selection changes; donazione_SelectedIndexChanged then
        ' assigns the values from its own table.
        If donazione.Text = "1 Mese   7,20€" Then
            donazione_mesi = "31"
        End If

        If donazione.Text = "3 Mese  21,00€" Then
            donazione_mesi = "93"
        End If

        If donazione.Text = "6 Mese  40,10€" Then
            donazione_mesi = "186"
        End If

        If donazione.Text = "8 Mese  50,10€" Then
            donazione_mesi = "248"
        End If

        If donazione.Text = "12 Mese 75,10€" Then
            donazione_mesi = "364"
        End If

        If donazione.Text = "24 Mese 130,00€" Then
            donazione_mesi = "728"
        End If

        If donazione.Text = "48 Mese 199,00€" Then
            donazione_mesi = "1092"
        End If

        ' Username and password are both the installation id with every "=" removed; UploadFile
        ' and leggiscadenza read the credentials from these boxes.
        txtuser.Text = loading.id_installazione
        txtuser.Text = txtuser.Text.Replace("=", "")
        txtpsw.Text = loading.id_installazione
        txtpsw.Text = txtpsw.Text.Replace("=", "")

        ' Shows the activation guide only when the guida_backup_ftp key in the generale section
        ' reads 0.
        If loading.leggi_ini(Application.StartupPath & "\impostazioni.ini", "generale", "guida_backup_ftp") = 0 Then
            ' • Visualizza la guida di attivazione al backup ftp
            guida_bk_ftp.Show()
        End If

        ' Centres the title with integer division. A parent 624 wide and a title 200 wide give
        ' Left = 312 - 100 = 212.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        ' Places the close button 6 pixels from the parent's right edge, with its top at its own
        ' height minus 5.
        bt_chiudi.Left = bt_chiudi.Parent.Width - 6 - bt_chiudi.Width
        bt_chiudi.Top = bt_chiudi.Height - 5
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click

        Try
            modulo_donazione.Dispose()
            ' The expiry in the item text is data1 plus the selected day count, formatted
            ' dd/MM/yyyy; the bonus appears only through verificabonus, and donazione_euro is the
            ' amount. Any failure here, including a non-numeric day count, is swallowed and no
            ' dialog opens.
            modulo_donazione.link = "https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donazioni%40backup-service%2eexample&lc=IT&item_name=FenneVia%20%2d%20Servizio%20di%20Backup%20Ftp&item_number=Donazione%20FenneVia%20%20ID:%20" & loading.id_installazione & "%20%20**%20Scadenza%20" & data1.AddDays(CInt(donazione_mesi)).ToString("dd/MM/yyyy") & "%20**%20%20" & verificabonus & "%20&no_note=0&currency_code=EUR&amount=" & donazione_euro & "&bn=PP%2dDonationsBF%3abtn_donateCC_LG%2egif%3aNonHostedGuest"
            modulo_donazione.ShowDialog()


        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Recomputes the amount and the day count from the new label, then refreshes the shown expiry;
    ''' each label matches exactly one If in each chain.
    ''' </summary>
    Private Sub donazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles donazione.SelectedIndexChanged
        If donazione.Text = "1 Mese   7,20€" Then
            donazione_euro = "7.20"
        End If

        If donazione.Text = "3 Mese  21,00€" Then
            donazione_euro = "21.00"
        End If

        If donazione.Text = "6 Mese  40,10€" Then
            donazione_euro = "40.10"
        End If

        If donazione.Text = "8 Mese  50,10€" Then
            donazione_euro = "50.10"
        End If

        If donazione.Text = "12 Mese 75,10€" Then
            donazione_euro = "75.10"
        End If

        If donazione.Text = "24 Mese 130,00€" Then
            donazione_euro = "130.00"
        End If

        If donazione.Text = "48 Mese 199,00€" Then
            donazione_euro = "199.00"
        End If

        If donazione.Text = "1 Mese   7,20€" Then
            donazione_mesi = "31"
        End If

        If donazione.Text = "3 Mese  21,00€" Then
            donazione_mesi = "93"
        End If

        If donazione.Text = "6 Mese  40,10€" Then
            donazione_mesi = "186"
        End If

        If donazione.Text = "8 Mese  50,10€" Then
            donazione_mesi = "248"
        End If

        If donazione.Text = "12 Mese 75,10€" Then
            donazione_mesi = "365"
        End If

        If donazione.Text = "24 Mese 130,00€" Then
            donazione_mesi = "730"
        End If

        If donazione.Text = "48 Mese 199,00€" Then
            donazione_mesi = "1094"
        End If

        ' Must run after both chains so that the expiry uses the day count just chosen.
        calcoloscadenza()
    End Sub

    ''' <summary>
    ''' Returns True when the value's text parses as a Double under the current culture or as a
    ''' Boolean ("True" or "False", case-insensitive), and False for Nothing. Example: "15" and
    ''' "true" pass, while "abc" fails.
    ''' </summary>
    Friend Shared Function IsNumeric1(ByVal expression As [Object]) As [Boolean]
        If expression Is Nothing Then
            Return False
        Else
            Dim retNum1 As Double
            If [Double].TryParse(expression.ToString(), retNum1) Then
                Return True
            Else
                Dim retNum As Boolean
                If [Boolean].TryParse(expression.ToString(), retNum) Then
                    Return True
                Else
                    Return False
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows the expiry for the selected offer. Bonus days are added only when cod matches the code
    ''' rebuilt from the current year and month and cod_giorni decrypts to a number.
    ''' </summary>
    Private Sub calcoloscadenza()
        Try
            ' The expected code is the first seven characters of loading.MD5 of the year followed
            ' by the first seven of loading.MD5 of the month, fourteen characters in all, and the
            ' comparison with cod is case-sensitive.
            Dim BMW11 As String = loading.MD5(Year(Now)).Substring(0, 7)
            Dim BMW12 As String = loading.MD5(Month(Now)).Substring(0, 7)
            Dim fusione As String = BMW11 & BMW12

            If cod.Text = fusione Then

                If IsNumeric1(loading.Decrypt(cod_giorni.Text)) = True Then


                    verifica.Image = ImmagineDaFile(Application.StartupPath & "\icon\conferma.png")
                    ' Example: the three-month entry "93" plus a bonus that decrypts to "10" gives
                    ' data1 plus 103 days.
                    Dim scadenza_1 = CInt(donazione_mesi) + CInt(loading.Decrypt(cod_giorni.Text))
                    scadenza.Text = data1.AddDays(scadenza_1).ToString("dd/MM/yyyy")
                    ' CInt rounds a fractional bonus, so the text records the rounded day count.
                    verificabonus = "<< Codice Bonus utilizzato " + CStr(CInt(loading.Decrypt(cod_giorni.Text))) + " giorni. >>"

                Else
                    ' Each failed check shows conferma_1.png and the plain expiry without bonus
                    ' days, and resets the bonus text sent with the donation.
                    verifica.Image = ImmagineDaFile(Application.StartupPath & "\icon\conferma_1.png")
                    scadenza.Text = data1.AddDays(CInt(donazione_mesi)).ToString("dd/MM/yyyy")
                    verificabonus = "<< Codice Bonus non utilizzato >>"

                End If
            Else
                verifica.Image = ImmagineDaFile(Application.StartupPath & "\icon\conferma_1.png")
                scadenza.Text = data1.AddDays(CInt(donazione_mesi)).ToString("dd/MM/yyyy")
                verificabonus = "<< Codice Bonus non utilizzato >>"
            End If
        Catch ex As Exception
            ' Errors such as a failed decryption or a missing icon file are reported first, and
            ' then the same no-bonus state is applied; an exception thrown here is outside the
            ' Try.
            MsgBox(ex.Message)
            verifica.Image = ImmagineDaFile(Application.StartupPath & "\icon\conferma_1.png")
            scadenza.Text = data1.AddDays(CInt(donazione_mesi)).ToString("dd/MM/yyyy")
            verificabonus = "<< Codice Bonus non utilizzato >>"
        End Try

    End Sub

    Private Sub TextBox4_TextChanged(sender As Object, e As EventArgs)
        calcoloscadenza()
    End Sub
    ''' <summary>
    ''' Any edit to either bonus box recomputes the expiry, so the icon and the date update while
    ''' typing.
    ''' </summary>
    Private Sub cod_data_TextChanged(sender As Object, e As EventArgs) Handles cod.TextChanged
        calcoloscadenza()
    End Sub

    Private Sub cod_giorni_TextChanged(sender As Object, e As EventArgs) Handles cod_giorni.TextChanged
        calcoloscadenza()
    End Sub
    ''' <summary>
    ''' Path must end with a separator because it is joined directly to File, and the remote name is
    ''' the same file name at the server root. The success value is returned and also stored in
    ''' test.
    ''' </summary>
    Private Function UploadFile(ByVal Path As String, ByVal File As String) As Boolean

        ' upload dei singoli file //esempio UploadFile(PATH, "scadenza.txt")

        Dim ftpUri As String = "ftp://ftp.backup-service.example/" & File
        Dim uName As String = txtuser.Text
        Dim uPass As String = txtpsw.Text

        Dim fullName As String
        fullName = Path & File

        Try


            ' Passing False for showUI uploads without a progress dialog, and 100000 is the
            ' timeout in milliseconds. Any exception, whether from the network, the login or a
            ' missing local file, leads to the "service not active" message.
            My.Computer.Network.UploadFile(fullName, ftpUri, uName, uPass, False, 100000)

            test = "1"
            Return True
        Catch ex As Exception
            test = "0"
            MsgBox("Il servizio non risulta attivo !!" & vbLf & "Se hai effettuato la donazione il servizio sarà attivo entro le 48 ore." & vbLf & "Altrimenti potrebbe essere finito il tuo periodo di attivazione al servizio.", MsgBoxStyle.Exclamation, "Controllo servizio")
            Return False
        End Try


    End Function
    ''' <summary>
    ''' Downloads the remote scadenza.txt as text, using the same credentials as the uploads;
    ''' exceptions are not caught here and reach the caller.
    ''' </summary>
    Public Sub leggiscadenza()
        Using sqlwebclient As New WebClient

            sqlwebclient.Credentials = New NetworkCredential(txtuser.Text, txtpsw.Text)
            scadenzaservizio = sqlwebclient.DownloadString("ftp://ftp.backup-service.example/scadenza.txt")

        End Using
    End Sub

    ''' <summary>
    ''' Activation check: writes a local test file and uploads it. On success it reads the expiry,
    ''' confirms to the user, enables transfers and stores backFTP=1 in impostazioni.ini; on failure
    ''' it disables transfers and stores 0.
    ''' </summary>
    Public Sub testftp()
        Try
            Dim file_test As System.IO.StreamWriter
            file_test = System.IO.File.CreateText(Application.StartupPath & "\Testftp.txt")
            file_test.WriteLine("Esito: OK")
            file_test.Flush()
            file_test.Close()

            ' The return value is ignored; success is read from test, which UploadFile sets on
            ' both paths.
            UploadFile(Application.StartupPath & "\", "Testftp.txt")
            If test = "1" Then

                leggiscadenza()

                loading.Pausa(9000)
                attendere.Close()
                ' leggiscadenza has already filled scadenzaservizio here, because any download
                ' failure jumps to the Catch.
                MsgBox("**********************" & vbLf & "Il servizio di backup FTP risulta attivato correttamente" & vbCrLf & "Verrà lanciato automaticamente ad ogni backup automatico" & vbLf & "**********************" & vbLf & "<< Il servizio rimarrà attivo fino al " & scadenzaservizio.ToString() & " >>", MsgBoxStyle.Information, "Servizio Ftp")
                trasferimento.Enabled = True
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backFTP", "1")
            Else
                trasferimento.Enabled = False
                loading.scrivi_ini(Application.StartupPath & "\impostazioni.ini", "Backup", "backFTP", "0")

            End If

        Catch ex As Exception
            attendere.Close()
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Servizio Ftp")
        Finally
            ' The local test file is removed whatever the outcome, and the wait window is closed
            ' again on every path.
            If System.IO.File.Exists(Application.StartupPath & "\Testftp.txt") = True Then
                System.IO.File.Delete(Application.StartupPath & "\Testftp.txt")
            End If
            attendere.Close()
        End Try

    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' Shows the wait window before the check; both testftp and the Finally below close it, and
        ' exceptions escaping testftp are ignored.
        attendere.Show()
        loading.Pausa(9000)
        Try
            testftp()

        Catch ex As Exception

        Finally
            attendere.Close()
        End Try


    End Sub


    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        attendere.Show()
        ' Starts the viewer program with the installation id as its only argument, then pauses
        ' before closing the wait window.
        Process.Start(IO.Path.Combine(Application.StartupPath, "Visualizza_backup_ftp.exe"), loading.id_installazione)
        loading.Pausa(9000)
        attendere.Close()


    End Sub

    Private Sub trasferimento_Click(sender As Object, e As EventArgs) Handles trasferimento.Click
        attendere.Show()
        Dim newProcess As New Process

        Dim newProcessStartInfo As New ProcessStartInfo
        ' UseShellExecute False together with CreateNoWindow runs lancia_ftp.exe without opening a
        ' console window.
        newProcessStartInfo.UseShellExecute = False
        newProcessStartInfo.CreateNoWindow = True
        newProcessStartInfo.FileName = IO.Path.Combine(Application.StartupPath, "lancia_ftp.exe")

        newProcess.StartInfo = newProcessStartInfo
        newProcess.Start()

        ' Close only releases this Process object's resources; the started program keeps running.
        newProcess.Close()

        loading.Pausa(9000)
        attendere.Close()
    End Sub

    Private Sub bt_chiudi_Click(sender As Object, e As EventArgs) Handles bt_chiudi.Click
        Me.Close()

    End Sub
End Class
