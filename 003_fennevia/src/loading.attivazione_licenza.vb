Imports System.Data.OleDb
Imports System.IO
Imports ADODB
Imports Microsoft.Win32
Imports System.Net.Mail

Partial Public Class loading
    Inherits System.Windows.Forms.Form

    Private Sub autobackup()
        Dim giorno As Integer

        Try

            ' data1 holds today's date as text in yyyy-MM-dd form.
            Dim data1 As String = Date.Parse(FormatDateTime(Now(), DateFormat.ShortDate)).ToString("yyyy-MM-dd")

            ' giorno is the number of whole days from the date in giorno_ultimobackup to today,
            ' counted in date-only values. For example, a last backup seven days ago gives 7.
            giorno = DateDiff(DateInterval.Day, CType(giorno_ultimobackup.Text, Date), CType(Format(CType(FormatDateTime(Now(), DateFormat.ShortDate), DateTime), "dd-MM-yyyy"), Date))
            ' The saved interval giornodibackup is the threshold. With an interval of 7, a gap of
            ' 7 or more days opens the prompt, and a gap of 6 skips straight to restarting Timer1.
            If Int(leggi_ini(System.Windows.Forms.Application.StartupPath & "\impostazioni.ini", "Backup", "giornodibackup").ToString) <= giorno Then


                ' Today is recorded as the last backup date before the user answers. Answering No
                ' therefore postpones the prompt for a full interval instead of asking again on
                ' the next start.
                scrivi_ini(System.Windows.Forms.Application.StartupPath & "\impostazioni.ini", "Backup", "giorno_ultimobackup", CType(Format(CType(FormatDateTime(Now(), DateFormat.ShortDate), DateTime), "dd-MM-yyyy"), Date))
                ' Timer1 stays stopped while the modal dialog is open. It is restarted on every
                ' exit except the Si path.
                Timer1.Stop()
                ' Disposing the default instance makes the next access build a fresh msg_show, so
                ' the dialog starts from its designer state.
                msg_show.Dispose()
                msg_show.titolo.Text = "BACKUP PIANIFICATO."
                msg_show.testo.Text = vbLf & "SUL SOFTWARE RISULTA PIANIFICATO IL BACKUP AUTOMATICO DEI DATI." & vbLf &
              vbLf &
              "Si:  Desidero proseguire e lanciare ora il backup automatico." & vbLf &
            vbLf &
            "No: desidero saltare il backup in questo momento e posticiparlo."

                msg_show.icona = "interrogativo"
                msg_show.bt_Si.Visible = True
                msg_show.bt_no.Visible = True
                msg_show.bt_annulla.Visible = False
                msg_show.bt_backup.Visible = False
                msg_show.bt_ok.Visible = False
                msg_show.ShowDialog()
                ' The dialog reports the choice through its no and si fields rather than through a
                ' DialogResult.
                If msg_show.no = 1 Then
                    Timer1.Start()
                End If
                ' On Si, lancia_backup takes over and the method returns without restarting
                ' Timer1. That timer's Tick starts autobackup.exe and then exits the application.
                If msg_show.si = 1 Then
                    lancia_backup.Start()
                    Exit Sub
                End If
            End If

            ' This runs when no prompt was needed and after No. Closing the dialog without either
            ' choice also lands here.
            Timer1.Start()
        Catch ex As Exception


            ' Any failure is written to the error log and shown in gestione_errore, and then the
            ' whole application exits.
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            gestione_errore.Dispose()
            gestione_errore.testo.Text = ex.Message.ToString
            gestione_errore.testo1.Text = ex.StackTrace.Replace(" ", "").Trim
            gestione_errore.ShowDialog()
            ' controllochiusura is set to saltacontrollo before Application.Exit, the same step
            ' the other exit paths take.
            principale.controllochiusura = "saltacontrollo"
            Application.Exit()
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' The override applies only when idinstallazione equals the current installation id. It makes
    ''' controlloattivazionesoftware read the license from codlicenza instead of from
    ''' licenza.arkivlic.
    ''' </summary>
    Public Sub forzalicenza(ByVal idinstallazione As String, ByVal codlicenza As String)
        If idinstallazione = principale.id_installazione Then

            licenzaforzata = "si"
            codicelicenzaperiodica = codlicenza
        End If
    End Sub
    ''' <summary>
    ''' The activation state is decided from either the attivazione table or an encrypted license.
    ''' principale.testoattivazione is then set from that state, and a status row for this
    ''' workstation is written to attivazione_esito. Timer1 is restarted in Finally whatever the
    ''' outcome.
    ''' </summary>
    Public Sub controlloattivazionesoftware()

        Try
            Dim connessione As New ADODB.Connection
            Dim rs As New ADODB.Recordset
            connessione.ConnectionString = stringa_connect_db
            connessione.Open()
            Dim mycod As Object
            mycod = principale.id_installazione
            Dim y As String, ioid As String
            ' Each installation id variant is hashed with MD5 and the result is hashed again with
            ' SHA1. The database codes are compared against these five strings.
            y = MD5(mycod)
            y = SHA1(y)

            Dim yp As String
            yp = MD5(principale.id_installazione_vecchio)
            yp = SHA1(yp)

            Dim yu As String
            yu = MD5(principale.id_installazione_penultimo)
            yu = SHA1(yu)

            Dim nuovoid As String
            nuovoid = MD5(nuovoidgenerato)
            nuovoid = SHA1(nuovoid)

            Dim yk As String
            yk = MD5(principale.id_installazione_unita)
            yk = SHA1(yk)

            ' ioid is the current id's hash followed by a fixed hashed suffix. A database code
            ' equal to it grants activation and also marks the license as one with support.
            ioid = y & MD5(SHA1("supporto"))

            Dim controllosupporto As String = "no"

            ' The database path runs only when there is no license file and no forced license.
            ' Otherwise the license text is decrypted in the Else branch.
            If File.Exists(Application.StartupPath & "\licenza.arkivlic") = False And licenzaforzata <> "si" Then

                Dim conterecordtrovata As Integer = 0

                Dim Strsql As String

                Strsql = "Select * From attivazione"
                rs.Open(Strsql, connessione, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                Do While (Not rs.EOF())

                    ' The counter starts at 0, so the first two rows of attivazione are not added
                    ' to listalicenze. Every row from the third onward is added, keyed by id.
                    If conterecordtrovata > 1 Then

                        listalicenze.Add(rs.Fields("id").Value, rs.Fields("codiceattivazione").Value)
                    End If

                    ' A match on any of the six hashes sets verificaattivazione. Nothing in this
                    ' loop sets it back to "no", so one matching row is enough.
                    If y = rs.Fields("codiceattivazione").Value Then

                        principale.verificaattivazione = "si"

                    End If

                    If yp = rs.Fields("codiceattivazione").Value Then

                        principale.verificaattivazione = "si"

                    End If
                    If yu = rs.Fields("codiceattivazione").Value Then

                        principale.verificaattivazione = "si"

                    End If
                    If yk = rs.Fields("codiceattivazione").Value Then

                        principale.verificaattivazione = "si"

                    End If

                    If nuovoid = rs.Fields("codiceattivazione").Value Then

                        principale.verificaattivazione = "si"

                    End If

                    If ioid = rs.Fields("codiceattivazione").Value Then
                        principale.verificaattivazione = "si"
                        controllosupporto = "si"
                    End If

                    ' Once the flag is "si" this block runs for every later row too. The repeated
                    ' comparison keeps the write limited to rows whose code matches.
                    If principale.verificaattivazione = "si" Then
                        Try
                            If y = rs.Fields("codiceattivazione").Value Or ioid = rs.Fields("codiceattivazione").Value _
                                Or yp = rs.Fields("codiceattivazione").Value _
                                    Or yu = rs.Fields("codiceattivazione").Value _
                                    Or yk = rs.Fields("codiceattivazione").Value Or nuovoid = rs.Fields("codiceattivazione").Value Then
                                ' A matching row is stamped with this installation's id. Failures
                                ' of the update are ignored.
                                rs!id_postazione = principale.id_installazione
                                rs.Update()
                            End If
                        Catch ex As Exception

                        End Try

                    End If
                    conterecordtrovata += 1
                    rs.MoveNext()
                Loop
                rs.Close()

            Else
                ' In the license path every id is hashed again with Decrypt("") appended before
                ' hashing. ioid and the original nuovoid are not recomputed.
                Try
                    Dim codicelicenzaLetta As String
                    Dim codicelicenza1
                    Dim partilicenza
                    y = MD5(mycod & Decrypt(""))
                    y = SHA1(y)

                    yu = MD5(principale.id_installazione_penultimo & Decrypt(""))
                    yu = SHA1(yu)
                    Dim nuovoid1 As String
                    nuovoid1 = MD5(nuovoidgenerato & Decrypt(""))
                    nuovoid1 = SHA1(nuovoid1)

                    yp = MD5(principale.id_installazione_vecchio & Decrypt(""))
                    yp = SHA1(yp)

                    yk = MD5(principale.id_installazione_unita & Decrypt(""))
                    yk = SHA1(yk)


                    If licenzaforzata <> "si" Then
                        Using reader As StreamReader = New StreamReader(Application.StartupPath & "\licenza.arkivlic")
                            codicelicenzaLetta = reader.ReadToEnd()
                        End Using

                        ' The license text is decrypted with Crypto.Decrypt, using a key built
                        ' from Decrypt("") and a fixed suffix. On a wrong key, Crypto.Decrypt
                        ' shows a message box and returns Nothing.
                        codicelicenza1 = Crypto.Decrypt(codicelicenzaLetta.ToString, Decrypt("") & "1986~#*@")
                    Else
                        codicelicenza1 = Crypto.Decrypt(codicelicenzaperiodica, Decrypt("") & "1986~#*@")
                    End If

                    ' The decrypted license has the form "code|encrypted expiry". Text without "|"
                    ' leaves one element, so partilicenza(1) throws and the catch below deletes
                    ' the file.
                    partilicenza = Split(codicelicenza1, "|")
                    Pausa(9000)
                    datascadenza = CDate(Decrypt(partilicenza(1)))
                    codicelicenza = partilicenza(0)

                    ' codicelicenza must equal one of the suffixed hashes. Otherwise the license
                    ' is rejected without checking its expiry.
                    If y = codicelicenza Or nuovoid1 = codicelicenza Or yu = codicelicenza Or yp = codicelicenza Or yk = codicelicenza Then

                        ' The license counts as expired if its expiry is on or before today, or on
                        ' or before the last-write date of any of the listed folders. For example,
                        ' an expiry of day 10 with Desktop last written on day 12 fails even if
                        ' the clock shows day 5.
                        If datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.System)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                            Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.Programs)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                        Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.CommonProgramFiles)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                        Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.Recent)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                        Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                        Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                            Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.Cookies)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                            Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)), DateFormat.ShortDate)), "dd/MM/yyyy")) _
                            Or datascadenza <= CDate(Format(CDate(Now), "dd/MM/yyyy")) _
                            Or datascadenza <= CDate(Format(CDate(FormatDateTime(Directory.GetLastWriteTime(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)), DateFormat.ShortDate)), "dd/MM/yyyy")) Then

                            ' An expired license clears the flag and deletes licenza.arkivlic, and
                            ' the deletion happens even when the license was forced. The expiry
                            ' message appears only for a license read from the file.
                            principale.verificaattivazione = "no"
                            Try
                                If File.Exists(Application.StartupPath & "\licenza.arkivlic") = True Then
                                    File.Delete(Application.StartupPath & "\licenza.arkivlic")
                                End If
                            Catch ex As Exception

                            End Try
                            If licenzaforzata <> "si" Then
                                MessageBox.Show("Il periodo di licenza con donazione periodica è terminato." & vbLf & vbLf &
                                            "Licenza valida fino : " & datascadenza, "Licenza con donazione scaduta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            End If
                        Else
                            principale.verificaattivazione = "si"

                        End If
                    Else
                        principale.verificaattivazione = "no"
                    End If
                Catch ex As Exception
                    ' Any failure while reading, decrypting, splitting or parsing the license
                    ' deletes the file and reports the code as invalid. verificaattivazione is
                    ' left as it was.
                    If File.Exists(Application.StartupPath & "\licenza.arkivlic") = True Then
                        File.Delete(Application.StartupPath & "\licenza.arkivlic")
                    End If


                    MsgBox("Il codice di licenza inserito non risulta valido", vbInformation)
                End Try
            End If

            ' bloccarelicenza overrides every result above.
            If bloccarelicenza = "si" Then
                principale.verificaattivazione = "no"
            End If
            If principale.verificaattivazione = "no" Then
                principale.testoattivazione = "Software in versione con banner pubblicitari."
                senonattivoblocca()
            ElseIf principale.verificaattivazione = "si" Then
                ' The dated text is chosen only for matches through y, yu, yp or yk. codicelicenza
                ' is assigned only in the license path, so a database activation falls to the
                ' lifetime texts.
                If y = codicelicenza Or yu = codicelicenza Or yp = codicelicenza Or yk = codicelicenza Then
                    principale.testoattivazione = "Software in versione completa fino al " & datascadenza
                Else
                    If controllosupporto = "si" Then
                        principale.testoattivazione = "Software in versione completa a Vita con Supporto Tecnico."
                    Else
                        principale.testoattivazione = "Software in versione completa a vita."
                    End If
                End If
                ' In the license path, y holds the suffixed hash at this point.
                principale.cod_db = y
            End If
            Dim infototali As String
            infototali = ""
            Try
                Dim bitsistema As String
                bitsistema = ""
                ' A system counts as 64 bit when the folder C:\Program Files (x86) exists. If the
                ' info lookup throws, infototali stays empty.
                If Directory.Exists("C:\Program Files (x86)") = True Then bitsistema = "64 Bit" Else bitsistema = "32 Bit"
                infototali = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSVersion & "  " & bitsistema

            Catch ex As Exception

            End Try

            Try

                Dim Strsql1 As String

                ' attivazione_esito keeps one row per workstation, found through a parameter on
                ' id_postazione. The row is inserted when missing and then overwritten on every
                ' check.
                Strsql1 = "Select * From attivazione_esito where (id_postazione=?)"
                Dim cmdesito As New ADODB.Command
                cmdesito.ActiveConnection = connessione
                cmdesito.CommandText = Strsql1
                cmdesito.Parameters.Append(cmdesito.CreateParameter("id_postazione", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, CStr(principale.id_installazione)))
                ' rs was either closed by the database path or never opened, so it can be opened
                ' again here.
                rs.Open(cmdesito, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                ' The keyset cursor gives an exact RecordCount, so 0 reliably means there is no
                ' row yet.
                If rs.RecordCount = 0 Then

                    rs.AddNew()
                    rs!id_postazione = principale.id_installazione
                End If


                rs!nome_pc = My.Computer.Name
                rs!nome_utente = Environment.UserName
                rs!sistema_operativo = infototali
                rs!testo = principale.testoattivazione
                rs!data = Now()
                rs.Update()

                rs.Close()
            Catch ex As Exception

            End Try

            connessione.Close()

        Catch ex As Exception
            ' Errors from the connection or the table scan are logged and shown, and the method
            ' returns. Finally still restarts Timer1.
            ScriviLogErroreData("  ***  ", False)
            ScriviLogErroreData("  - Errore : " & ex.Message, True)
            ScriviLogErroreData("  - Errore Trace : " & ex.StackTrace.Replace(" ", "").Trim, True)
            ScriviLogErroreData("  ***  ", False)
            MessageBox.Show("Errore : " & ex.Message.ToString)
            Exit Sub
        Finally
            Timer1.Start()
        End Try


    End Sub
    ''' <summary>
    ''' The cursor's offset from the form's top-left corner is stored when the left button goes
    ''' down. For example, with Left at 100 and the cursor at 130, X becomes 30.
    ''' </summary>
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button = MouseButtons.Left Then
            trascinamento = True
            X = System.Windows.Forms.Cursor.Position.X - Me.Left
            Y = System.Windows.Forms.Cursor.Position.Y - Me.Top
        End If
    End Sub

    ''' <summary>
    ''' Keeping that offset moves the form with the cursor. With X = 30, a cursor at 200 puts Left
    ''' at 170.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If trascinamento Then
            Me.Top = System.Windows.Forms.Cursor.Position.Y - Y
            Me.Left = System.Windows.Forms.Cursor.Position.X - X
        End If

    End Sub

    ''' <summary>
    ''' Releasing any mouse button ends the drag.
    ''' </summary>
    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        trascinamento = False
    End Sub
    ''' <summary>
    ''' The SMTP settings are read from the Credenziali section of an ini-format file named
    ''' System.invio.dll. The server, user and password are stored encrypted and decrypted here,
    ''' while the port, UseDefaultCredentials and EnableSsl are read as plain text.
    ''' </summary>
    Public Sub caricaparametridipostadafile()

        smtp.Text = leggi_ini(Application.StartupPath & "\System.invio.dll", "Credenziali", "smtp")
        smtp.Text = Decrypt(smtp.Text)
        smtp_user.Text = leggi_ini(Application.StartupPath & "\System.invio.dll", "Credenziali", "User")
        smtp_user.Text = Decrypt(smtp_user.Text)
        smtp_psw.Text = leggi_ini(Application.StartupPath & "\System.invio.dll", "Credenziali", "Psw")
        smtp_psw.Text = Decrypt(smtp_psw.Text)
        smtp_porta.Text = leggi_ini(Application.StartupPath & "\System.invio.dll", "Credenziali", "porta")
        smtp_credentials.Text = leggi_ini(Application.StartupPath & "\System.invio.dll", "Credenziali", "UseDefaultCredentials")
        smtp_EnableSsl.Text = leggi_ini(Application.StartupPath & "\System.invio.dll", "Credenziali", "EnableSsl")

    End Sub
    ''' <summary>
    ''' This widens the categorie columns in four tables, plus nomecarpetta, to Memo over one
    ''' connection. There is no Try, so a failing ALTER stops the rest and raises to the caller,
    ''' while the earlier changes stay applied.
    ''' </summary>
    Private Sub converttype()
        Dim accessconnect As New OleDbConnection(stringa_connect_db)
        Dim oleCmd As New System.Data.OleDb.OleDbCommand()
        accessconnect.Open()
        oleCmd.CommandText = "ALTER TABLE doc ALTER COLUMN categorie Memo;"
        oleCmd.Connection = accessconnect
        oleCmd.ExecuteNonQuery()

        oleCmd.CommandText = "ALTER TABLE doc_logmodifiche ALTER COLUMN categorie Memo;"
        oleCmd.Connection = accessconnect
        oleCmd.ExecuteNonQuery()
        oleCmd.CommandText = "ALTER TABLE categorie ALTER COLUMN categorie Memo;"
        oleCmd.Connection = accessconnect
        oleCmd.ExecuteNonQuery()
        oleCmd.CommandText = "ALTER TABLE carpette ALTER COLUMN categorie Memo;"
        oleCmd.Connection = accessconnect
        oleCmd.ExecuteNonQuery()
        oleCmd.CommandText = "ALTER TABLE carpette ALTER COLUMN nomecarpetta Memo;"
        oleCmd.Connection = accessconnect
        oleCmd.ExecuteNonQuery()
        accessconnect.Close()
        oleCmd.Dispose()
        ' The confirmation is shown only after all five statements succeed.
        Alert("Modificato il limite massimo dei nomi" & vbLf & "delle categorie fino a 3000 Caratteri.", "", frmAlert.alertTypeEnum.Info)
    End Sub
End Class
