' Handles partner license activation: the activation code typed by the user is written to a
' license file in the startup folder, read back and decrypted into a pipe-separated record, and
' checked against this machine's hash, the partner VAT number and an expiry date. The MD5 and SHA1
' helpers build the machine hash that the record's first field must equal. On success a
' notification mail is sent through the SMTP settings held by the loading form, and the activation
' flag on principale is set. Whatever the outcome, except a VAT mismatch, the form then launches
' the closing helper and exits the application.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net.Mail
Imports System.Net

Public Class attiva_Partner
    Public controlloattivazione, attivazionekey As Object
    Dim donazione_euro, donazione_mesi As Object
    ''' <summary>
    ''' Holds today's date, built by converting a dd/MM/yyyy string back to Date.
    ''' </summary>
    Dim data1 As Date = Date.Now.ToString("dd/MM/yyyy")
    Dim codicelicenza As Object
    ''' <summary>
    ''' Expiry read from the decrypted license record in bt_attiva_Click; inviomail puts it in the
    ''' mail body when called with "file".
    ''' </summary>
    Dim datascadenza As Date
    Dim percentualedisconto, percentualedisconto1, percentualedisconto2 As Integer
    Dim prezzo As String

    ''' <summary>
    ''' Sets the three discount percentages to 10, 17 and 25 before the designer builds the
    ''' controls.
    ''' </summary>
    Public Sub New()

        percentualedisconto = 10
        percentualedisconto1 = 17
        percentualedisconto2 = 25

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Hashes the ASCII bytes of Source with MD5 and, for the 16-byte digest, appends six
    ''' overlapping 4-byte windows starting at offsets 0 to 5. Each window is rendered by
    ''' BitConverter as hyphenated hex, such as "a1-b2-c3-d4", and the result is lowercased.
    ''' </summary>
    Public Function MD5(ByVal Source) As String

        ' Initialize a MD5 Hash object
        Dim hash_value As Byte()
        Dim byte_array() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Source)
        Dim provider As New System.Security.Cryptography.MD5CryptoServiceProvider

        ' Get the Hash value from MD5 provider
        hash_value = provider.ComputeHash(byte_array)

        ' Convert the Hash value to String
        Dim string_length As Integer = hash_value.Length * 8 + hash_value.Length / 35
        'Buffer string length
        Dim s_builder As New System.Text.StringBuilder(string_length)
        For i As Integer = 0 To hash_value.Length - 11
            s_builder.Append(System.BitConverter.ToString(hash_value, i, 4))
        Next

        ' Return MD5 Hash string
        Return s_builder.ToString.TrimEnd(" "c).ToLower

    End Function
    ''' <summary>
    ''' Hashes the ASCII bytes of Source with SHA1 and, for the 20-byte digest, appends thirteen
    ''' overlapping 5-byte windows starting at offsets 0 to 12, each as hyphenated hex. The result
    ''' is lowercased. The StringBuilder capacity is only an initial size and grows as needed.
    ''' </summary>
    Public Function SHA1(ByVal Source) As String

        ' Initialize a SHA1 Hash object
        Dim hash_value As Byte()
        Dim byte_array() As Byte = System.Text.ASCIIEncoding.ASCII.GetBytes(Source)
        Dim provider As New System.Security.Cryptography.SHA1CryptoServiceProvider

        ' Get the Hash value from SHA1 provider
        hash_value = provider.ComputeHash(byte_array)

        ' Convert the Hash value to String
        Dim string_length As Integer = hash_value.Length * 2 + hash_value.Length / 35
        'Buffer string length
        Dim s_builder As New System.Text.StringBuilder(string_length)
        For i As Integer = 0 To hash_value.Length - 8
            s_builder.Append(System.BitConverter.ToString(hash_value, i, 5))
        Next

        ' Return SHA1 Hash string
        Return s_builder.ToString.TrimEnd(" "c).ToLower

    End Function
    ''' <summary>
    ''' Builds an HTML mail reporting the activation and sends it synchronously. Any SMTP or
    ''' conversion error propagates to the caller.
    ''' </summary>
    Private Sub inviomail(ByVal stringa As String)
        ''invio mail con dati utenti
        Dim corpo As New StringBuilder("")
        Dim oggetto As New MailMessage
        Dim allegato As String = Application.StartupPath & "\error.log"
        Dim myUsername As Object = Split(My.User.Name, "\")
        Dim da As String = "fennevia@vendor.example"
        ' The recipient is the same account used to authenticate to the SMTP server.
        Dim a As String = loading.smtp_user.Text

        corpo.Append("<html><head><meta http-equiv='Content-Language' content='it'></head>" & "<body><div align='center'>" & "<table border='0' width='31%' cellspacing='0' cellpadding='0' height='363'>" & "<tr><td height='274'><p style='margin-top: 0; margin-bottom: 0'>" &
                        "<img border='0' src='http://www.vendor.example/images/document_management_fennevia.png' width='916' height='274'></td></tr>" &
                     "<tr><td><p align='center' style='margin-top: 0; margin-bottom: 0'><font face='Consolas' size='2'><b>Un utente ha appena attivato Fennevia.</b></font></p>" &
                     "<p align='center' style='margin-top: 0; margin-bottom: 0'>&nbsp;</p><p align='center' style='margin-top: 0; margin-bottom: 0'>")
        corpo.Append("<br>")
        corpo.Append("<br>**************************")
        corpo.Append("<br> Nome Pc: " & My.Computer.Name)
        corpo.Append("<br> Nome Utente: " & myUsername(1))
        corpo.Append("<br>**************************")
        corpo.Append("<br> Versione Fennevia: " & System.Diagnostics.FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
        corpo.Append("<br>**************************")
        corpo.Append("<br> Documenti Totali: " & principale.tot_documenti.Text & ")" & "")
        corpo.Append("<br>**************************")
        ' Only a license-file activation adds the activation type and expiry lines.
        If stringa = "file" Then
            corpo.Append("<br>Attivazione con file di licenza")
            corpo.Append("<br>Data di scadenza  " & datascadenza)
        End If
        corpo.Append("</b></td></tr></table></div></body></html>")
        Dim mittente As New MailAddress(da)
        oggetto.To.Add(a)
        oggetto.From = mittente
        oggetto.Subject = "Attivazione con id: " & loading.id_installazione
        oggetto.Priority = MailPriority.High
        oggetto.IsBodyHtml = True
        oggetto.Body = corpo.ToString
        System.Threading.Thread.Sleep(0)
        Dim smtp_pippo As New SmtpClient(loading.smtp.Text)
        ' Port and EnableSsl are converted implicitly from the text of loading's controls, so
        ' non-numeric or non-boolean text throws here.
        smtp_pippo.Port = loading.smtp_porta.Text
        smtp_pippo.EnableSsl = loading.smtp_EnableSsl.Text
        System.Threading.Thread.Sleep(0)
        smtp_pippo.Credentials = New NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)
        System.Threading.Thread.Sleep(0)
        smtp_pippo.Send(oggetto)
    End Sub
    ''' <summary>
    ''' Brings the form briefly to the front by toggling TopMost, then tints the panels and button
    ''' from loading's base colour and prefills the partner VAT number.
    ''' </summary>
    Private Sub attiva_Partner_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True

        TopMost = True
        TopMost = False
        Me.Icon = principale.Icon
        ' Each component is lightened by 35. A base component above 220 exceeds 255, and FromArgb
        ' then throws.
        Panel5.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_attiva.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        txt_pivacliente.Text = loading.partner_pivacliente
    End Sub
    ''' <summary>
    ''' Replaces any old license file with the entered code, with spaces removed, then decrypts and
    ''' validates that file.
    ''' </summary>
    Private Sub bt_attiva_Click(sender As Object, e As EventArgs) Handles bt_attiva.Click
        Try
            Dim nome_cliente_licenza = ""
            Dim id_mac, macmd5, macsha As Object
            id_mac = MD5(principale.id_installazione)
            macsha = SHA1(id_mac)
            If File.Exists(Application.StartupPath & "\licenza.arkivlic") Then File.Delete(Application.StartupPath & "\licenza.arkivlic")
            Dim fs As System.IO.StreamWriter = System.IO.File.AppendText(Application.StartupPath & "\licenza.arkivlic")
            fs.WriteLine(codice_attivazione.Text.Replace(" ", "").Trim)
            fs.Dispose()
            fs.Close()

            ' Waits in pauses until the freshly written license file is visible before reading it.
            Do
                If File.Exists(Application.StartupPath & "\licenza.arkivlic") Then
                    Exit Do
                Else
                    Call loading.Pausa(9000)
                End If
            Loop
            Call loading.Pausa(9000)
            Try
                ' Recomputes the machine hash from loading's machine code. The license's first
                ' field must equal this SHA1 of the MD5.
                id_mac = MD5(loading.cod_macchina & loading.Decrypt(""))
                macsha = SHA1(id_mac)
                Dim sLeggi As String
                Using leggi As StreamReader = New StreamReader(Application.StartupPath & "\licenza.arkivlic")
                    sLeggi = leggi.ReadToEnd
                End Using
                Dim macsha3
                ' After decryption and splitting on "|", field 0 is the license code, field 1 is
                ' the encrypted expiry and field 2 is the encrypted VAT number. A record with
                ' fewer fields throws and is swallowed by the inner Catch.
                macsha3 = Split(loading.Crypto.Decrypt(sLeggi.ToString, loading.Decrypt("") & "1986~#*@"), "|")
                Call loading.Pausa(9000)

                nome_cliente_licenza = loading.Decrypt(macsha3(2))

                datascadenza = loading.Decrypt(macsha3(1))
                codicelicenza = macsha3(0)
                ' Exit Sub here also skips the restart and exit steps at the end, so the form
                ' stays open after a VAT mismatch.
                If txt_pivacliente.Text <> nome_cliente_licenza Then
                    loading.Alert("La partita iva non corrisponde..", "Verifica Licenza.", frmAlert.alertTypeEnum.Error)
                    Exit Sub
                End If
                If macsha = codicelicenza Then
                    ' The license counts as expired if its expiry is on or before today or before
                    ' the last write date of any listed system folder. So setting the clock back
                    ' does not help if, for example, the Desktop folder was modified after expiry.
                    If datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Programs)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonProgramFiles)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Recent)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.InternetCache)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Cookies)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)), DateFormat.ShortDate)), "dd/MM/yyyy") Or
                        datascadenza <= Format(Now, "dd/MM/yyyy") Or
                        datascadenza <= Format(CDate(FormatDateTime(IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)), DateFormat.ShortDate)), "dd/MM/yyyy") Then
                        ' Expired: the flag is cleared and the license file removed, so a later
                        ' run finds no license.
                        principale.verificaattivazione = "no"
                        If File.Exists(Application.StartupPath & "\licenza.arkivlic") Then File.Delete(Application.StartupPath & "\licenza.arkivlic")
                        MessageBox.Show("Il periodo di licenza con donazione periodica è terminato.", "Licenza con donazione scaduta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else

                        ' Valid: the notification is sent before the flag is set, so a mail
                        ' failure jumps to the inner Catch and leaves the flag unchanged.
                        Call inviomail("file")
                        principale.verificaattivazione = "si"
                        Call loading.Pausa(90000)
                        ' Disposing the default instance first makes the next access to msg_show
                        ' create a fresh form, so the dialog can be shown again.
                        msg_show.Dispose()
                        msg_show.titolo.Text = "Congratulazioni."
                        msg_show.testo.Text = "Attivazione conclusa correttamente." & vbTab & "Avviare nuovamente il programma per poterlo utilizzare con licenza."
                        msg_show.icona = "esclamativo"
                        msg_show.ShowDialog()
                    End If
                Else
                    ' A hash mismatch clears the flag but still sends the activation mail.
                    principale.verificaattivazione = "no"
                    Call inviomail("file")
                End If
            Catch ex As Exception
            End Try

            Call loading.Pausa(9000)


        Catch ex As Exception
            ' Any exception outside the inner block is written to the error log with the user
            ' name, and its message and trace are shown in the error dialog.
            Call loading.ScriviLogErroreData("  ***  ", False)
            Call loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            Call loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            Call loading.ScriviLogErroreData("  ***  ", False)
            ' The same dispose-then-reuse pattern as msg_show gives a fresh error dialog.
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim

            gestione_errore.ShowDialog()
        End Try
        Call loading.Pausa(9000)
        ' The marker appears to let the main form close without its usual close check. The
        ' separate closing program is then started and this process exits, with any error during
        ' exit ignored.
        principale.controllochiusura = "saltacontrollo"
        Process.Start(IO.Path.Combine(Application.StartupPath, "chiusura_programma.exe"))
        Try
            Call loading.Pausa(90000)
            Me.Dispose()
            Application.Exit()
        Catch ex As Exception
        End Try

    End Sub
End Class
