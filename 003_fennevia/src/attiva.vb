' Drives the activation and donation window. On load it makes sure the settings table has a row,
' reads the newest stored activation code and shows the installation id. The program is marked
' active when the stored code equals SHA1(MD5(id)). The donation combo and the quantity box feed
' donaz, which fills the shared fields donazione_euro and donazione_mesi; calcoladonazione, the
' donate button and the notice mail all read those fields, so donaz must run after a selection
' change before they are used. The activate button either stores a lifetime code checked against
' hashes of the installation id, or writes a periodic licence file, decrypts it and tests its key
' and expiry. Past the licence-type check, the handler then starts a closing helper program and
' exits the application.
Imports System.Text
Imports System.Security.Cryptography
Imports System.IO
Imports System.Net.Mail
Imports System.Net

''' <summary>
''' Its fields hold the price list and the current donation choice, shared between the selection
''' handlers, the donate button and the notice mail.
''' </summary>
Public Class attiva
    ''' <summary>
    ''' Public, so code outside the form can read or set them; Load sets controlloattivazione to
    ''' "no" when attivazionekey is empty.
    ''' </summary>
    Public controlloattivazione, attivazionekey As Object
    ''' <summary>
    ''' Both are set by donaz. donazione_euro is a fixed price string for periodic choices and the
    ''' discounted total for lifetime ones. donazione_mesi is a day count, held as a string and
    ''' passed to AddDays, for periodic choices, and a description text for lifetime ones.
    ''' </summary>
    Dim donazione_euro, donazione_mesi As Object
    ''' <summary>
    ''' The current date is formatted as day/month/year and converted back to Date, so the field
    ''' keeps the day the form was created without the time of day; every expiry shown or sent is
    ''' this date plus the chosen number of days.
    ''' </summary>
    Private data1 As Date = Date.Now.ToString("dd/MM/yyyy")
    Private codicelicenza As Object
    ''' <summary>
    ''' Expiry read from a periodic licence file in bt_attiva_Click; inviomail prints it when called
    ''' with "file".
    ''' </summary>
    Private datascadenza As Date
    ''' <summary>
    ''' Discount percentages for lifetime licences: percentualedisconto applies to 3 to 5 pcs,
    ''' percentualedisconto1 to 6 to 8, and percentualedisconto2 to 9 or more; 1 or 2 pcs pay the
    ''' full price.
    ''' </summary>
    Private percentualedisconto As Integer = 15
    Private percentualedisconto1 As Integer = 28
    Private percentualedisconto2 As Integer = 34
    ''' <summary>
    ''' Lifetime total copied from donazione_euro by the donate button; the notice mail reads it
    ''' with commas turned into dots, so that button must run before the mail is sent.
    ''' </summary>
    Private prezzo As String
    ''' <summary>
    ''' Periodic prices are kept as dot-separated strings, so they go into labels and the payment
    ''' link unchanged. The combo labels are built from them, and donaz compares the selected text
    ''' against the same concatenation, so a change here updates both sides.
    ''' </summary>
    Private unmese As Object = "6.90"
    Private tremesi As Object = "18.90"
    Private seimesi As Object = "40.50"
    Private dodicimesi As Object = "79.50"
    Private diciottomesi As Object = "121.50"
    Private ventiquattromesi As Object = "150.00"
    Private quarantaottomesi As Object = "255.00"
    ''' <summary>
    ''' Lifetime unit prices as Decimal; their text form follows the current culture, but every
    ''' label and comparison builds it the same way.
    ''' </summary>
    Private vita As Decimal = 99.5D
    Private vitaconsupporto As Decimal = 295
    Private accsec As System.Security.SecureString

    ''' <summary>
    ''' Hashes the ASCII bytes of Source with MD5 and returns lowercase hex. The 16-byte digest is
    ''' read in overlapping 4-byte windows starting at offsets 0 to 5, each rendered by BitConverter
    ''' as dash-separated pairs, giving 6 chunks of 11 characters, 66 in all. Stored activation
    ''' codes depend on this exact layout, so changing it makes them stop matching.
    ''' </summary>
    Public Function MD5(Source As Object) As String
        ' Create MD5 hash from the source string bytes
        ' ===================================

        ' Create buffer of bytes
        Dim Bytes() As Byte
        ' ASCII encoding turns any non-ASCII character into '?', so inputs differing only in such
        ' characters hash alike.
        Bytes = System.Text.Encoding.ASCII.GetBytes(Source)
        ' GetBytes

        ' create a new instance of the MD5CryptoServiceProvider object and compute the
        ' hash as a byte array
        Dim B() As Byte, hash() As Byte
        B = Bytes
        With New System.Security.Cryptography.MD5CryptoServiceProvider()
            hash = .ComputeHash(B) ' ComputeHash
        End With

        ' Create the formatting string buffer
        Dim hashLen As Integer = CInt(hash.Length * 8 + (hash.Length / 35))
        ' Only the initial capacity (16*8 + 16/35 rounds to 128); the builder grows as needed.
        Dim FormatStr As New System.Text.StringBuilder(hashLen)

        ' build the output string
        Dim j As Integer
        ' The last offset is 16 - 11 = 5, so the windows cover bytes 0 to 8 of the digest.
        For j = 0 To hash.Length - 11
            ' For j = 0 this appends four hex pairs joined by dashes, such as "0A-1B-2C-3D";
            ' consecutive windows share three bytes.
            FormatStr.Append(BitConverter.ToString(hash, j, 4))
        Next

        ' clean up the output string and return it
        Return FormatStr.ToString().TrimEnd(" "c).ToLower()

    End Function 'MD5

    ''' <summary>
    ''' Same scheme as MD5 over the 20-byte SHA-1 digest: windows of 5 bytes at offsets 0 to 12,
    ''' each 14 characters, giving 13 chunks and 182 characters. It is applied to MD5 output to form
    ''' the activation keys.
    ''' </summary>
    Public Function SHA1(Source As Object) As String
        ' Create SHA1 hash from the source string bytes
        ' ===================================

        ' Create buffer of bytes
        Dim Bytes() As Byte
        Bytes = System.Text.Encoding.ASCII.GetBytes(Source)
        ' GetBytes

        ' create a new instance of the SHA1CryptoServiceProvider object and compute the
        ' hash as a byte array
        Dim B() As Byte, hash() As Byte
        B = Bytes
        With New System.Security.Cryptography.SHA1CryptoServiceProvider
            hash = .ComputeHash(B) ' ComputeHash
        End With

        ' Create the formatting string buffer
        Dim hashLen As Integer = CInt(hash.Length * 2 + (hash.Length / 35))
        ' Initial capacity only: 20*2 + 20/35 rounds to 41.
        Dim FormatStr As New System.Text.StringBuilder(hashLen)

        ' build the output string
        Dim j As Integer
        ' 20 - 8 = 12, so there are 13 windows, the last covering bytes 12 to 16.
        For j = 0 To hash.Length - 8
            FormatStr.Append(BitConverter.ToString(hash, j, 5))
        Next

        ' clean up the output string and return it
        Return FormatStr.ToString().TrimEnd(" "c).ToLower()

    End Function 'SHA1

    ''' <summary>
    ''' Sends the activation notice. Passing "file" adds the periodic licence line and the expiry
    ''' from datascadenza, so that call must come after the field is set. The mail goes to the
    ''' address typed as SMTP user on the loading form, from the fixed address, through the host,
    ''' port and SSL flag read from that form's text fields.
    ''' </summary>
    Private Sub inviomail(ByVal stringa As String)
        Dim sb As New System.Text.StringBuilder("")
        Dim messaggio As New MailMessage
        Dim Print As Object = Split(My.User.Name, "\")

        ' This address becomes the sender (mittente); the recipient is usernameString.
        Dim [to] As String = "attivazione@archivio.example"
        Dim usernameString As String = loading.smtp_user.Text

        ' Header of the HTML body; the detail lines below are appended inside the same centred
        ' paragraph.
        sb.Append("<html><head><meta http-equiv='Content-Language' content='it'></head><body>" &
                  "<div align='center'><table border='0' width='31%' cellspacing='0' cellpadding='0' height='363'>" &
                  "<tr><td height='274'><p style='margin-top: 0; margin-bottom: 0'>" &
                  "<img border='0' src='http://www.archivio.example/images/document_management_fennevia.png' width='916' height='274'></td>" &
                  "</tr><tr><td><p align='center' style='margin-top: 0; margin-bottom: 0'><font face='Consolas' size='2'><b>Un utente ha appena attivato Fennevia.</b></font></p>" &
                  "<p align='center' style='margin-top: 0; margin-bottom: 0'>&nbsp;</p>" &
                  "<p align='center' style='margin-top: 0; margin-bottom: 0'>")
        sb.Append("<br>")
        sb.Append("<br>**************************")
        sb.Append("<br> Nome Pc: " & My.Computer.Name)
        sb.Append("<br> Nome Utente: " & Print(1))
        sb.Append("<br>**************************")
        ' Reads the file version of the running executable.
        sb.Append("<br> Versione Fennevia: " & FileVersionInfo.GetVersionInfo(Application.ExecutablePath).FileVersion)
        sb.Append("<br>**************************")
        sb.Append("<br> Documenti Totali: " & principale.tot_documenti.Text & ")")
        sb.Append("<br>**************************")
        ' Only the "file" call adds the licence type and expiry lines.
        If stringa = "file" Then
            sb.Append("<br>Attivazione con file di licenza")
            sb.Append("<br>Data di scadenza  " & datascadenza)
        End If
        sb.Append("</b></td></tr></table></div></body></html>")

        Dim mittente As New MailAddress([to])
        ' Imposto il destinatario e il mittente.
        messaggio.To.Add(usernameString)
        ' Sender is the fixed address; recipient is the SMTP user name.
        messaggio.From = mittente
        ' Imposto l'oggetto e il corpo dell'email.
        messaggio.Subject = "Attivazione con id: " & loading.id_installazione
        messaggio.Priority = System.Net.Mail.MailPriority.High
        messaggio.IsBodyHtml = True
        messaggio.Body = sb.ToString()

        ' Sleep(0) only yields the rest of the thread's time slice; it adds no delay.
        Threading.Thread.Sleep(0)
        ' Inizializzo l'oggetto SmtpClient.
        Dim client As New SmtpClient(loading.smtp.Text) With {
            .Port = loading.smtp_porta.Text,
            .EnableSsl = loading.smtp_EnableSsl.Text
        }

        Threading.Thread.Sleep(0)
        ' Same user name as the recipient, with the password from the loading form.
        client.Credentials = New NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)

        ' Invio l'email!
        Threading.Thread.Sleep(0)
        ' Send blocks until the server answers and throws on failure; each caller decides whether
        ' to ignore that.
        client.Send(messaggio)

    End Sub

    ''' <summary>
    ''' Copies the installation id to the clipboard and logs the copy.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs)
        Clipboard.SetText(id_inst.Text)
        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Copiato codice attivazione ", True)
        principale.operazioneconclusa()
    End Sub

    ''' <summary>
    ''' Dispose first, so the default instance of modulo_donazione is recreated with the new link
    ''' before it is shown modally; any error is ignored.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs)
        Try
            modulo_donazione.Dispose()
            modulo_donazione.link = principale.urldonazione
            modulo_donazione.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mails the contact address that a donation was started. The highlighted text depends on the
    ''' selection. Lifetime choices use quantita and prezzo, so the donate button must have set
    ''' prezzo first. Periodic ones use today plus donazione_mesi days, together with
    ''' donazione_euro. Any error, including a failed send, is swallowed.
    ''' </summary>
    Public Sub inviapreavvisodonazionemail()
        Try
            Dim oggetto As String = ""
            If donazione.Text = "Licenza a Vita " & vita & " €" Then
                oggetto = "Avviata Donazione a Vita per <font color='RED'>" & quantita.Text & "</font> pc al prezzo di <font color='RED'>" & prezzo.Replace(",", ".") & " €</font>"
            ElseIf donazione.Text = "Licenza con Supporto Tecnico " & vitaconsupporto & " €" Then
                oggetto = "Avviata Donazione a Vita con Supporto Tecnico per <font color='RED'>" & quantita.Text & "</font> pc al prezzo di <font color='RED'>" & prezzo.Replace(",", ".") & " €</font>"
            Else
                ' For example, "3  Mesi" leaves donazione_mesi at "93", so the expiry is data1
                ' plus 93 days and the amount is "18.90".
                oggetto = "Avviata Donazione periodica con scadenza il <font color='RED'>" & data1.AddDays(CInt(donazione_mesi)).ToString("dd/MM/yyyy") & "</font> al prezzo di <font color='RED'>" & donazione_euro & " €</font>"
            End If

            Dim sb As New System.Text.StringBuilder(String.Empty)
            sb.Append("<html><head><meta http-equiv='Content-Language' content='it'><meta http-equiv='Content-Type' content='text/html; charset=windows-1252'></head><body>")
            sb.Append("<div align='center'><table border='0' width='2%' cellspacing='0' cellpadding='0' height='87%'><tr><td>")
            sb.Append("<p style='margin-top: 0; margin-bottom: 0' align='center'><img width='916' height='274' id='_x0000_i1025' src='http://www.archivio.example/images/document_management_fennevia.png' border='0'></td>")
            sb.Append("</tr><tr><td height='185' valign='top'><table border='0' width='100%' cellspacing='1' height='224'>" &
                      "<tr><td height='21'>&nbsp;</td></tr><tr><td height='33'><span style='color: rgb(32, 33, 36); font-family: Verdana; font-style: normal; font-variant-ligatures: normal; font-variant-caps: normal; font-weight: 400; letter-spacing: normal; orphans: 2; text-align: left; text-indent: 0px; text-transform: none; white-space: normal; widows: 2; word-spacing: 0px; -webkit-text-stroke-width: 0px; text-decoration-thickness: initial; text-decoration-style: initial; text-decoration-color: initial; display: inline !important; float: none; background-color: rgb(255, 255, 255)'>")
            sb.Append("<font size='2'>È stata avviata una donazioni dal programma.</font>")
            sb.Append("<tr><td height='19' bgcolor='#F4F4F4' width='915'><b>Licenza legata alla macchina con id :</b></td></tr>")
            ' The body names the installation id the donation is tied to.
            sb.Append("<tr><td width='915'><font size='2'>" & principale.id_installazione & "</font></td></tr><tr><td><p><p align='center' style='margin:0cm;text-align:center'><b>")
            sb.Append("<span style='font-size:10.0pt;font-family:Consolas;'>" & oggetto & "</span></b></td></tr></table>&nbsp;</td></tr><tr><td height='19'><p align='center'>")
            sb.Append("<span style='color: rgb(102, 102, 102); font-family: 'Open Sans', sans-serif; font-style: normal; font-variant-ligatures: normal; font-variant-caps: normal; font-weight: 700; letter-spacing: normal; orphans: 2; text-align: center; text-indent: 0px; text-transform: none; white-space: normal; widows: 2; word-spacing: 0px; -webkit-text-stroke-width: 0px; text-decoration-thickness: initial; text-decoration-style: initial; text-decoration-color: initial; display: inline !important; float: none; background-color: rgb(255, 255, 255)'>")
            sb.Append("<font size='1'>ps: La donazione permette a chi lavora al progetto di poter finanziare il tempo dedicato ai futuri aggiornamenti e all'implementazione di nuove funzioni.</font></span></td></tr></table></td></tr><tr>")
            ' Footer text comes from loading.privacyemail.
            sb.Append("<td height='57'><p style='margin-top: 0; margin-bottom: 0'>" & loading.privacyemail() & "</td></tr></table></div></body></html>")

            ' Invia email
            Dim objEmail As SmtpClient = New SmtpClient()
            Dim objMsg As System.Net.Mail.MailMessage = New System.Net.Mail.MailMessage()

            ' Server settings come from the loading form's text fields; Port and EnableSsl convert
            ' from text implicitly, so a non-numeric port or a flag other than True/False raises,
            ' and the mail is dropped by the Catch.
            objEmail.UseDefaultCredentials = False
            objEmail.Credentials = New NetworkCredential(loading.smtp_user.Text, loading.smtp_psw.Text)
            objEmail.Host = loading.smtp.Text
            objEmail.EnableSsl = loading.smtp_EnableSsl.Text
            objEmail.Port = loading.smtp_porta.Text

            objMsg = New MailMessage()
            ' Sender and recipient are the same contact address.
            objMsg.From = New MailAddress("contattami@archivio.example")
            objMsg.To.Add("contattami@archivio.example")
            ' Subject carries the installation id so notices can be matched to a machine.
            objMsg.Subject = "Avviato il modulo Donazioni - " & principale.id_installazione
            objMsg.IsBodyHtml = True
            objMsg.Body = sb.ToString
            objEmail.Send(objMsg)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the amount when the quantity changes.
    ''' </summary>
    Private Sub updown_quantita_SelectedItemChanged(sender As Object, e As EventArgs)
        donaz()
    End Sub

    ''' <summary>
    ''' Runs after the form has closed; any exception from hiding, disposing or closing is ignored.
    ''' </summary>
    Private Sub chiudi_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            Hide()
            Dispose()
            Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' A quantity change reprices lifetime choices through donaz.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles quantita.SelectedIndexChanged
        donaz()
    End Sub
    ''' <summary>
    ''' F1 replaces the installation id, both in the form and in principale, with
    ''' principale.id_installazione_unita, then calls principale.operazioneconclusa.
    ''' </summary>
    Private Sub attiva_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyValue = Keys.F1 Then
            e.Handled = True
            id_inst.Text = principale.id_installazione_unita
            principale.id_installazione = principale.id_installazione_unita
            principale.operazioneconclusa()
        End If
    End Sub

    ''' <summary>
    ''' Fills both expiry labels from the current choice. Lifetime choices show a fixed text with
    ''' donazione_euro; periodic ones show data1 plus donazione_mesi days in day/month/year form. It
    ''' relies on donaz having set both fields for the current selection.
    ''' </summary>
    Private Sub calcoladonazione()
        ' Matching uses the exact label text built in Load, so the same concatenation is needed
        ' here.
        If donazione.Text = "Licenza a Vita " & vita & " €" Then
            scadenza.Text = "Licenza a Vita senza Supporto Tecnico  - " & donazione_euro & " €"
            scadenza1.Text = scadenza.Text
        ElseIf donazione.Text = "Licenza con Supporto Tecnico " & vitaconsupporto & " €" Then
            scadenza.Text = "Licenza a Vita con Supporto Tecnico  - " & donazione_euro & " €"
            scadenza1.Text = scadenza.Text
        Else
            ' CInt on donazione_mesi works here because donaz stored a day count for periodic
            ' choices; a lifetime description would not convert.
            scadenza.Text = data1.AddDays(CInt(donazione_mesi)).ToString("dd/MM/yyyy")
            scadenza1.Text = scadenza.Text
        End If
    End Sub
    ''' <summary>
    ''' Character 27 (Esc) closes the form.
    ''' </summary>
    Public Sub chiudi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(27) Then
            Close()
        End If
    End Sub

    ''' <summary>
    ''' Sets up the window. It derives colours from loading's three colour components, adds a
    ''' settings row if the table is empty and reads the latest activation code. It then shows the
    ''' installation id, sets the activation state and fills the donation lists; the final selection
    ''' runs donaz.
    ''' </summary>
    Private Sub attivazione_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.DoubleBuffered = True
        ' Setting TopMost true then false brings the window to the front without keeping it above
        ' other windows.
        Me.TopMost = True
        Me.TopMost = False
        Me.Icon = principale.Icon
        ' The lighter shade adds 35 to each component; Color.FromArgb throws for a component above
        ' 255, so base colours above 220 are out of range.
        Panel7.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_invia_mail.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        Panel5.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        bt_attiva.OnHovercolor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35)
        KryptonPanel24.StateCommon.Color1 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        KryptonPanel24.StateCommon.Color2 = Color.FromArgb(loading.coloreuno, loading.coloredue, loading.coloretre)
        ' Cleared first, so a failure before the read leaves it empty and the code check below
        ' does not match.
        codice_attivazione.Text = ""
        Try
            Dim conn As ADODB.Connection
            conn = New ADODB.ConnectionClass
            conn.ConnectionString = loading.stringa_connect_db
            Try
                conn.Open()
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente:  " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                ' Dispose first, so the default instance of the error form is recreated before its
                ' text is set and it is shown.
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message.ToString
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try
            Dim rs As New ADODB.Recordset
            ' inserisce il record nella tabella impostazioni se non è ancora stato inserito
            Dim contarec As Integer = 0
            ' Counts rows by walking the keyset. A table with no rows gets one new row, whose
            ' loginattiva is the SHA1 of the MD5 of a fixed word, using this class's hash layout.
            rs.Open("impostazioni",
                   conn,
                   ADODB.CursorTypeEnum.adOpenKeyset,
                   ADODB.LockTypeEnum.adLockOptimistic)
            Do Until rs.EOF
                contarec = contarec + 1
                rs.MoveNext()
            Loop
            If contarec = 0 Then
                rs.AddNew()
                rs.Fields("loginattiva").Value = SHA1(MD5("Abilitalogin"))
                rs.Update()
            End If
            rs.Close()

            ' recupera codice attivazione
            Dim selezionecodiceatt As String = "Select TOP 1 * From attivazione ORDER BY id DESC"
            ' The newest row by id wins, so each activation adds a row rather than updating one.
            rs.Open(selezionecodiceatt,
               conn,
               ADODB.CursorTypeEnum.adOpenKeyset,
               ADODB.LockTypeEnum.adLockOptimistic)
            ' The stored code is shown in the box and compared below.
            codice_attivazione.Text = rs.Fields("codiceattivazione").Value
            rs.Close()
            conn.Close()
            ' Shows the installation id that the activation codes are derived from.
            id_inst.Text = principale.id_installazione ' mostro subito il codice installazione del Software
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
        Dim codiceid As Object
        ' Expected code is SHA1(MD5(installation id)); a stored code equal to it marks the program
        ' active.
        codiceid = MD5(id_inst.Text)
        codiceid = SHA1(codiceid) ' crea il codice d' attivazione con l' ID installazione
        If codiceid = codice_attivazione.Text Then
            ' The box stays editable for the "Programmatore" user, so a new code can still be
            ' entered.
            If principale.label_txt_user.Text = "Programmatore" Then
            Else
                codice_attivazione.Enabled = False
            End If
            statoattivazione.Text = "attivo"
        End If

        If attivazionekey = "" Then
            controlloattivazione = "no"
        End If

        ' quantità di licenze selezionabili (da 1 a 13)
        Dim contaprot As Integer = 1
        ' Fills the quantity list with 1 to 13.
        Do Until contaprot > 13
            quantita.Items.Add(contaprot)
            contaprot = contaprot + 1
        Loop
        quantita.Text = 1

        ' Each item pairs a value with its label; headers, separators and blank spacers carry 0,
        ' which donaz and the donate button treat as "nothing chosen".
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(0, "DONAZIONE PERIODICA"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(0, "***************************"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(unmese, "1  Mese  " & unmese & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(tremesi, "3  Mesi  " & tremesi & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(seimesi, "6  Mesi  " & seimesi & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(dodicimesi, "12 Mesi  " & dodicimesi & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(diciottomesi, "18 Mesi  " & diciottomesi & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(ventiquattromesi, "24 Mesi  " & ventiquattromesi & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(quarantaottomesi, "48 Mesi  " & quarantaottomesi & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(0, " "))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(0, "DONAZIONE A VITA"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(0, "***************************"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(vita, "Licenza a Vita " & vita & " €"))
        donazione.Items.Add(New inseriscidocumenti.ExtendComboBox(vitaconsupporto, "Licenza con Supporto Tecnico " & vitaconsupporto & " €"))

        ' Index 3 is the three-month entry (0 is the header, 1 the separator, 2 one month);
        ' setting it raises SelectedIndexChanged, which runs donaz.
        donazione.SelectedIndex = 3

        ' titolo form centrato
        sopra1.BackColor = Color.FromArgb(loading.coloreuno + 35, loading.coloredue + 35, loading.coloretre + 35) ' colore sfondo form
        titolo_form.Font = New Font("Segoe UI Semibold", 12, FontStyle.Regular)
        ' Centres the title in its parent using integer division.
        titolo_form.Left = titolo_form.Parent.Width \ 2 - titolo_form.Width \ 2
        titolo_form.Top = titolo_form.Parent.Height \ 2 - titolo_form.Height \ 2
        titolo_form.ForeColor = Color.White ' colore titolo form

    End Sub

    ''' <summary>
    ''' Turns the current selection into donazione_euro and donazione_mesi, and adjusts the quantity
    ''' box, discount text and button position. Periodic entries set a fixed price and a day count.
    ''' Lifetime entries multiply the unit price by quantita, apply the band discount and store the
    ''' rounded total as text. Then the expiry labels are refreshed, or cleared for zero-value
    ''' entries.
    ''' </summary>
    Private Sub donaz()
        Try
            ' Each If compares the full label text; entries that match none (headers, spacers)
            ' leave both fields as they were.
            If donazione.Text = "1  Mese  " & unmese & " €" Then
                donazione_euro = unmese
                ' The values are day counts, not months: 30, 93, 186, 364, 547, 730 and 1460.
                donazione_mesi = "30"
            End If
            If donazione.Text = "3  Mesi  " & tremesi & " €" Then
                donazione_euro = tremesi
                donazione_mesi = "93"
            End If
            If donazione.Text = "6  Mesi  " & seimesi & " €" Then
                donazione_euro = seimesi
                donazione_mesi = "186"
            End If
            If donazione.Text = "12 Mesi  " & dodicimesi & " €" Then
                donazione_euro = dodicimesi
                donazione_mesi = "364"
            End If
            If donazione.Text = "18 Mesi  " & diciottomesi & " €" Then
                donazione_euro = diciottomesi
                donazione_mesi = "547"
            End If
            If donazione.Text = "24 Mesi  " & ventiquattromesi & " €" Then
                donazione_euro = ventiquattromesi
                donazione_mesi = "730"
            End If
            If donazione.Text = "48 Mesi  " & quarantaottomesi & " €" Then
                donazione_euro = quarantaottomesi
                donazione_mesi = "1460"
            End If
            If donazione.Text = "Licenza a Vita " & vita & " €" Then
                quantita.Enabled = True
                ' Example for 4 pcs: 99.5 * 4 = 398; 15% of that is 59.7, so 338.3 is stored.
                donazione_euro = vita * CInt(quantita.Text)
                ' Bands are 3 to 5, 6 to 8, and 9 or more; 1 or 2 keep the full total.
                If CInt(quantita.Text) > 2 And CInt(quantita.Text) <= 5 Then
                    Dim percentuale As Decimal = (donazione_euro * percentualedisconto / 100)
                    ' Format with "#.0#" keeps one or two decimals with the current culture's
                    ' separator, so donazione_euro becomes a string; a comma is later swapped for
                    ' a dot where the amount is sent.
                    donazione_euro = Format(CDec(donazione_euro - percentuale), "#.0#")
                ElseIf CInt(quantita.Text) > 5 And CInt(quantita.Text) <= 8 Then
                    Dim percentuale As Decimal = (donazione_euro * percentualedisconto1 / 100)
                    donazione_euro = Format(CDec(donazione_euro - percentuale), "#.0#")
                ElseIf CInt(quantita.Text) > 8 Then
                    Dim percentuale As Decimal = (donazione_euro * percentualedisconto2 / 100)
                    ' Example for 10 pcs: 995 less 34% (338.3) gives 656.7.
                    donazione_euro = Format(CDec(donazione_euro - percentuale), "#.0#")
                End If
                txt_sconto.Text = "Per richieste superiori a 2 licenze sconto del " &
                    percentualedisconto &
                    " %, tra 6 e 8 lo sconto e' del " &
                    percentualedisconto1 &
                    " %," & vbLf & "mentre pari o superiore a 9 sconto del " &
                    percentualedisconto2 &
                    " %"
                ' For lifetime choices donazione_mesi holds a description, not a day count.
                donazione_mesi = "Licenza a Vita per " & quantita.Text & " Pc - " & donazione_euro & " €"
                txt_sconto.Visible = True
                ' The button moves down to make room for the discount text.
                bt_donazione.Location = New Point(450, 399)
            ElseIf donazione.Text = "Licenza con Supporto Tecnico " & vitaconsupporto & " €" Then
                quantita.Enabled = True
                ' Example for 3 pcs: 885 less 15% (132.75) gives 752.25.
                donazione_euro = vitaconsupporto * CInt(quantita.Text)
                If CInt(quantita.Text) > 2 And CInt(quantita.Text) <= 5 Then
                    Dim percentuale As Decimal = (donazione_euro * percentualedisconto / 100)
                    donazione_euro = Format(CDec(donazione_euro - percentuale), "#.0#")
                ElseIf CInt(quantita.Text) > 5 And CInt(quantita.Text) <= 8 Then
                    Dim percentuale As Decimal = (donazione_euro * percentualedisconto1 / 100)
                    donazione_euro = Format(CDec(donazione_euro - percentuale), "#.0#")
                ElseIf CInt(quantita.Text) > 8 Then
                    Dim percentuale As Decimal = (donazione_euro * percentualedisconto2 / 100)
                    donazione_euro = Format(CDec(donazione_euro - percentuale), "#.0#")
                End If
                txt_sconto.Text = "Per richieste superiori a 2 licenze sconto del " &
                    percentualedisconto &
                    " %, tra 6 e 8 lo sconto e' del " &
                    percentualedisconto1 &
                    " %," & vbLf & "mentre pari o superiore a 9 sconto del " &
                    percentualedisconto2 &
                    " %"
                donazione_mesi = "Licenza a Vita per " & quantita.Text & " Pc - " & donazione_euro & " €"
                txt_sconto.Visible = True
                bt_donazione.Location = New Point(385, 399)
            Else
                ' Periodic and zero-value entries reset the quantity to 1 and lock it.
                bt_donazione.Location = New Point(385, 372)
                quantita.Text = "1"
                quantita.Enabled = False
                txt_sconto.Visible = False
            End If

            Try
                ' Zero-value entries clear the expiry label; a failed cast is ignored.
                If CType(donazione.SelectedItem, inseriscidocumenti.ExtendComboBox).Value = 0 Then
                    scadenza1.Text = ""
                Else
                    calcoladonazione()
                End If
            Catch ex As Exception
            End Try
        Catch ex As Exception
            loading.ScriviLogErroreData("  ***  ", False)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
            loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            loading.ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
        End Try
    End Sub

    Private Sub donazione_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles donazione.SelectedIndexChanged
        donaz()
    End Sub

    ''' <summary>
    ''' Clears the hint text when the box is clicked.
    ''' </summary>
    Private Sub codice_attivazione_MouseClick(sender As Object, e As MouseEventArgs) Handles codice_attivazione.MouseClick
        If codice_attivazione.Text = "Incolla qui il codice" Then
            codice_attivazione.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' One-shot: the timer stops itself on its first tick, then shows a notice and sends the
    ''' donation mail once the donate click handler has returned.
    ''' </summary>
    Private Sub inviaemail_Tick(sender As Object, e As EventArgs) Handles inviaemail.Tick
        inviaemail.Stop()
        loading.Alert("Donazione", "Elaborazione donazione in corso...", frmAlert.alertTypeEnum.Info)
        inviapreavvisodonazionemail()
    End Sub

    ''' <summary>
    ''' Builds the PayPal donation link for the current choice and starts the mail timer; zero-value
    ''' entries do nothing. Lifetime entries copy donazione_euro to prezzo and put the quantity in
    ''' the item name, while periodic entries put the expiry date there. Each link carries the
    ''' installation id as item_number and an amount with a dot separator.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles bt_donazione.Click
        Try
            If CType(donazione.SelectedItem, inseriscidocumenti.ExtendComboBox).Value = 0 Then Exit Sub
            Dim url As Object
            If donazione.Text = "Licenza a Vita " & vita & " €" Then
                ' prezzo is read later by the notice mail.
                prezzo = donazione_euro
                url = "https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donazioni%40archivio%2eexample&lc=IT&item_name=" & _
                      "Donazione%20a%20vita%20%20**" & quantita.Text & "Pc.%20**%20%20&item_number=" & loading.id_installazione & "&no_note = 0&currency_code=EUR&amount=" & prezzo.Replace(",", ".") & "&bn=PP%2DDonationsBF%3abtn_donateCC_LG%2egif%3aNonHostedGuest"
            ElseIf donazione.Text = "Licenza con Supporto Tecnico " & vitaconsupporto & " €" Then
                prezzo = donazione_euro
                url = "https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donazioni%40archivio%2eexample&lc=IT&item_name=" & _
                      "Donazione%20a%20vita%20con%20supporto%20tecnico.**" & quantita.Text & "Pc.%20**%20%20&item_number=" & loading.id_installazione & "&no_note = 0&currency_code=EUR&amount=" & prezzo.Replace(",", ".") & "&bn=PP%2DDonationsBF%3abtn_donateCC_LG%2egif%3aNonHostedGuest"
            Else
                Dim IndirizzoInternet As String = "https://www.paypal.com/cgi-bin/webscr?cmd=_donations&business=donazioni%40archivio%2eexample&lc=IT&item_name=Donazione%20**%20Sc.%20"
                ' The same expiry that calcoladonazione shows.
                Dim dataScad As Date = data1.AddDays(CInt(donazione_mesi))
                ' Periodic amounts are the fixed dot-separated strings, so they need no
                ' replacement.
                url = IndirizzoInternet & dataScad.ToString("dd/MM/yyyy") & "%20**%20%20&item_number=" & loading.id_installazione & _
                    "%20&no_note=0&currency_code=EUR&amount=" & donazione_euro & _
                      "&bn=PP%2dDonationsBF%3abtn_donateCC_LG%2egif%3aNonHostedGuest"
            End If
            ' The timer starts only after the link is handed to ApriIndirizzo; an error while
            ' building the link skips both.
            ApriIndirizzo(url)
            inviaemail.Start()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Label1_Click_1(sender As Object, e As EventArgs)
        Close()
    End Sub


    Private Sub ButtonX1_Click_2(sender As Object, e As EventArgs)
        Try
            ApriIndirizzo(principale.urldonazione)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks the entered code for the chosen licence type. For a lifetime licence, the code
    ''' without spaces must equal SHA1(MD5(id)) or that value followed by MD5(SHA1("supporto")). A
    ''' match is stored as a new attivazione row, any periodic licence file is deleted and a notice
    ''' is mailed. For a periodic licence, the code is written to licenza.arkivlic, decrypted,
    ''' checked against a key from the machine code, and its expiry is tested.
    ''' </summary>
    Private Sub bt_attiva_Click(sender As Object, e As EventArgs) Handles bt_attiva.Click
        Dim chiave, chiave1, chiaveperiodica As Object
        chiave = MD5(id_inst.Text)
        chiave = SHA1(chiave)
        ' + on two Objects holding strings concatenates them, giving the longer support variant.
        chiave1 = chiave + MD5(SHA1("supporto"))

        ' With neither option checked nothing is stored and the application keeps running.
        If licenza_vita.Checked = False And licenza_periodica.Checked = False Then
            msg_show.Dispose()
            msg_show.titolo.Text = "Errore."
            msg_show.testo.Text = "Devi selezionare la tipologia di licenza appena inserita."
            msg_show.icona = "errore"
            msg_show.ShowDialog()
            Exit Sub
        End If

        If licenza_vita.Checked = True Then
            ' Spaces are removed before comparing, so a code pasted with spaces still matches.
            If chiave = codice_attivazione.Text.Replace(" ", "").Trim Or chiave1 = codice_attivazione.Text.Replace(" ", "").Trim Then
                codice_attivazione.Enabled = False

                ' apertura connessione
                Dim conn As ADODB.Connection
                conn = New ADODB.ConnectionClass
                conn.ConnectionString = loading.stringa_connect_db
                ' Opened outside the Try below, so a connection failure leaves the handler.
                conn.Open()
                Dim rs As New ADODB.Recordset
                Try
                    ' inserisce il nuovo codice d'attivazione
                    rs.Open("Select * From attivazione", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                    ' Load reads this row back as the newest by id.
                    rs.AddNew()
                    rs.Fields("codiceattivazione").Value = codice_attivazione.Text.Replace(" ", "").Trim
                    rs.Update()
                    rs.Close()
                    conn.Close()
                    ' elimina eventuali file con licenza
                    Try
                        ' A lifetime activation removes any periodic licence file.
                        If System.IO.File.Exists(Application.StartupPath & "\licenza.arkivlic") Then
                            System.IO.File.Delete(Application.StartupPath & "\licenza.arkivlic")
                        End If
                        loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Licenza periodica cancellata ", True)
                    Catch ex As Exception
                    End Try
                    ' invio della mail
                    Try
                        ' A failed mail does not stop the activation.
                        inviomail("")
                    Catch ex As Exception
                    End Try
                    msg_show.Dispose()
                    msg_show.titolo.Text = "Congratulazioni."
                    msg_show.testo.Text = "Attivazione conclusa correttamente." & vbTab & "Avviare nuovamente il programma per poterlo utilizzare con licenza."
                    msg_show.icona = "esclamativo"
                    msg_show.ShowDialog()
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Software attivato correttamente ", True)
                Catch ex As Exception
                    loading.ScriviLogErroreData("  ***  ", False)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                    loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                    loading.ScriviLogErroreData("  ***  ", False)
                    gestione_errore.Dispose()
                    gestione_errore.testo.Text = ex.Message.ToString
                    gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                    gestione_errore.ShowDialog()
                End Try
            Else
                ' A wrong code is logged and reported; the handler still goes on to close the
                ' program.
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Codice di attivazione non valido ", True)
                msg_show.Dispose()
                msg_show.titolo.Text = "Errore."
                msg_show.testo.Text = "Il codice d' attivazione inserito non è valido!! Ricontrollare i campi e ripetere la procedura"
                msg_show.icona = "errore"
                msg_show.ShowDialog()
            End If
        End If

        If licenza_periodica.Checked = True Then
            Try
                Dim codicelic As String
                ' The previous file is removed so AppendText starts an empty file holding only the
                ' new code.
                If System.IO.File.Exists(Application.StartupPath & "\licenza.arkivlic") Then
                    System.IO.File.Delete(Application.StartupPath & "\licenza.arkivlic")
                End If
                Dim file1 As IO.StreamWriter = System.IO.File.AppendText(Application.StartupPath & "\licenza.arkivlic")
                file1.WriteLine(codice_attivazione.Text.Replace(" ", "").Trim)
                ' Dispose flushes and closes the writer.
                file1.Dispose()
                file1.Close()
                ' Waits, in steps of loading.Pausa(9000), until the file is visible.
                While Not System.IO.File.Exists(Application.StartupPath & "\licenza.arkivlic")
                    loading.Pausa(9000)
                End While
                loading.Pausa(9000)

                ' legge il codice della licenza scritto nel file .arkivlic
                Try
                    ' Expected key: SHA1(MD5(machine code followed by the result of
                    ' loading.Decrypt)).
                    chiaveperiodica = MD5(loading.cod_macchina & loading.Decrypt(""))
                    chiaveperiodica = SHA1(chiaveperiodica)
                    Using sr As StreamReader = New StreamReader(Application.StartupPath & "\licenza.arkivlic")
                        codicelic = sr.ReadToEnd()
                    End Using
                    Dim variabile
                    ' The file text is decrypted with a key built from loading.Decrypt plus a
                    ' fixed suffix, then split on "|": part 0 is the licence code and part 1 the
                    ' encrypted expiry.
                    variabile = Split(loading.Crypto.Decrypt(codicelic.ToString, loading.Decrypt("") & "<LICENSE_KEY_SUFFIX>"), "|")
                    loading.Pausa(9000)
                    ' The expiry is decrypted separately and converted to Date; a file with fewer
                    ' than two parts or an unreadable date raises, and the inner Catch swallows
                    ' it.
                    datascadenza = loading.Decrypt(variabile(1))
                    codicelicenza = variabile(0)

                    If chiaveperiodica = codicelicenza Then
                        ' The licence counts as expired if its date is on or before today, or on
                        ' or before the last write date of any of nine system folders. Each
                        ' timestamp is cut to its date and formatted as day/month/year before the
                        ' comparison, so a folder written after the expiry ends the licence even
                        ' when Now is earlier.
                        If datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Programs)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.CommonProgramFiles)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Recent)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.InternetCache)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Cookies)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Or datascadenza <= Format(Now, "dd/MM/yyyy") _
                            Or datascadenza <= Format(CDate(FormatDateTime(System.IO.Directory.GetLastWriteTime(System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)), Microsoft.VisualBasic.DateFormat.ShortDate)), "dd/MM/yyyy") _
                            Then
                            ' Expired: the licence is marked not verified and the file is deleted.
                            principale.verificaattivazione = "no"
                            If System.IO.File.Exists(Application.StartupPath & "\licenza.arkivlic") Then
                                System.IO.File.Delete(Application.StartupPath & "\licenza.arkivlic")
                            End If
                            MessageBox.Show("Il periodo di licenza con donazione periodica è terminato.", "Licenza con donazione scaduta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Else
                            ' Valid: the notice with the expiry is mailed and the licence is
                            ' marked verified.
                            inviomail("file")
                            principale.verificaattivazione = "si"
                            loading.Pausa(90000)
                            msg_show.Dispose()
                            msg_show.titolo.Text = "Congratulazioni."
                            msg_show.testo.Text = "Attivazione conclusa correttamente." & vbTab & "Avviare nuovamente il programma per poterlo utilizzare con licenza."
                            msg_show.icona = "esclamativo"
                            msg_show.ShowDialog()
                        End If
                    Else
                        ' Key mismatch: the licence is marked not verified and the notice is still
                        ' mailed, without a message to the user.
                        principale.verificaattivazione = "no"
                        inviomail("file")
                    End If
                Catch ex As Exception
                End Try
                loading.Pausa(9000)
            Catch ex As Exception
                loading.ScriviLogErroreData("  ***  ", False)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore : " & ex.Message, True)
                loading.ScriviLogErroreData("  - Utente: " & principale.label_txt_user.Text & "  Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
                loading.ScriviLogErroreData("  ***  ", False)
                gestione_errore.Dispose()
                gestione_errore.testo.Text = ex.Message.ToString
                gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
                gestione_errore.ShowDialog()
            End Try
        End If
        loading.Pausa(9000)
        ' Tells principale to skip its closing check before the helper program starts and the
        ' application exits.
        principale.controllochiusura = "saltacontrollo"
        ' The helper is looked up in the startup folder.
        Process.Start(IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "chiusura_programma.exe"))
        Try
            loading.Pausa(90000)
            Dispose()
            Application.Exit()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Opens a fresh contact form modally; Dispose first makes the default instance be recreated.
    ''' </summary>
    Private Sub bt_invia_mail_Click(sender As Object, e As EventArgs) Handles bt_invia_mail.Click
        contatta_programmatore.Dispose()
        contatta_programmatore.ShowDialog()
    End Sub

End Class
